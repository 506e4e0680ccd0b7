Imports System.Reflection

''' <summary>The variable editor's jobs, through the real menus, shortcuts and routines.</summary>
<Collection("UEdit")>
Public Class VarEditorTests
    ''' <summary>
    ''' Used to reach protected members such as ProcessCmdKey, WndProc and OnPopup.
    ''' </summary>
    Private Const Hidden As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance

    ''' <summary>
    ''' The first control on each tab page is its RichTextBox; a GROB tab also has a second control
    ''' holding its size text.
    ''' </summary>
    Private Shared Function Box(i As Integer) As RichTextBox
        Return CType(dradetix2frm.tabVarEditor.TabPages(i).Controls(0), RichTextBox)
    End Function

    ''' <summary>File > New Variable; returns its box.</summary>
    Private Shared Function NewVar() As RichTextBox
        dradetix2frm.menuItemNewVar.PerformClick()
        ' New tabs are appended, and gvarEditorPage counts the open tabs, so the newest box sits
        ' at gvarEditorPage - 1.
        Return Box(gvarEditorPage - 1)
    End Function

    Private Shared Function OpenFile(text As String, Optional name As String = "PROG.hp") As String
        ' Each call writes into its own fresh temporary folder, so two files with the same name
        ' don't clash; the tab shows the name without its extension, so PROG.hp appears as PROG.
        Dim f As String = Path.Combine(StartedProgram.TempFolder(), name)
        File.WriteAllText(f, text)
        Open_Var(f)
        Return f
    End Function

    ''' <summary>A shortcut as the main form gets it from a key press.</summary>
    Private Shared Sub Press(keyData As Keys)
        ' &H100 is WM_KEYDOWN with the key code in wParam; ProcessCmdKey also gets the full
        ' keyData with its modifiers, so Ctrl+Shift+Z reaches the form's shortcut handling as a
        ' real press would.
        Dim m As Message = Message.Create(dradetix2frm.Handle, &H100, New IntPtr(keyData And Keys.KeyCode), IntPtr.Zero)
        GetType(Form).GetMethod("ProcessCmdKey", Hidden).Invoke(dradetix2frm, New Object() {m, keyData})
    End Sub

    ''' <summary>A typed character, as the box gets it.</summary>
    Private Shared Sub Type(box As RichTextBox, c As Char)
        ' &H102 is WM_CHAR carrying the character code, so the box handles it as typed input, and
        ' the read-only handling can drop it.
        Dim m As Message = Message.Create(box.Handle, &H102, New IntPtr(AscW(c)), IntPtr.Zero)
        GetType(RichTextBox).GetMethod("WndProc", Hidden).Invoke(box, New Object() {m})
    End Sub

    ''' <summary>Opens the box's context menu; returns it.</summary>
    Private Shared Function Popup(box As RichTextBox) As ContextMenu
        ' OnPopup is protected; calling it runs the menu's Popup handlers before the test looks
        ' for or clicks an item.
        GetType(ContextMenu).GetMethod("OnPopup", Hidden).Invoke(box.ContextMenu, New Object() {EventArgs.Empty})
        Return box.ContextMenu
    End Function

    ''' <summary>Closes every tab without prompts (nothing is left edited or kept open).</summary>
    Private Shared Sub CloseAll()
        ' Clearing updated avoids the save prompt, and clearing keepOpenUntilClosedByCloseVar lets
        ' Close_All_Vars close every tab, since a kept tab survives a close-all.
        For i As Integer = 0 To gvarEditorPage - 1
            vareditorinfo(i).updated = False
            vareditorinfo(i).keepOpenUntilClosedByCloseVar = False
        Next
        Close_All_Vars()
    End Sub

    <Fact>
    Public Sub NewVariableHasTheHeader()
        StartedProgram.Run(
            Sub()
                Dim b As RichTextBox = NewVar()
                Assert.StartsWith("Variable ", dradetix2frm.tabVarEditor.SelectedTab.Text)
                ' A new variable holds the Header line and nothing more.
                Assert.Equal(Header, b.Text)
                CloseAll()
            End Sub)
    End Sub

    <Fact>
    Public Sub OpenShowsTheTextAndAGrobFileAsAGrobTab()
        StartedProgram.Run(
            Sub()
                Dim f As String = OpenFile(Header & "\<< 1 \->A \>>" & vbCrLf)
                Dim n As Integer = gvarEditorPage - 1
                Assert.Equal("PROG", dradetix2frm.tabVarEditor.TabPages(n).Text)
                ' Lines(1) is the body after the header; TrimEnd drops any carriage return left on
                ' the line.
                Assert.Equal("\<< 1 \->A \>>", Box(n).Lines(1).TrimEnd(ControlChars.Cr)) ' the Lite Edition shows codes
                Assert.Equal(f, vareditorinfo(n).filePath)
                ' A body that starts with GROB opens as a GROB tab; with no extension, the title
                ' is the bare name PIC.
                OpenFile(Header & "GROB 8 2 FF00" & vbCrLf, "PIC")
                n = gvarEditorPage - 1
                Assert.True(vareditorinfo(n).isGrob)
                Assert.Equal("PIC", dradetix2frm.tabVarEditor.TabPages(n).Text)
                ' Controls(1) is the size text: "GROB 8 2" gives 8 x 2.
                Assert.Equal(" 8 x 2 GROB", dradetix2frm.tabVarEditor.TabPages(n).Controls(1).Text)
                CloseAll()
            End Sub)
    End Sub

    <Fact>
    Public Sub CloseAllLeavesTheTabKeptOpenAndCloseClosesIt()
        StartedProgram.Run(
            Sub()
                CloseAll()
                NewVar()
                Dim kept As RichTextBox = NewVar()
                ' The item is found by its caption in the context menu of the second tab and
                ' clicked, which marks that tab as kept.
                Dim item As MenuItem = Popup(kept).MenuItems.Cast(Of MenuItem)().First(Function(m) m.Text = "&Keep Variable Open")
                item.PerformClick()
                Assert.True(item.Checked)
                dradetix2frm.tabVarEditor.SelectedIndex = 0
                ' With tab 0 selected, close-all removes only the unkept tab, and the kept one
                ' moves to index 0.
                Click(dradetix2frm.pictBoxCloseAllVars)
                Assert.Equal(1, gvarEditorPage)
                Assert.True(vareditorinfo(0).keepOpenUntilClosedByCloseVar)
                Assert.True(kept.Visible) ' the page that takes the closed one's place is shown
                Dim other As RichTextBox = NewVar()
                dradetix2frm.tabVarEditor.SelectedIndex = 0
                ' Close Variable on tab 0 closes the kept tab even though close-all spared it, and
                ' the newer tab takes its place.
                dradetix2frm.menuItemCloseVariable.PerformClick()
                Assert.Equal(1, dradetix2frm.tabVarEditor.TabPages.Count)
                Assert.True(other.Visible)
                CloseAll()
            End Sub)
    End Sub

    <Fact>
    Public Sub CloseVariableWithNothingOpenDoesNothing()
        StartedProgram.Run(
            Sub()
                CloseAll()
                ' With no tab open, Close Variable must leave the count at 0 and raise nothing.
                dradetix2frm.menuItemCloseVariable.PerformClick()
                Assert.Equal(0, gvarEditorPage)
            End Sub)
    End Sub

    <Fact>
    Public Sub UndoAndRedoAfterClosingTheLastEditedTabDoNothing()
        StartedProgram.Run(
            Sub()
                CloseAll()
                Dim kept As RichTextBox = NewVar()
                NewVar().SelectedText = "temp"
                ' The second tab is edited and then marked unedited, so closing it asks nothing;
                ' the remaining tab's text must survive the undo and redo that follow.
                vareditorinfo(1).updated = False
                dradetix2frm.menuItemCloseVariable.PerformClick()
                Dim text As String = kept.Text
                dradetix2frm.menuItemVarEditorUndo.PerformClick()
                dradetix2frm.menuItemVarEditorRedo.PerformClick()
                Assert.Equal(text, kept.Text)
                CloseAll()
            End Sub)
    End Sub

    <Fact>
    Public Sub VariablesReopenedAtStartTakeTheSavedFontAndColour()
        StartedProgram.Run(
            Sub()
                CloseAll()
                Dim font As Font = varEditorFont
                ' Two open files give LastSaveDradetix2 something to record; once they are closed
                ' and the font and colour are cleared, GetApplicationInfo reopens both and must
                ' apply the saved 14-point bold font and blue colour to each box.
                OpenFile(Header & "1" & vbCrLf)
                OpenFile(Header & "2" & vbCrLf, "PROG2")
                varEditorFont = New Font("Courier New", 14, FontStyle.Bold)
                varEditorColor = Color.Blue
                Assert.True(LastSaveDradetix2())
                CloseAll()
                varEditorFont = Nothing
                varEditorColor = Color.Black
                GetApplicationInfo()
                Assert.Equal(2, gvarEditorPage)
                For i As Integer = 0 To 1
                    Assert.Equal(14.0F, Box(i).Font.Size)
                    Assert.True(Box(i).Font.Bold)
                    Assert.Equal(Color.Blue.ToArgb(), Box(i).ForeColor.ToArgb())
                Next
                ' Restores the font and colour that the other tests start from.
                varEditorFont = font
                varEditorColor = Color.Black
                CloseAll()
            End Sub)
    End Sub

    <Fact>
    Public Sub CutCopyPasteUndoRedoByTheirShortcuts()
        StartedProgram.Run(
            Sub()
                Dim b As RichTextBox = NewVar()
                b.SelectedText = "dup swap"
                ' The typed words follow the header, so "dup swap" (8 characters) starts at body,
                ' and "swap" starts at body + 4.
                Dim body As Integer = b.TextLength - 8
                b.Select(body, 3)
                Press(Keys.Control Or Keys.C)
                Assert.Equal("dup", Clipboard.GetText())
                b.Select(body + 4, 4)
                Press(Keys.Control Or Keys.X)
                Assert.Equal("swap", Clipboard.GetText())
                Assert.EndsWith("dup ", b.Text)
                ' Undo brings back the cut word, and Ctrl+Shift+Z redoes the cut.
                Press(Keys.Control Or Keys.Z)
                Assert.EndsWith(";" & vbCrLf & "dup swap", b.Text)
                Press(Keys.Control Or Keys.Shift Or Keys.Z)
                Assert.EndsWith(";" & vbCrLf & "dup ", b.Text)
                ' The caret goes to the start of the body with nothing selected, so the pasted
                ' "swap" lands before "dup ".
                b.Select(body, 0)
                Press(Keys.Control Or Keys.V) ' Mono's rich text paste adds a line feed at the end
                Assert.EndsWith(";" & vbCrLf & "swapdup ", b.Text.TrimEnd(ControlChars.Lf))
                CloseAll()
            End Sub)
    End Sub

    <Fact>
    Public Sub SpecialCharacterBarInsertsAndHidesAndShows()
        StartedProgram.Run(
            Sub()
                Dim b As RichTextBox = NewVar()
                ' The first special-character button inserts spec_char(0) at the caret.
                Click(dradetix2frm.pictBoxSC128)
                Assert.EndsWith(spec_char(0), b.Text)
                ' Hiding disables the bar and enables its Show button, and showing reverses both.
                Click(dradetix2frm.pictBoxHideSCBar)
                Assert.False(dradetix2frm.groupBoxSpecialCharacters.Enabled)
                Assert.True(dradetix2frm.pictBoxShowSCBar.Enabled)
                Click(dradetix2frm.pictBoxShowSCBar)
                Assert.True(dradetix2frm.groupBoxSpecialCharacters.Enabled)
                Assert.False(dradetix2frm.pictBoxShowSCBar.Enabled)
                CloseAll()
            End Sub)
    End Sub

    <Fact>
    Public Sub InsertsSelectPointLineBoxBlankBoxAndTimeDate()
        StartedProgram.Run(
            Sub()
                Dim b As RichTextBox = NewVar()
                ' The expected text is the cell coordinates less one: the point (5,3) gives {#
                ' 4d,# 2d}; the line from (3,2) to (10,2) gives {# 2d,# 1d} {# 9d,# 1d}; the box
                ' starts at (2,1) with width 10-3+1 = 8 and height 2-2+1 = 1.
                mpx = 5 : mpy = 3
                pickx0 = 3 : picky0 = 2 : pickx1 = 10 : picky1 = 2
                Press(Keys.Control Or Keys.I)
                Assert.EndsWith("{# 4d,# 2d}", b.Text)
                Press(Keys.Control Or Keys.D)
                Assert.EndsWith("{# 2d,# 1d} {# 9d,# 1d} LINE", b.Text)
                Press(Keys.Control Or Keys.B)
                Assert.EndsWith("PICT {# 2d,# 1d} # 8d # 1d BLANK REPL", b.Text)
                Dim before As Integer = b.TextLength
                Press(Keys.Control Or Keys.T)
                ' Ctrl+T appends the current time and date; CDate parses it, and the value must
                ' fall within the last minute.
                Assert.InRange(CDate(b.Text.Substring(before)), Now.AddMinutes(-1), Now)
                OpenFile(Header & "GROB 8 2 FF00" & vbCrLf, "PIC")
                Press(Keys.Control Or Keys.T) ' a GROB tab takes no text
                ' Resets the shared positions so that later tests start from zero.
                mpx = 0 : mpy = 0 : pickx0 = 0 : picky0 = 0 : pickx1 = 0 : picky1 = 0
                CloseAll()
            End Sub)
    End Sub

    <Fact>
    Public Sub EditGrobAndDisplaySelectedGrobFillTheWorkSpace()
        StartedProgram.Run(
            Sub()
                ' Clears the grid so that only the GROB shown here sets cells.
                Array.Clear(grob_cells, 0, grob_cells.Length)
                grob_dirty = 0
                ' (mpx, mpy) is where the GROB's top-left pixel is drawn, so the 4-pixel row lands
                ' on cells 3 to 6 of row 4.
                mpx = 3 : mpy = 4
                OpenFile(Header & "GROB 4 1 30" & vbCrLf, "PIC")
                dradetix2frm.menuItemEditGrob.PerformClick()
                Assert.Equal(VIEW_GROB_EDITOR, toolMode)
                Assert.Equal({1, 1, 0, 0}, {grob_cells(3, 4), grob_cells(4, 4), grob_cells(5, 4), grob_cells(6, 4)})
                SetToolView(VIEW_VAR_EDITOR)
                Dim b As RichTextBox = NewVar()
                b.SelectedText = "GROB 8 2 FF00"
                ' Selects exactly the 13 characters of "GROB 8 2 FF00".
                b.Select(b.TextLength - 13, 13)
                ' mpx is still 3, so the 8 by 2 GROB spans columns 3 to 3+8-1 = 10 and rows 10 to
                ' 11; the four cells checked are its corners.
                mpy = 10
                dradetix2frm.menuItemDisplaySelectedGrob.PerformClick()
                Assert.Equal(VIEW_GROB_EDITOR, toolMode)
                Assert.Equal({1, 1, 0, 0}, {grob_cells(3, 10), grob_cells(10, 10), grob_cells(3, 11), grob_cells(10, 11)})
                b.SelectedText = vbCrLf & "GROB 8 2"
                ' Selects the 8 characters "GROB 8 2", without the line break before them.
                b.Select(b.TextLength - 8, 8)
                Dim clock As Diagnostics.Stopwatch = Diagnostics.Stopwatch.StartNew() ' no data after the height: reported at once
                ' Answering returns the title of the first modal box, so this checks which box
                ' appeared.
                Assert.Equal("Display GROB", StartedProgram.Answering(DialogResult.OK, Sub() dradetix2frm.menuItemDisplaySelectedGrob.PerformClick()))
                Assert.InRange(clock.ElapsedMilliseconds, 0, 3000)
                ' Clears the grid and positions and returns to the variable editor for later
                ' tests.
                Array.Clear(grob_cells, 0, grob_cells.Length)
                grob_dirty = 0 : mpx = 0 : mpy = 0
                SetToolView(VIEW_VAR_EDITOR)
                CloseAll()
            End Sub)
    End Sub

    <Fact>
    Public Sub ReadOnlyDropsTyping()
        StartedProgram.Run(
            Sub()
                OpenFile(Header & "1" & vbCrLf)
                Dim b As RichTextBox = Box(gvarEditorPage - 1)
                Dim text As String = b.Text
                ' Read Only sets isReadOnly on the selected tab, the file just opened.
                dradetix2frm.menuItemReadOnly.PerformClick()
                Assert.True(vareditorinfo(gvarEditorPage - 1).isReadOnly)
                ' A character sent while the tab is read-only must leave the text unchanged.
                Type(b, "x"c)
                Assert.Equal(text, b.Text)
                Dim typed As RichTextBox = NewVar()
                Type(typed, "x"c)
                Assert.EndsWith("x", typed.Text)
                ' updated is cleared first, so the replacement below must set it again on its own.
                vareditorinfo(gvarEditorPage - 1).updated = False
                typed.Select(typed.TextLength - 1, 1)
                ' Replacing the one selected character leaves the text length unchanged, yet
                ' updated must still turn True.
                Type(typed, "y"c) ' the same length
                Assert.EndsWith("y", typed.Text)
                Assert.True(vareditorinfo(gvarEditorPage - 1).updated)
                CloseAll()
            End Sub)
    End Sub

    <Fact>
    Public Sub FindMatchesCaseWholeWordUpAndAcrossOpenedVariables()
        StartedProgram.Run(
            Sub()
                CloseAll()
                Dim find As dradetix2FindForm = dradetix2Findfrm
                find.txtBoxFindText.Text = "abc"
                find.radioButtonCurrentVar.Checked = True
                find.chkBoxMatchCase.Checked = True
                find.chkBoxMatchWholeWord.Checked = True
                Dim a As RichTextBox = NewVar()
                a.SelectedText = vbCrLf & "Abc abcd abc ABC abc"
                ' With both case and whole word on, only the standalone lower-case words match:
                ' first skips the leading space, last is the final word, while Abc, abcd and ABC
                ' are rejected.
                Dim first As Integer = a.Text.IndexOf(" abc ") + 1, last As Integer = a.Text.LastIndexOf("abc")
                a.Select(0, 0)
                ' Find Next from the start selects the first match, and F3 repeats the search to
                ' the last one.
                dradetix2frm.menuItemFindNext.PerformClick()
                Assert.Equal({first, 3}, {a.SelectionStart, a.SelectionLength})
                Press(Keys.F3)
                Assert.Equal({last, 3}, {a.SelectionStart, a.SelectionLength})
                Dim b As RichTextBox = NewVar()
                b.SelectedText = vbCrLf & "Abc abcd abc ABC abc"
                find.chkBoxSearchUp.Checked = True
                ' Typing leaves the caret at the end of b, so searching up finds last first, then
                ' first.
                Press(Keys.F3)
                Assert.Equal({last, 3}, {b.SelectionStart, b.SelectionLength})
                Press(Keys.F3)
                Assert.Equal({first, 3}, {b.SelectionStart, b.SelectionLength})
                find.chkBoxSearchUp.Checked = False
                find.radioButtonOpenedVars.Checked = True
                ' The empty new tab becomes the selected one, so the search across opened
                ' variables starts from there, not from tab a.
                NewVar()
                a.Select(0, 0)
                For i As Integer = 1 To 4
                    Press(Keys.F3)
                Next
                Assert.Equal(1, dradetix2frm.tabVarEditor.SelectedIndex)
                Assert.Equal({first, 3}, {b.SelectionStart, b.SelectionLength})
                find.chkBoxMatchCase.Checked = False
                find.chkBoxMatchWholeWord.Checked = False
                find.radioButtonCurrentVar.Checked = True
                ' Clearing both boxes and choosing the current variable leaves gFindOptions at
                ' None.
                Assert.Equal(RichTextBoxFinds.None, gFindOptions)
                find.chkBoxSearchUp.Checked = True
                Dim c As RichTextBox = NewVar()
                c.SelectedText = vbCrLf & "abcabc"
                ' Searching up from the end of "abcabc" finds matches that sit back to back, at
                ' Length-3 and then Length-6; each F3 is wrapped in Answering in case a box opens.
                Dim found As Integer = c.Text.Length
                For i As Integer = 1 To 2 ' back to back
                    found -= 3
                    StartedProgram.Answering(DialogResult.OK, Sub() Press(Keys.F3))
                    Assert.Equal({found, 3}, {c.SelectionStart, c.SelectionLength})
                Next
                find.chkBoxSearchUp.Checked = False
                CloseAll()
            End Sub)
    End Sub

    <Fact>
    Public Sub SharedShortcutsGoToFindAndViewProject()
        StartedProgram.Run(
            Sub()
                CloseAll()
                SetUpView(DOWNLOAD_PROJECT_VIEW)
                ' Ctrl+P moves from DOWNLOAD_PROJECT_VIEW to PROJECT_VIEW.
                Press(Keys.Control Or Keys.P)
                Assert.Equal(PROJECT_VIEW, viewMode)
                Press(Keys.Control Or Keys.F) ' Edit > Find: with no variable open it does nothing
                Assert.Equal(PROJECT_VIEW, viewMode)
            End Sub)
    End Sub

    <Fact>
    Public Sub NewTabsTakeTheEditorFontAndTheTypingAidInserts()
        StartedProgram.Run(
            Sub()
                Dim font As Font = varEditorFont
                ' A tab created after this point takes the 11-point editor font.
                varEditorFont = New Font("Courier New", 11)
                Dim b As RichTextBox = NewVar()
                Assert.Equal(11, b.Font.Size)
                ' The first entry of the Typing Aid submenu inserts an IF THEN END skeleton on new
                ' lines, indented by two spaces.
                Popup(b).MenuItems.Cast(Of MenuItem)().First(Function(m) m.Text = "User-RPL Commands &Typing Aid").MenuItems(0).PerformClick()
                Assert.EndsWith(vbCrLf & "  IF test-clause THEN" & vbCrLf & "    true-clause" & vbCrLf & "  END", b.Text)
                varEditorFont = font
                CloseAll()
            End Sub)
    End Sub

    <Fact>
    Public Sub SaveAndSaveAllWriteCodesAndUpperCaseCommandsThatOpenBack()
        StartedProgram.Run(
            Sub()
                Dim f As String = OpenFile(Header & "1" & vbCrLf)
                Dim g As String = OpenFile(Header & "2" & vbCrLf, "PROG2")
                ' The « and » characters are saved as \<< and \>>, and the commands dup and swap
                ' are upper-cased, while the quoted "dup" stays as written.
                Box(0).Text = Header & ChrW(171) & " dup swap ""dup"" " & ChrW(187)
                vareditorinfo(0).updated = True
                dradetix2frm.tabVarEditor.SelectedIndex = 0
                ' Saving asks in a box titled "Save Variable", which is answered Yes.
                Assert.Equal("Save Variable", StartedProgram.Answering(DialogResult.Yes, Sub() dradetix2frm.menuItemSaveVar.PerformClick()))
                Dim saved As String = Header & "\<< DUP SWAP ""dup"" \>>"
                Assert.Equal(saved, File.ReadAllText(f).TrimEnd(ControlChars.Cr, ControlChars.Lf))
                Box(1).Text = Header & "drop drop"
                vareditorinfo(1).updated = True
                ' Save All writes every edited tab, with its box answered Yes.
                StartedProgram.Answering(DialogResult.Yes, Sub() Assert.True(Save_All_Vars()))
                Assert.Equal(Header & "DROP DROP", File.ReadAllText(g).TrimEnd(ControlChars.Cr, ControlChars.Lf))
                CloseAll()
                Open_Var(f)
                ' The box's line endings can differ from the file's, so trailing breaks are
                ' trimmed and LF and CR+CRLF are folded to CRLF before comparing with what was
                ' saved.
                Assert.Equal(saved, Box(0).Text.TrimEnd(ControlChars.Cr, ControlChars.Lf).Replace(vbLf, vbCrLf).Replace(vbCr & vbCrLf, vbCrLf))
                CloseAll()
            End Sub)
    End Sub

    <Fact>
    Public Sub InsertGrobCodeOfTheRegionAndLiteKeepsCodesAndColourCodeOut()
        StartedProgram.Run(
            Sub()
                Dim b As RichTextBox = NewVar()
                b.SelectionStart = b.TextLength
                ' The region is 8 by 1 at row 1 with its first four cells set; the inserted code
                ' names width 8 and height 1.
                pickx0 = 1 : picky0 = 1 : pickx1 = 8 : picky1 = 1
                For x As Integer = 1 To 8
                    grob_cells(x, 1) = If(x <= 4, 1, 0)
                Next
                StartedProgram.Answering(DialogResult.OK, Sub() dradetix2frm.menuItemInsertGrob.PerformClick())
                Assert.Contains("GROB 8 1 F0", b.Text)
                Dim before As String = b.Text
                ' MenuItem14 and the symbol-display button each only raise the Lite Edition box;
                ' the text stays unchanged and the button stays visible.
                Assert.Equal("Function not or partially available in Lite Edition", StartedProgram.Answering(DialogResult.OK, Sub() dradetix2frm.MenuItem14.PerformClick()))
                Assert.Equal("Function not or partially available in Lite Edition", StartedProgram.Answering(DialogResult.OK, Sub() Click(dradetix2frm.pictBoxSCDisplaySym)))
                Assert.Equal(before, b.Text)
                Assert.True(dradetix2frm.pictBoxSCDisplaySym.Visible)
                ' Clears the cells and the region start for later tests.
                For x As Integer = 1 To 8
                    grob_cells(x, 1) = 0
                Next
                pickx0 = 0
                CloseAll()
            End Sub)
    End Sub
End Class
