' Project and view jobs. Dialogs and MessageBoxes (Save As, Open/Add Item file dialogs, "Add as GROB Variable?",
' "Remove ...?", "Clear history?") are never reached: the routines behind them are called with paths.
<Collection("UEdit")>
Public Class ProjectTests
    ''' <summary>
    ''' Non-public instance members, used to reach the protected On... methods of Form, ListView and
    ''' ContextMenu below.
    ''' </summary>
    Private Const Flags As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance

    <Fact>
    Public Sub NewOpenSaveProjectAndOldHpx()
        StartedProgram.Run(
            Sub()
                Dim dir As String = StartedProgram.TempFolder()
                ' Build leaves dir with PROGA, sub/PROGB, PIC and Demo.hp2, and no project open.
                Dim prj As String = Build(dir, "Demo")
                OpenProject(prj)
                Assert.Equal("Demo", projectName)
                ' Tree group 0 holds the programs and group 1 the GROBs, in the order they were
                ' added.
                Assert.Equal({"PROGA", "PROGB"}, Names(0))
                Assert.Equal({"PIC"}, Names(1))
                ' Opening the project opens its items in tabs along with a Project Grobs tab;
                ' Subset allows other tabs too.
                Assert.Subset(New HashSet(Of String)({"PROGA", "PROGB", "PIC", "Project Grobs"}), Tabs())
                File.WriteAllText(Path.Combine(dir, "PROGC"), Header & "<< 4 >>")
                ' Adding an item marks the project updated, and the failed save below must leave
                ' that mark.
                Add_Var(dir, "PROGC")
                Dim saved As String = projectPath
                ' A project path in a folder that does not exist makes SaveProject report under
                ' "Save Project" and return False.
                projectPath = Path.Combine(dir, "missing", "Demo.hp2")
                Assert.Equal("Save Project", StartedProgram.Answering(DialogResult.OK, Sub() Assert.False(SaveProject(False))))
                Assert.True(projectUpdated)
                projectPath = saved
                Assert.True(SaveProject(False))
                ' A successful save clears the updated mark.
                Assert.False(projectUpdated)
                Fresh()
                Assert.Empty(Names(0))
                Assert.Empty(Tabs())
                ' Reading the saved file brings back all three programs, and each item keeps its
                ' own folder (the arrays are 1-based).
                OpenProjectFile(prj)
                Assert.Equal({"PROGA", "PROGB", "PROGC"}, Names(0))
                Assert.Equal(Path.Combine(dir, "sub"), var_path_var(2))
                Assert.Equal(dir, var_path_grob(1))
                ' An old .hpx project is written with Write as one record, with PROGA among empty
                ' strings and zeros.
                FileOpen(9, Path.Combine(dir, "Old.hpx"), OpenMode.Output)
                Write(9, 1, "", "PROGA", "", "", "", "", 0, 0, 0, 0)
                FileClose(9)
                Fresh()
                OpenProject(Path.Combine(dir, "Old.hpx"))
                Assert.Equal({"PROGA"}, Names(0))
                ' Opening it converts it: the project now lives at Old.hp2 in the same folder, and
                ' that file is written at once.
                Assert.Equal(Path.Combine(dir, "Old.hp2"), projectPath)
                Assert.True(File.Exists(projectPath))
                Fresh()
            End Sub)
    End Sub

    <Fact>
    Public Sub RecentProjectsKeepTheLastOneInLiteAndReopenIt()
        StartedProgram.Run(
            Sub()
                Dim a As String = Build(StartedProgram.TempFolder(), "Alpha")
                Dim b As String = Build(StartedProgram.TempFolder(), "Beta")
                OpenProject(a)
                OpenProject(b)
                ' Two projects were opened, but the list keeps only the last one, at index 1.
                Assert.Equal(1, gNumRecentProjects)
                Assert.Equal(b, gRecentProjects(1))
                Fresh()
                ' After a new project the Recent Projects menu still has that single entry, and
                ' clicking it reopens the project.
                Assert.Equal(1, dradetix2frm.menuItemRecentProjects.MenuItems.Count)
                dradetix2frm.menuItemRecentProjects.MenuItems(0).PerformClick()
                Assert.Equal(b, projectPath)
                Fresh()
                ' The start panel shows the same project as a label with its name without
                ' extension, and double-clicking the label opens it too.
                Dim lbl As Label = dradetix2frm.panelRecentProjects.Controls.OfType(Of Label)().Single()
                Assert.Equal("Beta", lbl.Text)
                Raise(lbl, "OnDoubleClick", EventArgs.Empty)
                Assert.Equal(b, projectPath)
                Fresh()
            End Sub)
    End Sub

    <Fact>
    Public Sub ItemsCloseOpenPortfolioSendOptionAndProjectTree()
        StartedProgram.Run(
            Sub()
                OpenProject(Build(StartedProgram.TempFolder(), "Demo"))
                Dim frm As dradetix2Form = dradetix2frm
                ' Closing all project items leaves no tabs; opening all brings every item back,
                ' plus the Project Grobs tab.
                Raise(frm.pictBoxCloseAllPrjVars, "OnClick", EventArgs.Empty)
                Assert.Empty(Tabs())
                Raise(frm.pictBoxOpenAllVar, "OnClick", EventArgs.Empty)
                Assert.Equal(New HashSet(Of String)({"PROGA", "PROGB", "PIC", "Project Grobs"}), Tabs())
                Raise(frm.pictBoxPrjGrobsPort, "OnClick", EventArgs.Empty)
                Dim port As TabPage = frm.tabVarEditor.TabPages.Cast(Of TabPage)().Single(Function(t) t.Text = "Project Grobs")
                ' The portfolio shows each project GROB's size, read from its "GROB 8 2" text, and
                ' its name in controls 1 and 2.
                Assert.Equal({" 8 x 2 GROB", " PIC"}, {port.Controls(1).Text, port.Controls(2).Text})
                ' Each click toggles the send option.
                Raise(frm.pictBoxSetSendVarOption, "OnClick", EventArgs.Empty)
                Assert.True(sendOnlyUpdatedVars)
                Raise(frm.pictBoxSetSendVarOption, "OnClick", EventArgs.Empty)
                Assert.False(sendOnlyUpdatedVars)
                Close_All_Vars()
                Dim tv As TreeView = frm.treeViewProject
                ' A group node's image follows its state: 1 when collapsed, 2 when expanded.
                tv.Nodes(0).Collapse()
                Assert.Equal(1, tv.Nodes(0).ImageIndex)
                tv.Nodes(0).Expand()
                Assert.Equal(2, tv.Nodes(0).ImageIndex)
                ' Double-clicking a program node opens its tab.
                tv.SelectedNode = tv.Nodes(0).Nodes(1)
                Raise(tv, "OnDoubleClick", EventArgs.Empty)
                Assert.Equal("PROGB", frm.tabVarEditor.SelectedTab.Text)
                tv.SelectedNode = tv.Nodes(1).Nodes(0)
                ' Raising Popup lets the menu's handler set up its entries. On a GROB item the
                ' second entry is visible, and the first opens the item.
                Popup(tv.ContextMenu)
                Assert.True(tv.ContextMenu.MenuItems(1).Visible)
                tv.ContextMenu.MenuItems(0).PerformClick()
                Assert.Equal("PIC", frm.tabVarEditor.SelectedTab.Text)
                tv.SelectedNode = tv.Nodes(1)
                Popup(tv.ContextMenu)
                ' On a group node the second entry is hidden.
                Assert.False(tv.ContextMenu.MenuItems(1).Visible)
                Fresh()
            End Sub)
    End Sub

    <Fact>
    Public Sub ViewsSwitchAndFolderTreeListsFilesAndItsMenuActs()
        StartedProgram.Run(
            Sub()
                Dim dir As String = StartedProgram.TempFolder()
                Dim prj As String = Build(dir, "Demo")
                ' A folder three levels down checks that FolderNode walks and fills the tree as it
                ' goes.
                Dim deep As String = Path.Combine(dir, "a", "b", "c")
                Directory.CreateDirectory(deep)
                File.WriteAllText(Path.Combine(deep, "DEEP"), Header & "<< 5 >>")
                Dim frm As dradetix2Form = dradetix2frm
                Dim cm As ContextMenu = frm.listViewDRADETIX2.ContextMenu
                frm.menuItemViewDownloadFile.PerformClick()
                Assert.Equal("File View", frm.lblViewType.Text)
                ' Selecting a folder node lists that folder's files.
                frm.treeViewDRADETIX2.SelectedNode = FolderNode(deep)
                Assert.Equal({"DEEP"}, ListNames())
                Open_Var(Path.Combine(deep, "DEEP"))
                Assert.Equal("DEEP", frm.tabVarEditor.SelectedTab.Text)
                frm.treeViewDRADETIX2.SelectedNode = FolderNode(dir)
                ' Only files are listed; the folder sub is not.
                Assert.Equal(New HashSet(Of String)({"PROGA", "PIC", "Demo.hp2"}), New HashSet(Of String)(ListNames()))
                frm.listViewDRADETIX2.Items.Cast(Of ListViewItem)().Single(Function(i) i.Text = "PROGA").Selected = True
                Popup(cm)
                ' The add entry names the open project, here the new one that Fresh started.
                Assert.Equal("Add Variable To Project 'New'", cm.MenuItems(1).Text)
                cm.MenuItems(0).PerformClick()
                Assert.Equal("PROGA", frm.tabVarEditor.SelectedTab.Text)
                ' Adding puts PROGA in the program group and switches to the project tree, hiding
                ' the view panel.
                cm.MenuItems(1).PerformClick()
                Assert.Equal({"PROGA"}, Names(0))
                Assert.True(frm.treeViewProject.Visible And Not frm.panelView.Visible)
                Fresh()
                ' The download project view lists only project files.
                Raise(frm.pictBoxDownloadProjView, "OnClick", EventArgs.Empty)
                Assert.Equal("Download Project View", frm.lblViewType.Text)
                frm.treeViewDRADETIX2.SelectedNode = FolderNode(dir)
                Assert.Equal({"Demo.hp2"}, ListNames())
                frm.listViewDRADETIX2.Items(0).Selected = True
                Popup(cm)
                Assert.Equal("Open Project", cm.MenuItems(0).Text)
                ' Its first entry opens the selected project.
                cm.MenuItems(0).PerformClick()
                Assert.Equal(prj, projectPath)
                frm.menuItemViewDownloadFromCalculator.PerformClick()
                Assert.Equal("File(s) From Calc View", frm.lblViewType.Text)
                Assert.False(frm.treeViewDRADETIX2.Visible)
                ' The folder tree is hidden in the calculator view; selecting the root means the
                ' switch below has to select the folder again.
                frm.treeViewDRADETIX2.SelectedNode = frm.treeViewDRADETIX2.Nodes(0)
                frm.menuItemViewDownloadProject.PerformClick()
                ' Switching to the download project view selects the open project's folder, dir,
                ' and lists its project file.
                Assert.Equal(dir, frm.treeViewDRADETIX2.SelectedNode.FullPath.Substring(1))
                Assert.Equal({"Demo.hp2"}, ListNames())
                frm.menuItemViewProject.PerformClick()
                Fresh()
            End Sub)
    End Sub

    <Fact>
    Public Sub DragOutSendsUpdatedVariablesAndDropsSaveAndOpenFiles()
        StartedProgram.Run(
            Sub()
                Dim dir As String = StartedProgram.TempFolder()
                Dim prj As String = Build(dir, "Demo")
                Dim frm As dradetix2Form = dradetix2frm
                frm.menuItemViewDownloadProject.PerformClick()
                frm.treeViewDRADETIX2.SelectedNode = FolderNode(dir)
                ' All project items go out, and PROGB keeps its subfolder in the path relative to
                ' dir.
                Assert.Equal({"PROGA", Path.Combine("sub", "PROGB"), "PIC"}, DragOut(dir))
                ' The drag writes the send time into the project file, read back here.
                Assert.True(ReadProjectFile(prj))
                Assert.True(prj_last_sent_date > Date.Now.AddMinutes(-1))
                OpenProject(prj)
                Threading.Thread.Sleep(1100) ' the .hp2 keeps whole seconds
                File.WriteAllText(Path.Combine(dir, "PROGC"), Header & "<< 4 >>")
                Add_Var(dir, "PROGC")
                SaveProject(False)
                ' When only updated items are sent, just PROGC goes out, since it was added and
                ' saved after the last send.
                SetSendVarToHPOption()
                frm.menuItemViewDownloadProject.PerformClick()
                Assert.Equal({"PROGC"}, DragOut(dir))
                ' Toggled back, so sending covers all items again.
                SetSendVarToHPOption()
                Dim calc As String = StartedProgram.TempFolder()
                File.WriteAllText(Path.Combine(calc, "UP.hp"), Header & "<< 6 >>")
                ' A file drop of UP.hp from a second folder.
                Dim drop As New DragEventArgs(New DataObject(DataFormats.FileDrop, {Path.Combine(calc, "UP.hp")}), 0, 0, 0, DragDropEffects.All, DragDropEffects.All)
                frm.menuItemViewDownloadFile.PerformClick()
                frm.treeViewDRADETIX2.SelectedNode = FolderNode(dir)
                Raise(frm.listViewDRADETIX2, "OnDragDrop", drop)
                ' Dropping on the list copies the file into the selected folder without its
                ' extension.
                Assert.True(File.Exists(Path.Combine(dir, "UP")))
                Assert.Contains("UP", ListNames())
                ' Dropping on the editor panel opens the file in a tab marked fromCalc.
                Raise(frm.panelVarEditor, "OnDragDrop", drop)
                Assert.Equal("UP", frm.tabVarEditor.SelectedTab.Text)
                Assert.True(vareditorinfo(frm.tabVarEditor.SelectedIndex).fromCalc)
                ' edited: the calculator view lists it, a drag sends it and marks it sent
                Dim up As Integer = frm.tabVarEditor.SelectedIndex
                Dim upBox As RichTextBox = CType(frm.tabVarEditor.SelectedTab.Controls(0), RichTextBox)
                ' Typing into the tab's box edits the item.
                upBox.SelectedText = "x"
                Assert.Equal({"UP"}, ListNames())
                Assert.Equal({"UP.hp"}, DragOut(calc))
                ' The drag goes back under the file's first name UP.hp in calc, and sending clears
                ' the updated mark.
                Assert.False(vareditorinfo(up).updated)
                ' set read only after an edit, the list still shows it and a drag sends nothing
                upBox.SelectedText = "y"
                ' Read-only is set after a Yes answer.
                StartedProgram.Answering(DialogResult.Yes, Sub() frm.menuItemReadOnly.PerformClick())
                Assert.Equal({"UP"}, ListNames())
                ' No drop reaches the target, so DragOut returns Nothing.
                Assert.Null(DragOut(calc))
                ' a project file that cannot be read whole is left as it is
                Dim part As String = File.ReadAllText(prj).Substring(0, 30)
                File.WriteAllText(prj, part)
                Assert.Equal("Update project data", StartedProgram.Answering(DialogResult.OK, Sub() UpdateLastDownloadProjectFile(prj)))
                ' The update reports under "Update project data" and writes nothing.
                Assert.Equal(part, File.ReadAllText(prj))
                frm.menuItemViewProject.PerformClick()
                Fresh()
            End Sub)
    End Sub

    <Fact>
    Public Sub ExitSavesTheChangedProjectAndSettingsComeBack()
        StartedProgram.Run(
            Sub()
                Dim dir As String = StartedProgram.TempFolder()
                Dim prj As String = Build(dir, "Demo")
                OpenProject(prj)
                File.WriteAllText(Path.Combine(dir, "PROGC"), Header & "<< 4 >>")
                Add_Var(dir, "PROGC")
                File.WriteAllText(Path.Combine(dir, "a.txt"), Header)
                Open_Var(Path.Combine(dir, "a.txt"))
                ' Values the exit has to store: a non-default editor colour and a GROB cell.
                varEditorColor = Color.FromArgb(255, 0, 0, 128)
                grob_cells(5, 5) = 1
                Dim e As New ComponentModel.CancelEventArgs()
                ' OnClosing raises the form's Closing event as a real close would. The changed
                ' project is saved, so Cancel stays False and the updated mark is cleared.
                GetType(Form).GetMethod("OnClosing", Flags).Invoke(dradetix2frm, {e})
                Assert.False(e.Cancel)
                Assert.False(projectUpdated)
                ' Everything is reset by hand, so each value checked below must come from what the
                ' exit stored.
                grob_cells(5, 5) = 0
                varEditorColor = Color.Black
                exitCloseVar = False
                Fresh()
                ' GetApplicationInfo brings back the last project, its items, the open tab a (from
                ' a.txt), the editor colour, the work space and the recent list.
                GetApplicationInfo()
                Assert.Equal(prj, projectPath)
                Assert.Equal({"PROGA", "PROGB", "PROGC"}, Names(0))
                Assert.Contains("a", Tabs())
                Assert.Equal(Color.FromArgb(255, 0, 0, 128), varEditorColor)
                Assert.Equal(1, grob_cells(5, 5))
                Assert.Equal(prj, gRecentProjects(1))
                Fresh()
            End Sub)
    End Sub

    ' Drags the list's first item onto a stand-in for the calculator link program and returns the dropped files
    ' relative to dir. Mono's drag loop runs on X events: the pointer moves onto the target just before.
    Private Shared Function DragOut(dir As String) As String()
        ' Stays Nothing unless the target form receives a drop.
        Dim got As String() = Nothing
        ' A small form that accepts drops, placed away from the list.
        Dim target As New Form With {.AllowDrop = True, .StartPosition = FormStartPosition.Manual, .Location = New Point(1100, 850), .Size = New Size(150, 150)}
        ' Accepting Copy on enter is what allows the drop.
        AddHandler target.DragEnter, Sub(s, e) e.Effect = DragDropEffects.Copy
        AddHandler target.DragDrop, Sub(s, e) got = CType(e.Data.GetData(DataFormats.FileDrop), String())
        ' Answering the first query with Drop ends the drag at once, wherever the pointer is.
        Dim drop As QueryContinueDragEventHandler = Sub(s, e) e.Action = DragAction.Drop
        AddHandler dradetix2frm.listViewDRADETIX2.QueryContinueDrag, drop
        target.Show()
        ' The pointer is moved away and events are pumped, then it moves onto the target and one
        ' pixel further, so a motion over it is seen.
        Cursor.Position = New Point(10, 10)
        Application.DoEvents()
        Dim c As Point = target.PointToScreen(New Point(70, 70))
        Cursor.Position = c
        Cursor.Position = New Point(c.X + 1, c.Y)
        gDragDropValidDrop = False
        Dim lv As ListView = dradetix2frm.listViewDRADETIX2
        lv.Items(0).Selected = True
        ' OnItemDrag raises ItemDrag for the selected first item, whose handler starts the drag
        ' from the list.
        GetType(ListView).GetMethod("OnItemDrag", Flags).Invoke(lv, {New ItemDragEventArgs(MouseButtons.Left, lv.SelectedItems(0))})
        Application.DoEvents()
        ' The handler and the target are removed, so a later drag neither ends at once nor drops
        ' here.
        RemoveHandler dradetix2frm.listViewDRADETIX2.QueryContinueDrag, drop
        target.Close()
        ' Paths become relative by cutting dir and one separator; ?. gives Nothing when no drop
        ' came.
        Return got?.Select(Function(p) p.Substring(dir.Length + 1)).ToArray()
    End Function

    Private Shared Sub Popup(cm As ContextMenu)
        ' Raises Popup without showing the menu, so its handler sets the entries' text and
        ' visibility.
        GetType(ContextMenu).GetMethod("OnPopup", Flags).Invoke(cm, {EventArgs.Empty})
    End Sub

    ' Tabs closed, a new unchanged project.
    Private Shared Sub Fresh()
        ' Clears the updated and keep-open marks of each open page and of the project, so closing
        ' all tabs and starting a new project meet nothing changed.
        For i As Integer = 0 To gvarEditorPage - 1
            vareditorinfo(i).updated = False
            vareditorinfo(i).keepOpenUntilClosedByCloseVar = False
        Next
        projectUpdated = False
        Close_All_Vars()
        NewProject()
    End Sub

    ' Saves dir/name.hp2 with programs PROGA (dir) and PROGB (dir/sub) and the GROB PIC (dir), which goes in as
    ' Add_Var's answer "Yes" to "Add as GROB Variable?" (a MessageBox) would put it.
    Private Shared Function Build(dir As String, name As String) As String
        Directory.CreateDirectory(Path.Combine(dir, "sub"))
        File.WriteAllText(Path.Combine(dir, "PROGA"), Header & "<< 1 2 + >>")
        File.WriteAllText(Path.Combine(dir, "sub", "PROGB"), Header & "<< 3 >>")
        File.WriteAllText(Path.Combine(dir, "PIC"), Header & "GROB 8 2 FF00")
        Fresh()
        Add_Var(dir, "PROGA")
        Add_Var(Path.Combine(dir, "sub"), "PROGB")
        ' The GROB arrays are 1-based, so ReDim to 1 gives room for index 1.
        num_var_grob = 1
        ReDim var_path_grob(1), var_name_grob(1), var_edited_date_grob(1)
        var_path_grob(1) = dir
        var_name_grob(1) = "PIC"
        var_edited_date_grob(1) = Date.Now
        ' The project is saved and then closed, so it exists only on disk.
        SaveProjectFile(Path.Combine(dir, name & ".hp2"))
        Fresh()
        Return Path.Combine(dir, name & ".hp2")
    End Function

    Private Shared Function Names(group As Integer) As String()
        ' Group 0 holds programs and group 1 GROBs.
        Return dradetix2frm.treeViewProject.Nodes(group).Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text).ToArray()
    End Function

    Private Shared Function ListNames() As String()
        Return dradetix2frm.listViewDRADETIX2.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text).ToArray()
    End Function

    ' The folder tree's node for dir, reached from the root by expanding (again) one name at a time.
    Private Shared Function FolderNode(dir As String) As TreeNode
        ' Starts at the root node whose text is the path root, such as "/" for "/tmp/x".
        Dim node As TreeNode = dradetix2frm.treeViewDRADETIX2.Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = Path.GetPathRoot(dir))
        ' Splitting "/tmp/x" gives an empty first part, which the Where drops. Collapsing and
        ' expanding each node fills its children before the next name is looked up, and First
        ' throws if a name is missing.
        For Each part As String In dir.Split(Path.DirectorySeparatorChar).Where(Function(p) p <> "")
            node.Collapse()
            node.Expand()
            node = node.Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = part)
        Next
        Return node
    End Function

    Private Shared Function Tabs() As HashSet(Of String)
        ' A set, so tab order and repeated names don't count.
        Return New HashSet(Of String)(dradetix2frm.tabVarEditor.TabPages.Cast(Of TabPage)().Select(Function(t) t.Text))
    End Function
End Class
