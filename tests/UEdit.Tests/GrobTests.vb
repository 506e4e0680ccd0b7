Imports System.Reflection

''' <summary>The GROB editor's jobs, through the work space's mouse events, the tool buttons and the menu (so through their Handles clauses).</summary>
<Collection("UEdit")>
Public Class GrobTests
    ''' <summary>A mouse event on cell (x, y) of the work space (cells are 4 x 3 pixels).</summary>
    Private Shared Sub Mouse(method As String, x As Integer, y As Integer)
        ' Cell (x, y) is 1-based, and it becomes the pixel one right and one down from the cell's
        ' top-left corner. For example, cell (5, 5) gives pixel (17, 13), inside the 4 x 3 block
        ' of pixels 16..19 by 12..14. The event is raised on the work space picture box, so the
        ' editor's own handlers run.
        Raise(dradetix2frm.pictBoxGrobWorkSpace, method, New MouseEventArgs(MouseButtons.Left, 1, (x - 1) * 4 + 1, (y - 1) * 3 + 1, 0))
    End Sub

    ''' <summary>
    ''' A click or a drag. Cells are 1-based, so an end cell x1 of 0 means no drag: only down and up
    ''' at (x, y) are raised. Otherwise one move to (x1, y1) comes between them and the button goes
    ''' up there.
    ''' </summary>
    Private Shared Sub Press(x As Integer, y As Integer, Optional x1 As Integer = 0, Optional y1 As Integer = 0)
        Mouse("OnMouseDown", x, y)
        If x1 <> 0 Then Mouse("OnMouseMove", x1, y1)
        Mouse("OnMouseUp", If(x1 = 0, x, x1), If(x1 = 0, y, y1))
    End Sub

    Private Shared Sub SelectRegion(x0 As Integer, y0 As Integer, x1 As Integer, y1 As Integer)
        ' The menu item puts the editor into region selection before the drag, and the drag's
        ' start and end cells become the region's corners.
        dradetix2frm.menuItemSelectRegion.PerformClick()
        Press(x0, y0, x1, y1)
    End Sub

    Private Shared Sub SelectPoint(x As Integer, y As Integer)
        ' Point selection takes a single click; the tests then read the chosen cell from mpx and
        ' mpy, where paste, typed text and file reading start.
        dradetix2frm.menuItemSelectPoint.PerformClick()
        Press(x, y)
    End Sub

    ''' <summary>Cells w by h from (x, y) of cells (1-based): "#" on, "." off, rows joined by "/".</summary>
    Private Shared Function Rows(cells As Byte(,), x As Integer, y As Integer, w As Integer, h As Integer) As String
        ' Rows are the outer loop and cells the inner, indexed cells(column, row). For example,
        ' columns 4..8 of row 5 with 5..7 on read ".###.". Any non-zero byte counts as on.
        Dim s As String = ""
        For j As Integer = y To y + h - 1
            ' The separator goes before every row but the first, so h = 1 gives no "/".
            If j > y Then s &= "/"
            For i As Integer = x To x + w - 1
                s &= If(cells(i, j) <> 0, "#", ".")
            Next
        Next
        Return s
    End Function

    Private Shared Function Shown(x As Integer, y As Integer, w As Integer, h As Integer) As String
        ' Reads the editor's own cell array, the one the mouse tools and menu jobs change.
        Return Rows(grob_cells, x, y, w, h)
    End Function

    Private Shared Sub SetCells(x As Integer, y As Integer, pattern As String)
        ' Each "/" part fills cells from column x rightwards, and y moves one row down per part.
        ' Any character but "#" clears, so "." also wipes a cell that was on.
        For Each r As String In pattern.Split("/"c)
            For i As Integer = 0 To r.Length - 1
                grob_cells(x + i, y) = If(r(i) = "#"c, CByte(1), CByte(0))
            Next
            y += 1
        Next
    End Sub

    ''' <summary>An empty, unedited work space with the default tools and black pen, nothing selected.</summary>
    Private Shared Sub EmptyWorkSpace()
        ' Array.Clear over Length zeroes every element of the two-dimensional arrays, cells and
        ' colours alike.
        Array.Clear(grob_cells, 0, grob_cells.Length)
        Array.Clear(grob_colors, 0, grob_colors.Length)
        Setup_GROBToolBox()
        ' Selection corners, point, clip and dirty flag go back to 0, so no test sees a region or
        ' point left by another.
        pickx0 = 0 : picky0 = 0 : pickx1 = 0 : picky1 = 0 : mpx = 0 : mpy = 0 : clipx = 0 : clipy = 0 : grob_dirty = 0
        ' The colour test changes both the pen and the work space brush, and later drawing expects
        ' black.
        dradetix2PenPixelOn.Color = Color.Black : grobSpaceBrushPixelOn.Color = Color.Black
    End Sub

    ''' <summary>Opens the GROB editor on an empty work space, runs body, and goes back to the variable editor.</summary>
    Private Shared Sub InGrobEditor(body As Action(Of dradetix2Form))
        StartedProgram.Run(
            Sub()
                ' The editor is opened through its menu item, so the same handler a user triggers
                ' runs before the work space is emptied.
                dradetix2frm.menuItemViewGrobEditor.PerformClick()
                EmptyWorkSpace()
                Try
                    body(dradetix2frm)
                Finally
                    ' This runs even when an assertion fails, so the next test in the UEdit
                    ' collection finds an empty work space and the variable editor view.
                    EmptyWorkSpace()
                    SetToolView(VIEW_VAR_EDITOR)
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub PenDrawsAndClearsInWidthOneAndThreeAndPasteMergesInEachMode()
        InGrobEditor(
            Sub(f)
                ' With the tools as EmptyWorkSpace left them, a drag from cell 5 to cell 7 on row
                ' 5 turns on the three cells it crosses; the check takes one empty cell on each
                ' side.
                Mouse("OnMouseDown", 5, 5) : Mouse("OnMouseMove", 6, 5) : Mouse("OnMouseMove", 7, 5) : Mouse("OnMouseUp", 7, 5)
                Assert.Equal(".###.", Shown(4, 5, 5, 1))
                ' One click switches the pen to clearing: pressing the middle cell turns only it
                ' off, leaving ".#.#.".
                Click(f.pictBoxGrobPen)
                Press(6, 5)
                Assert.Equal(".#.#.", Shown(4, 5, 5, 1))
                ' A second click brings back drawing, and the width button gives width three. One
                ' press at (20, 20) turns on the 3 x 3 block 19..21 by 19..21, while rows and
                ' columns 18 and 22 stay off.
                Click(f.pictBoxGrobPen)
                Click(f.pictBoxGrobPenWidth)
                Press(20, 20)
                Assert.Equal("...../.###./.###./.###./.....", Shown(18, 18, 5, 5))

                ' "#." pasted over "##"
                SetCells(30, 30, "#.")
                ' Copies the two cells "#." of row 30; the clipboard keeps them through every
                ' paste in the loop.
                SelectRegion(30, 30, 31, 30)
                f.menuItemCopyGrob.PerformClick()
                ' Each round restores "##" at (30, 40), pastes "#." over it, and then steps the
                ' merge mode. The results are: replacing gives "#."; keeping cells that are on
                ' gives "##"; toggling the cells under pasted on-cells gives ".#", since on over
                ' on turns off and the second cell stays on.
                For Each expected As String In {"#.", "##", ".#"}
                    SetCells(30, 40, "##")
                    SelectPoint(30, 40)
                    f.menuItemPasteGrob.PerformClick()
                    Assert.Equal(expected, Shown(30, 40, 2, 1))
                    Click(f.pictBoxMergeMode)
                Next
                ' Three clicks have brought the mode back to replacing, so the button cycles
                ' through three modes.
                Assert.Equal(MERGE_MODE_REPL, grob_merge_mode)
            End Sub)
    End Sub

    <Fact>
    Public Sub SelectCutCopyPasteMoveAndCentre()
        InGrobEditor(
            Sub(f)
                SetCells(10, 10, "##/#.")
                SelectRegion(10, 10, 11, 11)
                ' Corners are the cells pressed and released, both inclusive.
                Assert.Equal({10, 10, 11, 11}, {pickx0, picky0, pickx1, picky1})
                ' The label counts cells inclusively: 11 - 10 + 1 = 2 each way.
                Assert.Equal("dx =  2 dy =  2", f.lblDeltaxy.Text)
                Click(f.pictBoxCopyGrob)
                SelectPoint(20, 20)
                Click(f.pictBoxPasteGrob)
                Assert.Equal("##/#.", Shown(20, 20, 2, 2))
                ' Copying leaves the source in place.
                Assert.Equal("##/#.", Shown(10, 10, 2, 2))

                SelectRegion(20, 20, 21, 21)
                f.menuItemCutGrob.PerformClick()
                ' Cutting empties the region, yet the cells still paste below, so they went to the
                ' clipboard.
                Assert.Equal("../..", Shown(20, 20, 2, 2))
                SelectPoint(40, 10)
                Click(f.pictBoxPasteGrob)
                Assert.Equal("##/#.", Shown(40, 10, 2, 2))

                SelectRegion(40, 10, 41, 11)
                f.menuItemMoveGrob.PerformClick()
                ' The drag starts on a cell inside the region and ends 10 right and 5 down. The
                ' block and the selection corners therefore both shift by (10, 5): (40, 10) to
                ' (50, 15) and (41, 11) to (51, 16).
                Press(41, 10, 51, 15)
                Assert.Equal("../..", Shown(40, 10, 2, 2))
                Assert.Equal("##/#.", Shown(50, 15, 2, 2))
                Assert.Equal({50, 15, 51, 16}, {pickx0, picky0, pickx1, picky1})
                ' one cell left and down: erasing the old outline leaves the new top edge (y 30, x 157..160)
                Dim screen As Graphics = grobSpace
                Dim drawn As New Bitmap(524, 240)
                grobSpace = Graphics.FromImage(drawn)
                Try
                    SelectRegion(40, 10, 41, 11)
                    f.menuItemMoveGrob.PerformClick()
                    Press(41, 10, 40, 11)
                    For x As Integer = 157 To 160
                        Assert.Equal(Color.Black.ToArgb(), drawn.GetPixel(x, 30).ToArgb())
                    Next
                Finally
                    ' The screen Graphics is put back even when the check fails, so later drawing
                    ' reaches the work space again.
                    grobSpace = screen
                End Try

                ' both axes, horizontal, vertical: a 2 x 2 region centres at cell 65 and row 40
                For Each where As Point In {New Point(65, 40), New Point(65, 10), New Point(10, 40)}
                    ' The whole space is cleared each round; otherwise the previous round's
                    ' centred block would add to the count below.
                    Array.Clear(grob_cells, 0, grob_cells.Length)
                    SetCells(10, 10, "##/#.")
                    SelectRegion(10, 10, 11, 11)
                    f.menuItemCenterGrob.PerformClick()
                    Assert.Equal("##/#.", Shown(where.X, where.Y, 2, 2))
                    ' Exactly three cells on in the whole 131 x 80 space shows the block was moved
                    ' to the centre, not copied there.
                    Assert.Equal(3, Shown(1, 1, 131, 80).Replace(".", "").Replace("/", "").Length)
                    ' The mode button steps from both axes to horizontal only and then vertical
                    ' only. Horizontal keeps row 10 and vertical keeps column 10, as the expected
                    ' points show.
                    Click(f.pictBoxGrobCenterMode)
                Next
                ' Three clicks lead back to both axes, so this cycle also has three modes.
                Assert.Equal(CENTER_MODE_HOR_VER, centermode)
            End Sub)
    End Sub

    <Fact>
    Public Sub DrawsHorizontalAndVerticalLines()
        InGrobEditor(
            Sub(f)
                ' The region is one cell high, so the line/box job draws a line along it without a
                ' question; the confirmed-jobs test shows a taller region being asked about first.
                SelectRegion(5, 5, 12, 5)
                Click(f.pictBoxDrawLineBox)
                ' Row 4 stays empty, and the line covers exactly columns 5..12, with columns 4 and
                ' 13 off.
                Assert.Equal("..........", Shown(4, 4, 10, 1))
                Assert.Equal(".########.", Shown(4, 5, 10, 1))
                SelectRegion(20, 5, 20, 9)
                f.menuItemDrawLineBox.PerformClick()
                ' The same job from the menu on a one-column region draws a vertical line on
                ' column 20, rows 5..9.
                Assert.Equal(".#./.#./.#./.#./.#.", Shown(19, 5, 3, 5))
            End Sub)
    End Sub

    ''' <summary>The glyph of c in character set size (1..3), read from chargrbs.</summary>
    Private Shared Function Glyph(size As Integer, c As Char) As String
        ' Codes are shifted so a space (32) is index 1 and "H" (72) is 41. Lower case is folded to
        ' upper first, so "h" gives the same index.
        Dim k As Integer = Asc(Char.ToUpper(c)) - 31
        ' The set's cell array is chosen by size, the glyph's corner comes from csx1 and csy1 and
        ' its width from cw1, and its height is 5, 7 or 9 rows for sizes 1, 2 and 3.
        Return Rows({char1_cells, char2_cells, char3_cells}(size - 1), csx1(size, k), csy1(size, k), cw1(size, k), {5, 7, 9}(size - 1))
    End Function

    Private Shared Sub TypeKeys(text As String)
        For Each c As Char In text
            ' Each character is a separate key press on the form, so vbBack and vbCr arrive as the
            ' backspace and Enter characters.
            Raise(dradetix2frm, "OnKeyPress", New KeyPressEventArgs(c))
        Next
    End Sub

    <Fact>
    Public Sub TypesCharactersInThreeSizesWithEnterAndBackspace()
        InGrobEditor(
            Sub(f)
                ' The point chosen here is where the first character's top-left cell goes.
                SelectPoint(2, 2)
                TypeKeys("HELLO 42")
                Dim x As Integer = 2
                For Each c As Char In "HELLO 42"
                    Dim w As Integer = cw1(1, Asc(c) - 31)
                    Assert.Equal(Glyph(1, c), Shown(x, 2, w, 5))
                    ' Characters go left to right with one empty column after each, so the next
                    ' one starts width + 1 further on.
                    x += w + 1
                Next
                ' After typing, the text cursor sits just past the last gap, still on row 2.
                Assert.Equal({x, 2}, {mpx, mpy})
                Assert.Contains("#", Shown(2, 2, x - 2, 5))
                TypeKeys(vbBack)
                ' Backspace moves the cursor back by the width of "2" plus its gap and clears what
                ' was drawn there, so the ten columns from the new cursor are empty.
                x -= cw1(1, Asc("2"c) - 31) + 1
                Assert.Equal(x, mpx)
                Assert.DoesNotContain("#", Shown(x, 2, 10, 5))

                TypeKeys(vbCr)
                ' Enter goes back to column 2 and down by the size-1 height plus one: 2 + 5 + 1 =
                ' 8.
                Assert.Equal({2, 8}, {mpx, mpy})
                ' Each click steps the character size. Here it becomes size 2 with height 7, so
                ' the next Enter moves 7 + 1 rows, from 8 to 16.
                Click(f.pictBoxCharSize)
                TypeKeys("H")
                Assert.Equal(Glyph(2, "H"c), Shown(2, 8, cw1(2, Asc("H"c) - 31), 7))
                TypeKeys(vbCr)
                Assert.Equal({2, 16}, {mpx, mpy})
                ' At size 3 (height 9), the lower-case key draws the upper-case glyph.
                Click(f.pictBoxCharSize)
                TypeKeys("h")
                Assert.Equal(Glyph(3, "H"c), Shown(2, 16, cw1(3, Asc("H"c) - 31), 9))
                Click(f.pictBoxCharSize)
                ' A third click wraps back to size 1 and height 5.
                Assert.Equal({1, 5}, {CharSize, CharHeight})
            End Sub)
    End Sub

    <Fact>
    Public Sub PenColourCyclesAndIsPickedFromACellAndPreviewSizeToggles()
        InGrobEditor(
            Sub(f)
                ' The first click gives red to both the pen and the colour button.
                Click(f.pictBoxPixelColor)
                Assert.Equal(Color.Red, dradetix2PenPixelOn.Color)
                Assert.Equal(Color.Red, f.ButtonPixelColorEdit.BackColor)
                Press(3, 3)
                ' Drawing a cell stores the pen colour for that cell in grob_colors.
                Assert.Equal(Color.Red, grob_colors(3, 3))
                ' Six clicks in all bring black back, checked here on the brush that paints the
                ' work space.
                For i As Integer = 1 To 5
                    Click(f.pictBoxPixelColor)
                Next
                Assert.Equal(Color.Black, grobSpaceBrushPixelOn.Color)

                grob_cells(9, 9) = 1 : grob_colors(9, 9) = Color.Blue
                ' In pick-colour mode, a press on cell (9, 9), which is on and blue, takes its
                ' colour into the pen and the button. The tool then goes back, leaving DrawGrob at
                ' 0.
                Click(f.PictureBoxPickColor)
                Press(9, 9)
                Assert.Equal(Color.Blue, dradetix2PenPixelOn.Color)
                Assert.Equal(Color.Blue, f.ButtonPixelColorEdit.BackColor)
                Assert.Equal(0, DrawGrob)

                Dim before As Integer = previewSize
                ' Preview size toggles between 1 and 2, so 3 - before is the other value, and the
                ' preview box shows the bitmap that matches the size.
                Click(f.pictBoxChangeSize)
                Assert.Equal(3 - before, previewSize)
                Assert.Same(If(previewSize = 1, grobSpacePreviewBitMap, grobSpacePreviewBitMap1), f.pictBoxGrobPreview.Image)
                Click(f.pictBoxChangeSize)
                Assert.Equal(before, previewSize)
            End Sub)
    End Sub

    <Fact>
    Public Sub SaveGrobWritesTheRegionAndOpenGrobReadsItBackAtThePoint()
        InGrobEditor(
            Sub(f)
                Dim grob As String = Path.Combine(StartedProgram.TempFolder(), "grob1")
                ' Two rows, 8 cells wide from (3, 4): cells 3 and 4 are on in the first row and
                ' cell 10 in the second.
                SetCells(3, 4, "##....../.......#")
                SelectRegion(3, 4, 10, 5)
                Save_GrobData(grob)
                ' Each row is packed four cells to a hex digit, the leftmost cell as the lowest
                ' bit. "##.." gives 3, "...." gives 0 and "...#" gives 8, so the rows read "30"
                ' and "08".
                Assert.Equal(Header & "GROB 8 2 3008", File.ReadAllText(grob))
                Assert.True(CheckIfGrob(grob))

                SelectPoint(20, 30)
                ' Reading puts the saved block's top-left at the selected point (20, 30); the row
                ' under it stays empty.
                Read_GrobData(grob, False)
                Assert.Equal("##....../.......#", Shown(20, 30, 8, 2))
                Assert.Equal("........", Shown(20, 32, 8, 1))

                ' the region Save GROB takes when none is selected: 131 x 80, 17 bytes (34 digits) a row
                pickx0 = 1 : picky0 = 1 : pickx1 = 131 : picky1 = 80
                ' The corners are set directly to the full work space.
                Save_GrobData(grob)
                Dim text As String = File.ReadAllText(grob)
                ' Rows 1..3 are empty. Row 4 starts with "..##", which packs to C, followed by 0.
                Assert.StartsWith(Header & "GROB 131 80 " & New String("0"c, 3 * 34) & "C0", text)
                ' 12 characters are "GROB 131 80 " and 80 rows of 34 digits follow, besides the 21
                ' the test counts for the header, so nothing comes after the last row.
                Assert.Equal(21 + 12 + 80 * 34, text.Length)

                File.WriteAllText(grob, Header & "GRUB 8 2 3008")
                ' A different keyword in place of GROB is not taken as a GROB file.
                Assert.False(CheckIfGrob(grob))
                ' a file that cannot be written is reported to SaveGrob
                Dim missing As String = Path.Combine(grob & "-missing", "grob")
                ' The path's folder does not exist; OK closes the report, and the save still ends
                ' in an exception.
                StartedProgram.Answering(DialogResult.OK, Sub() Assert.ThrowsAny(Of Exception)(Sub() Save_GrobData(missing)))
            End Sub)
    End Sub

    ''' <summary>The jobs whose code runs only after a confirmation or the colour dialog, answered at once.</summary>
    <Fact>
    Public Sub ConfirmedJobsClearBoxRecolourAndLiteSave()
        InGrobEditor(
            Sub(f)
                SelectRegion(5, 5, 9, 8)
                ' A 5 x 4 region asks before drawing, and the answer No gives only the outline.
                Assert.Equal("Draw Line/Box", StartedProgram.Answering(DialogResult.No, Sub() Click(f.pictBoxDrawLineBox)))
                Assert.Equal("#####/#...#/#...#/#####", Shown(5, 5, 5, 4))
                SelectRegion(20, 5, 22, 6)
                ' The answer Yes fills the region: cells 20..22 of rows 5 and 6, with the cells
                ' around them still off.
                StartedProgram.Answering(DialogResult.Yes, Sub() f.menuItemDrawLineBox.PerformClick())
                Assert.Equal(".###./.###./.....", Shown(19, 5, 5, 3))

                ' The dialog's colour is set first, so answering OK hands orange to the pen.
                f.ColorDialogDRADETIX2.Color = Color.Orange
                StartedProgram.Answering(DialogResult.OK, Sub() Click(f.PictureBoxColorEdit))
                ' Colours are compared by ToArgb because Color equality also compares whether a
                ' colour is named, so one built from ARGB values is not equal to Color.Orange.
                Assert.Equal(Color.Orange.ToArgb(), dradetix2PenPixelOn.Color.ToArgb())
                Assert.Equal(Color.Orange.ToArgb(), f.ButtonPixelColorEdit.BackColor.ToArgb())
                SelectRegion(5, 5, 7, 6)
                ' Recolouring the selected region gives its cells the pen colour.
                Assert.Equal("UEdit GROB Editor", StartedProgram.Answering(DialogResult.OK, Sub() Click(f.pictBoxChangeColor)))
                Assert.Equal(Color.Orange.ToArgb(), grob_colors(6, 5).ToArgb())
                ' Cell (8, 5) is on the top edge of the black box drawn above but outside this
                ' region, so it keeps black.
                Assert.Equal(Color.Black.ToArgb(), grob_colors(8, 5).ToArgb())

                ' Lite Edition: the GROB is saved, its colours are not
                Dim grob As String = Path.Combine(StartedProgram.TempFolder(), "grob2")
                SelectRegion(5, 5, 9, 8)
                ' Only the cells are saved: the first row "#####" packs to F, then 1, and no
                ' colour file is written beside it.
                Assert.Equal("Function not or partially available in Lite Edition", StartedProgram.Answering(DialogResult.OK, Sub() Save_GrobData(grob)))
                Assert.StartsWith(Header & "GROB 5 4 F1", File.ReadAllText(grob))
                Assert.False(File.Exists(grob & ".pxc"))

                ' With the first corner at 0, clearing after OK empties the whole work space,
                ' checked over all 131 x 80 cells.
                pickx0 = 0
                Assert.Equal("UEdit GROB Editor", StartedProgram.Answering(DialogResult.OK, Sub() f.menuItemClearWorkSpace.PerformClick()))
                Assert.DoesNotContain("#", Shown(1, 1, 131, 80))
            End Sub)
    End Sub
End Class
