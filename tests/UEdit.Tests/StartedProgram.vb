Imports System.Collections.Concurrent
Imports System.Runtime.ExceptionServices
Imports System.Threading

''' <summary>
''' Runs the program's start-up as modMain.Main does, up to the intro's ShowDialog, once for all
''' tests, with HOME (test.runsettings) holding no UEdit folder; then shows the main form. The
''' forms and every test body live on one STA thread, as in the program.
''' </summary>
Public Class StartedProgram
    Public Shared ReadOnly Home As String = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
    Private Shared ReadOnly Work As New BlockingCollection(Of Action)
    Private Shared ReadOnly UiThread As Thread = StartUiThread()

    Public Sub New()
        Run(Sub()
                If Directory.Exists(Path.Combine(Home, "UEdit")) Then Directory.Delete(Path.Combine(Home, "UEdit"), True)
                gCurDir = Path.GetDirectoryName(GetType(modMain).Assembly.Location)
                dradetix2frm.timerdradetix2.Enabled = False ' the intro's timer would ShowDialog the main form
                set_hp_header()
                dradetix2Init()
                setupSpecialChar(isLiteEdition(False, ""))
                If Not SetUpDriveDirNodes() Then Throw New Exception("no folder tree")
                SetUpView(viewMode)
                SetToolView(toolMode)
                GetApplicationInfo()
                dradetix2frm.treeViewDRADETIX2.SelectedNode = dradetix2frm.treeViewDRADETIX2.Nodes.Item(0)
                Display_File_Or_Project_View(dradetix2frm.treeViewDRADETIX2.SelectedNode)
                dradetix2frm.Show()
            End Sub)
    End Sub

    Private Shared Function StartUiThread() As Thread
        Dim t As New Thread(Sub()
                                For Each a As Action In Work.GetConsumingEnumerable()
                                    a()
                                Next
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.IsBackground = True
        t.Start()
        Return t
    End Function

    ''' <summary>Runs body on the forms' thread, lets the form handle its messages, and rethrows what body threw.</summary>
    Public Shared Sub Run(body As Action)
        Dim failure As ExceptionDispatchInfo = Nothing
        Dim done As New ManualResetEventSlim()
        Work.Add(Sub()
                     Try
                         body()
                         Application.DoEvents()
                     Catch ex As Exception
                         failure = ExceptionDispatchInfo.Capture(ex)
                     End Try
                     done.Set()
                 End Sub)
        done.Wait()
        If failure IsNot Nothing Then failure.Throw()
    End Sub

    ''' <summary>Runs body and answers every modal box it opens with result, from a timer on this thread; returns the first box's title.</summary>
    Public Shared Function Answering(result As DialogResult, body As Action) As String
        Dim title As String = Nothing
        Using t As New Windows.Forms.Timer With {.Interval = 50}
            AddHandler t.Tick, Sub()
                                   For Each f As Form In Application.OpenForms
                                       If f.Modal Then
                                           If title Is Nothing Then title = f.Text
                                           f.DialogResult = result
                                           Exit For
                                       End If
                                   Next
                               End Sub
            t.Start()
            body()
        End Using
        Return title
    End Function

    ''' <summary>A new empty folder under the temporary folder.</summary>
    Public Shared Function TempFolder() As String
        Dim d As String = Path.Combine(Path.GetTempPath(), "uedit-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(d)
        Return d
    End Function
End Class

''' <summary>What the tests share besides the started program.</summary>
Public Module FormEvents
    Public Const Header As String = "%%HP: T(3)A(D)F(.);" & vbCrLf

    ''' <summary>Raises a control's event through its protected On... method.</summary>
    Public Sub Raise(c As Control, method As String, e As EventArgs)
        GetType(Control).GetMethod(method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {e})
    End Sub

    Public Sub Click(c As Control)
        Raise(c, "OnClick", EventArgs.Empty)
    End Sub
End Module

<CollectionDefinition("UEdit")>
Public Class UEditCollection
    Implements ICollectionFixture(Of StartedProgram)
End Class
