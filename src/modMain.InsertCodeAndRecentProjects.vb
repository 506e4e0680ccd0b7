' Moves UCalc key label definitions between the selected editor text and the shared keyLabels
' array and label colors. It also inserts color and GROB codes into the current editor, and
' handles creating and opening projects and the recent-projects list. Each editor action first
' reads the selected tab of tabVarEditor, skips GROB tabs, and uses the tab's first control as the
' RichTextBox. insertLabels writes the @ZKEYLABELS line that labelsCodeToTool reads back, so the
' two must agree on its token layout. New and Open both require Save_All_Vars to succeed and offer
' to save a changed project first. Opening feeds AddToRecentProjectList, which keeps the 1-based
' gRecentProjects array, the Recent Projects menu and the panel in the same order, so the handlers
' can map a menu index or a control Tag back to a path.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Win32
Partial Module modMain
	
    Sub labelsCodeToTool()
        Dim i, labelCount, j As Integer
        Dim ss, tokens() As String
        Dim tabIndex As Integer
        Dim labelText As String
        Dim done As Boolean
        Dim text As System.Windows.Forms.RichTextBox
        Dim cIdx As Integer

        tabIndex = dradetix2frm.tabVarEditor.SelectedIndex
        If tabIndex <> -1 Then
            If Not vareditorinfo(tabIndex).isGrob Then
                text = dradetix2frm.tabVarEditor.TabPages.Item(tabIndex).Controls(0)
                If text.SelectedText <> "" Then
                    ss = text.SelectedText
                    ' Only the first 11 characters are checked, so the keyword must start the
                    ' selection, with no leading space or line break.
                    If VB.Mid(ss, 1, 11) = "@ZKEYLABELS" Then
                        Try
                            ' Token layout matches what insertLabels writes: 0 keyword, 1 total
                            ' token count, 2 random tag, 3 back color, 4 fore color, 5 label
                            ' count, then an index and quoted text for each label. The count and
                            ' the tag are not read here.
                            tokens = ss.Split(New Char() {" ", ControlChars.Cr, ControlChars.Lf})
                            cIdx = CType(tokens(3), Integer)
                            labelBackColor = Color.FromArgb(cIdx)
                            cIdx = CType(tokens(4), Integer)
                            labelForeColor = Color.FromArgb(cIdx)
                            labelCount = CType(tokens(5), Integer)
                            j = 6
                            ' All 50 slots are cleared before filling, so slots missing from the
                            ' code end up empty. If parsing fails later, the slots stay cleared or
                            ' partly filled.
                            For i = 0 To 49
                                keyLabels(i) = ""
                            Next
                            For i = 1 To labelCount
                                cIdx = CType(tokens(j), Integer)
                                j = j + 1
                                ' A one-word label is a single token quoted at both ends, so "Sin"
                                ' gives Sin.
                                If (VB.Mid(tokens(j), 1, 1) = """") And (VB.Mid(tokens(j), tokens(j).Length, 1) = """") Then
                                    keyLabels(cIdx) = VB.Mid(tokens(j), 2, tokens(j).Length - 2)
                                    j = j + 1
                                Else
                                    done = False
                                    ' A multi-word label spans several tokens, and Mid from
                                    ' position 2 drops only the opening quote. For 3 "Sin X" the
                                    ' tokens are 3, "Sin and X". The first text token gives "Sin
                                    ' ", the next ends in a quote and adds X, so keyLabels(3) =
                                    ' "Sin X" and j moves on to the next index token.
                                    labelText = VB.Mid(tokens(j), 2, tokens(j).Length - 1) & " "
                                    While Not done
                                        j = j + 1
                                        If VB.Mid(tokens(j), tokens(j).Length, 1) = """" Then
                                            labelText = labelText & VB.Mid(tokens(j), 1, tokens(j).Length - 1)
                                            j = j + 1
                                            keyLabels(cIdx) = labelText
                                            done = True
                                        Else
                                            labelText = labelText & tokens(j) & " "
                                        End If
                                    End While
                                End If
                            Next
                        Catch
                            MsgBox("Selected string is not valid UCalc key label code!", _
                                        MsgBoxStyle.Exclamation, _
                                        "Edit Key Labels")
                        End Try
                    Else
                        MsgBox("Selected string is not UCalc key labels code!", _
                                MsgBoxStyle.Exclamation, _
                                "Edit Key Labels")
                    End If
                Else
                    MsgBox("No UCalc key labels code selected", MsgBoxStyle.Exclamation, _
                                "Edit Key Labels")
                End If
            End If
        End If

        dradetix2KeyLabelDesigner.ShowDialog()
    End Sub

    Sub insertLabels()
        Dim i, tabIdx, randomTag As Integer
        Dim ss, labelPairs As String
        Dim text As System.Windows.Forms.RichTextBox
        Dim labelDefined As Boolean
        Dim labelCount As Integer
        Dim tokens() As String

        tabIdx = dradetix2frm.tabVarEditor.SelectedIndex
        ss = ""
        labelPairs = ""
        labelDefined = False
        labelCount = 0
        If tabIdx = -1 Then
            Exit Sub
        End If
        If vareditorinfo(tabIdx).isGrob Then
            Exit Sub
        End If
        text = dradetix2frm.tabVarEditor.TabPages.Item(tabIdx).Controls(0)
        For i = 0 To 49
            If keyLabels(i) <> "" Then
                labelDefined = True
                labelCount = labelCount + 1
            End If
        Next
        If Not (labelDefined) Then
            MsgBox("There is no key label defined!  Use the UCalc Key Labels Designer to define.", MsgBoxStyle.Exclamation, "Insert UCALC key labels code")
            Exit Sub
        End If
        ' Pairs are written in ascending slot order, each as the index and then the quoted text,
        ' each followed by a space. Slots 3 "Sin X" and 7 "Cos" give: 3 "Sin X" 7 "Cos" .
        For i = 0 To 49
            If keyLabels(i) <> "" Then
                labelPairs = labelPairs & i.ToString & " "
                labelPairs = labelPairs & """" & keyLabels(i) & """ "
            End If
        Next
        ' labelPairs ends in a space, so the split yields one trailing empty token. Length - 1 counts
        ' the real tokens, including each word of a multi-word label.
        tokens = labelPairs.Split(New Char() {" ", ControlChars.Cr, ControlChars.Lf})
        
        ss = ss & ControlChars.CrLf & "@ZKEYLABELS "
        ' The count covers the whole line: six header tokens (keyword, this count, tag, two
        ' colors, label count) plus the pair tokens. For the single pair 3 "Sin X" that is 3 + 6 =
        ' 9.
        ss = ss & (tokens.Length - 1 + 6).ToString & " "
        ' Randomize seeds from the system timer, so each inserted line gets a new tag from 0 to
        ' 10,000,000, with the scaled value rounded by the Int32 conversion.
        Randomize()
        randomTag = CType(Rnd() * 10000000, Int32)
        ss = ss & randomTag.ToString() & " "
        ss = ss & labelBackColor.ToArgb().ToString & " "
        ss = ss & labelForeColor.ToArgb().ToString & " "
        ss = ss & labelCount.ToString & " "
        ss = ss & labelPairs
        ' Setting SelectedText replaces any selection, or inserts at the caret when nothing is
        ' selected, so the code sits on its own line between the CrLf pairs.
        text.SelectedText = ss & ControlChars.CrLf

    End Sub
    
    Sub InsertColor()
        Dim resp As Object
        Dim tabIdx As Integer
        Dim ss As String
        Dim text As System.Windows.Forms.RichTextBox

        tabIdx = dradetix2frm.tabVarEditor.SelectedIndex
        ss = ""
        If tabIdx = -1 Then
            Exit Sub
        End If
        If vareditorinfo(tabIdx).isGrob Then
            Exit Sub
        End If
        text = dradetix2frm.tabVarEditor.TabPages.Item(tabIdx).Controls(0)

        ' resp is an Object, and its comparison with DialogResult.Yes is late-bound under Option
        ' Strict Off.
        resp = MessageBox.Show("Insert color code for random color?", "Insert color code", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
        If resp = DialogResult.Yes Then
            ss = ss & ControlChars.CrLf & "@ZRANDOMCOLOR "
        Else
            ss = ss & ControlChars.CrLf & "@ZCOLOR "
            ss = ss & grobSpaceBrushPixelOn.Color.ToArgb.ToString & " "
        End If
        
        text.SelectedText = ss & ControlChars.CrLf
    End Sub
    ''' <summary>
    ''' Writes the text returned by GetGrobStr(True) at the caret of the active non-GROB editor.
    ''' </summary>
    Sub InsertGrob()
        Dim tabIdx As Integer
        Dim text As System.Windows.Forms.RichTextBox

        tabIdx = dradetix2frm.tabVarEditor.SelectedIndex
        If tabIdx = -1 Then
            Exit Sub
        End If
        If vareditorinfo(tabIdx).isGrob Then
            Exit Sub
        End If
        text = dradetix2frm.tabVarEditor.TabPages.Item(tabIdx).Controls(0)
        ' A pickx0 of zero is taken to mean that no region has been picked.
        If pickx0 = 0 Then
            MsgBox("No region selected!", MsgBoxStyle.Exclamation, "Insert GROB")
            Exit Sub
        End If

        text.SelectedText = GetGrobStr(True)

    End Sub

    Sub NewProject()
        Dim fname As String
        Dim resp As Object

        ' Save_All_Vars must return True first; otherwise the current project is left untouched.
        If Not (Save_All_Vars()) Then Exit Sub

        fname = projectName
        If fname = "" Then fname = "New"
        ' Only a changed project prompts. Cancel aborts, OK saves, and a failed SaveProject also
        ' aborts before anything is closed.
        If projectUpdated Then
            resp = MessageBox.Show("Current project '" & fname & "' has been change." & ControlChars.CrLf & "Save current project first?", "Open Project", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
            If resp = DialogResult.Cancel Then Exit Sub 'do nothing
            If Not (SaveProject(False)) Then Exit Sub
        End If

        CloseAllPrjVars(False)
        ' This sentinel date marks a project that was never downloaded, and OpenProjectFile shows
        ' an empty last-download text for it.
        prj_last_sent_date = #1/1/1990#
        grob_design_file_num = 1

        ' These counters size the 1-based var, GROB and GROB-reference arrays that
        ' RemoveSelectedVarFromProject shifts and shrinks.
        num_var_var = 0
        num_var_grob = 0
        num_var_grob_ref = 0

        projectName = ""
        projectPath = ""
        projectUpdated = False
        dradetix2frm.lblProjectName.Text = "New"
        dradetix2frm.lblPrjLastSent.Text = "Project Last Downloaded: "
        SetUpProjectViewNodes()
        SetUpView(PROJECT_VIEW)
    End Sub
    ''' <summary>
    ''' Returns False at once when sharedVersion is False, whatever the arguments. Otherwise it
    ''' returns True, after showing a notice if displayMessage is set. An empty msg gives the
    ''' generic upgrade text; any other msg is appended to the upgrade sentence.
    ''' </summary>
    Function isLiteEdition(ByVal displayMessage As Boolean, ByVal msg As String) As Boolean
        Dim resp As DialogResult
        If Not sharedVersion Then Return False
        If displayMessage Then 'show message
            If msg = "" Then
                resp = MessageBox.Show("Upgrade to the Advanced Edition to access this function.", "Function not available in Lite Edition", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                resp = MessageBox.Show("Upgrade to the Advanced Edition. " & msg, "Function not or partially available in Lite Edition", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
        Return True
    End Function
    ''' <summary>
    ''' Opens pfile when it is non-empty, otherwise asks the user for a .hp2 or .hpx file. It uses
    ''' the same save guard as NewProject.
    ''' </summary>
    Sub OpenProject(ByVal pfile As String)
        Dim fname, prjFName As String
        Dim resp As Object

        If Not (Save_All_Vars()) Then Exit Sub

        fname = projectName
        If fname = "" Then fname = "New"
        If projectUpdated Then
            resp = MessageBox.Show("Current project '" & fname & "' has been change." & ControlChars.CrLf & "Save current project first?", "Open Project", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
            If resp = DialogResult.Cancel Then Exit Sub 'do nothing
            If Not (SaveProject(False)) Then Exit Sub
        End If

        CloseAllPrjVars(False)

        prjFName = ""
        If pfile <> "" Then
            prjFName = pfile
        Else
            ' FileName is reset before the dialog is shown, so a cancelled dialog leaves it empty
            ' and no file is opened.
            dradetix2frm.OpenFileDialogHP4XVar.FileName = ""
            dradetix2frm.OpenFileDialogHP4XVar.Filter = "User-RPL Project (*.hp2)|*.hp2|User-RPL Project (*.hpx)|*.hpx"
            dradetix2frm.OpenFileDialogHP4XVar.Title = "Open User-RPL Project"
            dradetix2frm.OpenFileDialogHP4XVar.ShowDialog()
            If dradetix2frm.OpenFileDialogHP4XVar.FileName <> "" Then
                prjFName = dradetix2frm.OpenFileDialogHP4XVar.FileName
            End If
        End If
        If prjFName <> "" Then
            OpenProjectFile(prjFName)
            selectDownloadProjectViewForOpenedProject = True
            ' When oldProj is set, the path changes from .hpx to .hp2 and the project is saved
            ' under it. OpenProjectFile skips the recent list in this case, so only the .hp2 path
            ' is recorded.
            If oldProj Then
                grob_design_file_num = 1
                projectPath = projectPath.Replace(".hpx", ".hp2")
                SaveProject(False) 'save project in new format
                AddToRecentProjectList(projectPath)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Stops without touching the view if ReadProjectFile returns False. Otherwise it rebuilds the
    ''' tree, the name and date labels and the view, then opens all project variables.
    ''' </summary>
    Sub OpenProjectFile(ByVal fprojName As String)
        Dim idx As Object
        Dim ss As String

        If Not (ReadProjectFile(fprojName)) Then Exit Sub 'abort

        SetUpProjectViewNodes()
        projectPath = fprojName
        ' The name is the path without its last four characters and its directory. LastIndexOf is
        ' 0-based and Mid is 1-based, hence +2 to start after the separator. For C:\p\Calc.hp2,
        ' the trimmed C:\p\Calc has its last separator at 4, so idx is 6 and the name is Calc.
        ' With no separator, idx is 1 and the whole text is kept.
        projectName = VB.Mid(fprojName, 1, Len(fprojName) - 4)
        idx = projectName.LastIndexOf(IO.Path.DirectorySeparatorChar) + 2
        projectName = VB.Mid(projectName, idx, Len(projectName) - idx + 1)
        dradetix2frm.lblProjectName.Text = projectName
        dradetix2ToolTip.SetToolTip(dradetix2frm.lblProjectName, fprojName)
        If prj_last_sent_date = #1/1/1990# Then
            ss = ""
        Else
            ss = prj_last_sent_date.ToString
        End If
        dradetix2frm.lblPrjLastSent.Text = "Project Last Downloaded: " & ss
        SetUpView(PROJECT_VIEW)
        OpenAllProjectVariables()
        If Not oldProj Then
            AddToRecentProjectList(fprojName)
        End If
    End Sub
    ''' <summary>
    ''' Moves projName to slot 1 of the 1-based gRecentProjects, then rebuilds the menu and the
    ''' panel from the array.
    ''' </summary>
    Sub AddToRecentProjectList(ByVal projName As String)
        Dim j As Integer
        Dim indx As Integer
        Dim ss As String
        Dim tempsubMenuItem As MenuItem
        Dim menuRecentProjects As MenuItem
        Dim itemCount As Integer

        menuRecentProjects = dradetix2frm.menuItemRecentProjects
        ' With sharedVersion set, the list is emptied first, so it only ever holds the newest
        ' project.
        If sharedVersion Then
            gNumRecentProjects = 0
            ReDim Preserve gRecentProjects(gNumRecentProjects)
            GoTo AddProjectToTop
        End If
        If gNumRecentProjects <> 0 Then
            'check to see if project already existed
            For indx = 1 To gNumRecentProjects
                ' The duplicate check ignores case. A match is removed by shifting later entries
                ' down and shrinking the array, so re-adding moves it to the top. For [A, B, C],
                ' adding B gives [A, C] and then [B, A, C].
                If UCase(gRecentProjects(indx)) = UCase(projName) Then
                    If indx <> gNumRecentProjects Then
                        For j = indx To gNumRecentProjects - 1
                            gRecentProjects(j) = gRecentProjects(j + 1)
                        Next
                    End If
                    gNumRecentProjects = gNumRecentProjects - 1
                    ReDim Preserve gRecentProjects(gNumRecentProjects)
                    Exit For
                End If
            Next
        End If
AddProjectToTop:
        'add new project to the top of the list
        gNumRecentProjects = gNumRecentProjects + 1
        ' Grows the array by one, moves every entry down one slot starting from the end, then puts
        ' the new path in slot 1.
        ReDim Preserve gRecentProjects(gNumRecentProjects)
        If gNumRecentProjects > 1 Then
            For j = gNumRecentProjects To 2 Step -1
                gRecentProjects(j) = gRecentProjects(j - 1)
            Next
        End If
        gRecentProjects(1) = projName

        itemCount = menuRecentProjects.MenuItems.Count
        If itemCount <> 0 Then
            For j = 1 To itemCount
                menuRecentProjects.MenuItems(0).Dispose()
            Next
        End If
        menuRecentProjects.MenuItems.Clear()
        For indx = 1 To gNumRecentProjects
            ss = LTrim(Str(indx))
            ' Captions carry a 1-based number as an & access key. Menu position n - 1 holds
            ' gRecentProjects(n), which rpSubMenuItem_Click relies on.
            tempsubMenuItem = New MenuItem("&" & ss & " " & gRecentProjects(indx))
            AddHandler tempsubMenuItem.Click, AddressOf rpSubMenuItem_Click
            menuRecentProjects.MenuItems.Add(tempsubMenuItem)
        Next
       
        ' The count is at least one after the add, so the panel is rebuilt on every call.
        If gNumRecentProjects <> 0 Then
            SetUpRecentProjectsPanelView() 
        End If
    End Sub
    ''' <summary>
    ''' After the user confirms, empties the menu, the panel and gRecentProjects. If the open
    ''' project has a path, it is added back as the only entry.
    ''' </summary>
    Sub clearRecentProjectHistory()
        Dim resp As Object
        Dim j, pCnt As Integer
        Dim recentProjMenu As MenuItem
        Dim recentProjPanel As Panel

        resp = MessageBox.Show("Do you want to clear the recent projects history?", "Recent Projects History", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
        If resp <> DialogResult.OK Then
            Exit Sub
        End If
        recentProjMenu = dradetix2frm.menuItemRecentProjects
        pCnt = recentProjMenu.MenuItems.Count
        If pCnt <> 0 Then
            For j = 1 To pCnt
                recentProjMenu.MenuItems(0).Dispose()
            Next
        End If
        recentProjMenu.MenuItems.Clear()

        'Update the View Recent Projects Panel
        recentProjPanel = dradetix2frm.panelRecentProjects
        pCnt = recentProjPanel.Controls.Count
        If pCnt <> 0 Then
            For j = 1 To pCnt
                ' Disposing a control removes it from its parent, so index 0 holds the next
                ' control on each pass. Clear then empties anything left.
                recentProjPanel.Controls.Item(0).Dispose()
            Next
        End If
        recentProjPanel.Controls.Clear()

        gNumRecentProjects = 0
        ReDim Preserve gRecentProjects(gNumRecentProjects)

        If projectPath <> "" Then
            AddToRecentProjectList(projectPath)
        End If

    End Sub


''' <summary>
''' Sets the designer's Label1 to a fixed sample text.
''' </summary>
Sub SetUpKeyLabelsDesigner()
    dradetix2KeyLabelsDesignfrm.Label1.Text = "ABCDE"
    
End Sub

    ''' <summary>
    ''' Rebuilds the recent-projects panel in gRecentProjects order. Each row holds a picture box
    ''' and a label, both tagged with the full path that the double-click handlers open.
    ''' </summary>
    Sub SetUpRecentProjectsPanelView()
        Dim indx, id As Integer
        Dim pic As PictureBox
        Dim nameLabel As Label
        Dim ss As String
        ' top and picId are Object, so their arithmetic is late-bound under Option Strict Off.
        Dim top As Object = 8
        Dim picId As Object = 0
        Dim view As Panel

        view = dradetix2frm.panelRecentProjects
        id = view.Controls.Count
        If id <> 0 Then
            For indx = 1 To id
                view.Controls(0).Dispose()
            Next
        End If
        view.Controls.Clear()

        For indx = 1 To gNumRecentProjects
            'add picture box
            pic = New PictureBox()
            pic.Top = top
            pic.Left = 8
            pic.Width = 42
            pic.Height = 15
            pic.Image = dradetix2frm.imgLstRecentProjects.Images.Item(picId)
            pic.Tag = gRecentProjects(indx)
            picId = picId + 1
            ' picId cycles from 0 to 4, so the rows use the first five images of
            ' imgLstRecentProjects in turn.
            If picId > 4 Then
                picId = 0
            End If
            'add label
            nameLabel = New Label()
            nameLabel.Top = top
            nameLabel.Left = 55
            nameLabel.Width = 80
            nameLabel.Height = 15
            nameLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            nameLabel.BackColor = Color.White
            ' Uses the same name extraction as OpenProjectFile: drop the last four characters and
            ' everything up to the last separator.
            ss = VB.Mid(gRecentProjects(indx), 1, Len(gRecentProjects(indx)) - 4)
            id = ss.LastIndexOf(IO.Path.DirectorySeparatorChar) + 2
            ss = VB.Mid(ss, id, Len(ss) - id + 1)
            nameLabel.TextAlign = ContentAlignment.MiddleLeft
            nameLabel.Text = ss
            nameLabel.Tag = gRecentProjects(indx)
            'Added a tooltip to each Label
            dradetix2ToolTip.SetToolTip(nameLabel, gRecentProjects(indx))

            ' Each row sits SHAREDWARE_VERSION_NOTICE_TIME below the previous one, starting at 8.
            top = top + SHAREDWARE_VERSION_NOTICE_TIME
            AddHandler pic.DoubleClick, AddressOf pictBoxrp_Double_Click
            AddHandler nameLabel.DoubleClick, AddressOf lblrp_Double_Click
            view.Controls.Add(pic)
            view.Controls.Add(nameLabel)
        Next
    End Sub
    ''' <summary>
    ''' Opens the project whose full path is stored in the clicked label's Tag.
    ''' </summary>
    Sub lblrp_Double_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim tempLabel As Label = sender
        OpenProject(tempLabel.Tag)
    End Sub
    ''' <summary>
    ''' Does the same as lblrp_Double_Click, for the row's picture box.
    ''' </summary>
    Sub pictBoxrp_Double_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim tempPictBox As PictureBox = sender
        OpenProject(tempPictBox.Tag)
    End Sub
    ''' <summary>
    ''' The menu Index is 0-based and gRecentProjects is 1-based, so item 0 opens entry 1.
    ''' </summary>
    Sub rpSubMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim indx As Integer
        Dim temp As MenuItem

        temp = sender
        indx = temp.Index
        OpenProject(gRecentProjects(indx + 1))
    End Sub
    ''' <summary>
    ''' After confirmation, removes the selected variable from the project's arrays. An empty
    ''' selection and the root category nodes are ignored.
    ''' </summary>
    Sub RemoveSelectedVarFromProject()
        Dim idx, i As Integer
        Dim resp As DialogResult
        Dim tempTreeNodeSel As TreeNode
        Dim ss As String
        Dim treeViewProject As TreeView

        treeViewProject = dradetix2frm.treeViewProject
        tempTreeNodeSel = treeViewProject.SelectedNode
        If tempTreeNodeSel Is Nothing Then Exit Sub
        If tempTreeNodeSel.Parent Is Nothing Then Exit Sub

        ss = projectName
        If ss = "" Then ss = "New"
        resp = MessageBox.Show("Are you sure you want to remove '" & tempTreeNodeSel.Text & "' from project '" & ss & "'?", "Remove variable", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
        If resp = DialogResult.Cancel Then 'do nothing
            Exit Sub
        End If

        ' The parent node's text chooses which parallel arrays to edit. Any parent other than the
        ' two named ones is treated as the GROB reference list.
        If tempTreeNodeSel.Parent.Text = "Non-GROB Variables" Then
            ' The node Index is 0-based and the arrays are 1-based, hence +1. With num_var_var = 3
            ' and the first node selected, entries 2 and 3 move to slots 1 and 2 and the count
            ' drops to 2. Removing the last entry needs no shift.
            idx = tempTreeNodeSel.Index + 1
            If idx < num_var_var Then
                For i = idx To num_var_var - 1
                    var_path_var(i) = var_path_var(i + 1)
                    var_name_var(i) = var_name_var(i + 1)
                    var_edited_date_var(i) = var_edited_date_var(i + 1)
                Next
            End If
            num_var_var = num_var_var - 1
            ReDim Preserve var_path_var(num_var_var)
            ReDim Preserve var_name_var(num_var_var)
            ReDim Preserve var_edited_date_var(num_var_var)
        Else
            If tempTreeNodeSel.Parent.Text = "GROB Variables" Then
                idx = tempTreeNodeSel.Index + 1
                If idx < num_var_grob Then
                    For i = idx To num_var_grob - 1
                        var_path_grob(i) = var_path_grob(i + 1)
                        var_name_grob(i) = var_name_grob(i + 1)
                        var_edited_date_grob(i) = var_edited_date_grob(i + 1)
                    Next
                End If
                num_var_grob = num_var_grob - 1
                ReDim Preserve var_path_grob(num_var_grob)
                ReDim Preserve var_name_grob(num_var_grob)
                ReDim Preserve var_edited_date_grob(num_var_grob)
            Else 'remove from grob Reference
                idx = tempTreeNodeSel.Index + 1
                If idx < num_var_grob_ref Then
                    For i = idx To num_var_grob_ref - 1
                        var_path_grob_support(i) = var_path_grob_support(i + 1)
                        var_name_grob_support(i) = var_name_grob_support(i + 1)
                        var_edited_date_grob_support(i) = var_edited_date_grob_support(i + 1)
                    Next
                End If
                num_var_grob_ref = num_var_grob_ref - 1
                ReDim Preserve var_path_grob_support(num_var_grob_ref)
                ReDim Preserve var_name_grob_support(num_var_grob_ref)
                ReDim Preserve var_edited_date_grob_support(num_var_grob_ref)

            End If
            ' Only the two GROB branches refresh the GROB portfolio display.
            Display_Project_Grob_Portfolio()
        End If
        ' Marks the project as changed so that New and Open offer to save it. The tree is then
        ' rebuilt from the shortened arrays and fully expanded.
        projectUpdated = True
        SaveProjectDisplayStatus()
        SetUpProjectViewNodes()
        dradetix2frm.treeViewProject.ExpandAll()
    End Sub

End Module
