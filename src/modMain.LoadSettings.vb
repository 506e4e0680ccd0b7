' Restores the application's saved state at startup and provides helpers that work on that state
' through module-level globals. GetApplicationInfo reads an ini file field by field, in a fixed
' order. From it, it reopens editor tabs, sets preview size, usage count, an image, recent
' projects, window geometry and editor font and colour, and then opens the last project. It then
' loads a command-name list and sorts it with myComparer. For either file, a read failure falls
' back to built-in defaults. Other routines select a project path in the tree view, build the HP
' transfer header, toggle the send option, and compare a project file's dates to decide whether it
' must be downloaded.
Option Strict Off
Option Explicit On
Imports System.IO
Imports Microsoft.Win32.Registry
Imports System.Drawing.Drawing2D

Partial Module modMain

    ''' <summary>
    ''' Reverses case-insensitive order by swapping the arguments: Compare("a", "B") returns the
    ''' comparison of "B" with "a", which is positive, so "B" sorts before "a".
    ''' </summary>
    Public Class myReverserClass
        Implements IComparer
        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare

            Return New CaseInsensitiveComparer().Compare(y, x)

        End Function
    End Class

    Public Structure dradetix2vareditorinfo
        Dim updated As Boolean
        Dim searchIndx As Integer
        Dim filePath As String
        Dim fromCalc As Boolean
        Dim isGrob As Boolean
        Dim isReadOnly As Boolean
        Dim disposed As Boolean
        Dim keepOpenUntilClosedByCloseVar As Boolean
        Dim charCnt As Integer
    End Structure

    Public Sub GetApplicationInfo()
        Dim i As Integer
        Dim lastProjectPath As String
        Dim numItems As Integer
        Dim settingsDir As String
        Dim myFontStyle As FontStyle
        Dim varPath As String
        Dim keepOpenUntilClosedByCloseVar, updated, isReadOnly, isGrob As Boolean
        Dim searchIndx As Integer
        Dim imageStr As String

        ' Exactly one of the two shortcut display boxes ends up enabled and visible, depending on
        ' the edition check.
        If (isLiteEdition(False, "")) Then
            dradetix2frm.pictBoxSCDisplaySym.Enabled = True
            dradetix2frm.pictBoxSCDisplayAscii.Enabled = False
            dradetix2frm.pictBoxSCDisplaySym.Visible = True
            dradetix2frm.pictBoxSCDisplayAscii.Visible = False
        Else
            dradetix2frm.pictBoxSCDisplaySym.Enabled = False
            dradetix2frm.pictBoxSCDisplayAscii.Enabled = True
            dradetix2frm.pictBoxSCDisplaySym.Visible = False
            dradetix2frm.pictBoxSCDisplayAscii.Visible = True
        End If


        ' Settings live in a UEdit folder under the user's Documents folder. If that folder does
        ' not exist, both files below are read from gCurDir instead.
        settingsDir = System.Environment.GetFolderPath(System.Environment.SpecialFolder.Personal) & IO.Path.DirectorySeparatorChar & "UEdit"
        Try

            If System.IO.Directory.Exists(settingsDir) Then
                FileOpen(2, settingsDir & IO.Path.DirectorySeparatorChar & "dradetix2.ini", OpenMode.Input)
            Else
                FileOpen(2, gCurDir & IO.Path.DirectorySeparatorChar & "dradetix2.ini", OpenMode.Input)
            End If

            ' Input reads fields in the order they were written. A missing file or a type mismatch
            ' throws and jumps to the Catch, and anything already applied before the error (opened
            ' tabs, for example) stays in place.
            Input(2, numItems)

            If numItems <> 0 Then
                For i = 0 To numItems - 1
                    Input(2, updated)
                    Input(2, varPath)
                    Input(2, searchIndx)
                    Input(2, isGrob)
                    Input(2, isReadOnly)
                    Input(2, keepOpenUntilClosedByCloseVar)

                    ' An entry with an empty path still has all six of its fields consumed, so the
                    ' next record stays aligned.
                    If varPath <> "" Then
                        Open_Var(varPath)
                        If isReadOnly = True Then
                            ' The tab at gvarEditorPage - 1 is selected before Set_File_Read_Only
                            ' is called, so that routine acts on that tab.
                            dradetix2frm.tabVarEditor.SelectedIndex = gvarEditorPage - 1
                            Set_File_Read_Only()
                        End If
                        vareditorinfo(gvarEditorPage - 1).keepOpenUntilClosedByCloseVar = keepOpenUntilClosedByCloseVar
                    End If
                Next i
            End If

            Input(2, previewSize)

            ' The stored size is swapped to the other size before Change_Preview_Size is called.
            ' For example, a stored small value leaves previewSize large going in.
            If previewSize = GROB_PREVIEW_SIZE_SMALL Then
                previewSize = GROB_PREVIEW_SIZE_LARGE
            Else
                previewSize = GROB_PREVIEW_SIZE_SMALL
            End If

            Change_Preview_Size()
            Input(2, lastProjectPath)
            Input(2, numTimesUsed)
            Input(2, imageStr)

            If System.IO.Directory.Exists(settingsDir) = True Then
                ' The image base path uses the same folder choice as the ini file.
                Display_Grob_From_Str(imageStr, False, settingsDir & IO.Path.DirectorySeparatorChar & "dradetix2")
            Else
                Display_Grob_From_Str(imageStr, False, gCurDir & IO.Path.DirectorySeparatorChar & "dradetix2")
            End If

            ' Reset after the saved image is displayed, so loading it leaves grob_dirty at 0.
            grob_dirty = 0
            Input(2, gNumRecentProjects)

            ' An upper bound of gNumRecentProjects gives indices 0 to n. Entries use 1 to n, and
            ' index 0 is left unused.
            ReDim gRecentProjects(gNumRecentProjects)

            If gNumRecentProjects <> 0 Then

                For i = 1 To gNumRecentProjects
                    Input(2, gRecentProjects(i))
                Next
                For i = 1 To gNumRecentProjects
                    Dim rpSubMenuItem As System.Windows.Forms.MenuItem
                    ' Str puts a leading space in front of positive numbers, and LTrim removes it.
                    ' For i = 3 the menu text is "&3 " plus the path, with the ampersand making 3
                    ' the access key.
                    Dim strnum As String = LTrim(Str(i))
                    rpSubMenuItem = New System.Windows.Forms.MenuItem("&" & strnum & " " & gRecentProjects(i))
                    AddHandler rpSubMenuItem.Click, AddressOf rpSubMenuItem_Click
                    dradetix2frm.menuItemRecentProjects.MenuItems.Add(rpSubMenuItem)
                Next
            End If
            Input(2, gdradetix2frmPosX)
            Input(2, gdradetix2frmPosY)
            Input(2, gdradetix2frmWidth)
            Input(2, gdradetix2frmHeight)
            Dim fontName As String
            Dim fontSize As Integer
            Dim fontStyleFlags As Byte
            Dim alpha_col, red_col, green_col, blue_col As Byte
            Input(2, fontName)
            Input(2, fontSize)
            Input(2, fontStyleFlags)

            ' Flag bits are 1 = bold, 2 = italic, 4 = underline and 8 = strikeout. Adding distinct
            ' FontStyle values gives the same result as Or. For example, flags 5 give Bold +
            ' Underline.
            myFontStyle = FontStyle.Regular
            If ((fontStyleFlags And 1) <> 0) Then myFontStyle = myFontStyle + FontStyle.Bold
            If ((fontStyleFlags And 2) <> 0) Then myFontStyle = myFontStyle + FontStyle.Italic
            If ((fontStyleFlags And 0) <> 0) Then myFontStyle = myFontStyle + FontStyle.Regular
            If ((fontStyleFlags And 8) <> 0) Then myFontStyle = myFontStyle + FontStyle.Strikeout
            If ((fontStyleFlags And 4) <> 0) Then myFontStyle = myFontStyle + FontStyle.Underline

            ' The size is stored as an integer and is converted to Single for the Font
            ' constructor.
            varEditorFont = New Font(fontName, CSng(fontSize), myFontStyle)

            Input(2, alpha_col)
            Input(2, red_col)
            Input(2, green_col)
            Input(2, blue_col)

            ' The FromArgb argument order (alpha, red, green, blue) matches the order in which the
            ' four bytes are read.
            varEditorColor = System.Drawing.Color.FromArgb(alpha_col, red_col, green_col, blue_col)

            ' The tabs reopened above were made before the font and colour were read: they get
            ' them now, as changeVarEditorFont gives them to every open text tab.
            For i = 0 To gvarEditorPage - 1
                ' GROB tabs are skipped. On the other tabs, only the first control receives the
                ' font and colour.
                If Not vareditorinfo(i).isGrob Then
                    dradetix2frm.tabVarEditor.TabPages(i).Controls(0).Font = varEditorFont
                    dradetix2frm.tabVarEditor.TabPages(i).Controls(0).ForeColor = varEditorColor
                End If
            Next i

            ' A saved last project is opened. Otherwise the recent projects panel is set up, but
            ' only if the list is not empty.
            If lastProjectPath <> "" Then
                OpenProjectFile(lastProjectPath)
            Else
                If gNumRecentProjects <> 0 Then
                    SetUpRecentProjectsPanelView()
                End If
            End If

        Catch
            ' Fallback values are set here whenever reading stops early, and they overwrite any
            ' geometry already read. The editor colour is not reset.
            projectPath = ""
            projectName = ""
            numTimesUsed = 0
            gNumRecentProjects = 0

            'Set default variable editor Font
            gdradetix2frmPosX = 300
            gdradetix2frmPosY = 60
            gdradetix2frmWidth = DRADETIX2DEFAULTWIDTH
            gdradetix2frmHeight = 780
            varEditorFont = New Font("Courier New", 9, FontStyle.Regular)
        Finally
            ' File number 2 is closed here so that the command-list read below can reuse it.
            FileClose(2)
        End Try

        Try

            If System.IO.Directory.Exists(settingsDir) Then
                FileOpen(2, settingsDir & IO.Path.DirectorySeparatorChar & "hp4xcmdlst", OpenMode.Input)
            Else
                FileOpen(2, gCurDir & IO.Path.DirectorySeparatorChar & "hp4xcmdlst", OpenMode.Input)
            End If
            Input(2, numCmdFuncNames)
            ' A count of 0 gives the range 0 To -1, which is an empty array.
            ReDim hp4xcmdlst(0 To numCmdFuncNames - 1)

            For i = 0 To numCmdFuncNames - 1
                Input(2, hp4xcmdlst(i))
            Next

            SortHP4xCmdLstInReverseOrder()

        Catch
            ' The built-in list hp4xcmdlst0 is copied element by element into a new array, so
            ' sorting reorders only hp4xcmdlst and not hp4xcmdlst0.
            ReDim hp4xcmdlst(0 To hp4xcmdlst0.Length - 1)
            For i = 0 To hp4xcmdlst0.Length - 1
                hp4xcmdlst(i) = hp4xcmdlst0(i)
            Next
            numCmdFuncNames = hp4xcmdlst0.Length

            SortHP4xCmdLstInReverseOrder()

        Finally
            FileClose(2)
        End Try



    End Sub

    ''' <summary>
    ''' Sorts hp4xcmdlst in place using myComparer.
    ''' </summary>
    Public Sub SortHP4xCmdLstInReverseOrder()
        Array.Sort(hp4xcmdlst, myComparer)
    End Sub

    ''' <summary>
    ''' Walks the tree view from the root node down, one path segment at a time, expanding each
    ''' match. For "C:\a\b\p.prj", the root text matched is "C:\" (including the separator). The
    ''' loop then matches "a" under it, then "b", and stops with "p.prj" left, because no separator
    ''' remains.
    ''' </summary>
    Public Sub SetUpProjectViewForLastProject(ByVal prjPath As String)
        Dim parentNode As TreeNode
        Dim ind1, ind2 As Integer
        Dim nodeName As String
        Dim more As Boolean
        Dim itemName As String
        Dim loc1 As Integer
        Dim path As String

        ' Splits at the first separator. For "C:\a\b\p.prj", loc1 is 2, path is "C:\", and
        ' nodeName is the remaining 9 characters, "a\b\p.prj".
        loc1 = prjPath.IndexOf(IO.Path.DirectorySeparatorChar)
        path = Mid(prjPath, 1, loc1 + 1)
        nodeName = Mid(prjPath, Len(path) + 1, Len(prjPath) - loc1 - 1)

        ind2 = dradetix2frm.treeViewDRADETIX2.GetNodeCount(False)

        For ind1 = 0 To ind2 - 1
            If dradetix2frm.treeViewDRADETIX2.Nodes(ind1).Text = path Then
                dradetix2frm.treeViewDRADETIX2.SelectedNode = dradetix2frm.treeViewDRADETIX2.Nodes(ind1)
                dradetix2frm.treeViewDRADETIX2.SelectedNode.Expand()
                Exit For
            End If

        Next
        more = True
        Do While more
            loc1 = nodeName.IndexOf(IO.Path.DirectorySeparatorChar)
            If loc1 = -1 Then
                more = False
            Else
                parentNode = dradetix2frm.treeViewDRADETIX2.SelectedNode
                path = Mid(nodeName, 1, loc1)
                ' Drops the segment and its separator. From "a\b\p.prj" (loc1 = 1), this starts at
                ' character 3 and leaves "b\p.prj".
                nodeName = Mid(nodeName, Len(path) + 2, Len(nodeName) - loc1)


                ' Only direct children of the currently selected node are searched for the
                ' segment.
                ind2 = parentNode.GetNodeCount(False)

                For ind1 = 0 To ind2 - 1
                    itemName = parentNode.Nodes(ind1).Text
                    If itemName = path Then
                        dradetix2frm.treeViewDRADETIX2.SelectedNode = parentNode.Nodes(ind1)
                        path = dradetix2frm.treeViewDRADETIX2.SelectedNode.FullPath.Replace(IO.Path.DirectorySeparatorChar & IO.Path.DirectorySeparatorChar, IO.Path.DirectorySeparatorChar)
                        dradetix2frm.treeViewDRADETIX2.SelectedNode.Expand()
                        Exit For
                    End If
                Next
            End If
        Loop
    End Sub

    ''' <summary>
    ''' Builds the HP transfer header from the translate, angle and fraction_mark settings. For
    ''' example, translate 3, angle 1 and fraction_mark 1 give "%%HP: T(3)A(R)F(.);" followed by a
    ''' newline.
    ''' </summary>
    Public Sub set_hp_header()
        Dim angle_mode As String
        Dim fmark As String
        Select Case angle
            ' Set ANGLE mode.
            Case 0
                angle_mode = "D"
            Case 1
                angle_mode = "R"
            Case 2
                angle_mode = "G"
        End Select
        Select Case fraction_mark
            ' Set fraction_mark.
            Case 0
                fmark = ","
            Case 1
                fmark = "."
        End Select
        hp_header0 = "%%HP: T(" & translate & ")A(" & angle_mode & ")F(" & fmark & ");" & vbNewLine
    End Sub

    ''' <summary>
    ''' Flips sendOnlyUpdatedVars and sets the icon and tooltip to describe the new state: image 3
    ''' for sending all variables, image 2 for sending only updated ones.
    ''' </summary>
    Public Sub SetSendVarToHPOption()
        If (sendOnlyUpdatedVars) Then
            sendOnlyUpdatedVars = False
            dradetix2frm.pictBoxSetSendVarOption.Image = dradetix2frm.imgLstSaveProject.Images(3)
            dradetix2ToolTip.SetToolTip(dradetix2frm.pictBoxSetSendVarOption, "Send all variables to HP always")
        Else
            sendOnlyUpdatedVars = True
            dradetix2frm.pictBoxSetSendVarOption.Image = dradetix2frm.imgLstSaveProject.Images(2)
            dradetix2ToolTip.SetToolTip(dradetix2frm.pictBoxSetSendVarOption, "Send only updated variables to HP")
        End If
    End Sub

    ''' <summary>
    ''' Reads a project file in this order: last-sent date, GROB design file number, variable count
    ''' with path/name/date triples, then GROB count with the same triples. The result is True as
    ''' soon as any entry's date is newer than the last-sent date.
    ''' </summary>
    Public Function CheckIfNeedToDownloadProject(ByVal prjFile As String) As Boolean
        Dim i As Integer
        Dim numVars As Integer
        Dim varPaths(0), varNames(0) As String
        Dim varEditedDates(0) As Date
        Dim grobPaths(0), grobNames(0) As String
        Dim grobEditedDates(0) As Date
        Dim lastSentDate As Date
        Dim grobDesignFileNum, numGrobs As Integer

        CheckIfNeedToDownloadProject = False

        Try

            FileOpen(1, prjFile, OpenMode.Input)

            ' The last four characters are compared with ".hpx". Such files return True before any
            ' field is read, and the Finally block still closes file 1.
            If Mid(prjFile, (Len(prjFile) - 3), 4) = ".hpx" Then Return True

            Input(1, lastSentDate)

            Input(1, grobDesignFileNum)

            Input(1, numVars)

            If numVars <> 0 Then
                ' Index 0 is unused, and entries run from 1 to numVars.
                ReDim varPaths(numVars), varNames(numVars), varEditedDates(numVars)
                For i = 1 To numVars
                    Input(1, varPaths(i))
                    Input(1, varNames(i))
                    Input(1, varEditedDates(i))
                    ' Returns True when any variable entry is newer than the stored download time,
                    ' or when the stored time equals the fixed date compared here, which always
                    ' forces a download.
                    If ((varEditedDates(i).Ticks > lastSentDate.Ticks) Or lastSentDate = New Date(1990, 1, 1)) Then
                        CheckIfNeedToDownloadProject = True
                        Exit For
                    End If
                Next
            End If
            ' The GROB section is read only when no variable entry has already forced a
            ' download.
            If CheckIfNeedToDownloadProject = False Then
                Input(1, numGrobs)

                If numGrobs <> 0 Then
                    ReDim grobPaths(numGrobs), grobNames(numGrobs), grobEditedDates(numGrobs)
                    For i = 1 To numGrobs
                        Input(1, grobPaths(i))
                        Input(1, grobNames(i))
                        Input(1, grobEditedDates(i))

                        If (grobEditedDates(i).Ticks > lastSentDate.Ticks) Or lastSentDate = New Date(1990, 1, 1) Then
                            CheckIfNeedToDownloadProject = True
                            Exit For
                        End If
                    Next
                End If
            End If
        Catch
            ' After a read error the function returns whatever value had been set before the
            ' error, which is normally False.
            MsgBox("Error opening User-RPL project!", MsgBoxStyle.Exclamation, "Open Project")
        Finally
            FileClose(1)
        End Try

    End Function
End Module
