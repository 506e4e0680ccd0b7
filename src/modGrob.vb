Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Drawing
Imports System.IO


''' <summary>
''' Shared state for the editor. Cells are 1-based; pickx0 = 0 means no region is selected, mpx = 0
''' means no point is selected, and clipx = 0 means the clipboard is empty.
''' </summary>
Module modGrob

    ' HP49/50G GROB EDITOR

    ' NOTE: these graphics must not be blurry! in Display Properties set "Smooth edges of screen fonts"
    '          to untick this option otherwise screen fonts at higher resolutions are displayed as rubbish
    '          it is also a good idea to turn "Animate windows etc." off

    ' GROB WORK SPACE
    ' Using the LCD of the HP49/50G as a reference, which is a 131 x 80 display,
    ' each cell of the work space represents 1 pixel, cells x(1-131) and y(1-80).
    '
    '  Cells
    ' (x1,y1) ...      ....... ....... (x131,y1)
    '   .     .        .       .        .
    '   .     .        .       .        .
    ' (x1,y80) ...... ....... (x131,y80)
    '
    ' Grob space cells expressed in relation to upper left hand corner of
    ' work space as local origin X(1-131) and Y(1-80)

    ' GROB work space
    Public grob_cells(131, 80) As Byte
    ''' <summary>
    ''' The bounds are inclusive, so each array spans indices 0..131 and 0..80. Cell data is 1-based
    ''' and index 0 is left unused.
    ''' </summary>
    Public egrob_cells(131, 80) As Byte
    ' GROB pixel colors
    Public grob_colors(131, 80) As Color
    Public egrob_colors(131, 80) As Color
    ' CLIPBOARDS
    ' GROB clipboard for cut/copy/paste functions
    Public clip_cells(131, 80) As Byte
    Public clip_cell_colors(131, 80) As Color
    ' for Print GROOB
    Public print_cells(131, 80) As Byte

    Public GRID_TOP_LEFT_X As Integer
    Public GRID_TOP_LEFT_Y As Integer
    Public Const GRID_X_CELL As Integer = 131   ' grid made up of 131 cells horizontally
    Public Const GRID_Y_CELL As Integer = 80   ' grid made up of 80 cells vertically
    ''' <summary>
    ''' With the 1-pixel grid line, each cell takes 4 x 3 screen pixels. Get_cell_x, Get_cell_y and
    ''' every "* 4" and "* 3" below depend on this pitch.
    ''' </summary>
    Public Const PIXEL_PER_CELL_X As Integer = 3 ' horizontal pixels per cell - actual
    Public Const PIXEL_PER_CELL_Y As Integer = 2 ' vertical pixels per cell - actual

    Public Const NUM_GROB_WS As Integer = 5

    ' characters stored here (small, medium and large character sets)
    Public char1_cells(110, 17) As Byte
    Public char2_cells(131, 23) As Byte
    Public char3_cells(131, 29) As Byte

    ' arrays for char width and char position in the character sets
    Public cw1(3, 68) As Integer
    Public csx1(3, 68) As Integer
    Public csy1(3, 68) As Integer

    ' *** Variables *** 

    Public egrobhgt As Integer
    Public egrobwid As Integer

    ' current character width
    Public lastCW As Integer
    ' supports backspace
    Public lastdwid As Integer
    Public lastdhgt As Integer
    Public saveCWmpx As Integer
    Public mpxCW0 As Integer
    ' allows entry of characters
    Public enableChar As Boolean
    'previewSize: 1 = small, 2 = large
    Public previewSize As Integer = GROB_PREVIEW_SIZE_SMALL

    ' *** GROB selection - point x0, y0 is the first picked point, x1, y1 picked as last point
    Public pickx0 As Integer
    Public picky0 As Integer
    Public pickx1 As Integer
    Public picky1 As Integer

    ' GROB Clipboard variables for cut/copy/paste functions
    Public clipx As Integer
    Public clipy As Integer

    ' *** GROB properties
    ' DrawPen = pen width: 1 = 1 pixel, 2 = 3 pixels
    ' DrawDown = 1 if mouse button depressed
    ' DrawOn = pen mode: 1 = set pixels on, 2 = clear pixels
    ' CharSize = 1 small, 2 medium, 3 large
    ' CharHeight = 5 small, 7 medium, 9 large
    ' PixelColor is set by the Pixel Color tool button
    Public DrawPen, CharSize, CharHeight, DrawGrob, DrawOn, DrawDown, centermode, pixelColor As Integer

    ' *** The following varibles are used to pass parameters between functions.

    Public dmvx, dmvy, smvx0, smvx1, smvy0, smvy1 As Object
    Public dxs, dys, dwid, dhgt As Integer ' used for x, y, width and height of the GROB region to be displayed

    ' dirty = -1 has been modified but not yet saved/exported. used to warn user before that a file will be altered
    ' but not saved
    Public grob_dirty As Integer
    Public grob_merge_mode As Integer

    Public mpx, mpy As Integer  ' current selected point made up of cell co-ordinates

    ' Draw functions can create two types of pixel, on and off.
    Public Const DRAW_MODE_PIXEL_ON As Integer = 1
    Public Const DRAW_MODE_PIXEL_OFF As Integer = 2

    Public Const MERGE_MODE_REPL As Integer = 1 ' REPL - replace
    Public Const MERGE_MODE_GOR As Integer = 2 ' OR graphics
    Public Const MERGE_MODE_GXOR As Integer = 3 ' XOR graphics

    Public Const CENTER_MODE_HOR_VER As Integer = 1 ' both x and y
    Public Const CENTER_MODE_HOR As Integer = 2 ' horizontal direction (x)
    Public Const CENTER_MODE_VER As Integer = 3 ' vertical direction (y)

    Public Const LINE_WIDTH_1_PIXEL As Integer = 1
    Public Const LINE_WIDTH_3_PIXELS As Integer = 2

    ' character heights, default = 5 (small), medium = 7, large = 9
    Public Const CHAR_SIZE_SMALL As Integer = 1
    Public Const CHAR_SIZE_MEDIUM As Integer = 2
    Public Const CHAR_SIZE_LARGE As Integer = 3

    Public Const CHAR_HEIGHT_SMALL As Integer = 5
    Public Const CHAR_HEIGHT_MEDIUM As Integer = 7
    Public Const CHAR_HEIGHT_LARGE As Integer = 9

    ' pixelColor = 1 default = black, 2 red, 3 green, 4 blue, 5 yellow, 6 purple

    Public Const PIXEL_COLOR_BLACK As Integer = 1
    Public Const PIXEL_COLOR_RED As Integer = 2
    Public Const PIXEL_COLOR_GREEN As Integer = 3
    Public Const PIXEL_COLOR_BLUE As Integer = 4
    Public Const PIXEL_COLOR_YELLOW As Integer = 5
    Public Const PIXEL_COLOR_PURPLE As Integer = 6

    Public Const GROB_PREVIEW_SIZE_SMALL As Integer = 1
    Public Const GROB_PREVIEW_SIZE_LARGE As Integer = 2

    ' *********************************************************
    ' draws the grid of the work space and the pixels of the current GROB
    Sub Setup_GROBSpace(ByVal g As Graphics)

        Dim i As Integer
        Dim j As Integer
        Dim x As Integer
        Dim y As Integer
        Dim p, q As Object

        ' first draw vertical lines
        For i = 1 To 132

            ' The 132 vertical lines run from x = 0 to 524, one left of each column plus a closing
            ' line.
            x = (i - 1) * 4

            g.DrawLine(dradetix2PenGrid, x, 0, x, dradetix2frm.pictBoxGrobWorkSpace.Height - 3)

        Next i

        ' draw horizontal lines
        For j = 1 To 81

            ' The 81 horizontal lines run from y = 0 to 240.
            y = (j - 1) * 3
            g.DrawLine(dradetix2PenGrid, 0, y, dradetix2frm.pictBoxGrobWorkSpace.Width - 3, y)

        Next j

        ' Set Colors - 

        For i = 1 To GRID_X_CELL
            For j = 1 To GRID_Y_CELL

                x = (i - 1) * 4 + 1
                y = (j - 1) * 3 + 1

                ' The brush takes the cell's stored colour only for this cell and is restored
                ' afterwards. The user's pen colour is therefore unchanged after a full redraw.
                p = grobSpaceBrushPixelOn.Color ' save current color
                grobSpaceBrushPixelOn.Color = grob_colors(i, j)

                q = dradetix2PenPixelOn.Color
                dradetix2PenPixelOn.Color = grob_colors(i, j)

                If grob_cells(i, j) Then

                    g.FillRectangle(grobSpaceBrushPixelOn, x, y, PIXEL_PER_CELL_X, PIXEL_PER_CELL_Y)

                    ' bitmap array to show graphic image at scale 1 in the preview
                    grobSpacePreviewBitMap.SetPixel((i - 1), (j - 1), grobSpaceBrushPixelOn.Color)

                    ' bitmap array to show graphic image at scale 2 in the preview
                    grobSpacePreviewBitMap1.SetPixel(((i - 1) * 2), ((j - 1) * 2), grobSpaceBrushPixelOn.Color) ' large x = 1, y = 1
                    grobSpacePreviewBitMap1.SetPixel(((i - 1) * 2) + 1, ((j - 1) * 2), grobSpaceBrushPixelOn.Color) ' large x = 2, y = 1
                    grobSpacePreviewBitMap1.SetPixel(((i - 1) * 2), ((j - 1) * 2) + 1, grobSpaceBrushPixelOn.Color) ' large x = 1, y = 2
                    grobSpacePreviewBitMap1.SetPixel(((i - 1) * 2) + 1, ((j - 1) * 2) + 1, grobSpaceBrushPixelOn.Color) ' large x = 2, y = 2

                Else

                    ' draw the pixel for off cells; the preview shows them white
                    g.FillRectangle(grobSpaceBrushPixelOff, x, y, PIXEL_PER_CELL_X, PIXEL_PER_CELL_Y)

                    grobSpacePreviewBitMap.SetPixel((i - 1), (j - 1), Color.White) ' normal x = 0, y = 0
                    grobSpacePreviewBitMap1.SetPixel(((i - 1) * 2), ((j - 1) * 2), Color.White) ' large x = 1, y = 1
                    grobSpacePreviewBitMap1.SetPixel(((i - 1) * 2) + 1, ((j - 1) * 2), Color.White) ' large x = 2, y = 1
                    grobSpacePreviewBitMap1.SetPixel(((i - 1) * 2), ((j - 1) * 2) + 1, Color.White) ' large x = 1, y = 2
                    grobSpacePreviewBitMap1.SetPixel(((i - 1) * 2) + 1, ((j - 1) * 2) + 1, Color.White) ' large x = 2, y = 2
                End If

                grobSpaceBrushPixelOn.Color = p
                dradetix2PenPixelOn.Color = q

            Next
        Next

        ' load Preview BitMaps
        If previewSize = GROB_PREVIEW_SIZE_SMALL Then
            ' Only the bitmap matching previewSize is shown, but both are kept current so
            ' Change_Preview_Size can swap them without a redraw.
            dradetix2frm.pictBoxGrobPreview.Image = grobSpacePreviewBitMap
        Else
            dradetix2frm.pictBoxGrobPreview.Image = grobSpacePreviewBitMap1
        End If

    End Sub

    ' sets up the GROB toolbox settings and flags
    Sub Setup_GROBToolBox()

        ' DrawOn = pen mode: 1 = set pixels on, 2 = clear pixels
        DrawOn = DRAW_MODE_PIXEL_ON

        ' default GROB state
        grob_merge_mode = MERGE_MODE_REPL
        DrawDown = 0

        ' clear the following settings
        DrawGrob = 0
        centermode = CENTER_MODE_HOR_VER

        ' initalise variables
        DrawPen = LINE_WIDTH_1_PIXEL
        CharSize = CHAR_SIZE_SMALL
        CharHeight = CHAR_HEIGHT_SMALL
        pixelColor = PIXEL_COLOR_BLACK

        ' initalise variable
        lastCW = 0
        mpxCW0 = 0

    End Sub
    ' *********************************************************

    ' GET CELL FUNCTIONS
    ' returns a value for the cell = 0 for co-ordinates outside the grid
    Function Get_cell_x(ByVal xp) As Integer

        Dim xmax As Integer
        xmax = 524
        ' xmax is 131 * 4. A point on the last grid line (524) gives 132 and is rejected below.
        ' For example, xp = 10 gives 10 \ 4 + 1 = cell 3.
        If (xp >= 0 And xp <= xmax) Then
            Get_cell_x = (xp \ 4) + 1
            If Get_cell_x > GRID_X_CELL Then
                Get_cell_x = 0 ' can't exceed grid
            End If
        Else
            Get_cell_x = 0
        End If
    End Function

    Function Get_cell_y(ByVal yp) As Integer
        Dim ymax As Integer
        ymax = 240
        ' ymax is 80 * 3. yp = 240 gives 81 and is rejected below. For example, yp = 7 gives 7 \ 3
        ' + 1 = cell 3.
        If (yp >= 0 And yp <= ymax) Then
            Get_cell_y = (yp \ 3) + 1
            If Get_cell_y > GRID_Y_CELL Then
                Get_cell_y = 0 ' can't exceed grid
            End If
        Else
            Get_cell_y = 0
        End If

    End Function

    ' DRAW A PIXEL FUNCTION
    ' at work space cell (xcell,ycell)
    Sub Draw_A_Pixel(ByVal DM, ByVal xcell, ByVal ycell, ByVal not_sel_merge, ByVal colorflag)

        ' arguments: DM pixel ON or OFF, xcell, ycell = cell co-ords in GROB work space,
        ' not_sel_merge - true = draw the pixel, false = mark the cell as the selected point
        ' colorflag - true = draw using the stored color of the cell

        Dim mvx, mvy As Integer

        Dim ou1, ou2 As Object ' used to store the pen color and fill color to reset to its original condition

        ' Each cell takes 4 x 3 screen pixels: a 3 x 2 fill plus one grid line. The +1 skips the
        ' line on the cell's left and top edge, so cell (3, 2) fills from (9, 4).
        mvx = ((xcell - 1) * 4) + 1

        mvy = ((ycell - 1) * 3) + 1

        ' When true, the brush and pen take the cell's stored colour and are restored at the end,
        ' so the user's pen colour survives a redraw. When false, the pixel is drawn in the
        ' current brush colour.
        If colorflag = True Then

            ou1 = grobSpaceBrushPixelOn.Color
            grobSpaceBrushPixelOn.Color = grob_colors(xcell, ycell)

            ou2 = dradetix2PenPixelOn.Color
            dradetix2PenPixelOn.Color = grob_colors(xcell, ycell)

        End If

        If not_sel_merge Then
            ' This is set on every call with not_sel_merge true, including plain redraws from
            ' Display_Grob. So any redraw marks the GROB as modified.
            grob_dirty = -1 ' grob becomes dirty after any alterations even Undo

            If DM = DRAW_MODE_PIXEL_ON Then 'define pixels

                ' onscreen image draw pixel
                grobSpace.FillRectangle(grobSpaceBrushPixelOn, mvx, mvy, PIXEL_PER_CELL_X, PIXEL_PER_CELL_Y)

                ' update GROB workspace array and GROB Colors
                grob_cells(xcell, ycell) = 1
                grob_colors(xcell, ycell) = grobSpaceBrushPixelOn.Color

                ' preview at scale 1
                grobSpacePreviewBitMap.SetPixel((xcell - 1), (ycell - 1), grobSpaceBrushPixelOn.Color)

                ' preview at scale 2
                grobSpacePreviewBitMap1.SetPixel(((xcell - 1) * 2), ((ycell - 1) * 2), grobSpaceBrushPixelOn.Color) ' large x = 1, y = 1
                grobSpacePreviewBitMap1.SetPixel(((xcell - 1) * 2) + 1, ((ycell - 1) * 2), grobSpaceBrushPixelOn.Color) ' large x = 2, y = 1
                grobSpacePreviewBitMap1.SetPixel(((xcell - 1) * 2), ((ycell - 1) * 2) + 1, grobSpaceBrushPixelOn.Color) ' large x = 1, y = 2
                grobSpacePreviewBitMap1.SetPixel(((xcell - 1) * 2) + 1, ((ycell - 1) * 2) + 1, grobSpaceBrushPixelOn.Color) ' large x = 2, y = 2

            Else ' erase pixels

                ' onscreen image draw pixel
                grobSpace.FillRectangle(grobSpaceBrushPixelOff, mvx, mvy, PIXEL_PER_CELL_X, PIXEL_PER_CELL_Y)

                ' update GROB workspace array and GROB Colors
                grob_cells(xcell, ycell) = 0
                ' An erased cell's colour is reset to Black. Every redraw of an off cell through
                ' Display_Grob does the same.
                grob_colors(xcell, ycell) = Color.Black

                ' preview at scale 1
                grobSpacePreviewBitMap.SetPixel((xcell - 1), (ycell - 1), Color.White)

                ' preview at scale 2
                grobSpacePreviewBitMap1.SetPixel(((xcell - 1) * 2), ((ycell - 1) * 2), Color.White) ' large x = 1, y = 1
                grobSpacePreviewBitMap1.SetPixel(((xcell - 1) * 2) + 1, ((ycell - 1) * 2), Color.White) ' large x = 2, y = 1
                grobSpacePreviewBitMap1.SetPixel(((xcell - 1) * 2), ((ycell - 1) * 2) + 1, Color.White) ' large x = 1, y = 2
                grobSpacePreviewBitMap1.SetPixel(((xcell - 1) * 2) + 1, ((ycell - 1) * 2) + 1, Color.White) ' large x = 2, y = 2

            End If

            If previewSize = GROB_PREVIEW_SIZE_SMALL Then
                dradetix2frm.pictBoxGrobPreview.Image = grobSpacePreviewBitMap
            Else
                dradetix2frm.pictBoxGrobPreview.Image = grobSpacePreviewBitMap1
            End If

        Else
            ' mark the selected cell

            grobSpace.DrawRectangle(dradetix2penSelectPoint, mvx - 1, mvy - 1, PIXEL_PER_CELL_X + 1, PIXEL_PER_CELL_Y + 1)

            mpx = xcell
            mpy = ycell

        End If

        If colorflag = True Then
            grobSpaceBrushPixelOn.Color = ou1
            dradetix2PenPixelOn.Color = ou2
        End If

    End Sub

    ' Draw pixel at screen co-ordinates in the work space
    Sub Draw_Pixel(ByVal DM As Integer, ByVal X As Single, ByVal Y As Single, ByVal not_sel_merge As Integer)
        Dim xcell, ycell As Integer
        Dim X1 As Integer
        Dim Y1 As Integer

        ' allow for input of non-integer real numbers
        X1 = X
        Y1 = Y

        ' calculate xcell, ycell - zero if the co-ordinates are outside the work space
        xcell = Get_cell_x(X1)
        ycell = Get_cell_y(Y1)

        If xcell <> 0 And ycell <> 0 Then

            Draw_A_Pixel(DM, xcell, ycell, not_sel_merge, False)

            ' if the pen is 3 pixels wide, draw the 8 surrounding pixels as well

            If DrawPen = LINE_WIDTH_3_PIXELS And not_sel_merge Then

                ' pixel on left
                If xcell - 1 >= 1 Then
                    Draw_A_Pixel(DM, xcell - 1, ycell, not_sel_merge, False)
                End If
                ' pixel on right
                If xcell + 1 <= GRID_X_CELL Then
                    Draw_A_Pixel(DM, xcell + 1, ycell, not_sel_merge, False)
                End If
                ' pixel above
                If ycell - 1 >= 1 Then
                    Draw_A_Pixel(DM, xcell, ycell - 1, not_sel_merge, False)
                End If
                ' pixel below
                If ycell + 1 <= GRID_Y_CELL Then
                    Draw_A_Pixel(DM, xcell, ycell + 1, not_sel_merge, False)
                End If
                ' pixel top left
                If xcell - 1 >= 1 And ycell - 1 >= 1 Then
                    Draw_A_Pixel(DM, xcell - 1, ycell - 1, not_sel_merge, False)
                End If
                ' pixel bottom right
                If xcell + 1 <= GRID_X_CELL And ycell + 1 <= GRID_Y_CELL Then
                    Draw_A_Pixel(DM, xcell + 1, ycell + 1, not_sel_merge, False)
                End If
                ' pixel top right 
                If xcell + 1 <= GRID_X_CELL And ycell - 1 >= 1 Then
                    Draw_A_Pixel(DM, xcell + 1, ycell - 1, not_sel_merge, False)
                End If
                ' pixel bottom left 
                If xcell - 1 >= 1 And ycell + 1 <= GRID_Y_CELL Then
                    Draw_A_Pixel(DM, xcell - 1, ycell + 1, not_sel_merge, False)
                End If

            End If

        End If

    End Sub

    ' *********************************************************
    ' POINT SELECT  - locate a cell and draw a box around it 
    Sub Select_Point()

        ' In this module DrawGrob is 1 to pick a region, 2 to select a point, 3 to move and 4 to
        ' pick a colour.
        DrawGrob = 2

        dradetix2frm.pictBoxGrobWorkSpace.Cursor = Cursors.UpArrow
        ' Redrawing the mark's rectangle with the grid pen erases it.
        If mpx <> 0 Then ' erase current selection if any exists
            grobSpace.DrawRectangle(dradetix2PenGrid, (mpx - 1) * 4, (mpy - 1) * 3, PIXEL_PER_CELL_X + 1, PIXEL_PER_CELL_Y + 1)
            mpx = 0
            mpy = 0
        End If

        ' set button image to pressed
        dradetix2frm.pictBoxSelectPoint.Image = dradetix2frm.imgLstGrobToolBox.Images(21)

    End Sub
    ' *********************************************************

    ' PICK UP GROB
    Sub Pick_Up_Grob()

        DrawGrob = 1

        ' erase last selected region 
        If pickx0 <> 0 Then
            ' The outline runs on the grid lines around the region. pickx0 = 2 and pickx1 = 4 give
            ' x = 4 and width 12, which spans from the left line of cell 2 to the left line of
            ' cell 5.
            grobSpace.DrawRectangle(dradetix2PenGrid, (pickx0 - 1) * 4, (picky0 - 1) * 3, (pickx1 - pickx0 + 1) * 4, (picky1 - picky0 + 1) * 3)
        End If

        pickx0 = 0
        picky0 = 0
        pickx1 = 0
        picky1 = 0

        dradetix2frm.lblDeltaxy.Text = ""
        ' release buttons
        dradetix2frm.pictBoxMoveGrob.Image = dradetix2frm.imgLstGrobToolBox.Images(24)
        dradetix2frm.pictBoxPickUpGrob.Image = dradetix2frm.imgLstGrobToolBox.Images(23)

    End Sub

    ' *********************************************************

    Function On_or_off(ByVal pix, ByVal xcell, ByVal ycell) As Integer
        ' combines the pixel with the work space pixel according to the merge mode
        Select Case grob_merge_mode
            Case MERGE_MODE_GOR
                ' OR/GR LOGIC CHECK 
                On_or_off = pix Or grob_cells(xcell, ycell)
            Case MERGE_MODE_GXOR
                ' XOR/GR LOGIC CHECK
                On_or_off = pix Xor grob_cells(xcell, ycell)
            Case Else
                On_or_off = pix ' returns the pixel unchanged
        End Select
    End Function

    ' copies the selected region of the work space to the clipboard GROB including color information
    Sub Copy_Grob()
        Dim cpypvari As Integer ' counter
        Dim cpypvarj As Integer ' counter
        Dim cpytitle As Object
        Dim cpydifx, cpydify As Integer

        cpytitle = "Copy Selected Region"

        ' If no region selected then make an error message
        If pickx0 = 0 Then
            MsgBox("No region selected", MsgBoxStyle.Exclamation, cpytitle)
            Exit Sub
        End If

        ' get dimensions of work space to be copied
        cpydifx = pickx1 - pickx0 + 1
        ' The loops expect pickx0 <= pickx1 and picky0 <= picky1. Otherwise they copy nothing.
        cpydify = picky1 - picky0 + 1

        ' Copy pixels to clipboard from workspace
        For cpypvari = 1 To cpydifx
            For cpypvarj = 1 To cpydify
                clip_cells(cpypvari, cpypvarj) = grob_cells(pickx0 + cpypvari - 1, picky0 + cpypvarj - 1)
                clip_cell_colors(cpypvari, cpypvarj) = grob_colors(pickx0 + cpypvari - 1, picky0 + cpypvarj - 1)
            Next
        Next

        ' set dimensions of GROB object in clipboard
        clipx = pickx1 - pickx0 + 1
        clipy = picky1 - picky0 + 1

    End Sub

    ' *********************************************************

    ' CUT GROB
    Sub Cut_Grob()

        ' copy pick area to the clipboard and blank out pick area

        Dim cutpvari As Integer ' counter
        Dim cutpvarj As Integer ' counter
        Dim ctitle As Object
        Dim cdifx, cdify As Integer

        ctitle = "Cut Selected Region"
        ' If no region selected then make an error message
        If pickx0 = 0 Then
            MsgBox("No region selected!", MsgBoxStyle.Exclamation, ctitle)
            Exit Sub
        End If

        ' get dimensions of work space to be cut
        cdifx = pickx1 - pickx0 + 1
        cdify = picky1 - picky0 + 1

        ' Copy pixels to clipboard and blank out area that has been cut
        For cutpvari = 1 To cdifx
            For cutpvarj = 1 To cdify
                clip_cells(cutpvari, cutpvarj) = grob_cells(pickx0 + cutpvari - 1, picky0 + cutpvarj - 1)
                clip_cell_colors(cutpvari, cutpvarj) = grob_colors(pickx0 + cutpvari - 1, picky0 + cutpvarj - 1)
                grob_cells(pickx0 + cutpvari - 1, picky0 + cutpvarj - 1) = 0
                grob_colors(pickx0 + cutpvari - 1, picky0 + cutpvarj - 1) = Color.Black
            Next
        Next

        grob_dirty = -1 ' grob becomes dirty after any alterations even Undo
        dxs = pickx0
        dys = picky0
        dwid = pickx1 - pickx0 + 1
        dhgt = picky1 - picky0 + 1
        clipx = dwid
        clipy = dhgt

        ' redraw the cut region
        Display_Grob()

        ' unselect select region by cut operation
        grobSpace.DrawRectangle(dradetix2PenGrid, (pickx0 - 1) * 4, (picky0 - 1) * 3, (pickx1 - pickx0 + 1) * 4, (picky1 - picky0 + 1) * 3)

        ' In move mode (DrawGrob = 3), the pick region stays selected.
        If DrawGrob <> 3 Then ' if not in move object mode
            ' reset pick points to 0
            pickx0 = 0
            pickx1 = 0
            picky0 = 0
            picky1 = 0

            dradetix2frm.lblDeltaxy.Text = ""
        End If

    End Sub
    ' *********************************************************

    ' PASTE GROB
    Sub Paste_Grob()
        Dim spgi As Object 'counter
        Dim spgj As Object 'counter
        Dim mpvxu, mpvyu As Object
        Dim titlep As Object
        titlep = "Paste GROB"

        ' if clipx = 0 then display warning message no GROB in clipboard
        If clipx = 0 Then
            MsgBox("No GROB in clipboard!", MsgBoxStyle.Exclamation, titlep)
            Exit Sub
        End If

        ' if location not selected then display warning message
        If mpx = 0 Then
            MsgBox("No load point selected!", MsgBoxStyle.Exclamation, titlep)
            Exit Sub
        End If

        ' set new dimensions so that the clipboard grob does not write beyond the edge
        ' of the work space array
        If clipx > (GRID_X_CELL - mpx + 1) Then
            mpvxu = GRID_X_CELL - mpx + 1
        Else
            mpvxu = clipx
        End If

        If clipy > (GRID_Y_CELL - mpy + 1) Then
            mpvyu = GRID_Y_CELL - mpy + 1
        Else
            mpvyu = clipy
        End If

        ' copy GROB from clipboard to work space using the merge mode
        For spgi = 1 To mpvxu  ' loop to the dimensions where grob gets truncated
            For spgj = 1 To mpvyu   ' loop to the dimensions where grob gets truncated
                If clip_cells(spgi, spgj) Then
                    grob_cells(mpx + spgi - 1, mpy + spgj - 1) = On_or_off(1, mpx + spgi - 1, mpy + spgj - 1)
                Else
                    grob_cells(mpx + spgi - 1, mpy + spgj - 1) = On_or_off(0, mpx + spgi - 1, mpy + spgj - 1)
                End If
                ' The merge mode decides only on or off. The colour is copied from the clipboard
                ' whatever the result.
                grob_colors(mpx + spgi - 1, mpy + spgj - 1) = clip_cell_colors(spgi, spgj)
            Next
        Next

        grob_dirty = -1 ' grob becomes dirty after any alterations even Undo
        dxs = mpx
        dys = mpy
        dwid = clipx
        dhgt = clipy

        ' if the grob is truncated, limit the region to be displayed
        If clipx > (GRID_X_CELL - mpx + 1) Then
            dwid = GRID_X_CELL - mpx + 1
        End If
        If clipy > (GRID_Y_CELL - mpy + 1) Then
            dhgt = GRID_Y_CELL - mpy + 1
        End If

        Display_Grob()

        ' In move mode the load point is kept as well.
        If DrawGrob <> 3 Then ' if not in move object mode

            ' cancel select
            grobSpace.DrawRectangle(dradetix2PenGrid, (mpx - 1) * 4, (mpy - 1) * 3, PIXEL_PER_CELL_X + 1, PIXEL_PER_CELL_Y + 1)
            mpx = 0
            mpy = 0

        End If

    End Sub
    ' *********************************************************

    ' DISPLAY GROB function 
    Sub Display_Grob()

        ' redraws the region (dxs, dys) with width dwid and height dhgt from the grob_cells array

        Dim DGj, DGi As Integer ' loop variables

        ' An empty region (dwid or dhgt 0) draws nothing. Cells are redrawn in their stored
        ' colours.
        For DGj = dys To dys + dhgt - 1
            For DGi = dxs To dxs + dwid - 1

                ' draw pixels to screen and into the preview bitmaps
                If grob_cells(DGi, DGj) Then
                    Draw_A_Pixel(DRAW_MODE_PIXEL_ON, DGi, DGj, 1, True)
                Else
                    Draw_A_Pixel(DRAW_MODE_PIXEL_OFF, DGi, DGj, 1, True)
                End If

            Next
        Next

    End Sub

    ' *********************************************************

    ' CLEAR GROB - selected region or whole work space
    Sub New_Grob()

        Dim Cgbox1 As Object
        Dim ZCGi, ZCGj As Object ' loop variables
        Dim CGi, CGj As Object ' loop variables
        Dim cgtitle, cbutton, cgmsg As Object
        cgtitle = "UEdit GROB Editor"
        cbutton = MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Exclamation + MsgBoxStyle.OkCancel

        ' If no region selected ask "Do you want to clear the whole work space?"
        If pickx0 = 0 Then
            cgmsg = "Do you want to clear the work space?"
        Else
            cgmsg = "Do you want to clear the selected display area?" ' If region selected then "Clear this area?" only
        End If

        Cgbox1 = MsgBox(cgmsg, cbutton, cgtitle)

        ' Only Ok clears anything.
        If Cgbox1 = MsgBoxResult.Ok Then

            ' if region selected
            If pickx0 <> 0 Then
                ' clear pick selected region
                For ZCGi = pickx0 To pickx1
                    For ZCGj = picky0 To picky1
                        ' Only the on/off state is cleared here. The redraw below resets each
                        ' cleared cell's colour to Black through Draw_A_Pixel.
                        grob_cells(ZCGi, ZCGj) = 0
                    Next
                Next
                dxs = pickx0
                dys = picky0
                dwid = pickx1 - pickx0 + 1
                dhgt = picky1 - picky0 + 1
                Display_Grob()

                ' cancel select
                grobSpace.DrawRectangle(dradetix2PenGrid, (pickx0 - 1) * 4, (picky0 - 1) * 3, (pickx1 - pickx0 + 1) * 4, (picky1 - picky0 + 1) * 3)

                ' reset variables for next select region
                pickx0 = 0
                picky0 = 0
                pickx1 = 0
                picky1 = 0

            Else  ' clear all work space
                For CGj = 1 To GRID_Y_CELL
                    For CGi = 1 To GRID_X_CELL
                        grob_cells(CGi, CGj) = 0
                    Next
                Next
                dxs = 1
                dys = 1
                dwid = GRID_X_CELL
                dhgt = GRID_Y_CELL
                Display_Grob()
                ' reset GROB variables and reference points to initial state
                pickx0 = 0
                mpx = 0
                mpy = 0
                ' This must come after Display_Grob. Every redraw through Draw_A_Pixel sets
                ' grob_dirty to -1.
                grob_dirty = 0 ' new work space is not dirty
            End If

        End If

    End Sub
    ' *********************************************************

    ' DRAW BOX/LINE Function
    Sub Draw_Line_Box()
        ' a selection on a horizontal or vertical line draws a line, otherwise a box
        Dim dlbi, dlbj As Object ' loop variables
        Dim dtitle As Object

        Dim fillbox As Object

        dtitle = "Draw Line/Box"

        ' If no region selected then make an error message
        If pickx0 = 0 Then
            MsgBox("No region selected!", MsgBoxStyle.Exclamation, dtitle)
            Exit Sub
        End If

        fillbox = False

        ' if the pick selection is not a horizontal or vertical line 
        If pickx0 <> pickx1 And picky0 <> picky1 Then

            ' get a response whether box should be filled
            If MsgBox("Fill box?", MsgBoxStyle.Information + MsgBoxStyle.YesNo, dtitle) = MsgBoxResult.No Then
                fillbox = True

                ' draw box outline
                ' x direction
                For dlbi = pickx0 To pickx1
                    grob_cells(dlbi, picky0) = 1
                    grob_colors(dlbi, picky0) = dradetix2PenPixelOn.Color
                    grob_cells(dlbi, picky1) = 1
                    grob_colors(dlbi, picky1) = dradetix2PenPixelOn.Color
                Next
                ' y direction
                For dlbj = picky0 To picky1
                    grob_cells(pickx0, dlbj) = 1
                    grob_colors(pickx0, dlbj) = dradetix2PenPixelOn.Color
                    grob_cells(pickx1, dlbj) = 1
                    grob_colors(pickx1, dlbj) = dradetix2PenPixelOn.Color
                Next
            End If

        End If

        ' draw lines/filled box
        If fillbox = False Then
            ' For a selection one cell wide or high, this draws the line itself.
            For dlbi = pickx0 To pickx1
                For dlbj = picky0 To picky1
                    grob_cells(dlbi, dlbj) = 1
                    grob_colors(dlbi, dlbj) = dradetix2PenPixelOn.Color
                Next
            Next
        End If

        grob_dirty = -1 ' grob becomes dirty after any alterations even Undo
        dxs = pickx0
        dys = picky0
        dwid = pickx1 - pickx0 + 1
        dhgt = picky1 - picky0 + 1
        Display_Grob()

    End Sub
    ' **********************************************************************************************
    ' changes the color of the "on" pixels of the selected region, or of the whole work space,
    ' to the current pen color
    ' *********************************************************************************************

    Sub Change_Color()

        Dim ccbox1 As Object
        Dim x, y As Object ' loop variables

        Dim xmin, ymin, xmax, ymax As Object
        Dim cctitle, ccbutton, ccmsg As Object
        cctitle = "UEdit GROB Editor"
        ccbutton = MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Exclamation + MsgBoxStyle.OkCancel

        ccmsg = "Change the color of grob pixels to selected color?"

        ccbox1 = MsgBox(ccmsg, ccbutton, cctitle)

        If ccbox1 = MsgBoxResult.Ok Then ' change one or more "on" pixels to selected color

            ' set limits at initial setting
            xmin = 1
            ymin = 1
            xmax = GRID_X_CELL
            ymax = GRID_Y_CELL

            ' if region selected then limit to pick point
            If pickx0 <> 0 Then
                xmin = pickx0
                ymin = picky0
                xmax = pickx1
                ymax = picky1
            End If

            For x = xmin To xmax
                For y = ymin To ymax
                    ' Only on pixels are recoloured. Off cells keep their colour.
                    If grob_cells(x, y) = 1 Then
                        grob_colors(x, y) = dradetix2PenPixelOn.Color
                    End If
                Next
            Next
            dxs = xmin
            dys = ymin
            dwid = xmax - xmin + 1
            dhgt = ymax - ymin + 1
            Display_Grob()
            ' reset select region to non select 
            grobSpace.DrawRectangle(dradetix2PenGrid, (pickx0 - 1) * 4, (picky0 - 1) * 3, (pickx1 - pickx0 + 1) * 4, (picky1 - picky0 + 1) * 3)

            ' resets the pick coordinates
            pickx0 = 0
            pickx1 = 0
            picky0 = 0
            picky1 = 0

            dradetix2frm.lblDeltaxy.Text = ""
        End If

    End Sub

    Sub Change_Preview_Size()

        ' toggle sizes 1 = small, 2 = large

        Select Case previewSize
            ' Any previewSize other than 1 or 2 is left unchanged.
            Case GROB_PREVIEW_SIZE_SMALL
                previewSize = GROB_PREVIEW_SIZE_LARGE
                dradetix2frm.pictBoxGrobPreview.Width = 264
                dradetix2frm.pictBoxGrobPreview.Height = 162
            Case GROB_PREVIEW_SIZE_LARGE
                previewSize = GROB_PREVIEW_SIZE_SMALL
                dradetix2frm.pictBoxGrobPreview.Width = 133
                dradetix2frm.pictBoxGrobPreview.Height = 82

        End Select

        ' load Preview BitMap
        If previewSize = GROB_PREVIEW_SIZE_SMALL Then
            dradetix2frm.pictBoxGrobPreview.Image = grobSpacePreviewBitMap
        Else
            dradetix2frm.pictBoxGrobPreview.Image = grobSpacePreviewBitMap1
        End If


    End Sub

    ' CENTER THE GROB
    ' relies on centermode to determine whether the selection is centered horizontally, vertically or both
    Sub Center_Grob()

        Dim centperpx0, centperpy0 As Object
        Dim c_x0, c_y0, c_x1, c_y1 As Object
        Dim ctitle As Object
        ctitle = "Center GROB"

        ' If region not selected then display warning message
        If pickx0 = 0 Then
            MsgBox("No region selected!", MsgBoxStyle.Exclamation, ctitle)
            Exit Sub
        End If

        ' Get current location
        centperpx0 = mpx
        centperpy0 = mpy

        ' Get limits of selected region
        c_x0 = pickx0
        c_x1 = pickx1
        c_y0 = picky0
        c_y1 = picky1

        ' cut selected region to the clipboard
        Cut_Grob()

        ' restore selected region
        pickx0 = c_x0
        pickx1 = c_x1
        picky0 = c_y0
        picky1 = c_y1

        ' This is the first cell that centres a span of w cells. For w = 31, Int(65.5 - 15.5) + 1
        ' = 51, so cells 51..81 leave 50 on each side. An even w = 30 also gives 51 (cells
        ' 51..80), which sits one cell left of centre. The result is at least 1, so Paste_Grob
        ' sees a selected point.
        mpx = Int(65.5 - (pickx1 - pickx0 + 1) / 2) + 1
        ' For rows, h = 20 gives Int(40 - 10) + 1 = 31, so rows 31..50 leave 30 above and 30
        ' below. h = 80 gives 1.
        mpy = Int(40 - (picky1 - picky0 + 1) / 2) + 1

        ' The single-axis modes keep the region's own row or column.
        If centermode = CENTER_MODE_HOR Then
            mpy = picky0
        ElseIf centermode = CENTER_MODE_VER Then
            mpx = pickx0
        End If

        ' The paste applies grob_merge_mode, so the centred region merges with whatever now lies
        ' under it.
        Paste_Grob()

        ' restore x and y paste coordinates

        mpx = centperpx0
        mpy = centperpy0

        ' clear select region
        pickx0 = 0
        pickx1 = 0
        picky0 = 0
        picky1 = 0

    End Sub

    ' MOVE GROB - moves the selected region with the mouse
    Sub Move_Grob()

        If pickx0 = 0 Then
            ' display warning no pick coordinates given
            Dim msg1 As Object
            Dim title1 As Object
            msg1 = "No region selected!"
            title1 = "Move GROB"
            MsgBox(msg1, MsgBoxStyle.Exclamation, title1)
        Else
            ' While DrawGrob is 3, Cut_Grob and Paste_Grob keep the pick region and the load
            ' point.
            DrawGrob = 3

            ' set button pressed image
            dradetix2frm.pictBoxMoveGrob.Image = dradetix2frm.imgLstGrobToolBox.Images(25)

        End If

    End Sub
    ' *********************************************************

    ' SELECT PEN COLOR from the color dialog
    Sub selectColor()
        Dim cdi As ColorDialog = dradetix2frm.ColorDialogDRADETIX2

        ' set parameters for dialog box

        cdi.AllowFullOpen = True
        cdi.ShowHelp = True

        ' if OK clicked then set dradetix2pen and then grobSpaceBrushPixelOn.color
        If cdi.ShowDialog = Windows.Forms.DialogResult.OK Then
            dradetix2PenPixelOn.Color = cdi.Color
            grobSpaceBrushPixelOn.Color = dradetix2PenPixelOn.Color
        End If

        ' This also runs on Cancel and shows the unchanged colour. pixelColor is not changed here.
        dradetix2frm.ButtonPixelColorEdit.BackColor = grobSpaceBrushPixelOn.Color
        dradetix2frm.ButtonPixelColorEdit.Visible = True

    End Sub
    ' *********************************************************

    ' PICK COLOR
    Sub pickColor()

        DrawGrob = 4

        dradetix2frm.pictBoxGrobWorkSpace.Cursor = Cursors.UpArrow
        If mpx <> 0 Then ' erase current selection if any exists
            grobSpace.DrawRectangle(dradetix2PenGrid, (mpx - 1) * 4, (mpy - 1) * 3, PIXEL_PER_CELL_X + 1, PIXEL_PER_CELL_Y + 1)
            mpx = 0
            mpy = 0
        End If

        ' set button pressed image
        dradetix2frm.PictureBoxPickColor.Image = dradetix2frm.imgLstGrobToolBox.Images(28)
    End Sub
    ' *********************************************************

    ' CHANGE PEN COLOR
    ' each time it is pressed it goes around the cycle of colors until it returns back to black.
    Sub Change_Pen_Color()

        pixelColor = pixelColor + 1
        ' The colour steps through 1..6 and returns to 1 after 6.
        If pixelColor > PIXEL_COLOR_PURPLE Then
            pixelColor = PIXEL_COLOR_BLACK
        End If

        dradetix2frm.pictBoxPixelColor.Image = dradetix2frm.imgLstGrobToolBox.Images(12 + pixelColor)

        Select Case pixelColor
            Case PIXEL_COLOR_BLACK
                dradetix2PenPixelOn.Color = Color.Black
            Case PIXEL_COLOR_RED
                dradetix2PenPixelOn.Color = Color.Red
            Case PIXEL_COLOR_GREEN
                dradetix2PenPixelOn.Color = Color.Green
            Case PIXEL_COLOR_BLUE
                dradetix2PenPixelOn.Color = Color.Blue
            Case PIXEL_COLOR_YELLOW
                dradetix2PenPixelOn.Color = Color.Yellow
            Case PIXEL_COLOR_PURPLE
                dradetix2PenPixelOn.Color = Color.Purple
        End Select

        dradetix2frm.ButtonPixelColorEdit.BackColor = dradetix2PenPixelOn.Color
        ' Draw_A_Pixel paints with the brush, while boxes, recolouring and text store the pen
        ' colour. Both are therefore kept equal.
        grobSpaceBrushPixelOn.Color = dradetix2PenPixelOn.Color

    End Sub
    ' **********************************************************************************************
    ' END OF PEN COLOR

    ' GET CHARACTER FILE
    Sub get_char_file()
        ' read character sets and load into grob objects

        Dim txt As String
        Dim i, j As Integer

        txt = gCurDir & IO.Path.DirectorySeparatorChar & "chargrbs"

        Try

            ' The reads below must follow the file's order exactly. For each set, the cell values
            ' come column by column (i outer), followed by 68 triples of width, x start and y
            ' start.
            FileOpen(1, txt, OpenMode.Input)

            ' small character set
            For i = 1 To 110
                For j = 1 To 17
                    Input(1, char1_cells(i, j))
                Next
            Next
            For i = 1 To 68
                Input(1, cw1(1, i))
                Input(1, csx1(1, i))
                Input(1, csy1(1, i))
            Next

            ' medium character set
            For i = 1 To 131
                For j = 1 To 23
                    Input(1, char2_cells(i, j))
                Next
            Next
            For i = 1 To 68
                Input(1, cw1(2, i))
                Input(1, csx1(2, i))
                Input(1, csy1(2, i))
            Next

            ' large character set
            For i = 1 To 131
                For j = 1 To 29
                    Input(1, char3_cells(i, j))
                Next
            Next
            For i = 1 To 68
                Input(1, cw1(3, i))
                Input(1, csx1(3, i))
                Input(1, csy1(3, i))
            Next
            ' This is set only after every value has been read. Any failure, not only a missing
            ' file, goes to Catch and turns character input off, and the arrays may be partly
            ' filled.
            enableChar = True ' set flag for character input
        Catch
            ' display error message and disable feature
            FileClose(1)
            MsgBox("Characters file 'chargrbs' not found!", MsgBoxStyle.Exclamation)
            enableChar = False ' disable character input
            Exit Sub
        Finally
            ' Finally also runs after the Exit Sub in Catch, so file number 1 is released on both
            ' paths.
            FileClose(1)
        End Try
    End Sub

    ' Process key input for writing characters into the work space
    Sub process_key_press_for_grob_editor(ByVal k As Integer)
        Dim txx, tyy, cspg1x, cspg1y, cpgx, cpgy As Integer ' positional check

        ' ---------------------------------------------------------------------

        ' requires a selected point and a successfully loaded character file
        If mpx <> 0 And enableChar = True Then

            ' a - z translates to the same characters as A - Z
            If k >= 97 And k <= 122 Then
                ' Lower-case letters map to the same glyph as upper case. 'a' (97) gives 97 - 63 =
                ' 34, just as 'A' (65) gives 65 - 31 = 34. Codes 32 to 96 map to glyphs 1 to 65,
                ' and codes 123 to 125 map to 66 to 68. This matches the 68 entries per set in
                ' cw1, csx1 and csy1.
                k = k - 32 - 31
            ElseIf k >= 123 And k <= 125 Then
                k = k - 57
            ElseIf k >= 32 And k <= 96 Then
                k = k - 31
            ElseIf Not (k = 8 Or k = 13) Then ' if symbol not recognised then clear variable
                k = 0
            Else

                If k = 13 Then
                    ' enter key - new line - only if there is room for another line
                    If mpy + (2 * CharHeight) <= GRID_Y_CELL Then
                        ' cancel current select
                        grobSpace.DrawRectangle(dradetix2PenGrid, (mpx - 1) * 4, (mpy - 1) * 3, PIXEL_PER_CELL_X + 1, PIXEL_PER_CELL_Y + 1)

                        ' move to start of line and add character height plus one
                        mpx = mpxCW0
                        mpy = mpy + CharHeight + 1

                        ' draw a new select
                        grobSpace.DrawRectangle(dradetix2penSelectPoint, (mpx - 1) * 4, (mpy - 1) * 3, PIXEL_PER_CELL_X + 1, PIXEL_PER_CELL_Y + 1)
                        lastCW = 0 ' disable backspace until another character is written
                    End If
                End If

                ' backspace key - remove letter before
                If k = 8 Then
                    ' delete last character by clearing it - only if width <> 0
                    If lastCW <> 0 Then
                        For txx = 1 To lastdwid
                            For tyy = 1 To lastdhgt
                                grob_cells(txx + saveCWmpx - 1, tyy + mpy - 1) = 0
                                ' The redraw below sets these off cells' colour to Black.
                                grob_colors(txx + saveCWmpx - 1, tyy + mpy - 1) = Color.White
                            Next
                        Next
                        ' redraw cleared character region
                        dxs = saveCWmpx
                        dys = mpy
                        dwid = lastdwid
                        dhgt = lastdhgt
                        Display_Grob()

                        ' remove current selection
                        grobSpace.DrawRectangle(dradetix2PenGrid, (mpx - 1) * 4, (mpy - 1) * 3, PIXEL_PER_CELL_X + 1, PIXEL_PER_CELL_Y + 1)
                        mpx = saveCWmpx
                        ' draw new selection
                        grobSpace.DrawRectangle(dradetix2penSelectPoint, (mpx - 1) * 4, (mpy - 1) * 3, PIXEL_PER_CELL_X + 1, PIXEL_PER_CELL_Y + 1)

                        lastCW = 0 ' disable backspace until another character is written

                    End If
                End If

                ' Setting k to 0 skips the writing block below.
                k = 0 ' enter and backspace keys write no character

            End If

            ' ---------------------------------------------------------------------
            ' write the character using the cw1 array for the width of the character
            If k <> 0 And k <> 3 And k <> 65 Then

                cspg1x = csx1(CharSize, k)
                cspg1y = csy1(CharSize, k)
                ' checks that there is sufficient room to write character, else ignores key.
                If mpx + cw1(CharSize, k) - 1 <= GRID_X_CELL And mpy + CharHeight - 1 <= GRID_Y_CELL Then
                    For cpgx = 1 To cw1(CharSize, k)
                        ' CharHeight must match CharSize, because it sets how many rows are read
                        ' from the glyph at (csx1, csy1).
                        For cpgy = 1 To CharHeight
                            If CharSize = CHAR_SIZE_SMALL Then
                                ' Glyph cells, off cells included, replace the work space as they
                                ' are. grob_merge_mode is not applied.
                                grob_cells(cpgx + mpx - 1, cpgy + mpy - 1) = char1_cells(cspg1x + cpgx - 1, cspg1y + cpgy - 1)
                            End If

                            If CharSize = CHAR_SIZE_MEDIUM Then
                                grob_cells(cpgx + mpx - 1, cpgy + mpy - 1) = char2_cells(cspg1x + cpgx - 1, cspg1y + cpgy - 1)
                            End If

                            If CharSize = CHAR_SIZE_LARGE Then
                                grob_cells(cpgx + mpx - 1, cpgy + mpy - 1) = char3_cells(cspg1x + cpgx - 1, cspg1y + cpgy - 1)
                            End If
                            grob_colors(cpgx + mpx - 1, cpgy + mpy - 1) = dradetix2PenPixelOn.Color
                        Next
                    Next

                    ' redraw grob on screen
                    dxs = mpx
                    dys = mpy

                    dwid = cw1(CharSize, k)
                    dhgt = CharHeight

                    Display_Grob()

                    ' record starting point of first character for the enter key
                    If mpxCW0 = 0 Then
                        mpxCW0 = mpx
                    End If

                    ' enable backspace for this character
                    lastCW = cw1(CharSize, k)
                    lastdwid = dwid
                    lastdhgt = dhgt

                    grob_dirty = -1 ' grob becomes dirty after any alterations even Undo

                    ' remove current selection
                    grobSpace.DrawRectangle(dradetix2PenGrid, (mpx - 1) * 4, (mpy - 1) * 3, PIXEL_PER_CELL_X + 1, PIXEL_PER_CELL_Y + 1)
                    ' record starting point of last character for backspace
                    saveCWmpx = mpx

                    ' add a character width + 1 after each letter drawn to get next start pos
                    mpx = mpx + cw1(CharSize, k) + 1

                    ' check new mpx isn't outside the workspace
                    If mpx <= GRID_X_CELL Then
                        grobSpace.DrawRectangle(dradetix2penSelectPoint, (mpx - 1) * 4, (mpy - 1) * 3, PIXEL_PER_CELL_X + 1, PIXEL_PER_CELL_Y + 1)
                    Else
                        ' end of line reached
                        DrawGrob = 0
                        mpx = 0
                        mpy = 0

                    End If

                End If

            End If

        End If

    End Sub

End Module
