' Handles the main form's list view drag and drop, its menu and toolbar clicks, and the startup
' timer. Dragging items out of the list view builds an array of file paths and offers it as a file
' drop. The paths are the selected files, the project entries changed since the last download, or
' editor pages just saved in the calculator view. While that drag runs, dropDataSource is 1, so
' the list and the editor panel can tell a drag from the list apart from an outside one.
' GiveFeedback records in gDragDropValidDrop whether a target accepted the drop, and only then are
' UpdateLastDownloadProjectFile called or editor pages marked as sent. Files dropped on the list
' are saved into the tree's selected folder, files dropped on the editor panel are opened as
' variables, and most other handlers forward a click to one form routine, often after switching
' the tool view.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Drawing.Imaging

Partial Public Class dradetix2Form
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Runs when an item drag begins in the list. viewMode picks where the files come from: the
	''' selected items in the file view, the filtered entries of the project file in the project
	''' view, or editor pages saved to disk in the calculator view. The drag only starts when
	''' updateFile ends True.
	''' </summary>
	Private Sub listViewDRADETIX2_ItemDrag(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles listViewDRADETIX2.ItemDrag
		Dim fn As String
		Dim files() As String
		Dim fndx As Integer
		Dim selectedListItems As System.Windows.Forms.ListView.SelectedListViewItemCollection
		Dim fileCount As Integer
		Dim updateFile As Boolean
		Dim dateTimeProject As Date
		Dim version As Integer
		Dim projectFile As String
		Dim projectDirectory As String
		Dim line As String
		Dim numVars As Integer
		Dim returnCode As Object
		Dim filename As String
		Dim fpos As Integer
		Dim result As Object
		Dim selectedItem As ListViewItem
		Dim rtb As RichTextBox
		Dim projectFolder() As String
		Dim projectfilename() As String
		Dim projectVarNames() As String
		Dim projectMenuName() As String
		Dim projectdatetime() As Date
		Dim projectTitle() As String
		Dim projectVersion() As Integer
		Dim varFolder() As String
		Dim varFilename() As String
		Dim varnames() As String
		Dim varprojMenuName() As String
		Dim varDateTime() As Date
		Dim varprojTitle() As String
		Dim varversions() As Integer
		' The exact type name is compared, so only a plain ListViewItem starts a drag and a
		' derived item type is ignored.
		If e.Item.GetType.ToString = "System.Windows.Forms.ListViewItem" Then
			' dropDataSource stays 1 until the end of this block, after DoDragDrop has returned.
			' That makes the list's own DragEnter refuse the drop and lets
			' panelVarEditor_DragEnter see where the drag began.
			dropDataSource = 1
			ReDim files(0)
			Dim dragData As New System.Windows.Forms.DataObject
			' In the file view updateFile stays True. The project and calculator branches clear it
			' and set it again only when a file is added.
			updateFile = True
			' Each array starts with one slot so it is never Nothing. The readers below resize
			' them to count + 1 and fill only slots 1 to the count, leaving index 0 unused.
			ReDim projectFolder(0)
			ReDim projectfilename(0)
			ReDim projectVarNames(0)
			ReDim projectMenuName(0)
			ReDim projectdatetime(0)
			ReDim projectTitle(0)
			ReDim projectVersion(0)
			ReDim varFolder(0)
			ReDim varFilename(0)
			ReDim varnames(0)
			ReDim varprojMenuName(0)
			ReDim varDateTime(0)
			ReDim varprojTitle(0)
			ReDim varversions(0)
			selectedListItems = dradetix2frm.listViewDRADETIX2.SelectedItems
			fileCount = 0
			If viewMode <> DOWNLOAD_FILE_FROM_CALC_VIEW Then
				If viewMode = DOWNLOAD_FILE_VIEW Then
					For Each selectedItem In selectedListItems
						' Doubled separators are collapsed because FullPath joins node texts with
						' a separator, and a root such as "C:\" already ends in one. "C:\" plus
						' "\" plus "Work" gives "C:\\Work", which becomes "C:\Work".
						fn = dradetix2frm.treeViewDRADETIX2.SelectedNode.FullPath.Replace(IO.Path.DirectorySeparatorChar & IO.Path.DirectorySeparatorChar, IO.Path.DirectorySeparatorChar) & IO.Path.DirectorySeparatorChar & selectedItem.Text
						' ReDim Preserve grows the array by one per file, so after n files it has
						' slots 0 to n-1 with no empty trailing slot.
						ReDim Preserve files(fileCount)
						files(fileCount) = fn
						fileCount = fileCount + 1
					Next
				ElseIf viewMode = DOWNLOAD_PROJECT_VIEW Then
					' Only the first selected item is taken as the project file. This line is
					' outside the Try, so it needs a selected tree node and at least one selected
					' item.
					projectFile = dradetix2frm.treeViewDRADETIX2.SelectedNode.FullPath.Replace(IO.Path.DirectorySeparatorChar & IO.Path.DirectorySeparatorChar, IO.Path.DirectorySeparatorChar) & IO.Path.DirectorySeparatorChar & selectedListItems.Item(0).Text
					' Cleared here so that the old-format and unsaved-project branches, which add
					' no files, start no drag.
					updateFile = False

					Try
						' File number 1 is read sequentially. The Finally below closes it on every
						' path, including when the open itself fails.
						FileOpen(1, projectFile, OpenMode.Input, OpenAccess.Default, OpenShare.Default)
						' The last four characters choose the branch: an .hpx project is not read
						' at all, and only a message is shown.
						If Mid(projectFile, Len(projectFile) - 3, 4) = ".hpx" Then
							dateTimeProject = #1/1/1990#
							version = 0
							returnCode = MessageBox.Show("Old Project Verson:" & vbNewLine _
										& "Please open and save as new .hp2 project first.", _
									   "Download Project To HP", _
									   MessageBoxButtons.OK, _
									   MessageBoxIcon.Information, _
									   MessageBoxDefaultButton.Button1)
						ElseIf projectFile = projectPath And projectUpdated = True Then
							' The file is compared by path with the open project. When that
							' project has unsaved changes the download is refused, because the
							' file on disk may not hold them.
							returnCode = MessageBox.Show("Please save project first!", _
									   "Download Project To HP", _
									   MessageBoxButtons.OK, _
									   MessageBoxIcon.Information, _
									   MessageBoxDefaultButton.Button1)
						Else
							' fpos is the 1-based position just after the last backslash, and
							' projectDirectory is the folder without its trailing backslash. For
							' "C:\P\a.hp2", LastIndexOf gives 4, fpos is 6 and projectDirectory is
							' "C:\P".
							fpos = projectFile.LastIndexOf(IO.Path.DirectorySeparatorChar) + 2
							projectDirectory = Mid(projectFile, 1, fpos - 2)
							' Fields are read in a fixed order: the last download date, then the
							' version, then two sections. Each section is a count followed by that
							' many folder, file name and date triples.
							Input(1, dateTimeProject)
							Input(1, version)
							'~~ Setup Project Folder
							Input(1, numVars) 'numVars
							' A count of zero skips the section and leaves its arrays at their
							' single unused slot.
							If numVars <> 0 Then
								ReDim projectFolder(numVars)
								ReDim projectfilename(numVars)
								ReDim projectdatetime(numVars)
								For fndx = 1 To numVars
									Input(1, projectFolder(fndx))
									' An empty folder field means the entry sits in the project
									' file's own folder, so projectDirectory is used in its place.
									If projectFolder(fndx) = "" Then
										projectFolder(fndx) = projectDirectory
									End If
									Input(1, projectfilename(fndx))
									Input(1, projectdatetime(fndx))
									line = projectdatetime(fndx)
									'UPDATE 0.52b Continued:  Looked for program variables only updated since download
									If projectdatetime(fndx).Ticks > dateTimeProject.Ticks Or sendOnlyUpdatedVars = False Or dateTimeProject = #1/1/1990# Then
										fn = projectFolder(fndx) & IO.Path.DirectorySeparatorChar & projectfilename(fndx)
										'UPDATE 0.52b:  Created array of named variables to be sent.
										ReDim Preserve files(fileCount)
										files(fileCount) = fn
										fileCount = fileCount + 1
										updateFile = True
									End If
								Next
							End If
							' The second section is read and filtered by the same rules, and its
							' paths are appended to files after those of the first section.
							Input(1, numVars) 'number of project files
							If numVars <> 0 Then
								ReDim varFolder(numVars)
								ReDim varFilename(numVars)
								ReDim varDateTime(numVars)
								For fndx = 1 To numVars
									Input(1, varFolder(fndx))
									If varFolder(fndx) = "" Then
										varFolder(fndx) = projectDirectory
									End If
									Input(1, varFilename(fndx))
									Input(1, varDateTime(fndx))
									line = varDateTime(fndx)
									'UPDATE 0.52b Continued:  Looked for program variables only updated since download
									If varDateTime(fndx).Ticks > dateTimeProject.Ticks Or sendOnlyUpdatedVars = False Or dateTimeProject = #1/1/1990# Then
										fn = varFolder(fndx) & IO.Path.DirectorySeparatorChar & varFilename(fndx)
										'UPDATE 0.52b:  Created array of named variables to be sent.
										ReDim Preserve files(fileCount)
										files(fileCount) = fn
										fileCount = fileCount + 1
										updateFile = True
									End If
								Next
							End If
							'UPDATE 0.52b Continued:  Looked for program variables only updated since download
							If updateFile = False Then
								' Reached when no entry passed the filter, so no drag starts and
								' the project's recorded download is left as it was.
								returnCode = MessageBox.Show("Download project to HP operation skipped!" & vbNewLine _
										& "Project is up-to-date in calculator", _
									   "Download Project To HP", _
									   MessageBoxButtons.OK, _
									   MessageBoxIcon.Information, _
									   MessageBoxDefaultButton.Button1)
							End If
						End If
					Catch
						' Any exception while opening or reading ends here, including a field that
						' does not convert. updateFile is cleared so nothing is dragged.
						MsgBox("Error opening UEdit project!", vbOKOnly + vbExclamation, "Open Project")
						updateFile = False
					Finally
						FileClose(1)
					End Try
				End If
			Else
				' As in project view, only an item that still has an updated page is sent.
				updateFile = False
				' In the calculator view the selected names are matched against open editor pages
				' rather than against files on disk.
				For Each selectedItem In selectedListItems
					'Find file in temporary project that matches the varint the user is tring to send to the HP
					For fndx = 0 To gvarEditorPage - 1
						If vareditorinfo(fndx).fromCalc = True And vareditorinfo(fndx).updated = True Then
							fn = vareditorinfo(fndx).filePath
							' For "C:\T\abc.hp", LastIndexOf gives 4, fpos is 6 and filename
							' becomes "abc.hp". With no separator, fpos is 1 and the whole path is
							' kept.
							fpos = fn.LastIndexOf(IO.Path.DirectorySeparatorChar) + 2
							filename = Mid(fn, fpos, Len(fn) - fpos + 1)
							' The length checks keep Mid from getting a start below 1. ".hp" is
							' tested before ".txt", so "abc.hp" and "abc.txt" both give "abc". Any
							' other ending is kept whole and must equal the item text exactly.
							If Len(filename) >= 3 Then
								If Mid(filename, Len(filename) - 2, 3) = ".hp" Then
									filename = Mid(filename, 1, Len(filename) - 3)
								ElseIf Len(filename) >= 4 Then
									If Mid(filename, Len(filename) - 3, 4) = ".txt" Then
										filename = Mid(filename, 1, Len(filename) - 4)
									End If
								End If
							End If
							' Exit For leaves fndx and fn on the matched page, for the save below.
							If filename = selectedItem.Text Then
								Exit For
							End If
						End If
					Next
					' The page may have been saved or set read only since the list was built.
					If fndx = gvarEditorPage Then Continue For
					'Save var assuming var is new in temp project
					rtb = dradetix2frm.tabVarEditor.TabPages.Item(fndx).Controls.Item(0)
					' The editor text is written as plain text over the page's file, so the drop
					' target receives what the editor currently shows.
					rtb.SaveFile(fn, RichTextBoxStreamType.PlainText)

					'Add newly created file to list of allfiles to be sent to HP
					ReDim Preserve files(fileCount)
					files(fileCount) = fn
					fileCount = fileCount + 1
					updateFile = True
				Next
			End If
			If updateFile = True Then
				' The paths go out under the FileDrop format as a string array, the same form this
				' form's DragDrop handlers read back with GetData.
				dragData.SetData(DataFormats.FileDrop, files)
				' DoDragDrop does not return until the drop completes or is cancelled. The
				' returned effect is kept in result, but the outcome is taken from
				' gDragDropValidDrop, set by GiveFeedback.
				result = listViewDRADETIX2.DoDragDrop(dragData, DragDropEffects.All)
				If gDragDropValidDrop Then
					If viewMode = DOWNLOAD_PROJECT_VIEW Then
						' Only after an accepted drop is the project's last-download record
						' updated. The list and the project tree are then rebuilt so the new state
						' shows.
						UpdateLastDownloadProjectFile(projectFile)
						Display_File_Or_Project_View(dradetix2frm.treeViewDRADETIX2.SelectedNode)
						SetUpProjectViewNodes()
					End If
					If viewMode = DOWNLOAD_FILE_FROM_CALC_VIEW Then
						'Change status of every temporary variable sent to not updated
						For fndx = 0 To gvarEditorPage - 1
							' Each page whose path is in the sent list has its updated flag
							' cleared and gets image index 3, so a later send from this view no
							' longer matches it.
							If Array.IndexOf(files, vareditorinfo(fndx).filePath) <> -1 Then
								vareditorinfo(fndx).updated = False
								dradetix2frm.tabVarEditor.TabPages.Item(fndx).ImageIndex = 3
							End If
						Next
						'Redisplay folder contents keeping tab view
						Display_File_Or_Project_View(Nothing)
					End If
				End If
			End If
			' Reset after DoDragDrop has returned, whichever branch ran, so later drags from
			' outside are accepted again.
			dropDataSource = 0
		End If
	End Sub

	Private Sub listViewDRADETIX2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles listViewDRADETIX2.DoubleClick
		processListViewDRADETIX2_Item1()
	End Sub

	Private Sub listViewDRADETIX2_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles listViewDRADETIX2.DragEnter
		' The list takes file drops only in the download file view, and only when the drag did not start
		' from this list.
		If e.Data.GetDataPresent(DataFormats.FileDrop) And dropDataSource = 0 And viewMode = DOWNLOAD_FILE_VIEW Then
			e.Effect = DragDropEffects.All
		Else
			e.Effect = DragDropEffects.None
		End If
	End Sub

	''' <summary>
	''' Each dropped path is passed to Save_Var_From_Calc with the selected tree folder, and the
	''' list is redrawn once after all files.
	''' </summary>
	Private Sub listViewDRADETIX2_DragDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles listViewDRADETIX2.DragDrop
		If e.Data.GetDataPresent(DataFormats.FileDrop) Then
			Dim folder As String
			Dim MyFiles() As String
			Dim i As Integer
			' Assign the files to an array.
			MyFiles = e.Data.GetData(DataFormats.FileDrop)

			' Loop through each file.
			For i = 0 To MyFiles.Length - 1
				' Same separator collapsing as in ItemDrag. The trailing separator is added so the
				' callee gets a folder path ready for a file name.
				folder = treeViewDRADETIX2.SelectedNode.FullPath.Replace(IO.Path.DirectorySeparatorChar & IO.Path.DirectorySeparatorChar, IO.Path.DirectorySeparatorChar) & IO.Path.DirectorySeparatorChar
				Save_Var_From_Calc(MyFiles(i), folder)
			Next
			Display_File_Or_Project_View(treeViewDRADETIX2.SelectedNode)
		End If
	End Sub

	''' <summary>
	''' A drag that began in the list (dropDataSource 1) is refused here except in the download file
	''' view, while outside file drags are accepted. Without FileDrop data the effect is not set.
	''' </summary>
	Private Sub panelVarEditor_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles panelVarEditor.DragEnter
		If e.Data.GetDataPresent(DataFormats.FileDrop) Then
			If dropDataSource = 1 And viewMode <> DOWNLOAD_FILE_VIEW Then
				e.Effect = DragDropEffects.None
			Else
				e.Effect = DragDropEffects.All
				If viewMode = DOWNLOAD_FILE_FROM_CALC_VIEW Then
					dropDataSource = 0
				End If
			End If
		End If
	End Sub

	''' <summary>
	''' openCalVar is True during the Open_Var calls only when dropDataSource is 0, that is for
	''' drops from outside the list. A drop from the list in the file view therefore opens files
	''' with openCalVar False.
	''' </summary>
	Private Sub panelVarEditor_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles panelVarEditor.DragDrop
		If e.Data.GetDataPresent(DataFormats.FileDrop) Then
			Dim Myfiles() As String
			Dim i As Integer
			If dropDataSource = 0 Then
				openCalVar = True
			End If
			' Assign the files to an array.
			Myfiles = e.Data.GetData(DataFormats.FileDrop)
			' Loop through each file.
			For i = 0 To Myfiles.Length - 1
				Open_Var(Myfiles(i))
			Next
			' Clears the flag at once; ItemDrag clears it again when its DoDragDrop returns.
			dropDataSource = 0
			openCalVar = False
		End If
	End Sub

	Private Sub pictBoxFromToCalcView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pictBoxFromToCalcView.Click
		SetUpView(DOWNLOAD_FILE_FROM_CALC_VIEW)
	End Sub

	Private Sub pictBoxVarEditorEditGrob_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pictBoxVarEditorEditGrob.Click
		Edit_Grob()
	End Sub

	Private Sub menuItemEditGrob_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItemEditGrob.Click
		Edit_Grob()
	End Sub

	Private Sub pictBoxHideSCBar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pictBoxHideSCBar.Click
		Show_Special_Char_Bar(True)
	End Sub

	Private Sub pictBoxShowSCBar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pictBoxShowSCBar.Click
		Show_Special_Char_Bar(False)
	End Sub

	Private Sub pictBoxViewVarEditor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pictBoxViewVarEditor.Click
		SetToolView(VIEW_VAR_EDITOR)
	End Sub

	Private Sub pictBoxViewGrobEditor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pictBoxViewGrobEditor.Click
		SetToolView(VIEW_GROB_EDITOR)
	End Sub

	Private Sub pictBoxChangeSize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pictBoxChangeSize.Click
		Change_Preview_Size()
	End Sub

	Private Sub menuItemViewVarEditor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItemViewVarEditor.Click
		SetToolView(VIEW_VAR_EDITOR)
	End Sub

	Private Sub menuItemViewGrobEditor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItemViewGrobEditor.Click
		SetToolView(VIEW_GROB_EDITOR)
	End Sub

	Private Sub menuItemViewDownloadProject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItemViewDownloadProject.Click
		SetUpView(DOWNLOAD_PROJECT_VIEW)
	End Sub

	Private Sub menuItemViewDownloadFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItemViewDownloadFile.Click
		SetUpView(DOWNLOAD_FILE_VIEW)
	End Sub

	Private Sub menuItemReadOnly_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItemReadOnly.Click
		Set_File_Read_Only()
	End Sub

	Private Sub pictBoxReadyOnly_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pictBoxReadyOnly.Click
		Set_File_Read_Only()
	End Sub

	''' <summary>
	''' The node's icon index is set to 2 before it expands and back to 1 after it collapses, for
	''' both the normal and the selected image, so the icon follows the node's state.
	''' </summary>
	Private Sub treeViewProject_BeforeExpand(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles treeViewProject.BeforeExpand
		Dim tn As TreeNode
		tn = e.Node
		tn.ImageIndex = 2
		tn.SelectedImageIndex = 2
	End Sub

	Private Sub treeViewProject_AfterCollapse(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles treeViewProject.AfterCollapse
		Dim tn As TreeNode
		tn = e.Node
		tn.ImageIndex = 1
		tn.SelectedImageIndex = 1
	End Sub

	Private Sub menuItemCloseVariable_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItemCloseVariable.Click
		' The menu item and the toolbar button both call Close_Var with the same arguments.
		Close_Var(False, 0)
	End Sub

	Private Sub pictBoxCloseVar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pictBoxCloseVar.Click
		Close_Var(False, 0)
	End Sub

	Private Sub pictBoxCloseAllVars_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pictBoxCloseAllVars.Click
		Close_All_Vars()
	End Sub

	Private Sub menuItemCloseAllVars_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItemCloseAllVars.Click
		Close_All_Vars()
	End Sub

	Private Sub pictBoxAddVar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pictBoxAddVar.Click
		SetToolView(VIEW_VAR_EDITOR)
		Add_Var("", "")
	End Sub

	Private Sub pictBoxOpenAllVar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pictBoxOpenAllVar.Click
		OpenAllProjectVariables()
	End Sub

	Private Sub pictBoxRemoveVar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pictBoxRemoveVar.Click
		SetToolView(VIEW_VAR_EDITOR)
		RemoveSelectedVarFromProject()
	End Sub

	Private Sub treeViewProject_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles treeViewProject.DoubleClick
		treeViewProjectOpenVar(dradetix2frm.treeViewProject.SelectedNode)
	End Sub

	Private Sub menuItemAddItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItemAddItem.Click
		SetToolView(VIEW_VAR_EDITOR)
		Add_Var("", "")
	End Sub

	Private Sub menuItemRemoveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItemRemoveItem.Click
		RemoveSelectedVarFromProject()
	End Sub

	Private Sub pictBoxCloseAllPrjVars_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pictBoxCloseAllPrjVars.Click
		SetToolView(VIEW_VAR_EDITOR)
		CloseAllPrjVars(False)
	End Sub

	Private Sub pictBoxPrjGrobsPort_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pictBoxPrjGrobsPort.Click
		Display_Project_Grob_Portfolio()
	End Sub

	Private Sub menuItemSaveProject_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItemSaveProject.Click
		SaveProject(False)
	End Sub

	Private Sub menuItemSaveProjectAs_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItemSaveProjectAs.Click
		' Save As passes True, while the plain save menu item and toolbar button pass False.
		SaveProject(True)
	End Sub

	Private Sub pictBoxSaveProject_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pictBoxSaveProject.Click
		SaveProject(False)
	End Sub

	Private Sub menuItemExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItemExit.Click
		' End stops the program at once without raising the Closing event, so the
		' LastSaveDradetix2 check here is the only one on this path.
		If LastSaveDradetix2() Then
			End
		End If
	End Sub

	Private Sub dradetix2Form_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
		' Closing is cancelled when LastSaveDradetix2 returns False.
		If LastSaveDradetix2() = False Then
			e.Cancel = True
		End If
	End Sub

	Private Sub menuItemViewProject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItemViewProject.Click
		SetUpView(PROJECT_VIEW)
	End Sub

	Private Sub menuItemViewDownloadFromCalculator_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItemViewDownloadFromCalculator.Click
		SetUpView(DOWNLOAD_FILE_FROM_CALC_VIEW)
	End Sub

	Private Sub pictBoxSetSendVarOption_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pictBoxSetSendVarOption.Click
		SetSendVarToHPOption()
	End Sub

	Private Sub menuItemOpenGrob_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItemOpenGrob.Click
		SetToolView(VIEW_GROB_EDITOR)
		OpenGrob()
	End Sub

	Private Sub menuItemSaveGrob_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItemSaveGrob.Click
		SetToolView(VIEW_GROB_EDITOR)
		SaveGrob()
	End Sub


	Private Sub menuItemHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItemHelp.Click
		Try
			' The help file is looked for in gCurDir and opened through Process.Start. Any
			' exception, such as a missing file, shows the message instead.
			System.Diagnostics.Process.Start(gCurDir & IO.Path.DirectorySeparatorChar & "dradetix2.chm")
		Catch
			MessageBox.Show("UEdit Help File not found!", _
								  "Help", _
								  MessageBoxButtons.OK, _
								  MessageBoxIcon.Stop)
		End Try
	End Sub

	Private Sub listViewDRADETIX2_GiveFeedback(ByVal sender As Object, ByVal e As System.Windows.Forms.GiveFeedbackEventArgs) Handles listViewDRADETIX2.GiveFeedback
		' GiveFeedback fires repeatedly while the drag moves, so the flag holds the effect of the
		' last target under the pointer. ItemDrag reads it after DoDragDrop returns.
		gDragDropValidDrop = False
		If e.Effect <> DragDropEffects.None Then
			gDragDropValidDrop = True
		End If
	End Sub


	Private Sub timerdradetix2_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles timerdradetix2.Tick
		Dim ret As Integer
		' Disabling first makes this handler run once, even though the ShowDialog calls below
		' block for as long as the dialogs stay open.
		timerdradetix2.Enabled = False
		dradetix2Introfrm.Visible = False
		dradetix2Introfrm.Close()
		' A result of 1 opens the main form, and 2 shows the register dialog before the main form.
		' Any other value shows a message and then only the register dialog.
		ret = isAllowedToRun()
		If ret = 1 Then
			dradetix2frm.ShowDialog()
		ElseIf ret = 2 Then
			dradetix2Registerfrm.ShowDialog()
			dradetix2frm.ShowDialog()
		Else
			Dim returnCode As Object = MessageBox.Show("Please register your copy of this software.", _
								   "DRADETIX2", _
								   MessageBoxButtons.OK, _
								   MessageBoxIcon.Information, _
								   MessageBoxDefaultButton.Button1)
			dradetix2Registerfrm.ShowDialog()
		End If
	End Sub

	Private Sub menuItemAbout_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItemAbout.Click
		' The close button is enabled and shown before the intro form is shown without blocking.
		dradetix2Introfrm.buttonClose.Enabled = True
		dradetix2Introfrm.buttonClose.Visible = True
		dradetix2Introfrm.Show()
	End Sub

	Private Sub menuItemWebSite_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItemWebSite.Click
		System.Diagnostics.Process.Start(wwwSite)
	End Sub

	''' <summary>
	''' The command list is filled before the dialog is shown modally. MenuItem18_Click runs the
	''' same two steps.
	''' </summary>
	Private Sub menuItemCommandList_Click(ByVal sender As Object, ByVal e As System.EventArgs)
		SetUpCommandFunctionList()
		dradetix2CmdListfrm.ShowDialog()
	End Sub

	Private Sub menuItemRegister_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItemRegister.Click
		' Focus goes to the register form's first control before the form is shown modally.
		dradetix2Registerfrm.Controls(0).Focus()
		dradetix2Registerfrm.ShowDialog()
	End Sub

	Private Sub menuItemViewDownload_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItemViewDownload.Click
	End Sub

	Private Sub menuClearRecentProjectsHistory_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuClearRecentProjectsHistory.Click
		clearRecentProjectHistory()
	End Sub

	Private Sub dradetix2Form_Resize(ByVal sender As Object, ByVal e As System.EventArgs)
		Dim currentControl As Control

		currentControl = CType(sender, Control)
	End Sub

	Private Sub pictBoxRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pictBoxRegister.Click
		dradetix2Registerfrm.Controls(0).Focus()
		dradetix2Registerfrm.ShowDialog()
	End Sub

	Private Sub pictBoxVarFont_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pictBoxVarFont.Click
		changeVarEditorFont()
	End Sub

	Private Sub menuItemVarEditorFont_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItemVarEditorFont.Click
		changeVarEditorFont()
	End Sub

	Private Sub PictureBoxColorEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBoxColorEdit.Click
		selectColor()
	End Sub

	Private Sub pictBoxVarEditorInsertColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pictBoxVarEditorInsertColor.Click, MenuItem14.Click
		' When isLiteEdition returns True nothing is inserted; otherwise InsertColor runs. Both
		' the picture box and MenuItem14 route here.
		If isLiteEdition(True, "Lite Edition will not insert color code.") Then
		Else
			InsertColor()
		End If
	End Sub

	Private Sub PictureBoxPickColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBoxPickColor.Click
		pickColor()
	End Sub


	Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

		' UnicodeEncoding is UTF-16 little-endian, so GetBytes yields two bytes per character, "T"
		' giving [84][0], and GetString rebuilds the same string.
		Dim uniEncoding As New System.Text.UnicodeEncoding
		' A Unicode string with two characters outside the ASCII code range.
		Dim theString As String = "This Unicode string contains two characters with " & _
			  "codes outside the traditional ASCII code range, Pi (æ) and " & _
			  "Sigma (Σ)."

		' Display the string.
		Console.WriteLine("Original string:")
		Console.WriteLine(theString)

		' Encode the string.
		Dim encodedString() As Byte = uniEncoding.GetBytes(theString)

		' Display the encoded bytes.
		Console.WriteLine()
		Console.WriteLine("Encoded bytes:")
		For Each b As Byte In encodedString
			Console.Write("[{0}]", b)
		Next
		Console.WriteLine()

		Dim decodedString As String = uniEncoding.GetString(encodedString)
		' Display the decoded string.
		Console.WriteLine()
		Console.WriteLine("Decoded bytes:")
		Console.WriteLine(decodedString)

		Dim A As String
		' Reads the first field of a fixed file on file number 1, the number the project reader
		' also uses, and closes it afterwards.
		FileOpen(1, "C:\HP49G+\testEncode2.txt", OpenMode.Input, OpenAccess.Read)
		Input(1, A)

		Console.WriteLine("->", A)
		FileClose(1)

	End Sub

	Private Sub pictBoxSCDisplayAscii_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pictBoxSCDisplayAscii.Click
		' Unless isLiteEdition returns True, the two display buttons swap so only the symbol
		' button is visible. Then setupSpecialChar(True) and changeTextAsciiSym run, in that
		' order.
		If isLiteEdition(True, "") Then
		Else
			pictBoxSCDisplayAscii.Visible = False
			pictBoxSCDisplayAscii.Enabled = False
			pictBoxSCDisplaySym.Enabled = True
			pictBoxSCDisplaySym.Visible = True
			setupSpecialChar(True)
			changeTextAsciiSym()
		End If
	End Sub

	''' <summary>
	''' The mirror of the previous handler: the ASCII button becomes the visible one, and
	''' setupSpecialChar is called with False before the text is converted.
	''' </summary>
	Private Sub pictBoxSCDisplaySym_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pictBoxSCDisplaySym.Click
		If isLiteEdition(True, "The Lite Version will only display special characters in character codes.") Then
		Else
			pictBoxSCDisplaySym.Visible = False
			pictBoxSCDisplaySym.Enabled = False
			pictBoxSCDisplayAscii.Enabled = True
			pictBoxSCDisplayAscii.Visible = True
			setupSpecialChar(False)
			changeTextAsciiSym()
		End If
	End Sub

	Private Sub menuItemKeyLabelsDesigner_Click(ByVal sender As Object, ByVal e As System.EventArgs)
		dradetix2KeyLabelDesigner.ShowDialog()
	End Sub

	Private Sub pictBoxInsertKeyLabelsCode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pictBoxInsertKeyLabelsCode.Click
		insertLabels()
	End Sub

	Private Sub MenuItem18_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem18.Click
		SetUpCommandFunctionList()
		dradetix2CmdListfrm.ShowDialog()

	End Sub

	Private Sub MenuItem19_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem19.Click
		dradetix2KeyLabelDesigner.ShowDialog()

	End Sub

	Private Sub pictBoxInsertKeyLabelsOffCode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pictBoxInsertKeyLabelsOffCode.Click
		insertLabelsOff()
	End Sub

	Private Sub pictBoxLabelsCodeToTool_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pictBoxLabelsCodeToTool.Click
		labelsCodeToTool()
	End Sub

	Private Sub PictBoxHelpDoc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictBoxHelpDoc.Click
		Try
			' Same lookup and error message as menuItemHelp_Click.
			System.Diagnostics.Process.Start(gCurDir & IO.Path.DirectorySeparatorChar & "dradetix2.chm")
		Catch
			MessageBox.Show("UEdit Help File not found!", _
								  "Help", _
								  MessageBoxButtons.OK, _
								  MessageBoxIcon.Stop)
		End Try
	End Sub

	Private Sub PictureBoxWWW_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBoxWWW.Click
		System.Diagnostics.Process.Start(wwwSite)
	End Sub

End Class
