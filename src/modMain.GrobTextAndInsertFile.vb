' Converts a rectangular block of on/off cells into GROB text and parses such text back into the
' main grid (grob_cells, grob_colors) or the preview grid (egrob_cells, egrob_colors), chosen by a
' flag. The text is "GROB", the width, the height and then hex digits row by row, with each row
' padded to whole bytes and the leftmost pixel in the low bit of each digit. Colour travels
' separately, as ARGB integers listed column by column, either after an @ZGROBCOLORS marker in the
' text or in a side file named after the variable file plus ".pxc". Loading a file runs through
' Read_GrobData into Display_Grob_From_Str. The preview then draws the result, and the insert
' routines paste text into the active editor tab. Every file access uses file number 1, so each
' routine closes it before the next one opens it.
Partial Module modMain

#Region "HP4X Variable Editor Functions"
    ''' <summary>
    ''' Encodes the inclusive selection pickx0..pickx1 by picky0..picky1 in the layout that
    ''' Display_Grob_From_Str reads. For example, width 10 gives bytesinrow 2 and 4 hex digits per
    ''' row, which is 16 bits of which the last 6 are zero. Within a digit the first cell is bit 0,
    ''' so cells on, off, on, on give 1+4+8 = 13, written "D".
    ''' </summary>
    Public Function GetGrobStr(ByVal addColorInfoFlag As Boolean) As String
        Dim bit, nibble As Integer
        Dim hexDigit As String
        Dim cellValue As Integer
        Dim grobstr, newcolorstr As String
        Dim digitsPerRow, i, j, xbmp, ybmp, bytesinrow, k As Integer
        Dim hasColor As Boolean

        ' The pick bounds are inclusive, hence the +1.
        xbmp = pickx1 - pickx0 + 1
        ybmp = picky1 - picky0 + 1
        grobstr = "GROB " & CStr(xbmp) & " " & CStr(ybmp) & " "
        ' Ceiling division: a partial byte at the right edge still takes a full byte, so width 9
        ' gives 2 bytes.
        bytesinrow = xbmp \ 8
        If xbmp - bytesinrow * 8 > 0 Then bytesinrow += 1
        digitsPerRow = 2 * bytesinrow

        For j = picky0 To picky1
            'for each row
            k = pickx0
            For i = 1 To digitsPerRow
                'for each char in row
                nibble = 0
                'for each bit in a char
                For bit = 0 To 3
                    ' Cells past the right edge count as off, so every row yields exactly
                    ' digitsPerRow digits.
                    If k > pickx1 Then
                        cellValue = 0
                    Else
                        cellValue = grob_cells(k, j)
                    End If
                    k += 1
                    If cellValue <> 0 Then nibble += CType(2 ^ bit, Integer)
                Next
                ' nibble can only be 0 to 15, so Case Else is reached only for 15.
                If nibble < 10 Then
                    hexDigit = CStr(nibble)
                Else
                    Select Case nibble - 10
                        Case 0
                            hexDigit = "A"

                        Case 1
                            hexDigit = "B"

                        Case 2
                            hexDigit = "C"

                        Case 3
                            hexDigit = "D"

                        Case 4
                            hexDigit = "E"

                        Case Else
                            hexDigit = "F"
                    End Select
                End If
                grobstr += hexDigit
            Next

        Next

        If addColorInfoFlag Then
            ' The colour section is built only when isLiteEdition returns False.
            If Not isLiteEdition(True, "Lite Edition will insert GROB code, but not its color information.") Then
                newcolorstr = ""
                hasColor = False
                newcolorstr += vbCrLf & "@ZGROBCOLORS "
                ' Colours are listed with x in the outer loop and y in the inner loop, the same
                ' order Display_Grob_From_Str uses when reading them back.
                For i = pickx0 To pickx1
                    For j = picky0 To picky1
                        ' Only R, G and B are tested and alpha is ignored, so a selection whose
                        ' colours are all black adds no colour section.
                        If grob_colors(i, j).R <> 0 Or grob_colors(i, j).G <> 0 Or grob_colors(i, j).B <> 0 Then hasColor = True
                        newcolorstr += grob_colors(i, j).ToArgb.ToString() & " "
                    Next
                Next
                ' The section is appended only if some cell has colour, and it ends with a line
                ' break.
                If hasColor = True Then grobstr += newcolorstr + vbCrLf
            End If
        End If
        Return grobstr
    End Function

    ''' <summary>
    ''' Loads a GROB variable file into the main grid at the chosen load point. On Error Resume Next
    ''' makes a failing statement continue with the next one instead of raising.
    ''' </summary>
    Public Sub OpenGrob()
        Dim grobFileName As Object

        On Error Resume Next
        dradetix2frm.OpenFileDialogHP4XVar.FileName = ""
        dradetix2frm.OpenFileDialogHP4XVar.Filter = "User-RPL Variables (*)|*"
        dradetix2frm.OpenFileDialogHP4XVar.Title = "Open GROB Variable"
        dradetix2frm.OpenFileDialogHP4XVar.ShowDialog()

        If dradetix2frm.OpenFileDialogHP4XVar.FileName <> "" Then
            grobFileName = dradetix2frm.OpenFileDialogHP4XVar.FileName
            If CheckIfGrob(grobFileName) = False Then
                MsgBox("Invalid GROB file", MsgBoxStyle.Exclamation, "Open GROB")
                Exit Sub
            End If
            ' -1 marks the grid as edited and not saved, so the user must confirm before it is
            ' overwritten.
            If grob_dirty = -1 Then
                If MessageBox.Show("GROB Space has been edited." + vbCrLf + "OK to load GROB file?", "Load GROB", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.No Then Exit Sub
            End If
            ' With mpx at 0, Display_Grob_From_Str places the GROB at the grid's first cell (1,1),
            ' which this message calls (0,0).
            If mpx = 0 Then
                If MsgBox("Will load at (0,0)", MsgBoxStyle.Exclamation + MsgBoxStyle.OkCancel, "No load point selected!") = MsgBoxResult.Cancel Then Exit Sub
            End If
            Read_GrobData(grobFileName, False)
            ' This must come after the load, because Display_Grob_From_Str sets grob_dirty to -1
            ' when it fills the main grid.
            grob_dirty = 0
        End If

    End Sub

    ''' <summary>
    ''' Draws the preview grid egrob_cells into the active tab's picture box: on cells in their .pxc
    ''' colour or black, off cells white. Only the double-size path clears the grid and rereads
    ''' FileName. At normal size it draws whatever egrob_cells already holds.
    ''' </summary>
    Public Sub Display_Grob_Var(ByVal FileName As Object, ByVal doubleSize As Object, ByVal controlIndex As Object, ByVal useColorFile As Object)

        ' With doubleSize set, the preview is double size: each of the 131x80 cells becomes a 2x2
        ' block.
        Dim GrobBitmap As New Bitmap(CType(IIf(doubleSize = True, 262, 131), Integer), CType(IIf(doubleSize = True, 160, 80), Integer))
        Dim xcnt, ycnt, i, k, tabnum As Integer
        Dim previewBox As PictureBox
        Dim captionLabel As Label

        tabnum = dradetix2frm.tabVarEditor.SelectedIndex
        If tabnum <> -1 Then
            ' This relies on control order in the tab: the picture box sits at index controlIndex
            ' and its caption label at controlIndex+1.
            previewBox = dradetix2frm.tabVarEditor.TabPages(tabnum).Controls.Item(controlIndex)
            captionLabel = dradetix2frm.tabVarEditor.TabPages(tabnum).Controls.Item(controlIndex + 1)

            If doubleSize = True Then
                ' Clearing first makes cells not covered by a smaller GROB draw white rather than
                ' keep an earlier preview.
                For ycnt = 1 To GRID_Y_CELL
                    For xcnt = 1 To GRID_X_CELL
                        egrob_cells(xcnt, ycnt) = 0
                    Next
                Next
                Read_GrobData(FileName, True)
            End If
            Dim xm, ym As Integer
            ' The .pxc file holds the width, the height and then width x height ARGB integers,
            ' with x in the outer loop.
            If useColorFile = True Then
                Try
                    FileOpen(1, FileName + ".pxc", OpenMode.Input)
                    Input(1, xm)
                    Input(1, ym)
                    For i = 1 To xm
                        For k = 1 To ym
                            Dim colorARGB As Integer
                            Input(1, colorARGB)
                            egrob_colors(i, k) = Color.FromArgb(colorARGB)
                        Next
                    Next
                Catch ex As Exception
                    ' A missing or short .pxc file makes every on cell draw black. Colours read
                    ' before the failure stay in egrob_colors but are not used.
                    useColorFile = False
                Finally
                    FileClose(1)
                End Try
            End If
            ' Cells are 1-based and pixels 0-based. At double size, cell (3,2) fills pixels x 4 to
            ' 5 and y 2 to 3.
            For ycnt = 1 To GRID_Y_CELL
                For xcnt = 1 To GRID_X_CELL
                    If egrob_cells(xcnt, ycnt) <> 0 Then
                        If doubleSize = False Then
                            If useColorFile = True Then
                                GrobBitmap.SetPixel(xcnt - 1, ycnt - 1, egrob_colors(xcnt, ycnt))
                            Else
                                GrobBitmap.SetPixel(xcnt - 1, ycnt - 1, Color.Black)
                            End If
                        Else
                            If useColorFile = True Then
                                GrobBitmap.SetPixel((xcnt - 1) * 2, (ycnt - 1) * 2, egrob_colors(xcnt, ycnt))
                                GrobBitmap.SetPixel((xcnt - 1) * 2 + 1, (ycnt - 1) * 2, egrob_colors(xcnt, ycnt))
                                GrobBitmap.SetPixel((xcnt - 1) * 2, (ycnt - 1) * 2 + 1, egrob_colors(xcnt, ycnt))
                                GrobBitmap.SetPixel((xcnt - 1) * 2 + 1, (ycnt - 1) * 2 + 1, egrob_colors(xcnt, ycnt))
                            Else
                                GrobBitmap.SetPixel((xcnt - 1) * 2, (ycnt - 1) * 2, Color.Black)
                                GrobBitmap.SetPixel((xcnt - 1) * 2 + 1, (ycnt - 1) * 2, Color.Black)
                                GrobBitmap.SetPixel((xcnt - 1) * 2, (ycnt - 1) * 2 + 1, Color.Black)
                                GrobBitmap.SetPixel((xcnt - 1) * 2 + 1, (ycnt - 1) * 2 + 1, Color.Black)
                            End If
                        End If

                    Else
                        If doubleSize = False Then
                            GrobBitmap.SetPixel(xcnt - 1, ycnt - 1, Color.White)
                        Else
                            GrobBitmap.SetPixel((xcnt - 1) * 2, (ycnt - 1) * 2, Color.White)
                            GrobBitmap.SetPixel((xcnt - 1) * 2 + 1, (ycnt - 1) * 2, Color.White)
                            GrobBitmap.SetPixel((xcnt - 1) * 2, (ycnt - 1) * 2 + 1, Color.White)
                            GrobBitmap.SetPixel((xcnt - 1) * 2 + 1, (ycnt - 1) * 2 + 1, Color.White)
                        End If
                    End If

                Next
            Next
            previewBox.Image = GrobBitmap
            ' Str puts a leading space before non-negative numbers, so width 10 and height 3 give
            ' " 10 x 3 GROB".
            captionLabel.Text = Str(egrobwid) + " x" + Str(egrobhgt) + " GROB"
        End If
    End Sub

    ''' <summary>
    ''' Joins all lines of the file with no separator, so line breaks inside the hex data don't
    ''' matter. File 1 is closed in Finally before the parse, because the parse reopens number 1 for
    ''' the .pxc colour file. After an open error the message is shown and the parse still runs on
    ''' whatever was read.
    ''' </summary>
    Public Sub Read_GrobData(ByVal FileName As Object, ByVal eflag As Object)
        Dim hpline As String
        Try
            FileOpen(1, FileName, OpenMode.Input)
            Do While Not EOF(1)
                hpline += LineInput(1)
            Loop
        Catch
            MsgBox("Error opening User-RPL variable!", MsgBoxStyle.Exclamation, "Open GROB Variable")
        Finally
            FileClose(1)
        End Try
        Display_Grob_From_Str(hpline, eflag, FileName)
    End Sub

    Public Sub Display_Grob_From_Str(ByVal hpline As String, ByVal eflag As Boolean, ByVal fname As String)

        Dim xst, yst, i, j, charpos, startpos, xbmp, ybmp, bytesinrow, digitsPerRow, k, xcur As Integer
        Dim char1 As String
        Dim nibble, lastRow As Integer
        Dim colorinfodefined As Boolean

        ' IndexOf is 0-based and Mid is 1-based, so the +1 starts the text at the "G" of "GROB"
        ' and drops anything before it.
        hpline = Mid(hpline, hpline.IndexOf("GROB") + 1, Len(hpline) - hpline.IndexOf("GROB"))
        Try
            ' "GROB " takes positions 1 to 5, so the width starts at position 6. For "GROB 10 3
            ' ..." this gives width 10 and height 3, and charpos is left on the first hex digit.
            ' Each scan also stops at the end of the text, where the missing data is reported.
            charpos = 6
            Do
                char1 = Mid(hpline, charpos, 1)
                charpos += 1
            Loop Until char1 = " " Or char1 = ""
            ' The -1 leaves out the space that ended the scan.
            xbmp = CInt(Mid(hpline, 6, charpos - 6 - 1))
            startpos = charpos
            Do
                char1 = Mid(hpline, charpos, 1)
                charpos += 1
            Loop Until char1 = " " Or char1 = ""
            ybmp = CInt(Mid(hpline, startpos, charpos - startpos - 1))
            If eflag = True Then
                egrobhgt = ybmp
                egrobwid = xbmp
            End If
            bytesinrow = xbmp \ 8
            If xbmp - bytesinrow * 8 > 0 Then bytesinrow += 1
            digitsPerRow = 2 * bytesinrow
            If eflag = True Then
                xst = 1
                yst = 1
            Else
                ' When mpx is 0, both coordinates fall back to 1. mpy is used only when mpx is
                ' non-zero.
                If mpx = 0 Then
                    xst = 1
                Else
                    xst = mpx
                End If
                If mpx = 0 Then
                    yst = 1
                Else
                    yst = mpy
                End If
            End If
            ' Rows past the grid are clipped.
            If yst + ybmp - 1 > GRID_Y_CELL Then
                lastRow = GRID_Y_CELL
            Else
                lastRow = yst + ybmp - 1
            End If
            For j = yst To lastRow
                'for each row
                xcur = xst
                ' Each row uses up exactly digitsPerRow characters, even for digits past the
                ' grid's right edge, so the next row starts on its own data.
                For i = 1 To digitsPerRow
                    'for each character
                    char1 = Mid(hpline, charpos, 1)
                    ' "0" to "9" (48 to 57) map to 0 to 9, and "A" to "F" (65 to 70) map to 10 to
                    ' 15.
                    nibble = Asc(char1)
                    charpos += 1
                    If xcur <= GRID_X_CELL Then
                        If nibble < 65 Then
                            nibble -= 48
                        Else
                            nibble -= 55
                        End If
                        For k = 0 To 3
                            'for each bit
                            If xcur - xst + 1 <= xbmp Then
                                If nibble And CInt((2 ^ k)) Then
                                    If xcur <= GRID_X_CELL Then
                                        If eflag = False Then
                                            grob_cells(xcur, j) = On_or_off(1, xcur, j)
                                        Else
                                            egrob_cells(xcur, j) = On_or_off(1, xcur, j)
                                        End If
                                    End If
                                Else
                                    If xcur <= GRID_X_CELL Then
                                        If eflag = False Then
                                            grob_cells(xcur, j) = On_or_off(0, xcur, j)
                                        Else
                                            egrob_cells(xcur, j) = On_or_off(0, xcur, j)
                                        End If
                                    End If
                                End If
                            End If
                            xcur += 1
                        Next
                    End If
                Next
            Next
            ' The loaded rectangle is recorded clipped to the grid. On a 131-wide grid, xst 120
            ' with width 20 gives dwid 131-120+1 = 12.
            If eflag = False Then
                grob_dirty = -1
                dxs = xst
                dys = yst
                dwid = xbmp
                dhgt = ybmp
                If xst + xbmp - 1 > GRID_X_CELL Then dwid = GRID_X_CELL - xst + 1
                If yst + ybmp - 1 > GRID_Y_CELL Then dhgt = GRID_Y_CELL - yst + 1
                If fname = "" Then
                    If hpline.Contains("@ZGROBCOLORS") Then
                        Dim colorinfo() As String = Nothing
                        Dim index As Integer = 0
                        Dim ccount As Integer = 0
                        Dim skip As Boolean = True

                        ' Position IndexOf+13 is the character right after the 12-character
                        ' marker, and Mid accepts a length longer than what remains. Splitting on
                        ' spaces, CR and LF leaves empty entries between adjacent separators,
                        ' which the While loop skips.
                        Dim nc As String = Mid(hpline, hpline.IndexOf("@ZGROBCOLORS") + 13, Len(hpline) - hpline.IndexOf("@ZGROBCOLORS") + 12)
                        colorinfo = nc.Split(New Char() {" "c, ControlChars.Cr, ControlChars.Lf})
                        Try
                            ' These loops reuse xst and yst as counters, so from here on the
                            ' origin is kept only in dxs and dys. The order (x outer, y inner)
                            ' matches GetGrobStr.
                            For xst = dxs To dxs + xbmp - 1
                                For yst = dys To dys + ybmp - 1
                                    skip = True
                                    While skip
                                        If colorinfo(index) <> "" Then
                                            skip = False

                                        Else
                                            index += 1
                                        End If
                                    End While
                                    grob_colors(xst, yst) = Color.FromArgb(CInt(colorinfo(index)))
                                    ccount += 1
                                    ' The count reaches xbmp*ybmp only at the last cell, so this
                                    ' Exit For just ends the final inner loop.
                                    If ccount = xbmp * ybmp Then
                                        Exit For
                                    End If
                                    index += 1
                                Next
                            Next
                            colorinfodefined = True
                        Catch
                            colorinfodefined = False
                        End Try

                    Else
                        colorinfodefined = False
                    End If
                Else
                    Try
                        ' The colour block is sized by the file's own header (xb, yb), not by the
                        ' GROB dimensions, and is placed at the load point.
                        FileOpen(1, fname + ".pxc", OpenMode.Input)
                        Dim xb, yb As Integer
                        Input(1, xb)
                        Input(1, yb)
                        For i = dxs To dxs + xb - 1
                            For j = dys To dys + yb - 1
                                Dim colorARGB As Integer
                                Input(1, colorARGB)
                                grob_colors(i, j) = Color.FromArgb(colorARGB)
                            Next
                        Next
                        colorinfodefined = True
                    Catch
                        colorinfodefined = False
                    Finally
                        FileClose(1)
                    End Try
                End If
                ' Fallback colouring covers only the clipped rectangle, and only cells whose value
                ' is exactly 1 get the current pen colour.
                If colorinfodefined = False Then
                    For yst = dys To dys + dhgt - 1
                        For xst = dxs To dxs + dwid - 1
                            If grob_cells(xst, yst) = 1 Then grob_colors(xst, yst) = dradetix2PenPixelOn.Color
                        Next
                    Next
                End If
                Display_Grob()
            End If

        Catch
            MsgBox("Invalid GROB string!", MsgBoxStyle.Critical, "Display GROB")
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Pastes a whole variable file into the active text tab at the caret, keeping its line breaks.
    ''' GROB tabs are left alone.
    ''' </summary>
    Public Sub InsertFile()
        Dim tabIndex As Integer
        Dim insertPath, fileText As String

        tabIndex = dradetix2frm.tabVarEditor.SelectedIndex
        If tabIndex <> -1 Then
            If vareditorinfo(tabIndex).isGrob = False Then
                ' The editor is expected to be the first control on the tab page.
                Dim editor As RichTextBox = dradetix2frm.tabVarEditor.TabPages(tabIndex).Controls.Item(0)
                dradetix2frm.OpenFileDialogHP4XVar.FileName = ""
                dradetix2frm.OpenFileDialogHP4XVar.Filter = "User-RPL Variables (*)|*"
                dradetix2frm.OpenFileDialogHP4XVar.Title = "Open User-RPL Variable"
                dradetix2frm.OpenFileDialogHP4XVar.ShowDialog()
                If dradetix2frm.OpenFileDialogHP4XVar.FileName <> "" Then
                    insertPath = dradetix2frm.OpenFileDialogHP4XVar.FileName
                    Try
                        FileOpen(1, insertPath, OpenMode.Input)
                        Do While Not EOF(1)
                            fileText += LineInput(1) + vbCrLf
                        Loop
                    Catch
                        MsgBox("Error opening User-RPL variable!", MsgBoxStyle.Exclamation, "Insert Variable")
                    Finally
                        FileClose(1)
                    End Try
                    ' Text starting with "%%HP: T(" is taken from position 21 on, which drops its
                    ' first 20 characters. The length used is the full length minus
                    ' SHAREDWARE_VERSION_NOTICE_TIME.
                    If Mid(fileText, 1, 8) = "%%HP: T(" Then fileText = Mid(fileText, 21, Len(fileText) - SHAREDWARE_VERSION_NOTICE_TIME)
                    ' Assigning SelectedText replaces the current selection or inserts at the
                    ' caret. Text read before a file error is still inserted.
                    editor.SelectedText = fileText
                End If
            End If
        End If

    End Sub

#Region "HP4X Variable Editor Action Insert Code"
    Public Sub insertLabelsOff()

        Dim tabIndex As Integer
        Dim markerText As String
        tabIndex = dradetix2frm.tabVarEditor.SelectedIndex
        markerText = ""
        If tabIndex <> -1 Then
            If vareditorinfo(tabIndex).isGrob = False Then
                Dim editor As RichTextBox = dradetix2frm.tabVarEditor.TabPages(tabIndex).Controls.Item(0)
                markerText += vbCrLf & "@ZKEYLABELSOFF "
                editor.SelectedText = markerText + vbCrLf
            End If
        End If
    End Sub

#End Region

End Module
