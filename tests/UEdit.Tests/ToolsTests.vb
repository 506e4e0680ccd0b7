Imports System.Reflection

''' <summary>
''' The dialogs are opened through their real menu handlers. Those call ShowDialog, so each dialog
''' is disabled first: ShowDialog then throws before it shows anything, and the test shows the
''' same form modeless and drives its controls; the boxes that Add and Revert ask are
''' answered by StartedProgram.Answering.
''' </summary>
<Collection("UEdit")>
Public Class ToolsTests
    Private Shared Sub OpenModeless(openIt As Action, dialog As Form)
        dialog.Enabled = False
        Dim ex As Exception = Assert.ThrowsAny(Of Exception)(openIt)
        ' Click raises OnClick through reflection, and Invoke wraps a thrown exception in
        ' TargetInvocationException, so the inner exception is the one checked; PerformClick
        ' throws it unwrapped.
        If TypeOf ex Is TargetInvocationException Then ex = ex.InnerException
        Assert.IsType(Of InvalidOperationException)(ex)
        ' Re-enabling before Show leaves the same instance usable for the button clicks that
        ' follow.
        dialog.Enabled = True
        dialog.Show()
        Assert.True(dialog.Visible)
    End Sub

    ''' <summary>The menus and Labels Code to Tool open My.Forms' default designer, not modMain's.</summary>
    Private Shared Function KeyLabelDesigner() As dradetix2KeyLabelDesigner
        ' MyProject's Forms property is non-public and static, so it is read with Nothing as the
        ' target; its dradetix2KeyLabelDesigner property then yields the default instance.
        Dim forms As Object = GetType(modMain).Assembly.GetType("UEdit.My.MyProject").GetProperty("Forms", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing)
        Return CType(forms.GetType().GetProperty("dradetix2KeyLabelDesigner").GetValue(forms), dradetix2KeyLabelDesigner)
    End Function

    <Fact>
    Public Sub CommandListShowsTheListAndKeepsItOnExit()
        StartedProgram.Run(
            Sub()
                Dim frm As dradetix2CmdForm = dradetix2CmdListfrm
                ' The throw only happens if MenuItem18's handler calls ShowDialog on this same
                ' disabled instance.
                OpenModeless(Sub() dradetix2frm.MenuItem18.PerformClick(), frm)
                Dim shown As String() = frm.listviewCommands.Items.Cast(Of ListViewItem)().Select(Function(it) it.Text).ToArray()
                ' Both sides are sorted ordinally, so the list view's order and the array's
                ' reverse order don't matter; only the set of names is compared.
                Assert.Equal(hp4xcmdlst.OrderBy(Function(s) s, StringComparer.Ordinal), shown.OrderBy(Function(s) s, StringComparer.Ordinal))
                ' The array is sorted in reverse: "xor" is entry 0, the one the duplicate check missed.
                Assert.Equal("xor", hp4xcmdlst(0))
                ' A name that is already present must leave exactly one copy after Add and its
                ' box.
                frm.textboxCommand.Text = "xor"
                Assert.True(frm.buttonAddCommand.Enabled)
                StartedProgram.Answering(DialogResult.OK, Sub() frm.buttonAddCommand.PerformClick())
                Assert.Equal(1, hp4xcmdlst.Count(Function(c) c = "xor"))
                frm.textboxCommand.Text = "mycmd"
                StartedProgram.Answering(DialogResult.OK, Sub() frm.buttonAddCommand.PerformClick())
                ' numCmdFuncNames follows the live array, so one new name makes it the built-in
                ' length plus one.
                Assert.Equal(hp4xcmdlst0.Length + 1, numCmdFuncNames)
                Assert.Contains("mycmd", frm.listviewCommands.Items.Cast(Of ListViewItem)().Select(Function(it) it.Text))
                ' Revert puts back the built-in list, so mycmd must be gone from the array.
                StartedProgram.Answering(DialogResult.OK, Sub() frm.buttonRevert.PerformClick())
                Assert.DoesNotContain("mycmd", hp4xcmdlst)
                frm.textboxCommand.Text = ""
                frm.buttonAddCommand.PerformClick() ' empty text: no box, Add goes off
                Assert.False(frm.buttonAddCommand.Enabled)
                Assert.Equal(hp4xcmdlst0.Length, numCmdFuncNames)
                frm.buttonCloseCommandTool.PerformClick()
                Assert.False(frm.Visible)
                If frm.IsDisposed Then dradetix2CmdListfrm = New dradetix2CmdForm() ' shown modeless, Close disposes it
                ' The file that SaveApplicationInfo writes the command list to under the test
                ' HOME; it is deleted in Finally so the saved list doesn't reach other tests.
                Dim saved As String = Path.Combine(StartedProgram.Home, "UEdit", "hp4xcmdlst")
                Try
                    hp4xcmdlst = {"zeta", "alpha"}
                    numCmdFuncNames = 2
                    SaveApplicationInfo()
                    ' Resetting to the built-in list between the save and the read means the
                    ' asserts can only pass with values read from the file.
                    hp4xcmdlst = CType(hp4xcmdlst0.Clone(), String())
                    numCmdFuncNames = hp4xcmdlst0.Length
                    GetApplicationInfo()
                    Assert.Equal({"zeta", "alpha"}, hp4xcmdlst)
                    Assert.Equal(2, numCmdFuncNames)
                Finally
                    File.Delete(saved)
                    ' Restoring the built-in list, its count and the reverse sort puts hp4xcmdlst
                    ' back in the state that the check of entry 0 above expects.
                    hp4xcmdlst = CType(hp4xcmdlst0.Clone(), String())
                    numCmdFuncNames = hp4xcmdlst0.Length
                    SortHP4xCmdLstInReverseOrder()
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub KeyLabelsDesignerKeepsLabelsAndWritesAndReadsTheirCode()
        StartedProgram.Run(
            Sub()
                Dim oldTool As Integer = toolMode
                ' All 50 labels, indices 0 to 49, are cleared so that the checks of empty entries
                ' depend only on this test.
                For i As Integer = 0 To 49 : keyLabels(i) = "" : Next
                labelBackColor = Color.Yellow
                labelForeColor = Color.Blue
                ' The designer takes its colour samples from labelBackColor and labelForeColor
                ' when it opens.
                Dim d As dradetix2KeyLabelDesigner = KeyLabelDesigner()
                OpenModeless(Sub() dradetix2frm.MenuItem19.PerformClick(), d)
                Assert.Equal(Color.Yellow, d.LabelChangeColor.BackColor)
                Assert.Equal(Color.Blue, d.LabelTextChangeColor.ForeColor)
                ' TextBox1 maps to keyLabels(0) and TextBox59 to keyLabels(15), as the asserts
                ' after Close show; a filled box takes the label colours, while an empty one such
                ' as TextBox3 stays white.
                d.TextBox1.Text = "AB"
                d.TextBox59.Text = "X Y"
                Assert.Equal(Color.Yellow, d.TextBox1.BackColor)
                Assert.Equal(Color.Blue, d.TextBox59.ForeColor)
                Assert.Equal(Color.White, d.TextBox3.BackColor)
                ' Close copies the boxes into keyLabels.
                d.ButtonClose.PerformClick()
                Assert.Equal("AB", keyLabels(0))
                Assert.Equal("X Y", keyLabels(15))
                Assert.Equal("", keyLabels(1))

                ' A fresh tab receives the inserted code; its index is kept so Finally can close
                ' it without a prompt.
                New_Var(True)
                Dim si As Integer = dradetix2frm.tabVarEditor.SelectedIndex
                Dim rtb As RichTextBox = CType(dradetix2frm.tabVarEditor.TabPages(si).Controls(0), RichTextBox)
                Try
                    Click(dradetix2frm.pictBoxInsertKeyLabelsCode)
                    Click(dradetix2frm.pictBoxInsertKeyLabelsOffCode)
                    Dim code As String = rtb.Lines.First(Function(l) l.StartsWith("@ZKEYLABELS "))
                    ' The two colours appear as ARGB integers; after them come 2, then each filled
                    ' label's keyLabels index and quoted text: 0 "AB" and 15 "X Y". The \d+
                    ' accepts any number in its place.
                    Assert.Matches("^@ZKEYLABELS 11 \d+ " & Color.Yellow.ToArgb() & " " & Color.Blue.ToArgb() & " 2 0 ""AB"" 15 ""X Y"" $", code)
                    Assert.Contains("@ZKEYLABELSOFF ", rtb.Lines)

                    ' Labels and the back colour are reset and the code line is selected, so
                    ' Labels Code to Tool has to rebuild them from the selected text alone.
                    For i As Integer = 0 To 49 : keyLabels(i) = "" : Next
                    labelBackColor = Color.White
                    rtb.Select(rtb.Text.IndexOf(code), code.Length)
                    d = KeyLabelDesigner()
                    ' This open goes through Click, so the exception arrives wrapped, and
                    ' OpenModeless unwraps it.
                    OpenModeless(Sub() Click(dradetix2frm.pictBoxLabelsCodeToTool), d)
                    Assert.Equal("AB", d.TextBox1.Text)
                    Assert.Equal("X Y", d.TextBox59.Text)
                    ' ARGB values are compared because Color equality also compares how the colour
                    ' was named, not only its value.
                    Assert.Equal(Color.Yellow.ToArgb(), labelBackColor.ToArgb())
                    d.ButtonClose.PerformClick()
                Finally
                    vareditorinfo(si).updated = False ' closes without the "edited" box
                    Close_Var(False, 0)
                    For i As Integer = 0 To 49 : keyLabels(i) = "" : Next
                    ' The tool view is restored only when the code-to-tool step changed it.
                    If toolMode <> oldTool Then SetToolView(oldTool)
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub AboutShowsTheIntroAndCloseHidesIt()
        StartedProgram.Run(
            Sub()
                dradetix2frm.menuItemAbout.PerformClick()
                ' The About menu shows the intro instance that start-up prepared, here with its
                ' Close button visible.
                Assert.True(dradetix2Introfrm.Visible)
                Assert.True(dradetix2Introfrm.buttonClose.Visible)
                Assert.Equal("Lite Edition", dradetix2Introfrm.lblSharewareVersion.Text)
                dradetix2Introfrm.buttonClose.PerformClick()
                Assert.False(dradetix2Introfrm.Visible)
                ' The program shows its main form modally, so there Close only hides the intro.
                If dradetix2Introfrm.IsDisposed Then dradetix2Introfrm = New dradetix2intro()
            End Sub)
    End Sub

    <Fact>
    Public Sub AdvancedEditionPreviewOpensAndEscClosesIt()
        StartedProgram.Run(
            Sub()
                Dim frm As dradetix2register = dradetix2Registerfrm
                OpenModeless(Sub() dradetix2frm.menuItemRegister.PerformClick(), frm)
                ' buttonRegister is the form's CancelButton, so Escape activates it.
                Assert.Same(frm.buttonRegister, frm.CancelButton)
                ' ProcessDialogKey is protected, so it is invoked through reflection with Escape,
                ' as a key press would reach it.
                GetType(Form).GetMethod("ProcessDialogKey", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, {Keys.Escape})
                Assert.False(frm.Visible)
                ' A shared instance that Close disposed is replaced so that later tests can open
                ' it again.
                If frm.IsDisposed Then dradetix2Registerfrm = New dradetix2register()
            End Sub)
    End Sub

    <Fact>
    Public Sub ToolButtonsCarryTheirTips()
        StartedProgram.Run(
            Sub()
                ' dradetix2ToolTip serves all three picture boxes, and each one is checked for its
                ' own tip text.
                Assert.Equal("Save Variable", dradetix2ToolTip.GetToolTip(dradetix2frm.pictBoxSaveVar))
                Assert.Equal("Insert Key Labels Code", dradetix2ToolTip.GetToolTip(dradetix2frm.pictBoxInsertKeyLabelsCode))
                Assert.Equal("Grob Pen Position", dradetix2ToolTip.GetToolTip(dradetix2frm.pictBoxPenPosition))
            End Sub)
    End Sub
End Class
