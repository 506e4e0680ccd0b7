' Runs the variable editor's tabs: it inserts symbols, coordinates, dates and User-RPL templates
' at the caret of the selected tab's text box, rebuilds that tab's context menu on each popup,
' tracks edits and file drops, applies a chosen font, and builds grob tabs. Every routine finds
' its target through tabVarEditor.SelectedIndex and treats Controls.Item(0) of that tab page as
' the editor control, which is a RichTextBox for text variables or a PictureBox for grobs.
' vareditorinfo runs parallel to the tab pages, with one entry per tab at the same index.
' gvarEditorPage holds the number of tabs, and so the index the next tab will get. The routines
' that create tabs grow vareditorinfo with ReDim Preserve before using the new index and increment
' gvarEditorPage afterwards. Insertions go through SelectedText, so they replace any selection and
' leave the caret after the inserted text.
Option Strict Off
Option Explicit On
Partial Module modMain

    ''' <summary>
    ''' Fills spec_char with the entries that insertSpecialChar hands out, using indices 0 to 37 in
    ''' both branches. asciiFlag picks backslash sequences instead of Unicode characters. Because
    ''' both branches fill the same 38 indices, an index passed to insertSpecialChar is valid in
    ''' either mode. spec_char must be sized to hold index 37.
    ''' </summary>
    Public Sub setupSpecialChar(ByVal asciiFlag As Boolean)
        If asciiFlag Then
            ' Each entry in this branch is a backslash followed by two characters.
            spec_char(0) = "\<)"
            spec_char(1) = "\x-"
            spec_char(2) = "\.V"
            spec_char(3) = "\v/"
            spec_char(4) = "\.S"
            spec_char(5) = "\GS"
            spec_char(6) = "\|>"
            spec_char(7) = "\pi"
            spec_char(8) = "\.d"
            spec_char(9) = "\<="
            spec_char(10) = "\>="
            spec_char(11) = "\=/"
            spec_char(12) = "\Ga"
            spec_char(13) = "\->"
            spec_char(14) = "\<-"
            spec_char(15) = "\|v"
            spec_char(16) = "\|^"
            spec_char(17) = "\Gg"
            spec_char(18) = "\Gd"
            spec_char(19) = "\Ge"
            spec_char(20) = "\Gn"
            spec_char(21) = "\Gh"
            spec_char(22) = "\GI"
            spec_char(23) = "\Gr"
            spec_char(24) = "\Gs"
            spec_char(25) = "\Gt"
            spec_char(26) = "\Gw"
            spec_char(27) = "\GD"
            spec_char(28) = "\PI"
            spec_char(29) = "\GW"
            spec_char(30) = "\oo"
            spec_char(31) = "\<<"
            spec_char(32) = "\^o"
            spec_char(33) = "\Gm"
            spec_char(34) = "\>>"
            spec_char(35) = "\.x"
            spec_char(36) = "\O/"
            spec_char(37) = "\:-"
        Else
            spec_char(0) = "⊾"
            ' These two entries are given by code point through ChrW rather than as literals.
            spec_char(1) = ChrW(&HF7C2)
            spec_char(2) = ChrW(&HF76A)
            spec_char(3) = "√"
            spec_char(4) = "∫"
            spec_char(5) = "∑"
            spec_char(6) = "►"
            spec_char(7) = "π"
            spec_char(8) = "ə"
            spec_char(9) = "≤"
            spec_char(10) = "≥"
            spec_char(11) = "≠"
            spec_char(12) = "α"
            spec_char(13) = "→"
            spec_char(14) = "←"
            spec_char(15) = "↓"
            spec_char(16) = "↑"
            spec_char(17) = "γ"
            spec_char(18) = "δ"
            spec_char(19) = "ε"
            spec_char(20) = "η"
            spec_char(21) = "θ"
            spec_char(22) = "λ"
            spec_char(23) = "ρ"
            spec_char(24) = "σ"
            spec_char(25) = "τ"
            spec_char(26) = "ω"
            spec_char(27) = "Δ"
            spec_char(28) = "Π"
            spec_char(29) = "Ω"
            spec_char(30) = "∞"
            ' ChrW takes these codes as Unicode (Latin-1) characters, whatever the system's code page.
            spec_char(31) = ChrW(171)
            spec_char(32) = ChrW(176)
            spec_char(33) = ChrW(181)
            spec_char(34) = ChrW(187)
            spec_char(35) = ChrW(215)
            spec_char(36) = ChrW(216)
            spec_char(37) = ChrW(247)
        End If
    End Sub
    ''' <summary>
    ''' Replaces the selection in the selected tab's text box with spec_char(indx). Nothing happens
    ''' when no tab is selected, or when the tab holds a grob or is read-only. indx is used as
    ''' given, so callers must keep it within 0 to 37.
    ''' </summary>
    Public Sub insertSpecialChar(ByVal indx As Integer)
        Dim rtb As RichTextBox
        Dim tpi As Integer
        tpi = dradetix2frm.tabVarEditor.SelectedIndex
        If tpi = -1 Then Exit Sub
        If (vareditorinfo(tpi).isGrob Or vareditorinfo(tpi).isReadOnly) Then Exit Sub

        rtb = CType(dradetix2frm.tabVarEditor.TabPages(tpi).Controls.Item(0), RichTextBox)
        rtb.SelectedText = spec_char(indx)
    End Sub
    ''' <summary>
    ''' Inserts the current select point as a coordinate pair, with 1 subtracted from each of mpx
    ''' and mpy. An mpx of 0 counts as no point chosen, so only a warning is shown.
    ''' </summary>
    Public Sub Insert_Select_Point()
        Dim replytxt, replyname
        Dim reply As Object
        Dim rtb As RichTextBox
        Dim ctxt As String
        Dim tpi As Integer
        tpi = dradetix2frm.tabVarEditor.SelectedIndex
        If tpi = -1 Then Exit Sub
        If (vareditorinfo(tpi).isGrob) Then Exit Sub
        If (mpx = 0) Then
            replytxt = "No select point selected!"
            replyname = "Insert Select Point"
            reply = MsgBox(replytxt, MsgBoxStyle.Exclamation, replyname)
            Exit Sub
        End If
        rtb = CType(dradetix2frm.tabVarEditor.TabPages(tpi).Controls.Item(0), RichTextBox)
        ' Str puts a leading space before non-negative numbers, so mpx = 5 and mpy = 3 give "{#
        ' 4d,# 2d}".
        ctxt = "{#" & Str(mpx - 1) & "d,#" & Str(mpy - 1) & "d}"
        rtb.SelectedText = ctxt
    End Sub
    ''' <summary>
    ''' Inserts the picked region as two coordinate pairs, (pickx0, picky0) and (pickx1, picky1),
    ''' each lowered by 1, followed by LINE or BOX. A pickx0 of 0 means nothing has been picked.
    ''' </summary>
    Public Sub Insert_Draw_Line_Box()
        Dim replytxt, replyname
        Dim rtb As RichTextBox
        Dim ctxt As String
        Dim tpi As Integer
        tpi = dradetix2frm.tabVarEditor.SelectedIndex
        If tpi = -1 Then Exit Sub
        If (vareditorinfo(tpi).isGrob) Then Exit Sub
        replyname = "Draw Line/Box"
        If (pickx0 = 0) Then
            replytxt = "No region selected!"
            MsgBox(replytxt, MsgBoxStyle.Exclamation, replyname)
            Exit Sub
        End If
        rtb = CType(dradetix2frm.tabVarEditor.TabPages(tpi).Controls.Item(0), RichTextBox)
        ctxt = "{#" & Str(pickx0 - 1) & "d,#" & Str(picky0 - 1) & "d} {#" & Str(pickx1 - 1) & "d,#" & Str(picky1 - 1) & "d}"
        ' A region one cell wide or one cell tall counts as a line. For example, (3,5) to (3,9)
        ' gives "{# 2d,# 4d} {# 2d,# 8d} LINE", while (3,5) to (6,9) ends in BOX.
        If (pickx0 = pickx1 Or picky0 = picky1) Then
            ctxt = ctxt & " LINE"
        Else
            ctxt = ctxt & " BOX"
        End If
        rtb.SelectedText = ctxt
    End Sub
    ''' <summary>
    ''' Inserts a PICT command for the picked region. Its origin is the top-left corner less 1, and
    ''' its sizes are inclusive cell counts.
    ''' </summary>
    Public Sub Paint_Blank_Box()
        Dim replytxt, replyname
        Dim rtb As RichTextBox
        Dim ctxt As String
        Dim tpi As Integer
        tpi = dradetix2frm.tabVarEditor.SelectedIndex
        If tpi = -1 Then Exit Sub
        If (vareditorinfo(tpi).isGrob) Then Exit Sub
        replyname = "Paint Blank Box"
        If (pickx0 = 0) Then
            replytxt = "No region selected!"
            MsgBox(replytxt, MsgBoxStyle.Exclamation, replyname)
            Exit Sub
        End If
        rtb = CType(dradetix2frm.tabVarEditor.TabPages(tpi).Controls.Item(0), RichTextBox)
        ' Width and height count both end cells: pickx0 = 2 and pickx1 = 6 give "# 5d", and a
        ' single-cell pick gives "# 1d". The counts are positive only while pickx1 >= pickx0 and
        ' picky1 >= picky0.
        ctxt = "PICT {#" & Str(pickx0 - 1) & "d,#" & Str(picky0 - 1) & "d} #" & Str(pickx1 - pickx0 + 1) & "d #" & Str(picky1 - picky0 + 1) & "d BLANK REPL"
        rtb.SelectedText = ctxt
    End Sub
    ''' <summary>
    ''' Inserts the current date and time. Option Strict Off lets Now be turned into text in the
    ''' current culture's date format.
    ''' </summary>
    Public Sub Insert_Date_Time()
        Dim rtb As RichTextBox
        Dim tpi As Integer
        tpi = dradetix2frm.tabVarEditor.SelectedIndex
        If tpi = -1 Then Exit Sub
        If (vareditorinfo(tpi).isGrob) Then Exit Sub
        rtb = CType(dradetix2frm.tabVarEditor.TabPages(tpi).Controls.Item(0), RichTextBox)
        rtb.SelectedText = Now
    End Sub
    ''' <summary>
    ''' Turns the Tab key into four spaces in the selected tab's box. Setting Handled stops the box
    ''' from processing the key itself. The box is found from the selected tab, not from sender.
    ''' </summary>
    Public Sub richtextboxKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Dim tpi As Integer
        Dim rtb As RichTextBox

        tpi = dradetix2frm.tabVarEditor.SelectedIndex
        rtb = CType(dradetix2frm.tabVarEditor.TabPages(tpi).Controls.Item(0), RichTextBox)
        If e.KeyCode = Keys.Tab Then
            rtb.SelectedText = "    "
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Toggles keepOpenUntilClosedByCloseVar for the selected tab and mirrors the new value in the
    ''' clicked item's check mark. contextmenuPopupEventHandler recreates this item on every popup
    ''' with Checked taken from the flag, so the two stay in step.
    ''' </summary>
    Public Sub keepOpenMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim menuItem As MenuItem
        Dim tpi As Integer
        tpi = dradetix2frm.tabVarEditor.SelectedIndex
        menuItem = CType(sender, MenuItem)
        If vareditorinfo(tpi).keepOpenUntilClosedByCloseVar Then
            menuItem.Checked = False
            vareditorinfo(tpi).keepOpenUntilClosedByCloseVar = False
        Else
            menuItem.Checked = True
            vareditorinfo(tpi).keepOpenUntilClosedByCloseVar = True
        End If
    End Sub
    ''' <summary>
    ''' Inserts a User-RPL template chosen by the clicked item's position in the Typing Aid submenu.
    ''' The cases follow the order in which contextmenuPopupEventHandler adds those items: 0 is
    ''' IF...THEN...END and 10 is Extract GROB. Reordering or adding items there must be matched
    ''' here. This routine has no grob check, but the submenu is only built for text tabs.
    ''' </summary>
    Public Sub typingAidSubMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim menuItem As MenuItem
        Dim tpi As Integer
        Dim rtb As RichTextBox
        tpi = dradetix2frm.tabVarEditor.SelectedIndex
        If tpi = -1 Then Exit Sub
        rtb = CType(dradetix2frm.tabVarEditor.TabPages(tpi).Controls.Item(0), RichTextBox)
        menuItem = CType(sender, MenuItem)
        Select Case menuItem.Index
            Case 0 ' IF...THEN...END
                rtb.SelectedText = vbNewLine & "  IF test-clause THEN" & vbNewLine & "    true-clause" & vbNewLine & "  END"
            Case 1 ' IF...THEN...ELSE...END
                rtb.SelectedText = vbNewLine & "  IF test-clause THEN" & vbNewLine & "    true-clause" & vbNewLine & "  ELSE" & vbNewLine & "    false-clause" & vbNewLine & "  END"
            Case 2 ' CASE...END   
                rtb.SelectedText = vbNewLine & "  CASE" & vbNewLine & "    test-clause1 THEN true-clause1 END" & vbNewLine & "    test-clause2 THEN true-clause2 END" & vbNewLine & "    test-clauseN THEN true-clauseN END" & vbNewLine & "    default-clause (optional)" & vbNewLine & "  END"
            Case 3 ' START...NEXT
                rtb.SelectedText = vbNewLine & "  start finish START" & vbNewLine & "    loop-clause" & vbNewLine & "  NEXT"
            Case 4 ' START...STEP
                rtb.SelectedText = vbNewLine & "  start finish START" & vbNewLine & "    loop-clause" & vbNewLine & "  increment STEP"
            Case 5 ' FOR...NEXT   
                rtb.SelectedText = vbNewLine & "  start finish FOR counter" & vbNewLine & "    loop-clause" & vbNewLine & "  NEXT"
            Case 6 ' FOR...STEP   
                rtb.SelectedText = vbNewLine & "  start finish FOR counter" & vbNewLine & "    loop-clause" & vbNewLine & "  increment STEP"
            Case 7 ' DO...UNTIL...END
                rtb.SelectedText = vbNewLine & "  DO" & vbNewLine & "    loop-clause" & vbNewLine & "  UNTIL test-clause END"
            Case 8 ' WHILE...REPEAT...END
                rtb.SelectedText = vbNewLine & "  WHILE test-clause REPEAT" & vbNewLine & "    loop-clause" & vbNewLine & "  END"
            ' Cases 9 and 10 insert at the caret without a leading line break, unlike the
            ' control-structure templates above.
            Case 9
                rtb.SelectedText = "PICT coordinate grob REPL"
            Case 10
                rtb.SelectedText = "grob coordinate1 coordinate2 SUB"
        End Select
    End Sub
    ''' <summary>
    ''' Rebuilds the selected tab's context menu every time it pops up, so the menu reflects the
    ''' tab's current state. Items from the form's menus are added as clones. Keep Variable Open and
    ''' the Typing Aid submenu are created here, with their Click handlers attached. A text tab gets
    ''' the full editing set, while a grob tab gets only read-only, edit grob and close.
    ''' </summary>
    Public Sub contextmenuPopupEventHandler(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim clonedItem As MenuItem
        Dim menuItemKeepOpen As MenuItem
        Dim tpi As Integer
        Dim pb As Windows.Forms.PictureBox
        Dim contxtmnu As Windows.Forms.ContextMenu
        Dim rtb As RichTextBox
        Dim tmpcontextmenu As ContextMenu

        tpi = dradetix2frm.tabVarEditor.SelectedIndex
        If (tpi = -1) Then
            Exit Sub
        End If

        If (Not vareditorinfo(tpi).isGrob) Then 'text variable

            rtb = CType(dradetix2frm.tabVarEditor.TabPages(tpi).Controls.Item(0), RichTextBox)
            tmpcontextmenu = rtb.ContextMenu

            ' Clearing first stops items from piling up over repeated popups.
            tmpcontextmenu.MenuItems.Clear()

            clonedItem = dradetix2frm.menuItemReadOnly.CloneMenu()
            tmpcontextmenu.MenuItems.Add(clonedItem)

            menuItemKeepOpen = New MenuItem()
            menuItemKeepOpen.Text = "&Keep Variable Open"
            ' The check mark is read from the flag at popup time; keepOpenMenuItem_Click flips
            ' both the mark and the flag.
            If vareditorinfo(tpi).keepOpenUntilClosedByCloseVar Then
                menuItemKeepOpen.Checked = True
            Else
                menuItemKeepOpen.Checked = False
            End If
            AddHandler menuItemKeepOpen.Click, AddressOf keepOpenMenuItem_Click
            tmpcontextmenu.MenuItems.Add(menuItemKeepOpen)

            clonedItem = dradetix2frm.menuItemVarEditorCut.CloneMenu()
            tmpcontextmenu.MenuItems.Add(clonedItem)

            clonedItem = dradetix2frm.menuItemVarEditorCopy.CloneMenu()
            tmpcontextmenu.MenuItems.Add(clonedItem)

            clonedItem = dradetix2frm.menuItemVarEditorPaste.CloneMenu()
            tmpcontextmenu.MenuItems.Add(clonedItem)

            clonedItem = dradetix2frm.menuItemVarEditorUndo.CloneMenu()
            tmpcontextmenu.MenuItems.Add(clonedItem)

            clonedItem = dradetix2frm.menuItemVarEditorRedo.CloneMenu()
            tmpcontextmenu.MenuItems.Add(clonedItem)

            clonedItem = dradetix2frm.menuItemFind.CloneMenu()
            tmpcontextmenu.MenuItems.Add(clonedItem)

            clonedItem = dradetix2frm.menuItemInsertFile.CloneMenu()
            tmpcontextmenu.MenuItems.Add(clonedItem)

            Dim menuItemTypingAid As MenuItem
            Dim menuItemTypingAidSM As MenuItem

            menuItemTypingAid = New MenuItem()
            menuItemTypingAid.Text = "User-RPL Commands &Typing Aid"

            ' The order of these adds sets each item's Index, which typingAidSubMenuItem_Click
            ' switches on.
            menuItemTypingAidSM = New MenuItem("IF...THEN...END")
            AddHandler menuItemTypingAidSM.Click, AddressOf typingAidSubMenuItem_Click
            menuItemTypingAid.MenuItems.Add(menuItemTypingAidSM)

            menuItemTypingAidSM = New MenuItem("IF...THEN...ELSE...END")
            AddHandler menuItemTypingAidSM.Click, AddressOf typingAidSubMenuItem_Click
            menuItemTypingAid.MenuItems.Add(menuItemTypingAidSM)

            menuItemTypingAidSM = New MenuItem("CASE...END")
            AddHandler menuItemTypingAidSM.Click, AddressOf typingAidSubMenuItem_Click
            menuItemTypingAid.MenuItems.Add(menuItemTypingAidSM)

            menuItemTypingAidSM = New MenuItem("START...NEXT")
            AddHandler menuItemTypingAidSM.Click, AddressOf typingAidSubMenuItem_Click
            menuItemTypingAid.MenuItems.Add(menuItemTypingAidSM)

            menuItemTypingAidSM = New MenuItem("START...STEP")
            AddHandler menuItemTypingAidSM.Click, AddressOf typingAidSubMenuItem_Click
            menuItemTypingAid.MenuItems.Add(menuItemTypingAidSM)

            menuItemTypingAidSM = New MenuItem("FOR...NEXT")
            AddHandler menuItemTypingAidSM.Click, AddressOf typingAidSubMenuItem_Click
            menuItemTypingAid.MenuItems.Add(menuItemTypingAidSM)

            menuItemTypingAidSM = New MenuItem("FOR...STEP")
            AddHandler menuItemTypingAidSM.Click, AddressOf typingAidSubMenuItem_Click
            menuItemTypingAid.MenuItems.Add(menuItemTypingAidSM)

            menuItemTypingAidSM = New MenuItem("DO...UNTIL...END")
            AddHandler menuItemTypingAidSM.Click, AddressOf typingAidSubMenuItem_Click
            menuItemTypingAid.MenuItems.Add(menuItemTypingAidSM)

            menuItemTypingAidSM = New MenuItem("WHILE...REPEAT...END")
            AddHandler menuItemTypingAidSM.Click, AddressOf typingAidSubMenuItem_Click
            menuItemTypingAid.MenuItems.Add(menuItemTypingAidSM)

            menuItemTypingAidSM = New MenuItem("Display GROB")
            AddHandler menuItemTypingAidSM.Click, AddressOf typingAidSubMenuItem_Click
            menuItemTypingAid.MenuItems.Add(menuItemTypingAidSM)

            menuItemTypingAidSM = New MenuItem("Extract GROB")
            AddHandler menuItemTypingAidSM.Click, AddressOf typingAidSubMenuItem_Click
            menuItemTypingAid.MenuItems.Add(menuItemTypingAidSM)

            tmpcontextmenu.MenuItems.Add(menuItemTypingAid)

            clonedItem = dradetix2frm.menuItemVarEditorInsertSelPoint.CloneMenu()
            tmpcontextmenu.MenuItems.Add(clonedItem)

            clonedItem = dradetix2frm.menuItemVarEditorDrawLineBox.CloneMenu()
            tmpcontextmenu.MenuItems.Add(clonedItem)

            clonedItem = dradetix2frm.menuItemVarEditorPaintBlankBox.CloneMenu()
            tmpcontextmenu.MenuItems.Add(clonedItem)

            clonedItem = dradetix2frm.menuItemInsertGrob.CloneMenu()
            tmpcontextmenu.MenuItems.Add(clonedItem)

            clonedItem = dradetix2frm.menuItemDisplaySelectedGrob.CloneMenu()
            tmpcontextmenu.MenuItems.Add(clonedItem)

            clonedItem = dradetix2frm.menuItemCloseVariable.CloneMenu()
            tmpcontextmenu.MenuItems.Add(clonedItem)


        Else ' the variable is a grob

            ' For grob tabs, Controls.Item(0) is the PictureBox. New_Var_Grob gave it an empty
            ' ContextMenu hooked to this handler.
            pb = CType(dradetix2frm.tabVarEditor.TabPages(tpi).Controls.Item(0), Windows.Forms.PictureBox)
            contxtmnu = pb.ContextMenu

            contxtmnu.MenuItems.Clear()

            clonedItem = dradetix2frm.menuItemReadOnly.CloneMenu()
            contxtmnu.MenuItems.Add(clonedItem)

            clonedItem = dradetix2frm.menuItemEditGrob.CloneMenu()
            contxtmnu.MenuItems.Add(clonedItem)

            clonedItem = dradetix2frm.menuItemCloseVariable.CloneMenu()
            contxtmnu.MenuItems.Add(clonedItem)

        End If

    End Sub

    ''' <summary>
    ''' Lets the user pick a font and colour for text tabs, starting the dialog from the current
    ''' varEditorFont and varEditorColor. Any result other than Cancel stores the choice and applies
    ''' it to every open text tab. Grob tabs are skipped because their editor control is a
    ''' PictureBox.
    ''' </summary>
    Public Sub changeVarEditorFont()

        Dim rtb As RichTextBox
        Dim ax As Integer

        dradetix2frm.FontDialogHP4XVar.ShowColor = True
        dradetix2frm.FontDialogHP4XVar.Font = varEditorFont
        dradetix2frm.FontDialogHP4XVar.Color = varEditorColor

        If (dradetix2frm.FontDialogHP4XVar.ShowDialog <> System.Windows.Forms.DialogResult.Cancel) Then
            varEditorFont = dradetix2frm.FontDialogHP4XVar.Font
            varEditorColor = dradetix2frm.FontDialogHP4XVar.Color

            If (gvarEditorPage > 0) Then

                ' gvarEditorPage is the tab count, so ax covers every tab index from 0 up.
                For ax = 0 To gvarEditorPage - 1

                    If Not (vareditorinfo(ax).isGrob) Then 'text variable

                        rtb = CType(dradetix2frm.tabVarEditor.TabPages(ax).Controls.Item(0), RichTextBox)
                        rtb.Font = varEditorFont
                        rtb.ForeColor = varEditorColor

                    End If
                Next ax

            End If
        End If

    End Sub
    ''' <summary>
    ''' Marks the selected tab as changed after an edit and records it in gLastChangedEditorSi. It
    ''' also updates the tab's image and, for tabs from the calculator, switches the view. charCnt
    ''' holds the last text length seen and is what lets changes raised by other boxes be filtered
    ''' out.
    ''' </summary>
    Public Sub richtextboxTextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim selected_tpi As Integer
        Dim rtb As RichTextBox

        selected_tpi = dradetix2frm.tabVarEditor.SelectedIndex
        If vareditorinfo(selected_tpi).isGrob Then Exit Sub

        rtb = CType(dradetix2frm.tabVarEditor.TabPages(selected_tpi).Controls.Item(0), RichTextBox)

        ' While gChangeAsciiSym is set, text changes only resync charCnt and never mark the tab as
        ' updated.
        If (gChangeAsciiSym) Then
            vareditorinfo(selected_tpi).charCnt = rtb.TextLength
            Exit Sub
        End If

        ' A change in the selected tab's own box is an edit, even of the same length (a character
        ' typed over one selected). A change raised by another tab's box counts only when the
        ' selected box's length differs from charCnt. charCnt is updated last.
        If (Not rtb.TextLength = vareditorinfo(selected_tpi).charCnt) Or sender Is rtb Then
            vareditorinfo(selected_tpi).updated = True
            gLastChangedEditorSi = selected_tpi
            ' Tabs opened from the calculator get image 4 and switch to the from-calculator view;
            ' other tabs get image 1.
            If Not vareditorinfo(selected_tpi).fromCalc Then
                dradetix2frm.tabVarEditor.TabPages(selected_tpi).ImageIndex = 1 'red dot
            Else
                dradetix2frm.tabVarEditor.TabPages(selected_tpi).ImageIndex = 4
            End If
            If vareditorinfo(selected_tpi).fromCalc Then
                SetUpView(DOWNLOAD_FILE_FROM_CALC_VIEW)
            End If
            vareditorinfo(selected_tpi).charCnt = rtb.TextLength
        End If

    End Sub
    ''' <summary>
    ''' Decides whether a dragged file list may be dropped on a text box. Data in any other format
    ''' leaves Effect as it is.
    ''' </summary>
    Public Sub richtextboxDragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs)

        If (e.Data.GetDataPresent(DataFormats.FileDrop)) Then
            ' File drops are refused while dropDataSource is 1, unless in the download file view.
            ' In the from-calculator view an accepted drop resets the source to 0.
            If (dropDataSource = 1) And (Not (viewMode = DOWNLOAD_FILE_VIEW)) Then
                e.Effect = System.Windows.Forms.DragDropEffects.None
            Else
                ' An accepted drop whose source is not reset here is reset to 0 by
                ' richtextboxDragDrop once the files are opened.
                e.Effect = System.Windows.Forms.DragDropEffects.All
                If (viewMode = DOWNLOAD_FILE_FROM_CALC_VIEW) Then
                    dropDataSource = 0
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Opens each dropped file through Open_Var, in the order the data object lists them.
    ''' openCalVar is raised for the whole batch only when dropDataSource was 0. Afterwards both are
    ''' reset, so the next drop starts from source 0 with openCalVar off.
    ''' </summary>
    Public Sub richtextboxDragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs)
        Dim i As Integer
        Dim files() As String
        ' Handle FileList objects.
        If (e.Data.GetDataPresent(DataFormats.FileDrop)) Then
            ' Assign the file names to an array.
            If (dropDataSource = 0) Then openCalVar = True
            files = CType(e.Data.GetData(DataFormats.FileDrop), String())

            For i = 0 To files.Length - 1
                Open_Var(files(i))

            Next i
            dropDataSource = 0
            openCalVar = False
        End If

    End Sub
    ''' <summary>
    ''' Edit_Grob takes no arguments, so it receives nothing about which picture was double-clicked.
    ''' </summary>
    Public Sub grobPictBoxDoubleClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Edit_Grob()
    End Sub
    ''' <summary>
    ''' Shows the project grobs as thumbnails in a single "Project Grobs" tab, replacing any such
    ''' tab already open. Grobs from var_path_grob and var_name_grob come first, followed by those
    ''' from the support lists, laid out three to a row. For each grob, the shared egrob_cells grid
    ''' is cleared, the file is read with Read_GrobData, and the result is drawn with
    ''' Display_Grob_Var. No tab is created when both counts are zero.
    ''' </summary>
    Public Sub Display_Project_Grob_Portfolio()
        Dim ipict As Integer
        Dim grobFilePath As String
        Dim grobname_lbl As Label
        Dim path_lbl As Label
        Dim pb As PictureBox
        Dim gridColumn As Integer
        Dim gx As Integer
        Dim gy As Integer
        Dim ngcnt As Integer
        Dim tp As TabPage

        ' delete the existing project grobs, if any
        SetToolView(VIEW_VAR_EDITOR)
        ' Only the first tab titled "Project Grobs" is closed, and the loop stops right after
        ' closing it.
        For i As Integer = 0 To gvarEditorPage - 1
            If dradetix2frm.tabVarEditor.TabPages(i).Text = "Project Grobs" Then
                Close_Var(True, i)
                Exit For
            End If
        Next
        ' end delete the existing project grobs

        'create new project grobs
        If (num_var_grob Or num_var_grob_ref) Then 'at least one grob file
            ' Grows vareditorinfo so that index gvarEditorPage, the new tab's index, exists.
            ' Preserve keeps the entries of the tabs already open.
            ReDim Preserve vareditorinfo(gvarEditorPage)

            tp = New TabPage
            tp.AutoScroll = True
            ' Height allows 100 px per row of three, plus one extra row. With Option Strict Off, /
            ' is floating division and the result is rounded into Height, so 5 grobs give (5/3 +
            ' 1) * 100 = 266.67, which is stored as 267.
            tp.Height = ((num_var_grob + num_var_grob_ref) / 3 + 1) * 100
            tp.ImageIndex = 6

            dradetix2frm.tabVarEditor.TabPages.Add(tp)
            dradetix2frm.tabVarEditor.TabPages(gvarEditorPage).Text = "Project Grobs"
            dradetix2frm.tabVarEditor.SelectedIndex = gvarEditorPage

            vareditorinfo(gvarEditorPage).updated = False
            vareditorinfo(gvarEditorPage).filePath = ""
            vareditorinfo(gvarEditorPage).searchIndx = -1
            ' Flagging the tab as a grob makes the insert routines and richtextboxTextChanged
            ' leave it alone.
            vareditorinfo(gvarEditorPage).isGrob = True
            vareditorinfo(gvarEditorPage).isReadOnly = False
            vareditorinfo(gvarEditorPage).keepOpenUntilClosedByCloseVar = False
            ' gvarEditorPage moves past the new tab only after its vareditorinfo entry is filled.
            ' gFindSi and gFindNew are reset, as New_Var_Grob also does for each new tab.
            gvarEditorPage = gvarEditorPage + 1
            gFindSi = -1
            gFindNew = True

            gridColumn = 0
            ngcnt = 0
            If num_var_grob Then 'at least one grob file
                For ipict = 1 To num_var_grob
                    pb = New PictureBox
                    grobname_lbl = New Label
                    path_lbl = New Label
                    pb.Width = 133 : pb.Height = 82
                    ' Three pictures per row. ngcnt \ 3 is the row, with rows 120 px apart, and
                    ' gridColumn cycles 0, 1, 2 for columns 230 px apart. Both counters carry on
                    ' into the second loop.
                    pb.Top = (ngcnt \ 3) * 120 + tp.Top
                    pb.Left = gridColumn * 230 + tp.Left + 10
                    ngcnt = ngcnt + 1
                    gridColumn = gridColumn + 1
                    If (gridColumn = 3) Then gridColumn = 0
                    pb.BorderStyle = BorderStyle.FixedSingle
                    path_lbl.Top = pb.Top + pb.Height + 3 : path_lbl.Left = pb.Left
                    path_lbl.Width = 120 : path_lbl.Height = 16
                    grobname_lbl.Top = path_lbl.Top + 14 : grobname_lbl.Left = pb.Left
                    grobname_lbl.Width = 120 : grobname_lbl.Height = 16
                    tp.Controls.Add(pb)
                    tp.Controls.Add(grobname_lbl)
                    tp.Controls.Add(path_lbl)
                    grobFilePath = var_path_grob(ipict) & IO.Path.DirectorySeparatorChar & var_name_grob(ipict)
                    path_lbl.Text = " " & var_name_grob(ipict)

                    'erase array of pixels in the actible harware grob image display 
                    For gy = 1 To GRID_Y_CELL
                        For gx = 1 To GRID_X_CELL
                            egrob_cells(gx, gy) = 0 'initially all white
                        Next gx
                    Next gy

                    ' Because egrob_cells was just cleared, Read_GrobData starts every file from
                    ' an all-zero grid, so no cells left from the previous grob carry over.
                    Read_GrobData(grobFilePath, True)

                    ' (ngcnt - 1) * 3 is the position of this thumbnail's PictureBox in
                    ' tp.Controls, because each grob adds its box and then two labels. For
                    ' example, the third grob's box is at index 6.
                    Display_Grob_Var(grobFilePath, False, (ngcnt - 1) * 3, True)
                Next ipict
            End If
            ' Support grobs continue the same grid and the same ngcnt count, so the index passed
            ' to Display_Grob_Var stays aligned with tp.Controls.
            If num_var_grob_ref Then
                For ipict = 1 To num_var_grob_ref
                    pb = New PictureBox
                    grobname_lbl = New Label
                    path_lbl = New Label
                    pb.Width = 133 : pb.Height = 82
                    pb.Top = (ngcnt \ 3) * 120 + tp.Top
                    pb.Left = gridColumn * 230 + tp.Left + 10
                    ngcnt = ngcnt + 1
                    gridColumn = gridColumn + 1
                    If (gridColumn = 3) Then gridColumn = 0
                    pb.BorderStyle = BorderStyle.FixedSingle
                    path_lbl.Top = pb.Top + pb.Height + 10 : path_lbl.Left = pb.Left
                    path_lbl.Width = 120 : path_lbl.Height = 16
                    grobname_lbl.Top = path_lbl.Top + 14 : grobname_lbl.Left = pb.Left
                    grobname_lbl.Width = 120 : grobname_lbl.Height = 16
                    tp.Controls.Add(pb)
                    tp.Controls.Add(grobname_lbl)
                    tp.Controls.Add(path_lbl)
                    ' The path is the folder from the support list joined to the file name with
                    ' the platform's directory separator.
                    grobFilePath = var_path_grob_support(ipict) & IO.Path.DirectorySeparatorChar & var_name_grob_support(ipict)
                    path_lbl.Text = " " & var_name_grob_support(ipict)

                    'erase array of pixels in the actible harware grob image display 
                    For gy = 1 To GRID_Y_CELL
                        For gx = 1 To GRID_X_CELL
                            egrob_cells(gx, gy) = 0 'initially all white
                        Next gx
                    Next gy

                    Read_GrobData(grobFilePath, True)

                    Display_Grob_Var(grobFilePath, False, (ngcnt - 1) * 3, True)
                Next ipict
            End If

        End If

    End Sub
    ''' <summary>
    ''' Opens an empty grob tab: a 264 by 162 PictureBox centred in tabVarEditor, a label beneath
    ''' it, and an empty context menu that contextmenuPopupEventHandler fills on each popup. The
    ''' PictureBox is added to the page first, which makes it Controls.Item(0). The other routines
    ''' here cast that item to reach the grob.
    ''' </summary>
    Public Sub New_Var_Grob()

        Dim tp As TabPage
        Dim grbpb As Windows.Forms.PictureBox
        Dim varname_lbl As Label
        Dim contxtmenu As ContextMenu

        tp = New TabPage
        grbpb = New Windows.Forms.PictureBox()
        varname_lbl = New Label()
        contxtmenu = New ContextMenu()

        ' Grows vareditorinfo to cover index gvarEditorPage before that entry is filled below.
        ReDim Preserve vareditorinfo(gvarEditorPage)

        grbpb.Width = 264 : grbpb.Height = 162
        ' Centring uses the tab control's size. For example, a tab control 600 px wide gives Left
        ' = (600 - 264) / 2 = 168.
        grbpb.Top = (dradetix2frm.tabVarEditor.Height - grbpb.Height) / 2
        grbpb.Left = (dradetix2frm.tabVarEditor.Width - grbpb.Width) / 2
        grbpb.BorderStyle = BorderStyle.FixedSingle
        grbpb.ContextMenu = contxtmenu
        varname_lbl.Top = grbpb.Top + grbpb.Height + 10 : varname_lbl.Left = grbpb.Left
        varname_lbl.Width = 120 : varname_lbl.Height = 16
        tp.Controls.Add(grbpb)
        tp.Controls.Add(varname_lbl)

        tp.ImageIndex = 0

        vareditorinfo(gvarEditorPage).updated = False
        vareditorinfo(gvarEditorPage).filePath = ""
        vareditorinfo(gvarEditorPage).searchIndx = -1
        vareditorinfo(gvarEditorPage).isGrob = True
        vareditorinfo(gvarEditorPage).isReadOnly = False
        vareditorinfo(gvarEditorPage).keepOpenUntilClosedByCloseVar = False

        ' Double-clicks reach Edit_Grob through grobPictBoxDoubleClicked, and popups rebuild the
        ' menu through contextmenuPopupEventHandler.
        AddHandler grbpb.DoubleClick, AddressOf grobPictBoxDoubleClicked
        AddHandler contxtmenu.Popup, AddressOf contextmenuPopupEventHandler

        dradetix2frm.tabVarEditor.TabPages.Add(tp)
        dradetix2frm.tabVarEditor.SelectedIndex = gvarEditorPage
        ' Incremented after the tab is added and selected, so gvarEditorPage once again equals the
        ' number of tabs.
        gvarEditorPage = gvarEditorPage + 1
        gFindSi = -1
        gFindNew = True
        SetToolView(VIEW_VAR_EDITOR)
    End Sub
End Module
