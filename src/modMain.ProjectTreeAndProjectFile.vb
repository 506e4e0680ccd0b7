' Builds the project tree on the main form and reads and writes the project file behind it. The
' tree has three fixed root nodes at indexes 0, 1 and 2, for plain variables, GROB variables and
' GROB support variables. Each child node's index plus one is its slot in the matching 1-based
' global arrays of paths, names and edit dates, so SetUpProjectViewNodes must rebuild the tree
' whenever those arrays change. Variables are opened, from one node or from the whole tree, by
' joining folder and name and passing the result to Open_Var. SaveProject picks a file name and
' hands the arrays to SaveProjectFile, and UpdateLastDownloadProjectFile rereads that same file
' layout to stamp a new download date.
Option Strict Off
Option Explicit On

Partial Module modMain


    Sub OpenAllProjectVariables()
        'opens a variable for every variable that is
        'included in the project file - and made part
        'of the project tree on the left part of the
        'development screen

        ' NOTE: This also attempts to open a variable
        ' for every GROB reference variable. Some of
        ' these variables may actually already be open,
        ' so a check for an already open version of the
        ' variable must be implemented in the opening
        ' procedure.

        Dim nodeIndex As Integer
        Dim t As TreeNode
        Dim tView As TreeView
        Dim trNodes As TreeNodeCollection

        ' grob_merge_mode is forced to MERGE_MODE_REPL only while the project opens and is put
        ' back afterwards, so the user's own setting survives.
        Dim save_grob_merge_mode As Integer
        save_grob_merge_mode = grob_merge_mode
        grob_merge_mode = MERGE_MODE_REPL

        tView = dradetix2frm.treeViewProject
        dradetix2frm.Cursor = Cursors.WaitCursor

        ' Support variables are opened first, then GROB variables, then plain ones; child index 0
        ' maps to array slot 1.
        trNodes = tView.Nodes(2).Nodes


        ' An empty category just skips its loop.
        If trNodes Is Nothing Then
        Else
            For Each t In trNodes
                nodeIndex = t.Index
                Call Open_Var(var_path_grob_support(nodeIndex + 1) & IO.Path.DirectorySeparatorChar & var_name_grob_support(nodeIndex + 1))

            Next
        End If

        trNodes = tView.Nodes(1).Nodes
        If trNodes Is Nothing Then
        Else
            For Each t In trNodes
                nodeIndex = t.Index
                Call Open_Var(var_path_grob(nodeIndex + 1) & IO.Path.DirectorySeparatorChar & var_name_grob(nodeIndex + 1))
            Next
        End If

        trNodes = tView.Nodes(0).Nodes
        If trNodes Is Nothing Then
        Else
            For Each t In trNodes
                nodeIndex = t.Index
                Call Open_Var(var_path_var(nodeIndex + 1) & IO.Path.DirectorySeparatorChar & var_name_var(nodeIndex + 1))
            Next
        End If

        ' The portfolio display is refreshed only after every variable is open, and before the
        ' merge mode is restored.
        Call Display_Project_Grob_Portfolio()

        dradetix2frm.Cursor = Cursors.Default

        grob_merge_mode = save_grob_merge_mode
    End Sub

    ''' <summary>
    ''' Handler for the first context menu item, wired in SetUpProjectViewNodes; it opens whichever
    ''' node is currently selected.
    ''' </summary>
    Sub treeViewProjectmenuItem1_click(ByVal sender As Object, ByVal e As EventArgs)
        Dim selNode As TreeNode
        Dim tView As TreeView

        tView = dradetix2frm.treeViewProject
        selNode = tView.SelectedNode
        Call treeViewProjectOpenVar(selNode)
    End Sub

    ''' <summary>
    ''' Handler for the second context menu item; the removal itself is done by
    ''' RemoveSelectedVarFromProject.
    ''' </summary>
    Sub treeViewProjectmenuItem2_click(ByVal sender As Object, ByVal e As EventArgs)
        Call RemoveSelectedVarFromProject()
    End Sub

    ''' <summary>
    ''' No selection and root nodes do nothing. The parent's caption picks the array set, so these
    ''' strings must match the captions given in SetUpProjectViewNodes; any other parent, which in
    ''' that tree is only "Project GROB Designs", falls through to the support arrays.
    ''' </summary>
    Sub treeViewProjectOpenVar(ByVal selNode As TreeNode)

        Dim varNum As Integer

        If selNode Is Nothing Then
        Else
            If selNode.Parent Is Nothing Then
            Else
                If selNode.Parent.Text = "Non-GROB Variables" Then
                    varNum = selNode.Index
                    Call Open_Var(var_path_var(varNum + 1) & IO.Path.DirectorySeparatorChar & var_name_var(varNum + 1))
                Else
                    If selNode.Parent.Text = "GROB Variables" Then
                        varNum = selNode.Index
                        Call Open_Var(var_path_grob(varNum + 1) & IO.Path.DirectorySeparatorChar & var_name_grob(varNum + 1))
                    Else
                        varNum = selNode.Index
                        Call Open_Var(var_path_grob_support(varNum + 1) & IO.Path.DirectorySeparatorChar & var_name_grob_support(varNum + 1))
                    End If
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Runs each time the menu pops up, so the items follow the current selection: both are hidden
    ''' and disabled unless a child node is selected, because a root node stands for a whole
    ''' category and has no variable behind it.
    ''' </summary>
    Sub treeViewProjectContextMenuPopupEventHandler(ByVal sender As Object, ByVal e As EventArgs)
        Dim tView As TreeView
        Dim selNode As TreeNode
        Dim cntxMenu As ContextMenu

        tView = dradetix2frm.treeViewProject
        selNode = tView.SelectedNode
        cntxMenu = tView.ContextMenu

        If selNode Is Nothing Then
            cntxMenu.MenuItems(0).Visible = False
            cntxMenu.MenuItems(1).Visible = False
            cntxMenu.MenuItems(0).Enabled = False
            cntxMenu.MenuItems(1).Enabled = False
        Else
            If selNode.Parent Is Nothing Then
                cntxMenu.MenuItems(0).Visible = False
                cntxMenu.MenuItems(1).Visible = False
                cntxMenu.MenuItems(0).Enabled = False
                cntxMenu.MenuItems(1).Enabled = False
            Else
                cntxMenu.MenuItems(0).Visible = True
                cntxMenu.MenuItems(1).Visible = True
                cntxMenu.MenuItems(0).Enabled = True
                cntxMenu.MenuItems(1).Enabled = True
                cntxMenu.MenuItems(0).Text = "Open Variable"
                cntxMenu.MenuItems(1).Text = ""
                ' A project with no name yet is shown as 'New' in the removal caption.
                If projectName = "" Then
                    cntxMenu.MenuItems(1).Text = "Remove Variable From Project 'New'"
                Else
                    cntxMenu.MenuItems(1).Text = "Remove Variable From Project '" & projectName & "'"
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Refills the command list view from hp4xcmdlst in array order; BeginUpdate and EndUpdate hold
    ''' back redrawing while items are added, and the view is scrolled back to the first item.
    ''' </summary>
    Sub SetUpCommandFunctionList()

        Dim c As Object
        dradetix2CmdListfrm.listviewCommands.BeginUpdate()
        dradetix2CmdListfrm.listviewCommands.Items.Clear()
        For c = 0 To hp4xcmdlst.Length - 1

            dradetix2CmdListfrm.listviewCommands.Items.Add(hp4xcmdlst(c))
        Next
        dradetix2CmdListfrm.listviewCommands.Items(0).EnsureVisible()
        dradetix2CmdListfrm.listviewCommands.EndUpdate()

    End Sub


    ''' <summary>
    ''' Rebuilds the tree from scratch out of the global counts and arrays. Each call builds a new
    ''' context menu with both items and the popup handler and assigns it to the tree, so the menu
    ''' from an earlier call is replaced rather than added to.
    ''' </summary>
    Sub SetUpProjectViewNodes()

        Dim counter As Integer
        Dim cntxMenu As New ContextMenu()
        Dim menuItem1 As New MenuItem()
        Dim menuItem2 As New MenuItem()

        dradetix2frm.Cursor = Cursors.WaitCursor
        dradetix2frm.treeViewProject.BeginUpdate()
        dradetix2frm.treeViewProject.Nodes.Clear()
        dradetix2frm.treeViewProject.ContextMenu = cntxMenu

        With dradetix2frm.treeViewProject.ContextMenu

            .MenuItems.Add(menuItem1)
            .MenuItems.Add(menuItem2)
            AddHandler menuItem1.Click, AddressOf treeViewProjectmenuItem1_click
            AddHandler menuItem2.Click, AddressOf treeViewProjectmenuItem2_click
            AddHandler cntxMenu.Popup, AddressOf treeViewProjectContextMenuPopupEventHandler

        End With

        'Set the 0 level nodes based upon variable types in the project

        dradetix2frm.treeViewProject.Nodes.Add(New TreeNode("Non-GROB Variables"))
        ' Root order fixes the indexes used by OpenAllProjectVariables: 0 plain, 1 GROB, 2
        ' support.
        dradetix2frm.treeViewProject.Nodes.Add(New TreeNode("GROB Variables"))
        dradetix2frm.treeViewProject.Nodes.Add(New TreeNode("Project GROB Designs"))


        'Set the variable names on the 1 level nodes - the variable nodes

        If num_var_var Then
            ' A zero count skips the category and leaves its root node empty. Child node counter -
            ' 1 holds array slot counter.
            For counter = 1 To num_var_var
                dradetix2frm.treeViewProject.Nodes(0).Nodes.Add(New TreeNode(var_name_var(counter)))
                ' Image 3 marks a variable whose edit date is not later than the last download and
                ' is not the fixed sentinel date; anything else gets image 5. For example, edit
                ' ticks 100 with last-download ticks 200 give image 3, while edit ticks 300 give
                ' image 5.
                If var_edited_date_var(counter).Ticks <= prj_last_sent_date.Ticks And var_edited_date_var(counter) <> #1/1/1990# Then
                    dradetix2frm.treeViewProject.Nodes(0).Nodes(counter - 1).ImageIndex = 3
                    dradetix2frm.treeViewProject.Nodes(0).Nodes(counter - 1).SelectedImageIndex = 3
                Else
                    dradetix2frm.treeViewProject.Nodes(0).Nodes(counter - 1).ImageIndex = 5
                    dradetix2frm.treeViewProject.Nodes(0).Nodes(counter - 1).SelectedImageIndex = 5
                End If
            Next
        End If

        If num_var_grob Then
            For counter = 1 To num_var_grob
                dradetix2frm.treeViewProject.Nodes(1).Nodes.Add(New TreeNode(var_name_grob(counter)))
                ' Same test for GROB variables, with images 4 and 6.
                If var_edited_date_grob(counter).Ticks <= prj_last_sent_date.Ticks And var_edited_date_grob(counter) <> #1/1/1990# Then
                    dradetix2frm.treeViewProject.Nodes(1).Nodes(counter - 1).ImageIndex = 4
                    dradetix2frm.treeViewProject.Nodes(1).Nodes(counter - 1).SelectedImageIndex = 4
                Else
                    dradetix2frm.treeViewProject.Nodes(1).Nodes(counter - 1).ImageIndex = 6
                    dradetix2frm.treeViewProject.Nodes(1).Nodes(counter - 1).SelectedImageIndex = 6
                End If
            Next
        End If

        If num_var_grob_ref Then
            For counter = 1 To num_var_grob_ref
                dradetix2frm.treeViewProject.Nodes(2).Nodes.Add(New TreeNode(var_name_grob_support(counter)))
                ' Support variables get no date test here and always show image 4.
                dradetix2frm.treeViewProject.Nodes(2).Nodes(counter - 1).ImageIndex = 4
                dradetix2frm.treeViewProject.Nodes(2).Nodes(counter - 1).SelectedImageIndex = 4
            Next
        End If

        ' Every category is expanded and the view scrolls to the first root.
        dradetix2frm.treeViewProject.ExpandAll()
        dradetix2frm.treeViewProject.Nodes(0).EnsureVisible()
        dradetix2frm.Cursor = Cursors.Default
        dradetix2frm.treeViewProject.EndUpdate()
    End Sub

    'Non- Grob Variables

    'Grob Variables

    'Grob Reference Variables

    Sub SaveProjectDisplayStatus()
        ' Shows image 1 of the save-state list while the project has unsaved changes and image 0
        ' otherwise.
        If projectUpdated Then
            dradetix2frm.pictBoxSaveProject.Image = dradetix2frm.imgLstSaveProject.Images(1)
            Exit Sub
        End If
        dradetix2frm.pictBoxSaveProject.Image = dradetix2frm.imgLstSaveProject.Images(0)
    End Sub

    ''' <summary>
    ''' Returns True only when a file was actually written. When projectUpdated is not set, nothing
    ''' is saved, a message is shown and False is returned.
    ''' </summary>
    Function SaveProject(ByVal saveAsFlag As Boolean) As Boolean
        'Saves the project to disk. If the project was loaded
        'into RAM and thus has no global path set, or has been
        'saved to disk as a user-rpl (.hpx file) then a save q
        'command form is shown. Other wise just the project file is
        'resaved

        'Check to see if the current project has been modified
        'from the saved version of the project file
        Dim saveName As String
        If projectUpdated Then
            'Yeah we have a project open.

            If projectName = "" Then
                ' A project with no name has never been saved, so the user must be asked for a
                ' file.
                saveAsFlag = True
            End If

            If projectPath <> "" Then
                ' A path ending in .hpx, in any letter case, is not rewritten in place; a new .hp2
                ' file is asked for instead.
                If Right(LCase(projectPath), 4) = ".hpx" Then
                    saveAsFlag = True
                End If
            End If

            If saveAsFlag Then
                'Yeah its the first time saving to disk
                'So we need a file name to save to.
                dradetix2frm.SaveFileDialogHP4XVar.Filter = "User-RPL Project (*.hp2)|*.hp2"
                dradetix2frm.SaveFileDialogHP4XVar.Title = "Save User-RPL Project"
                ' Cancelling the dialog, or an empty file name, leaves saveName empty, which skips
                ' the save and returns False.
                If dradetix2frm.SaveFileDialogHP4XVar.ShowDialog() = DialogResult.OK And dradetix2frm.SaveFileDialogHP4XVar.FileName.Length > 0 Then
                    saveName = dradetix2frm.SaveFileDialogHP4XVar.FileName
                Else
                    saveName = ""
                End If
            Else
                saveName = projectPath
            End If

            SaveProject = False

            If saveName <> "" Then
                Dim i As Integer
                projectPath = saveName
                ' The last four characters are dropped as the extension, then everything up to the
                ' last separator: "C:\proj\demo.hp2" becomes "C:\proj\demo", LastIndexOf gives 7,
                ' i is 9, and Mid from 9 for 4 characters gives "demo".
                projectName = Mid(saveName, 1, Len(saveName) - 4)
                i = projectName.LastIndexOf(IO.Path.DirectorySeparatorChar) + 2
                projectName = Mid(projectName, i, Len(projectName) - i + 1)
                ' A file that could not be written leaves the project unsaved.
                If Not SaveProjectFile(saveName) Then Exit Function

                ' Only after a successful write are the unsaved flag cleared, the save icon
                ' refreshed and the name label and its tooltip updated.
                projectUpdated = False
                SaveProjectDisplayStatus()
                dradetix2frm.lblProjectName.Text = projectName
                dradetix2ToolTip.SetToolTip(dradetix2frm.lblProjectName, projectPath)

                SaveProject = True
                ' Only a save-as adds the file to the recent list; a plain resave does not.
                If saveAsFlag Then AddToRecentProjectList(projectPath)
            End If
        Else
            MessageBox.Show("Current project not updated!", "Save Project", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        End If
    End Function

    ''' <summary>
    ''' Rewrites fprojName with the download date set to now and every other field carried over
    ''' unchanged. The whole file is first read into local arrays in the order SaveProjectFile
    ''' writes it: the date, the GROB design file number, then for each of the three categories a
    ''' count followed by path, name and edit date per entry.
    ''' </summary>
    Function UpdateLastDownloadProjectFile(ByVal fprojName As String) As Boolean
        'Rewrites the project file with the current date as the
        'project last downloaded date

        Dim i
        Dim projlastsentdate As Date
        Dim grobDesignFileNum As Integer
        Dim numvarvar As Integer
        Dim varnamevar() As String
        Dim vareditedvar() As System.DateTime
        Dim varpathvar() As String
        Dim numvargrob As Integer
        Dim varnamegrob() As String
        Dim vareditedgrob() As System.DateTime
        Dim varpathgrob() As String
        Dim numvargrobsupport As Integer
        Dim varnamegrobsupport() As String
        Dim vareditedgrobsupport() As System.DateTime
        Dim varpathgrobsupport() As String

        ' Arrays start with one unused slot so a zero count still leaves them valid; entries use
        ' slots 1 to the count.
        ReDim varnamevar(0 To 0)
        ReDim vareditedvar(0 To 0)
        ReDim varpathvar(0 To 0)
        ReDim varnamegrob(0 To 0)
        ReDim vareditedgrob(0 To 0)
        ReDim varpathgrob(0 To 0)
        ReDim varnamegrobsupport(0 To 0)
        ReDim vareditedgrobsupport(0 To 0)
        ReDim varpathgrobsupport(0 To 0)

        Try
            FileOpen(1, fprojName, OpenMode.Input)
            Input(1, projlastsentdate)
            Input(1, grobDesignFileNum)
            Input(1, numvarvar)

            ' A count of zero means no entries follow in the file for that category.
            If numvarvar Then
                ReDim varnamevar(0 To numvarvar)
                ReDim varpathvar(0 To numvarvar)
                ReDim vareditedvar(0 To numvarvar)
                For i = 1 To numvarvar
                    Input(1, varpathvar(i))
                    Input(1, varnamevar(i))
                    Input(1, vareditedvar(i))
                Next

            End If
            Input(1, numvargrob)
            If numvargrob Then
                ReDim varnamegrob(0 To numvargrob)
                ReDim varpathgrob(0 To numvargrob)
                ReDim vareditedgrob(0 To numvargrob)
                For i = 1 To numvargrob
                    Input(1, varpathgrob(i))
                    Input(1, varnamegrob(i))
                    Input(1, vareditedgrob(i))
                Next

            End If

            Input(1, numvargrobsupport)
            If numvargrobsupport Then
                ReDim varnamegrobsupport(0 To numvargrobsupport)
                ReDim varpathgrobsupport(0 To numvargrobsupport)
                ReDim vareditedgrobsupport(0 To numvargrobsupport)

                For i = 1 To numvargrobsupport
                    Input(1, varpathgrobsupport(i))
                    Input(1, varnamegrobsupport(i))
                    Input(1, vareditedgrobsupport(i))
                Next
            End If
        Catch
            MsgBox("Error opening User-RPL project!", MsgBoxStyle.Exclamation, "Update project data")
            ' A project not read whole is not rewritten.
            Exit Function
        Finally
            ' Finally closes file number 1 even when the Catch block exits the function.
            FileClose(1)
        End Try

        ' The global date and the status label change before the rewrite, so they show the new
        ' date even if writing fails.
        prj_last_sent_date = Date.Now
        projlastsentdate = Date.Now
        dradetix2frm.lblPrjLastSent.Text = "Project Last Downloaded: " & projlastsentdate.ToString

        Try
            ' Opening for output empties the file, so the rewrite must put back every field read
            ' above, in the same order.
            FileOpen(1, fprojName, OpenMode.Output)
            Write(1, projlastsentdate)
            Write(1, grobDesignFileNum)
            Write(1, numvarvar)

            If numvarvar Then
                For i = 1 To numvarvar
                    Write(1, varpathvar(i))
                    Write(1, varnamevar(i))
                    Write(1, vareditedvar(i))
                Next
            End If

            Write(1, numvargrob)
            If numvargrob Then
                For i = 1 To numvargrob
                    Write(1, varpathgrob(i))
                    Write(1, varnamegrob(i))
                    Write(1, vareditedgrob(i))
                Next
            End If

            Write(1, numvargrobsupport)

            If numvargrobsupport Then
                For i = 1 To numvargrobsupport
                    Write(1, varpathgrobsupport(i))
                    Write(1, varnamegrobsupport(i))
                    Write(1, vareditedgrobsupport(i))
                Next
            End If


        Catch
            MsgBox("Error saving User-RPL project!", MsgBoxStyle.Exclamation, "Update project data")
        Finally
            FileClose(1)
        End Try
    End Function

    ''' <summary>
    ''' Writes the project file in the layout that UpdateLastDownloadProjectFile reads back, using
    ''' Write so each field is delimited for Input. Returns True only if every write succeeds; on
    ''' any error a message is shown, the file is closed and False is returned.
    ''' </summary>
    Function SaveProjectFile(ByVal fprojName As String) As Boolean
        'Saves the project file

        'Save the HP4X variables

        Dim projDirectory As String
        Dim lastSlash As Object
        Dim i As Integer

        Try
            FileOpen(1, fprojName, OpenMode.Output)

            ' lastSlash is a 1-based position.
            ' For "C:\proj\demo.hp2", LastIndexOf is 7, so lastSlash = 9 and projDirectory =
            ' Mid(..., 1, 7) = "C:\proj", with no trailing slash.
            lastSlash = fprojName.LastIndexOf(IO.Path.DirectorySeparatorChar) + 2
            projDirectory = Mid(fprojName, 1, lastSlash - 2)

            ' The first two fields are the last download date and the GROB design file number;
            ' each category then follows as a count and one path, name and edit date per entry.
            Write(1, prj_last_sent_date)
            Write(1, grob_design_file_num)
            Write(1, num_var_var)

            If num_var_var Then
                For i = 1 To num_var_var
                    ' A variable stored in the project file's own folder is written with an empty
                    ' path, so only paths to other folders are saved in full.
                    If projDirectory = var_path_var(i) Then
                        Write(1, "") 'ZIP PATH
                    Else
                        Write(1, var_path_var(i)) 'ZIP PATH
                    End If

                    Write(1, var_name_var(i))
                    Write(1, var_edited_date_var(i))
                Next
            End If

            Write(1, num_var_grob)
            If num_var_grob Then
                For i = 1 To num_var_grob
                    If projDirectory = var_path_grob(i) Then
                        Write(1, "") 'ZIP PATH
                    Else
                        Write(1, var_path_grob(i)) 'ZIP PATH
                    End If

                    Write(1, var_name_grob(i))
                    Write(1, var_edited_date_grob(i))
                Next
            End If

            Write(1, num_var_grob_ref)
            If num_var_grob_ref Then
                For i = 1 To num_var_grob_ref
                    ' Support entries keep their own edit dates in the file even though the tree
                    ' shows no date state for them.
                    If projDirectory = var_path_grob_support(i) Then
                        Write(1, "") 'ZIP PATH
                    Else
                        Write(1, var_path_grob_support(i)) 'ZIP PATH
                    End If

                    Write(1, var_name_grob_support(i))
                    Write(1, var_edited_date_grob_support(i))
                Next
            End If
            ' Set only after the last entry is written, so an error part-way leaves the result
            ' False.
            SaveProjectFile = True

        Catch
            MsgBox("Error saving User-RPL project!", MsgBoxStyle.Exclamation, "Save Project")
        Finally
            ' File number 1 is closed on every path, so later FileOpen(1, ...) calls in this
            ' module can reuse it.
            FileClose(1)
        End Try

    End Function

End Module
