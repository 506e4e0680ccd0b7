' Loads a project description into module-level parallel arrays, and switches the main form
' between its file, project and calculator views and between its variable and GROB editor panels.
' ReadProjectFile reads one file sequentially through VB file number 1 and accepts two layouts,
' chosen by an ".hpx" extension. DisplaySelectedGrob and Edit_Grob both call SetToolView to bring
' up the GROB editor before they load anything into it. SetUpView and SetToolView first restore
' the icon of the mode held in viewMode or toolMode and only then store and highlight the new
' mode, so those variables must always name the mode actually on screen. SetUpDriveDirNodes fills
' the tree with drives and one level of folders, skipping A:\.
Imports System.IO
Imports System.IO.Ports
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports System.Drawing.Printing
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices


Partial Module modMain


    ' view type variables
    '*********************************************************
    ' SELECT DOWNLOAD PROJECT VIEW
    ' THIS IS INITIALLY SET TO False 
    ' WHEN THE APPLICATION STARTS UP.
    ' THIS VARIABLE IS SET TO True 
    ' IF THE USER CLICKS OPEN ON A 
    ' PROJECT.  WHEN THE USER OPENS A
    ' PROJECT, THE VIEW MODE WILL BE 
    ' SET TO DOWNLOAD PROJECT VIEW.
    ' THIS INFORMS THE APPLICATION TO
    ' GO ALONG WITH A DOWNLOAD PROJECT 
    ' VIEW INSTEAD OF A DOWNLOAD FILE 
    ' VIEW FOR AN OPENED PROJECT.
    '**********************************************************

#Region "Project Functions"

    ''' <summary>
    ''' Returns True once every section is read, or False after a message box on any exception. In
    ''' the old .hpx layout there is no header, and each entry also carries a second path, a
    ''' comment, an edited date as text, a sent date and a send flag. The new layout has a header
    ''' with a date and a number, and entries hold only path, name and edited date. File number 1 is
    ''' opened and closed here, so no other file may hold that number during the call.
    ''' </summary>
    Public Function ReadProjectFile(ByVal fprojName As String) As Boolean
        'NON SUPPORTING DEVELOPMENT IN PROGRESS
        Try
        ' Declared as Object because it first holds a character position and is then reused as the
        ' loop counter for every section.
        Dim ip1 As Object
            Dim lprjpth As String
            Dim st As String

            ' Cleared before opening so the Finally block sees False if FileOpen itself fails.
            oldProj = False
            FileOpen(1, fprojName, OpenMode.Input)
            ' LCase makes the test case-insensitive, so "Game.HPX" is also read as old format. Its
            ' last-sent date is fixed at 1/1/1990 because that layout stores none.
            If Right(LCase(fprojName), 4) = ".hpx" Then
                oldProj = True
                prj_last_sent_date = #1/1/1990#
            End If

            ' For "C:\Proj\demo.prj" the last separator is at index 7, so ip1 is 9 and Mid(…, 1,
            ' 7) gives "C:\Proj", the folder with no trailing separator. A name with no separator
            ' gives a length of -1, Mid throws, and the read returns False.
            ip1 = fprojName.LastIndexOf(IO.Path.DirectorySeparatorChar) + 2
            lprjpth = Mid(fprojName, 1, ip1 - 2)

            If oldProj = False Then
                ' Only the new layout starts with these two header values.
                Input(1, prj_last_sent_date)
                Input(1, grob_design_file_num)
            End If


            ' Each ReDim to the count gives upper bound count, so entries sit at 1..count and
            ' index 0 is unused. A count of 0 leaves the arrays as they were.
            Input(1, num_var_var)
            If num_var_var <> 0 Then
                ReDim var_path_var(num_var_var)
                ReDim var_name_var(num_var_var)
                ReDim var_path_hp_var(num_var_var)
                ReDim var_comment_var(num_var_var)
                ReDim var_edited_date_var(num_var_var)
                ReDim var_sent_date_var(num_var_var)
                ReDim var_need_send_var(num_var_var)

                For ip1 = 1 To num_var_var
                    Input(1, var_path_var(ip1))
                    ' An empty stored path means the file sits in the project's own folder.
                    If var_path_var(ip1) = "" Then var_path_var(ip1) = lprjpth
                    Input(1, var_name_var(ip1))
                    ' The old layout stores the second path and the comment right after the name.
                    If oldProj Then
                        Input(1, var_path_hp_var(ip1))
                        Input(1, var_comment_var(ip1))
                    End If

                    If oldProj Then
                        Input(1, st)
                        ' An empty edited date in an old file becomes 1/1/1990. CDate parses by
                        ' the current culture, and text it cannot parse throws, which fails the
                        ' whole read.
                        If st = "" Then
                            var_edited_date_var(ip1) = #1/1/1990#
                        Else
                            var_edited_date_var(ip1) = CDate(st)
                        End If
                        Input(1, var_sent_date_var(ip1))
                        Input(1, var_need_send_var(ip1))
                    Else
                        ' In the new layout only the edited date follows. The sent-date and
                        ' send-flag slots keep the defaults from ReDim.
                        Input(1, var_edited_date_var(ip1))
                    End If
                Next
            End If

            ' The GROB section has the same per-entry layout and defaulting rules as the variable
            ' section.
            Input(1, num_var_grob)
            If num_var_grob <> 0 Then
                ReDim var_path_grob(num_var_grob)
                ReDim var_name_grob(num_var_grob)
                ReDim var_path_hp_grob(num_var_grob)
                ReDim var_comment_grob(num_var_grob)
                ReDim var_edited_date_grob(num_var_grob)
                ReDim var_sent_date_grob(num_var_grob)
                ReDim var_need_send_grob(num_var_grob)

                For ip1 = 1 To num_var_grob
                    Input(1, var_path_grob(ip1))
                    If var_path_grob(ip1) = "" Then var_path_grob(ip1) = lprjpth
                    Input(1, var_name_grob(ip1))
                    If oldProj Then
                        Input(1, var_path_hp_grob(ip1))
                        Input(1, var_comment_grob(ip1))
                    End If
                    If oldProj Then
                        Input(1, st)
                        If st = "" Then
                            var_edited_date_grob(ip1) = #1/1/1990#
                        Else
                            var_edited_date_grob(ip1) = CDate(st)
                        End If
                        Input(1, var_sent_date_grob(ip1))

                        Input(1, var_need_send_grob(ip1))
                    Else
                        Input(1, var_edited_date_grob(ip1))
                    End If
                Next
            End If

            ' This variable support section exists only in old files. Unlike the other sections,
            ' it reads the edited date directly and keeps an empty path as empty.
            If oldProj = True Then

                Input(1, num_var_var_ref)
                If num_var_var_ref <> 0 Then
                    ReDim var_path_var_support(num_var_var_ref)
                    ReDim var_name_var_support(num_var_var_ref)
                    ReDim var_path_hp_var_support(num_var_var_ref)
                    ReDim var_comment_var_support(num_var_var_ref)
                    ReDim var_edited_date_var_support(num_var_var_ref)
                    ReDim var_sent_date_var_support(num_var_var_ref)
                    ReDim var_need_send_var_support(num_var_var_ref)

                    For ip1 = 1 To num_var_var_ref
                        Input(1, var_path_var_support(ip1))
                        Input(1, var_name_var_support(ip1))
                        Input(1, var_path_hp_var_support(ip1))
                        Input(1, var_comment_var_support(ip1))

                        Input(1, var_edited_date_var_support(ip1))
                        Input(1, var_sent_date_var_support(ip1))
                        Input(1, var_need_send_var_support(ip1))
                    Next
                End If

            End If

            ' The GROB support section is read for both layouts, with the same rules as the GROB
            ' section.
            Input(1, num_var_grob_ref)
            If num_var_grob_ref <> 0 Then
                ReDim var_path_grob_support(num_var_grob_ref)
                ReDim var_name_grob_support(num_var_grob_ref)
                ReDim var_path_hp_grob_support(num_var_grob_ref)
                ReDim var_comment_grob_support(num_var_grob_ref)
                ReDim var_edited_date_grob_support(num_var_grob_ref)
                ReDim var_sent_date_grob_support(num_var_grob_ref)
                ReDim var_need_send_grob_support(num_var_grob_ref)

                For ip1 = 1 To num_var_grob_ref
                    Input(1, var_path_grob_support(ip1))
                    If var_path_grob_support(ip1) = "" Then var_path_grob_support(ip1) = lprjpth
                    Input(1, var_name_grob_support(ip1))
                    If oldProj Then
                        Input(1, var_path_hp_grob_support(ip1))
                        Input(1, var_comment_grob_support(ip1))
                    End If
                    If oldProj Then
                        Input(1, st)
                        If st = "" Then
                            var_edited_date_grob_support(ip1) = #1/1/1990#
                        Else
                            var_edited_date_grob_support(ip1) = CDate(st)
                        End If
                        Input(1, var_sent_date_grob_support(ip1))

                        Input(1, var_need_send_grob_support(ip1))
                    Else
                        Input(1, var_edited_date_grob_support(ip1))
                    End If
                Next
            End If

            ' The Finally block still runs after this return.
            Return True
        Catch

            ' Reaching the end of the file early also lands here, because Input throws when there
            ' is nothing left to read.
            MsgBox("Error opening User-RPL project!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Open Project")

            Return False
        Finally
            ' Runs on success and on failure, so file number 1 is always released.
            FileClose(1)

            ' Any attempt on an .hpx file sets projectUpdated, even one that failed partway.
            If oldProj = True Then projectUpdated = True
        End Try

    End Function

    ''' <summary>
    ''' Acts only when a tab is selected and that tab is not a GROB tab. It then needs selected text
    ''' in the tab's first control.
    ''' </summary>
    Public Sub DisplaySelectedGrob()
        Dim stcom As String
        Dim respo As Object
        Dim currentEditTabIndex As Integer
        Dim currentRichTextBox As RichTextBox

        currentEditTabIndex = dradetix2frm.tabVarEditor.SelectedIndex
        If currentEditTabIndex <> -1 Then

            If vareditorinfo(currentEditTabIndex).isGrob = False Then

                ' The tab's first control must be a RichTextBox, because this assignment converts
                ' it to one.
                currentRichTextBox = dradetix2frm.tabVarEditor.TabPages(currentEditTabIndex).Controls(0)

                If currentRichTextBox.SelectedText <> "" Then

                    stcom = currentRichTextBox.SelectedText
                    ' The prefix test is case-sensitive and allows no leading whitespace, so "grob
                    ' …" or " GROB …" is rejected.
                    If Mid(stcom, 1, 4) = "GROB" Then
                        ' The GROB editor is shown before the load-point prompt, so cancelling
                        ' that prompt still leaves the editor in view.
                        SetToolView(VIEW_GROB_EDITOR)
                        ' An mpx of 0 is treated as no load point chosen. Cancel is the default
                        ' button here, so pressing Enter aborts the load.
                        If mpx = 0 Then
                            respo = MsgBox("Will load at (0,0)", MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Exclamation + MsgBoxStyle.OkCancel, "No load point selected!")
                            If respo = MsgBoxResult.Cancel Then Exit Sub
                        End If

                        ' The selected text, starting with "GROB", goes straight to
                        ' Display_Grob_From_Str.
                        Display_Grob_From_Str(stcom, False, "")
                    Else
                        respo = MsgBox("Selected code not GROB code", MsgBoxStyle.Exclamation, "Display selected GROB")
                    End If
                Else
                    respo = MsgBox("No code selected", MsgBoxStyle.Exclamation, "Display selected GROB")
                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Loads the file behind the active tab into the GROB editor. The tab must be a GROB tab, not
    ''' the tab titled "Project Grobs", and not read-only.
    ''' </summary>
    Public Sub Edit_Grob()
        Dim respo As Object
        Dim currentEditTabIndex As Integer
        Dim resultDialog As DialogResult
        Dim tabPage As TabPage
        Dim grobSpacePageString As String = "Project Grobs"

        currentEditTabIndex = dradetix2frm.tabVarEditor.SelectedIndex

        If currentEditTabIndex <> -1 Then
            tabPage = dradetix2frm.tabVarEditor.TabPages(currentEditTabIndex)
            ' Because this uses And rather than AndAlso, both conditions are always evaluated.
            If vareditorinfo(currentEditTabIndex).isGrob = True And (tabPage.Text <> grobSpacePageString) Then
                If vareditorinfo(currentEditTabIndex).isReadOnly = False Then
                    SetToolView(VIEW_GROB_EDITOR)
                    ' A grob_dirty of -1, the VB value of True, marks unsaved edits, so the user
                    ' must confirm before they are overwritten.
                    If grob_dirty = -1 Then
                        resultDialog = MessageBox.Show("GROB Space has been edited." + vbCrLf + _
                        "OK to load GROB file?", "Load GROB", MessageBoxButtons.YesNo, _
                        MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                        If resultDialog = DialogResult.No Then
                            Exit Sub
                        End If
                    End If

                    If mpx = 0 Then
                        respo = MsgBox("Will load at (0,0)", MsgBoxStyle.Exclamation + MsgBoxStyle.OkCancel, "No load point selected!")
                        If respo = MsgBoxResult.Cancel Then Exit Sub
                    End If

                    'display grob space WITHOUT displaying the data
                    'in the text box
                    Read_GrobData(vareditorinfo(currentEditTabIndex).filePath, False)
                    ' Cleared after the load so the next load does not prompt for these contents.
                    grob_dirty = 0

                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' Writes the drive list and then the folders of A:\ to the console. Errors are printed and
    ''' never rethrown.
    ''' </summary>
    Public Sub TestFileSystem()

        ' get all the logical drives
        Try
            Dim str As String
            Dim drives As String() = Directory.GetLogicalDrives()
            For Each str In drives
                Console.WriteLine(str)
            Next str
        Catch e As IOException
            Console.WriteLine("An I/O error occurs.")
        Catch e As System.Security.SecurityException
            Console.WriteLine("The caller does not have the required permission.")
        End Try

        ' get all the directories under the A:\ drive.
        Try
            ' With no disk or no A: drive, GetDirectories throws and the general handler below
            ' prints the failure.
            Dim drives As String() = Directory.GetDirectories("A:\")
            Dim str As String
            For Each str In drives
                Console.WriteLine(str)
            Next str
        Catch e As System.Exception
            Console.WriteLine("The process failed: {0}", e.ToString())
        End Try

    End Sub

    ''' <summary>
    ''' Returns False after an error box when the drive list cannot be read; the comments below
    ''' treat that as fatal. Otherwise it adds a root node for each drive except A:\, with the names
    ''' of that drive's immediate folders as child nodes.
    ''' </summary>
    Public Function SetUpDriveDirNodes() As Boolean
        'sets up the treeview project control at form load
        'special code to handle the a drive in order to avoid making
        'annoying click noises from the floppy disk drive

        Dim nodeText As String
        Dim sarr() As String
        Dim strarr() As String

        Dim status As Boolean = True

        Try
            strarr = Directory.GetLogicalDrives()
        Catch e As System.IO.IOException
            MessageBox.Show("An I/O error occurs." + vbCrLf + _
                "UEdit will close. Sorry for the inconvenience.", _
                "Find Drives", MessageBoxButtons.OK, MessageBoxIcon.Error)

            status = False
        Catch e As System.Security.SecurityException
            MessageBox.Show("Permission denied." + vbCrLf + _
                "UEdit will close.  Sorry for the inconvenience.", _
                "Find Drives", MessageBoxButtons.OK, MessageBoxIcon.Error)

            status = False
        Catch e As System.Exception
            MessageBox.Show("An unknown exception occurs." + vbCrLf + _
                "UEdit will close. Sorry for the inconvenience.", _
                "Find Drives", MessageBoxButtons.OK, MessageBoxIcon.Error)

            status = False
        End Try

        If status = False Then
            ' Returning here keeps the loop below from running over a null strarr.
            Return status       'this is a fatal error and application will close
        End If

        ' Guards against a null result even though no exception was raised.
        If strarr Is Nothing Then
            MessageBox.Show("An unknown error occurs." + vbCrLf + _
                "UEdit will close. Sorry for the inconvenience.", _
                "Find Drives", MessageBoxButtons.OK, MessageBoxIcon.Error)

            status = False
            Return status       'this is a fatal error and application will close

        End If

        Dim f, t As Integer

        ' t is one more than the index of the node just added. It grows only when a node is added,
        ' so skipping A:\ keeps it aligned. Nodes(t - 1) is that node only if the tree starts
        ' empty.
        t = 1
        Dim car As String
        For Each car In strarr
            ' The match is exact, so only the string "A:\" is skipped.
            If car <> "A:\" Then
                ' create a node at root
                dradetix2frm.treeViewDRADETIX2.Nodes.Add(New TreeNode(car))

                ' set the view ...
                dradetix2frm.treeViewDRADETIX2.Nodes(t - 1).ImageIndex = 0
                dradetix2frm.treeViewDRADETIX2.Nodes(t - 1).SelectedImageIndex = 0

                Dim supported As Boolean = True
                'First find all subdirectories in current drive
                Try
                    ' Drives that cannot be listed, such as an empty card reader, get no child
                    ' nodes instead of stopping the setup.
                    sarr = Directory.GetDirectories(car)
                    supported = True

                Catch
                    supported = False
                End Try

                If supported = True AndAlso sarr.Length <> 0 Then
                    'add subdirectories of current level
                    For Each dir As String In sarr
                        ' For "C:\Windows" the last separator is at index 2, so f is 4 and
                        ' Mid("C:\Windows", 4, 7) gives "Windows".
                        f = dir.LastIndexOf(IO.Path.DirectorySeparatorChar) + 2
                        nodeText = Mid(dir, f, Len(dir) - f + 1)
                        dradetix2frm.treeViewDRADETIX2.Nodes(t - 1).Nodes.Add(New TreeNode(nodeText))
                    Next
                End If
                t += 1
            End If
        Next car

        Return status
    End Function

#End Region


#Region "Project, file and calc views"

    ''' <summary>
    ''' Shows the view panel with the tree and a plain list for browsing files to download.
    ''' </summary>
    Public Sub SetUpListViewForDownloadFile()
        dradetix2frm.panelProject.Enabled = False
        dradetix2frm.panelProject.Visible = False
        dradetix2frm.panelView.Enabled = True
        dradetix2frm.panelView.Visible = True
        dradetix2frm.treeViewDRADETIX2.Visible = True

        ' change the view
        dradetix2frm.listViewDRADETIX2.View = View.List
        dradetix2frm.lblViewType.Text = "File View"
    End Sub

    ''' <summary>
    ''' Same panel layout as the file view, but with large icons for a download project.
    ''' </summary>
    Public Sub SetUpListViewForDownloadProject()
        dradetix2frm.panelProject.Enabled = False
        dradetix2frm.panelProject.Visible = False
        dradetix2frm.panelView.Enabled = True
        dradetix2frm.panelView.Visible = True
        dradetix2frm.treeViewDRADETIX2.Visible = True

        ' change the view
        dradetix2frm.listViewDRADETIX2.View = View.LargeIcon
        dradetix2frm.lblViewType.Text = "Download Project View"
    End Sub

    ''' <summary>
    ''' Leaves the tree's visibility alone; SetUpView hides the tree itself before calling this.
    ''' </summary>
    Public Sub SetUpListViewForDownloadFileFromCalc()
        dradetix2frm.panelProject.Enabled = False
        dradetix2frm.panelProject.Visible = False
        dradetix2frm.panelView.Enabled = True
        dradetix2frm.panelView.Visible = True

        ' change the view
        dradetix2frm.listViewDRADETIX2.View = View.LargeIcon
        dradetix2frm.lblViewType.Text = "File(s) From Calc View"
    End Sub

    ''' <summary>
    ''' Swaps to the project panel and keeps the tree visible.
    ''' </summary>
    Public Sub SetUpProjectView()
        dradetix2frm.panelView.Enabled = False
        dradetix2frm.panelView.Visible = False
        dradetix2frm.panelProject.Enabled = True
        dradetix2frm.panelProject.Visible = True
        dradetix2frm.treeViewDRADETIX2.Visible = True
        dradetix2frm.lblViewType.Text = "Project View"
    End Sub

#End Region


    ''' <summary>
    ''' Each view has an icon pair in imgLstView0: the normal image at an even index and the
    ''' highlighted one right after it (0/1, 2/3, 4/5, 6/7). This first Select puts the outgoing
    ''' view back to its normal image.
    ''' </summary>
    Public Sub SetUpView(ByVal viewType As Integer)

        Select Case viewMode
            Case PROJECT_VIEW
                dradetix2frm.pictBoxProjectView.Image = dradetix2frm.imgLstView0.Images(0)
            Case DOWNLOAD_PROJECT_VIEW
                dradetix2frm.pictBoxDownloadProjView.Image = dradetix2frm.imgLstView0.Images(2)
            Case DOWNLOAD_FILE_VIEW
                dradetix2frm.pictBoxDownloadFileView.Image = dradetix2frm.imgLstView0.Images(4)
            Case DOWNLOAD_FILE_FROM_CALC_VIEW
                dradetix2frm.pictBoxFromToCalcView.Image = dradetix2frm.imgLstView0.Images(6)
        End Select


        ' The new mode is stored only after the old icon is reset, since that step reads viewMode.
        viewMode = viewType

        ' Re-enabled on every switch because the calculator view disables the tree.
        dradetix2frm.treeViewDRADETIX2.Enabled = True

        Select Case viewMode
            Case PROJECT_VIEW
                SetUpProjectView()
                dradetix2frm.pictBoxProjectView.Image = dradetix2frm.imgLstView0.Images(1)
                dradetix2frm.lblRecentProjects.Visible = True
            Case DOWNLOAD_PROJECT_VIEW
                dradetix2frm.lblRecentProjects.Visible = False
                SetUpListViewForDownloadProject()
                dradetix2frm.pictBoxDownloadProjView.Image = dradetix2frm.imgLstView0.Images(3)
                ' The flag is consumed here, so the last project is reloaded only on the first
                ' switch after opening it.
                If selectDownloadProjectViewForOpenedProject = True Then
                    selectDownloadProjectViewForOpenedProject = False
                    If projectPath <> "" Then
                        SetUpProjectViewForLastProject(projectPath)
                    End If
                End If

                ' Refreshes the list from the tree selection, which may be Nothing.
                Display_File_Or_Project_View(dradetix2frm.treeViewDRADETIX2.SelectedNode)

            Case DOWNLOAD_FILE_VIEW
                dradetix2frm.lblRecentProjects.Visible = False
                SetUpListViewForDownloadFile()
                dradetix2frm.pictBoxDownloadFileView.Image = dradetix2frm.imgLstView0.Images(5)
                Display_File_Or_Project_View(dradetix2frm.treeViewDRADETIX2.SelectedNode)
            Case DOWNLOAD_FILE_FROM_CALC_VIEW
                dradetix2frm.lblRecentProjects.Visible = False
                dradetix2frm.treeViewDRADETIX2.Enabled = False
                dradetix2frm.treeViewDRADETIX2.Visible = False
                SetUpListViewForDownloadFileFromCalc()
                dradetix2frm.pictBoxFromToCalcView.Image = dradetix2frm.imgLstView0.Images(7)

                ' The calculator view has no tree, so there is no selected node to pass.
                Display_File_Or_Project_View(Nothing)
        End Select

    End Sub

    ''' <summary>
    ''' Uses the same icon scheme as SetUpView: 10/11 for the variable editor and 12/13 for the GROB
    ''' editor. The outgoing tool's icon is reset before toolMode changes.
    ''' </summary>
    Public Sub SetToolView(ByVal toolType As Integer)

        Select Case toolMode
            Case VIEW_VAR_EDITOR
                dradetix2frm.pictBoxViewVarEditor.Image = dradetix2frm.imgLstView0.Images(10)
            Case VIEW_GROB_EDITOR
                dradetix2frm.pictBoxViewGrobEditor.Image = dradetix2frm.imgLstView0.Images(12)
        End Select


        toolMode = toolType

        Select Case toolMode
            Case VIEW_VAR_EDITOR
                dradetix2frm.pictBoxViewVarEditor.Image = dradetix2frm.imgLstView0.Images(11)

                dradetix2frm.panelGrobEditor.Enabled = False
                dradetix2frm.panelGrobEditor.Visible = False
                dradetix2frm.panelVarEditor.Enabled = True
                dradetix2frm.panelVarEditor.Visible = True

                ' When gvarEditorPage is nonzero and a tab is selected, focus returns to that
                ' tab's first control.
                If gvarEditorPage <> 0 Then
                    Dim currentEditTabIndex As Integer
                    currentEditTabIndex = dradetix2frm.tabVarEditor.SelectedIndex
                    If currentEditTabIndex <> -1 Then
                        dradetix2frm.tabVarEditor.TabPages(currentEditTabIndex).Controls(0).Focus()
                    End If
                End If
            ' The GROB editor needs no focus step here; its caller loads the data after the
            ' switch.
            Case VIEW_GROB_EDITOR
                dradetix2frm.pictBoxViewGrobEditor.Image = dradetix2frm.imgLstView0.Images(13)

                dradetix2frm.panelVarEditor.Enabled = False
                dradetix2frm.panelVarEditor.Visible = False
                dradetix2frm.panelGrobEditor.Enabled = True
                dradetix2frm.panelGrobEditor.Visible = True

        End Select

    End Sub

End Module
