' Runs the tabbed editor for User-RPL variables. Each tab holds a RichTextBox, or picture controls
' for a grob. The vareditorinfo array holds one record per tab, indexed by tab position, and
' gvarEditorPage counts the open tabs. New_Var and Open_Var append a tab and its record, and
' Open_Var reuses an existing tab when the path is already open. Save_Var converts symbols to
' ASCII, writes the file, re-reads it to uppercase command names outside string literals, rewrites
' it and then converts the text back for display. Close_Var disposes a tab through Close_One_Var
' and shifts the later records down so the array stays aligned with the tab indices.
Option Strict Off
Option Explicit On
Imports System.IO

Partial Module modMain

    ''' <summary>
    ''' Grows vareditorinfo by one slot, fills that last slot, adds the tab and then increments
    ''' gvarEditorPage, so on return the new tab and its record sit at gvarEditorPage - 1, which
    ''' Open_Var relies on. When newVarFlag is False the caption is left for the caller to set.
    ''' </summary>
    Public Sub New_Var(ByVal newVarFlag As Boolean)
        Dim TP1 As TabPage = New TabPage
        Dim tbox As RichTextBox = New RichTextBox
        Dim cm1 As ContextMenu = New ContextMenu()
        ' The upper bound equals the current tab count, so exactly one slot is added: with 2 tabs
        ' open the bounds become 0..2 and index 2 describes the new tab.
        ReDim Preserve vareditorinfo(gvarEditorPage)
        TP1.Size = dradetix2frm.tabVarEditor.Size
        If newVarFlag Then
            gNewVarIndx = gNewVarIndx + 1
            ' Str puts a leading space before a positive number, so the first new variable is
            ' captioned "Variable  1" with two spaces.
            TP1.Text = "Variable " & Str(gNewVarIndx)
        End If
        tbox.Top = TP1.Top
        tbox.Left = TP1.Left
        tbox.AutoSize = True
        tbox.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        tbox.Dock = DockStyle.Fill
        tbox.BorderStyle = BorderStyle.None
        tbox.Multiline = True
        tbox.WordWrap = False
        tbox.ScrollBars = RichTextBoxScrollBars.Both
        tbox.Font = varEditorFont
        tbox.BackColor = Color.White
        tbox.ForeColor = varEditorColor
        tbox.HideSelection = False
        tbox.ContextMenu = cm1
        tbox.AllowDrop = True
        ' The box starts with hp_header0 and the caret is put after it, so typing continues below
        ' the header; charCnt records that starting length.
        tbox.Text = hp_header0
        tbox.SelectionStart = tbox.TextLength
        TP1.Controls.Add(tbox)
        TP1.ImageIndex = 0
        vareditorinfo(gvarEditorPage).charCnt = tbox.TextLength
        vareditorinfo(gvarEditorPage).updated = False
        vareditorinfo(gvarEditorPage).filePath = ""
        vareditorinfo(gvarEditorPage).searchIndx = -1
        vareditorinfo(gvarEditorPage).isGrob = False
        vareditorinfo(gvarEditorPage).isReadOnly = False
        vareditorinfo(gvarEditorPage).keepOpenUntilClosedByCloseVar = False
        ' The handlers are attached only after the header text is set, so filling in the header
        ' does not reach richtextboxTextChanged.
        AddHandler tbox.TextChanged, AddressOf richtextboxTextChanged
        AddHandler tbox.KeyDown, AddressOf richtextboxKeyDown
        AddHandler tbox.DragEnter, AddressOf richtextboxDragEnter
        AddHandler tbox.DragDrop, AddressOf richtextboxDragDrop
        AddHandler cm1.Popup, AddressOf contextmenuPopupEventHandler
        dradetix2frm.tabVarEditor.TabPages.Add(TP1)
        ' Selecting the tab before the increment works because gvarEditorPage still equals the new
        ' tab's index here.
        dradetix2frm.tabVarEditor.SelectedIndex = gvarEditorPage
        gvarEditorPage = gvarEditorPage + 1
        gFindSi = -1
        gFindNew = True
        SetToolView(VIEW_VAR_EDITOR)
        tbox.Focus()
    End Sub
	''' <summary>
	''' Acts on the selected tab only. Grob tabs are skipped because their Controls(0) is a picture
	''' box, not a RichTextBox.
	''' </summary>
	Public Sub Cut_Var()
		Dim si As Integer
		Dim tboxx As RichTextBox
		si = dradetix2frm.tabVarEditor.SelectedIndex
		If si <> - 1 Then
			If Not vareditorinfo(si).isGrob Then
                ' Controls(0) is the RichTextBox added by New_Var; with Option Strict Off the
                ' Control is cast implicitly.
                tboxx = dradetix2frm.tabVarEditor.TabPages(si).Controls(0)
                If tboxx.SelectedText <> "" Then
                    tboxx.Cut()
                End If
			End If
		End If
	End Sub
	Public Sub Copy_Var()
		Dim si As Integer
		Dim tboxx As RichTextBox
		si = dradetix2frm.tabVarEditor.SelectedIndex
		If si <> - 1 Then
			If Not vareditorinfo(si).isGrob Then
                tboxx = dradetix2frm.tabVarEditor.TabPages(si).Controls(0)
                If tboxx.SelectionLength > 0 Then
                    tboxx.Copy()
                End If
			End If
		End If
	End Sub
	''' <summary>
	''' The direction follows pictBoxSCDisplaySym.Enabled: when it is enabled the text is turned
	''' from symbols to ASCII, otherwise from ASCII to symbols. gChangeAsciiSym is True only while
	''' Text is being replaced.
	''' </summary>
	Public Sub changeTextAsciiSym()
		Dim si As Integer
		Dim tboxx As RichTextBox
		si = dradetix2frm.tabVarEditor.SelectedIndex
		If si <> - 1 Then
			If Not vareditorinfo(si).isGrob Then
                tboxx = dradetix2frm.tabVarEditor.TabPages(si).Controls(0)
                gChangeAsciiSym = True
                If dradetix2frm.pictBoxSCDisplaySym.Enabled Then
                    tboxx.Text = textSymToAscii(tboxx.Text)
                Else
                    tboxx.Text = textAsciiToSym(tboxx.Text)
                End If
                gChangeAsciiSym = False
			End If
		End If
	End Sub
	''' <summary>
	''' With a selection, the caret is moved to the selection's end so the paste is inserted after
	''' it instead of replacing it: start 4 and length 3 move the caret to 7 and nothing is removed.
	''' </summary>
	Public Sub Paste_Var()
		Dim si As Integer
		Dim tboxx As RichTextBox
		si = dradetix2frm.tabVarEditor.SelectedIndex
		If si <> - 1 Then
			If Not vareditorinfo(si).isGrob Then
                tboxx = dradetix2frm.tabVarEditor.TabPages(si).Controls(0)
                If System.Windows.Forms.Clipboard.GetDataObject.GetDataPresent(DataFormats.Text) Then
                    If tboxx.SelectionLength > 0 Then
                        tboxx.SelectionStart = tboxx.SelectionStart + tboxx.SelectionLength
                    End If
                    tboxx.Paste()
                End If
			End If
		End If
	End Sub
	''' <summary>
	''' Works on gLastChangedEditorSi, not the selected tab, and switches to that tab first.
	''' Close_Var sets it to -1, which turns undo into a no-op.
	''' </summary>
	Public Sub Undo_Var()
		Dim si As Integer
		Dim tboxx As RichTextBox
		If gLastChangedEditorSi <> - 1 Then
			si = gLastChangedEditorSi
			dradetix2frm.tabVarEditor.SelectedIndex = si 
            tboxx = dradetix2frm.tabVarEditor.TabPages(si).Controls(0)
            If tboxx.CanUndo Then
                tboxx.Undo()
            End If
		End If
	End Sub
	Public Sub Redo_Var()
		Dim si As Integer
		Dim tboxx As RichTextBox
		If gLastChangedEditorSi <> - 1 Then
			si = gLastChangedEditorSi
			dradetix2frm.tabVarEditor.SelectedIndex = si 
            tboxx = dradetix2frm.tabVarEditor.TabPages(si).Controls(0)
            If tboxx.CanRedo Then
                ' A pending redo whose action name is "Delete" is not replayed.
                If tboxx.RedoActionName <> "Delete" Then
                    tboxx.Redo()
                End If
            End If
		End If
	End Sub

    ''' <summary>
    ''' An empty fn opens a dialog; if it is cancelled, FileName stays "" and nothing happens. A
    ''' path already open in a tab, compared without regard to case, selects that tab instead of
    ''' opening a second copy.
    ''' </summary>
    Public Sub Open_Var(ByVal fn As String)
        Dim varName As String
        Dim fs As FileStream
        Dim i As Integer
        Dim notYetOpen As Boolean
        Dim rf As RichTextBox
        notYetOpen = True
        Dim grobfile As Boolean
        grobfile = False
        If fn = "" Then
            dradetix2frm.OpenFileDialogHP4XVar.FileName = ""
            dradetix2frm.OpenFileDialogHP4XVar.Filter = "User-RPL Variables (*)|*"
            dradetix2frm.OpenFileDialogHP4XVar.Title = "Open User-RPL Variable"
            dradetix2frm.OpenFileDialogHP4XVar.ShowDialog()
            fn = dradetix2frm.OpenFileDialogHP4XVar.FileName
        End If
        If fn <> "" Then
            varName = fn
            If gvarEditorPage <> 0 Then
                Dim j As Integer
                For j = 0 To gvarEditorPage - 1
                    If UCase(vareditorinfo(j).filePath) = UCase(fn) Then
                        notYetOpen = False
                        SetToolView(VIEW_VAR_EDITOR)
                        dradetix2frm.tabVarEditor.SelectedIndex = j
                        Exit For
                    End If
                Next
            End If
            If notYetOpen Then
                Try
                    ' Either branch appends a tab at gvarEditorPage - 1. The text branch opens the
                    ' FileStream here, and it is read only after the caption is set.
                    If CheckIfGrob(fn) Then
                        New_Var_Grob()
                        vareditorinfo(gvarEditorPage - 1).isGrob = True
                        grobfile = True
                    Else
                        New_Var(False)
                        vareditorinfo(gvarEditorPage - 1).isGrob = False
                        fs = New FileStream(fn, IO.FileMode.Open)
                    End If
                    ' LastIndexOf is 0-based and Mid is 1-based, so +2 is the first character
                    ' after the separator. For "C:\a\PRG.hp" the last separator is at 4, so i = 6
                    ' and Mid gives "PRG.hp". With no separator, i = 1 and the whole name is kept.
                    i = varName.LastIndexOf(IO.Path.DirectorySeparatorChar) + 2
                    varName = Mid(varName, i, Len(varName) - i + 1)
                    If Len(varName) >= 3 Then
                        ' The extension test is case-sensitive, so ".hp" and ".txt" are stripped
                        ' from the caption but ".HP" is not.
                        If Mid(varName, Len(varName) - 2, 3) = ".hp" Then
                            varName = Mid(varName, 1, Len(varName) - 3)
                        ElseIf Len(varName) >= 4 Then
                            If Mid(varName, Len(varName) - 3, 4) = ".txt" Then
                                varName = Mid(varName, 1, Len(varName) - 4)
                            End If
                        End If
                    End If
                    dradetix2frm.tabVarEditor.TabPages(gvarEditorPage - 1).Text = varName
                    If grobfile Then
                        Display_Grob_Var(fn, True, 0, True)
                    Else
                        rf = dradetix2frm.tabVarEditor.TabPages(gvarEditorPage - 1).Controls(0)
                        rf.LoadFile(fs, RichTextBoxStreamType.PlainText)
                        ' changeTextAsciiSym works on the selected tab, and New_Var left the new
                        ' tab selected, so the loaded text is converted to the current display
                        ' mode.
                        changeTextAsciiSym()
                        fs.Close()
                        ' charCnt is taken after the conversion, so it counts the displayed text
                        ' rather than the file's bytes.
                        vareditorinfo(gvarEditorPage - 1).charCnt = rf.TextLength
                    End If
                    vareditorinfo(gvarEditorPage - 1).updated = False
                    vareditorinfo(gvarEditorPage - 1).filePath = fn
                    ' A variable opened from the calculator gets image 3 and fromCalc, and
                    ' fromCalc makes Save_Var ask for a new file name.
                    If openCalVar Then
                        dradetix2frm.tabVarEditor.TabPages(gvarEditorPage - 1).ImageIndex = 3
                        vareditorinfo(gvarEditorPage - 1).fromCalc = True
                    Else
                        dradetix2frm.tabVarEditor.TabPages(gvarEditorPage - 1).ImageIndex = 0
                        vareditorinfo(gvarEditorPage - 1).fromCalc = False
                    End If
                    dradetix2frm.tabVarEditor.TabPages(gvarEditorPage - 1).ToolTipText = fn
                Catch ex As Exception
                    ' Any exception while creating, reading or labelling the tab ends in this
                    ' single message.
                    MsgBox("Error opening User-RPL variable!", MsgBoxStyle.Exclamation, "Open Variable")
                End Try
            End If
        End If
    End Sub

	''' <summary>
	''' Returns True when the variable counts as dealt with: it was saved, it is read-only, or the
	''' user answered No. It returns False on Cancel, on a cancelled save dialog, for a grob tab, or
	''' when no tab is selected.
	''' </summary>
	Public Function Save_Var(ByVal saveAsFlag As Boolean) As Boolean
		Dim si As Integer
		Dim tboxx As RichTextBox
		Dim filenm As String
		Dim filen As String = ""
		Dim linel As String
		Dim ii As Integer
		Dim fname As String
		Dim tmpfn As String
		Dim ccndx As Integer
		Dim answer As Object
		Dim numblanks As Integer
        Dim sploc As Integer
        Dim jj As Integer
        Dim pathn As String

        Save_Var = False

        si = dradetix2frm.tabVarEditor.SelectedIndex
        If si <> -1 Then
            If Not vareditorinfo(si).isGrob Then
                If vareditorinfo(si).isReadOnly Then
                    Save_Var = True
                    Exit Function
                End If
                filenm = vareditorinfo(si).filePath
                If filenm = "" Then
                    answer = MessageBox.Show("Save current variable?", "Save Variable", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                Else
                    ' The same +2 arithmetic as in Open_Var puts just the file name into the
                    ' prompt.
                    ii = filenm.LastIndexOf(IO.Path.DirectorySeparatorChar) + 2
                    filenm = Mid(filenm, ii, Len(filenm) - ii + 1)
                    answer = MessageBox.Show("Save '" & filenm & "'?", "Save Variable", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                End If
                If answer = System.Windows.Forms.DialogResult.No Then
                    Save_Var = True
                    Exit Function
                End If
                If answer = System.Windows.Forms.DialogResult.Cancel Then
                    Save_Var = False
                    Exit Function
                End If
                ' A variable with no path, or one from the calculator, is always saved through the
                ' Save As dialog.
                If vareditorinfo(si).fromCalc Then
                    saveAsFlag = True
                End If
                If vareditorinfo(si).filePath = "" Then
                    saveAsFlag = True
                End If
                If saveAsFlag = False Then
                    filen = vareditorinfo(si).filePath
                Else
                    dradetix2frm.SaveFileDialogHP4XVar.Filter = "User-RPL Variables (*)|*"
                    dradetix2frm.SaveFileDialogHP4XVar.Title = "Save User-RPL Variable"
                    ' If the dialog is cancelled, filen stays "" and the whole write below is
                    ' skipped, so the function returns False.
                    If dradetix2frm.SaveFileDialogHP4XVar.ShowDialog() = Windows.Forms.DialogResult.OK And dradetix2frm.SaveFileDialogHP4XVar.FileName.Length > 0 Then
                        filen = dradetix2frm.SaveFileDialogHP4XVar.FileName
                    End If
                End If
                Save_Var = False
                If filen <> "" Then
                    dradetix2frm.Cursor = Cursors.WaitCursor
                    tboxx = dradetix2frm.tabVarEditor.TabPages(si).Controls(0)
                    ' The caret position is kept so it can be put back after the text has been
                    ' replaced twice below.
                    ccndx = tboxx.SelectionStart
                    tboxx.SelectionStart = 0
                    Save_Var = True
                    ' The symbols are converted to ASCII in the box itself before SaveFile, so the
                    ' file on disk holds ASCII.
                    tboxx.Text = textSymToAscii(tboxx.Text)
                    tboxx.SaveFile(filen, RichTextBoxStreamType.PlainText)
                    Dim saveAll As String
                    ' The file just written is read back line by line through file number 1 to be
                    ' post-processed, then rewritten from saveAll.
                    FileOpen(1, filen, OpenMode.Input)
                    saveAll = ""

                    ' The command list is filled from hp4xcmdlst0 on the first save only, then
                    ' sorted by SortHP4xCmdLstInReverseOrder.
                    If hp4xcmdlst.Length = 0 Then
                        ReDim hp4xcmdlst(hp4xcmdlst0.Length - 1)
                        For i As Integer = 0 To hp4xcmdlst0.Length - 1
                            hp4xcmdlst(i) = hp4xcmdlst0(i)
                        Next
                        numCmdFuncNames = hp4xcmdlst0.Length
                        SortHP4xCmdLstInReverseOrder()
                    End If

                    Dim splitParts(), lineTokens() As String
                    Dim ni1, ni2 As Integer
                    Dim q1 As Integer
                    Dim afterquote As Boolean
                    Do While (Not EOF(1))
                        Dim line As String = LineInput(1)
                        linel = line & vbCrLf
                        ' Lines starting with "@" are copied through unchanged.
                        If Mid(linel, 1, 1) = "@" Then
                            GoTo checklines
                        End If
                        ' A line with a quote is rebuilt token by token, so runs of inner spaces
                        ' collapse to one while leading spaces are counted and restored. For '  "a
                        ' b" dup', with dup in hp4xcmdlst, numblanks is 2. The token "a opens a
                        ' string and b" closes it, so only dup is converted, giving '  "a b" DUP'.
                        If (linel.IndexOf("""") <> -1) Then
                            numblanks = 0
                            For ni As Integer = 1 To linel.Length
                                If Mid(linel, ni, 1) = " " Then
                                    numblanks = numblanks + 1
                                Else
                                    Exit For
                                End If
                            Next
                            ' linel already ends in vbCrLf, so splitting on CR and LF leaves empty
                            ' trailing parts, and the TrimEnd test drops those. Tabs are not
                            ' separators.
                            splitParts = linel.Split(New [Char]() {" ", CChar(vbCr), CChar(vbLf)})
                            ni2 = 0
                            For ni1 = 0 To splitParts.Length - 1
                                If Not splitParts(ni1).TrimEnd() = "" Then
                                    ReDim Preserve lineTokens(ni2)
                                    lineTokens(ni2) = splitParts(ni1)
                                    ni2 = ni2 + 1
                                End If
                            Next

                            Dim cmpStr As String
                            afterquote = False
                            cmpStr = ""
                            For q1 = 0 To ni2 - 1
                                ' A lone quote token closes an open string; any token starting
                                ' with a quote opens one.
                                If afterquote = True And lineTokens(q1) = """" Then
                                    afterquote = False
                                Else
                                    If Mid(lineTokens(q1), 1, 1) = """" Then
                                        afterquote = True
                                    End If
                                End If
                                For num As Integer = 0 To hp4xcmdlst.Length - 1
                                    If Not afterquote Then
                                        ' Here Replace matches anywhere inside the token, not only
                                        ' whole tokens, but it is skipped while inside a string.
                                        lineTokens(q1) = lineTokens(q1).Replace(hp4xcmdlst(num), UCase(hp4xcmdlst(num)))
                                    End If
                                Next

                                ' A token ending in a quote closes the string only after its own
                                ' replacement was skipped. A token such as "x" both opens and
                                ' closes in one step.
                                If Mid(lineTokens(q1), Len(lineTokens(q1)), 1) = """" Then
                                    If lineTokens(q1) <> """" Then
                                        afterquote = False
                                    End If
                                End If
                                cmpStr = cmpStr & lineTokens(q1)
                                If Not q1 = ni2 - 1 Then
                                    cmpStr = cmpStr & " "
                                End If
                            Next
                            If numblanks <> 0 Then
                                For wi As Integer = 1 To numblanks
                                    cmpStr = " " & cmpStr
                                Next
                            End If
                            linel = cmpStr & vbCrLf
                        Else
                            Dim begIsBlank As Boolean
                            begIsBlank = False
                            ' Without quotes the line is padded so names at its start or end also
                            ' match the " name " pattern. For "dup swap" the line becomes " dup
                            ' swap ", then " DUP SWAP ", and trimming gives "DUP SWAP".
                            If line.StartsWith(" ") Then
                                begIsBlank = True
                            Else
                                line = " " & line
                            End If
                            line = line & " "
                            ' Replace does not overlap, so "dup dup" needs a second pass for the name
                            ' that shares its leading space with the one before.
                            For i As Integer = 0 To hp4xcmdlst.Length - 1
                                line = line.Replace(" " & hp4xcmdlst(i) & " ", " " & UCase(hp4xcmdlst(i) & " ")).Replace(" " & hp4xcmdlst(i) & " ", " " & UCase(hp4xcmdlst(i) & " "))
                            Next
                            If Not begIsBlank Then
                                ' The front pad is removed only if it was added, so an original
                                ' leading space survives; the end pad is always removed.
                                line = line.Substring(1, line.Length - 1)
                            End If
                            line = line.Substring(0, line.Length - 1)
                            linel = line & vbCrLf
                        End If
checklines:
                        saveAll = saveAll & linel
                    Loop
                    FileClose(1)
                    ' Output mode truncates the file, which then receives the processed text in
                    ' one Print.
                    FileOpen(1, filen, OpenMode.Output)
                    Print(1, saveAll)
                    FileClose(1)

                    ' The box is refilled from what was written and converted back to the display
                    ' form, and the caret is then restored.
                    tboxx.Text = saveAll
                    changeTextAsciiSym()
                    tboxx.SelectionStart = ccndx
                    vareditorinfo(si).updated = False
                    ' Clearing fromCalc means later saves go straight to this path. Unlike
                    ' Open_Var, the caption here keeps any extension.
                    vareditorinfo(si).filePath = filen
                    vareditorinfo(si).fromCalc = False
                    dradetix2frm.tabVarEditor.TabPages(si).ImageIndex = 0
                    dradetix2frm.tabVarEditor.TabPages(si).ToolTipText = filen
                    sploc = filen.LastIndexOf(IO.Path.DirectorySeparatorChar) + 2
                    filen = Mid(filen, sploc, Len(filen) - sploc + 1)
                    dradetix2frm.tabVarEditor.TabPages(si).Text = filen

                    ' Project variables are indexed from 1 to num_var_var. A match on directory,
                    ' separator and name, ignoring case, marks the project updated and stamps the
                    ' edit time.
                    If num_var_var <> 0 Then
                        Dim j As Integer
                        For j = 1 To num_var_var
                            If UCase(vareditorinfo(si).filePath) = UCase(var_path_var(j) & IO.Path.DirectorySeparatorChar & var_name_var(j)) Then
                                projectUpdated = True
                                var_edited_date_var(j) = Date.Now
                                SaveProjectDisplayStatus()
                                SetUpProjectViewNodes()
                            End If
                        Next
                    End If
                    ' Only a Save As offers to add the file to the project; "New" is shown when
                    ' projectName is empty.
                    If saveAsFlag Then
                        fname = projectName
                        If fname = "" Then
                            fname = "New"
                        End If
                        answer = MessageBox.Show("Add file to project '" & fname & "'? ", "Save Variable", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                        If answer = Windows.Forms.DialogResult.Yes Then
                            tmpfn = vareditorinfo(si).filePath
                            ' For "C:\a\PRG", jj = 6, so filen is "PRG" and the first jj - 2
                            ' characters give the directory "C:\a" without its trailing separator.
                            jj = tmpfn.LastIndexOf(IO.Path.DirectorySeparatorChar) + 2
                            filen = Mid(tmpfn, jj, Len(tmpfn) - jj + 1)
                            pathn = Mid(tmpfn, 1, jj - 2)
                            Add_Var(pathn, filen)
                        End If
                    End If
                    dradetix2frm.Cursor = Cursors.Default
                End If
            End If
        End If
    End Function
	''' <summary>
	''' ii indexes vareditorinfo and si indexes the tab page; Close_Var passes the same value for
	''' both. The outcome is reported through disposed: False means the tab was kept.
	''' </summary>
	Public Sub Close_One_Var(ByVal ii As Integer, ByVal si As Integer)
		Dim dgr As DialogResult
		Dim msg As String
		Dim mycontrol As System.Windows.Forms.Control
		Dim length As Integer
		Dim cf As Integer
		Dim tboxx As RichTextBox
		Dim pb2 As PictureBox
		Dim lb As Label

		msg = ""
		' The keep-open flag blocks every close made through this method. Close_Var clears it for
		' the selected tab when no index is given.
		If vareditorinfo(ii).keepOpenUntilClosedByCloseVar Then
			vareditorinfo(ii).disposed = False
			Exit Sub
		End If
		If Not vareditorinfo(ii).isGrob Then
			' exitCloseVar skips the confirmation for text tabs, and grob tabs are never asked
			' about.
			If Not exitCloseVar Then
				dgr = System.Windows.Forms.DialogResult.Yes
				If vareditorinfo(ii).updated Then
					msg = vareditorinfo(ii).filePath
					If msg = "" Then
						msg = "Variable"
					End If
					dgr = MessageBox.Show(msg & " has been edited." & vbCrLf & "OK to close variable?", "Close Var", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
				End If
				If dgr = System.Windows.Forms.DialogResult.No Then
					vareditorinfo(ii).disposed = False
					Exit Sub
				End If
			End If
		End If
		If Not vareditorinfo(ii).isGrob Then
            tboxx = dradetix2frm.tabVarEditor.TabPages(si).Controls(0)
            tboxx.ContextMenu.Dispose()
            tboxx.Dispose()
            ' Disposing the page also removes it from the TabControl, which moves the later tabs
            ' down one index.
            dradetix2frm.tabVarEditor.TabPages(si).Dispose()
		Else
			If dradetix2frm.tabVarEditor.TabPages(si).Text = "Project Grobs" Then
				length = dradetix2frm.tabVarEditor.TabPages(si).Controls.Count
				' Each Dispose removes the control from the collection, so the next control slides
				' into index 0; disposing Controls(0) count times clears them all.
				For cf = 1 To length
					mycontrol = dradetix2frm.tabVarEditor.TabPages(si).Controls(0)
					mycontrol.Dispose()
				Next cf
				dradetix2frm.tabVarEditor.TabPages(si).Dispose()
			Else
				' Other grob tabs hold a PictureBox at index 0 and a Label at index 1.
				pb2 = dradetix2frm.tabVarEditor.TabPages(si).Controls(0)
                lb = dradetix2frm.tabVarEditor.TabPages(si).Controls(1)
                pb2.ContextMenu.Dispose()
                pb2.Dispose()
                lb.Dispose()
                dradetix2frm.tabVarEditor.TabPages(si).Dispose()
			End If
		End If
		vareditorinfo(ii).disposed = True
	End Sub
	''' <summary>
	''' With useIndex False, the selected tab is closed and its keep-open flag is cleared first, so
	''' an explicit close wins. With useIndex True, tab indx is closed and the flag is honoured.
	''' </summary>
	Public Sub Close_Var(ByVal useIndex As Boolean, ByVal indx As Integer)
		Dim ii, si As Integer

		If Not useIndex Then
			si = dradetix2frm.tabVarEditor.SelectedIndex
            If si <> - 1 Then vareditorinfo(si).keepOpenUntilClosedByCloseVar = False
        Else
			si = indx
		End If
		If si <> - 1 Then
			Call Close_One_Var(si, si)
			If vareditorinfo(si).disposed Then
				'delete the record
				If Not (si = gvarEditorPage - 1) Then
					For ii = si To gvarEditorPage - 2
						vareditorinfo(ii) = vareditorinfo(ii + 1)
					Next ii
				End If
                gvarEditorPage = gvarEditorPage - 1
                gFindSi = -1
                ' Saved tab indices are reset because the closed tab shifted the later ones.
                gLastChangedEditorSi = -1
                gFindNew = True
                ' When the last tab is closed the bound becomes -1, which leaves an empty array
                ' that New_Var regrows to one slot.
                ReDim Preserve vareditorinfo(gvarEditorPage - 1)
				If gvarEditorPage <> 0 Then
                    si = dradetix2frm.tabVarEditor.SelectedIndex
                    If si <> -1 Then
                        ' Mono leaves hidden the page that moves into the closed page's place.
                        dradetix2frm.tabVarEditor.TabPages(si).Show()
                        dradetix2frm.tabVarEditor.TabPages(si).Controls(0).Focus()
                    End If
                End If
			End If
		End If
	End Sub
End Module
