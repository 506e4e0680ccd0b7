' Sets up the editor form and handles its keyboard, toolbar-toggle and grob work-space mouse
' events. Load places and sizes the form from global settings, builds the grob toolbox and assigns
' every tooltip. Each mode button advances a shared global mode value, swaps its icon from
' imgLstGrobToolBox and refreshes only the mode-dependent tooltips. Mouse moves over the work
' space convert pointer pixels to grid cells (4 pixels wide, 3 high) and drive pixel drawing,
' rubber-band selection or the move preview, depending on DrawGrob, while the cell label always
' tracks the pointer.
Option Explicit On
Imports VB = Microsoft.VisualBasic

Partial Public Class dradetix2Form
    Inherits System.Windows.Forms.Form

    Private Sub dradetix2Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim frm As System.Windows.Forms.Form

        ' The sender of the Load event is this form, so the implicit Object-to-Form conversion
        ' succeeds; position and size come from the global form settings rather than the designer.
        frm = sender       'Convert object tag to form name
        With frm
            .Location = New System.Drawing.Point(gdradetix2frmPosX, gdradetix2frmPosY)
            .Width = gdradetix2frmWidth
            .Height = gdradetix2frmHeight
        End With

        Setup_GROBToolBox()
        ' Passing True assigns the fixed tooltips as well as the mode-dependent ones.
        Call dradetix2SetToolTip(True)

    End Sub

    Private Sub dradetix2Form_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub dradetix2Form_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        ' Draws on the stored dradetix2Graphics rather than e.Graphics, so the vertical line from
        ' (139,8) to (139,44) is redrawn on every repaint of the form.
        dradetix2Graphics.DrawLine(dradetix2PenLine, 139, 8, 139, 44)
    End Sub


    ''' <summary>
    ''' With initAll True every static tooltip is assigned; the mode tooltips after the If block are
    ''' refreshed on every call, so the mode click handlers pass False to update only those.
    ''' </summary>
    Private Sub dradetix2SetToolTip(ByVal initAll As Boolean)

        If initAll = True Then
            dradetix2ToolTip.SetToolTip(pictBoxPenPosition, "Grob Pen Position")
            dradetix2ToolTip.SetToolTip(pictBoxSelectedRegion, "Grob Selected Region Dimension")
            dradetix2ToolTip.SetToolTip(pictBoxSaveGrob, "Save Grob To File")
            dradetix2ToolTip.SetToolTip(pictBoxOpenGrob, "Open Grob From File")
            dradetix2ToolTip.SetToolTip(pictBoxClearGrobWS, "Clear Selected Region|Grob Work Space")
            dradetix2ToolTip.SetToolTip(pictBoxCutGrob, "Cut Selected Region")
            dradetix2ToolTip.SetToolTip(pictBoxCopyGrob, "Copy Selected Region")
            dradetix2ToolTip.SetToolTip(pictBoxPasteGrob, "Paste Selected Region")
            dradetix2ToolTip.SetToolTip(pictBoxGrobPreview, "Grob Work Space Preview")
            dradetix2ToolTip.SetToolTip(pictBoxSelectPoint, "Select Point")
            dradetix2ToolTip.SetToolTip(pictBoxDrawLineBox, "Draw Line/Box")
            dradetix2ToolTip.SetToolTip(pictBoxCenterGrob, "Center Selected Region")
            dradetix2ToolTip.SetToolTip(pictBoxMoveGrob, "Move Selected Region")
            dradetix2ToolTip.SetToolTip(pictBoxPickUpGrob, "Select Region")
            dradetix2ToolTip.SetToolTip(pictBoxPixelColor, "Select Pen Color")
            dradetix2ToolTip.SetToolTip(pictBoxChangeColor, "Change Selected Region Color")
            dradetix2ToolTip.SetToolTip(pictBoxChangeSize, "Change Preview Image Size")
            dradetix2ToolTip.SetToolTip(ButtonPixelColorEdit, "Current Pen Color")
            dradetix2ToolTip.SetToolTip(PictureBoxColorEdit, "Edit Pen Color")
            dradetix2ToolTip.SetToolTip(PictureBoxPickColor, "Pick Pen Color From Grob Work Space")

            dradetix2ToolTip.SetToolTip(pictBoxSaveVar, "Save Variable")
            dradetix2ToolTip.SetToolTip(pictBoxReadyOnly, "Set Variable To Ready Only")
            dradetix2ToolTip.SetToolTip(pictBoxOpenVar, "Open Variable")
            dradetix2ToolTip.SetToolTip(pictBoxNewVar, "New Variable")
            dradetix2ToolTip.SetToolTip(pictBoxCloseVar, "Close Variable")
            dradetix2ToolTip.SetToolTip(pictBoxCloseAllVars, "Close All Variables")
            dradetix2ToolTip.SetToolTip(pictBoxFind, "Find")
            dradetix2ToolTip.SetToolTip(pictBoxVarEditorCut, "Cut")
            dradetix2ToolTip.SetToolTip(pictBoxVarEditorCopy, "Copy")
            dradetix2ToolTip.SetToolTip(pictBoxVarEditorPaste, "Paste")

            dradetix2ToolTip.SetToolTip(pictBoxInsertFile, "Insert File")
            dradetix2ToolTip.SetToolTip(pictBoxVarEditorUndo, "Undo")
            dradetix2ToolTip.SetToolTip(pictBoxVarEditorRedo, "Redo")

            dradetix2ToolTip.SetToolTip(pictBoxSaveAllVars, "Save All Variables")

            dradetix2ToolTip.SetToolTip(pictBoxVarEditorSelPoint, "Insert Select Point")
            dradetix2ToolTip.SetToolTip(pictBoxVarEditorDrawLineBox, "Draw Line/Box")
            dradetix2ToolTip.SetToolTip(pictBoxVarEditorPaintBlankBox, "Paint Blank Box")

            dradetix2ToolTip.SetToolTip(pictBoxVarEditorInsertGrob, "Insert Grob Code")
            dradetix2ToolTip.SetToolTip(pictBoxVarEditorInsertColor, "Insert Current Pen Color Code")
            dradetix2ToolTip.SetToolTip(pictBoxVarEditorDisplaySelectedGrob, "Display Selected Grob")
            dradetix2ToolTip.SetToolTip(pictBoxVarEditorEditGrob, "Edit Grob")

            dradetix2ToolTip.SetToolTip(pictBoxShowSCBar, "Show special character bar")
            dradetix2ToolTip.SetToolTip(pictBoxHideSCBar, "Hide special character bar")

            dradetix2ToolTip.SetToolTip(pictBoxViewVarEditor, "Variable Editor")
            dradetix2ToolTip.SetToolTip(pictBoxViewGrobEditor, "Grob Editor")

            dradetix2ToolTip.SetToolTip(pictBoxInsertKeyLabelsCode, "Insert Key Labels Code")
            dradetix2ToolTip.SetToolTip(pictBoxInsertKeyLabelsOffCode, "Insert Key Labels Off Code")
            dradetix2ToolTip.SetToolTip(pictBoxLabelsCodeToTool, "Edit Key Labels")

            dradetix2ToolTip.SetToolTip(pictBoxProjectView, "Project View")
            dradetix2ToolTip.SetToolTip(pictBoxDownloadProjView, "Project View For I/O")
            dradetix2ToolTip.SetToolTip(pictBoxDownloadFileView, "File View For I/O")
            dradetix2ToolTip.SetToolTip(pictBoxFromToCalcView, "Files Uploaded From Calculator")
            dradetix2ToolTip.SetToolTip(pictBoxAddVar, "Add Item To Project")
            dradetix2ToolTip.SetToolTip(pictBoxRemoveVar, "Remove Item From Project")
            dradetix2ToolTip.SetToolTip(pictBoxOpenAllVar, "Open All Project Items")
            dradetix2ToolTip.SetToolTip(pictBoxCloseAllPrjVars, "Close All Project Items")
            dradetix2ToolTip.SetToolTip(pictBoxPrjGrobsPort, "Display Project Grobs Portfolio")
            dradetix2ToolTip.SetToolTip(pictBoxSaveProject, "Save Project")
            dradetix2ToolTip.SetToolTip(pictBoxSetSendVarOption, "Send all variables to HP always")

            dradetix2ToolTip.SetToolTip(pictBoxRegister, "Free User-RPL Program" & vbCrLf & "Sampler Pack with    " & vbCrLf & "Advanced Edition!  Click " & vbCrLf & "for details.")

            dradetix2ToolTip.SetToolTip(pictBoxVarFont, "Change Font and Font Size")

            dradetix2ToolTip.SetToolTip(pictBoxSCDisplayAscii, "Display special characters as ASCII character codes")
            dradetix2ToolTip.SetToolTip(pictBoxSCDisplaySym, "Display special characters as symbols")

            dradetix2ToolTip.SetToolTip(PictBoxHelpDoc, "UEdit help and manual documentation")
            dradetix2ToolTip.SetToolTip(PictureBoxWWW, "Visit Web Site")

        End If

        ' Each Select maps the current global mode to its tooltip text; a value outside the listed
        ' constants falls to Case Else and leaves the previous tooltip in place.
        Select Case DrawOn
            Case DRAW_MODE_PIXEL_ON
                dradetix2ToolTip.SetToolTip(pictBoxGrobPen, "Grob Pen Mode Pixel: On")
            Case DRAW_MODE_PIXEL_OFF
                dradetix2ToolTip.SetToolTip(pictBoxGrobPen, "Grob Pen Mode Pixel: Off")
            Case Else
        End Select

        Select Case grob_merge_mode
            Case MERGE_MODE_REPL
                dradetix2ToolTip.SetToolTip(pictBoxMergeMode, "Grob Merge Mode: REPL")
            Case MERGE_MODE_GOR
                dradetix2ToolTip.SetToolTip(pictBoxMergeMode, "Grob Merge Mode: GOR")
            Case MERGE_MODE_GXOR
                dradetix2ToolTip.SetToolTip(pictBoxMergeMode, "Grob Merge Mode: GXOR")
            Case Else
        End Select

        Select Case centermode
            Case CENTER_MODE_HOR_VER
                dradetix2ToolTip.SetToolTip(pictBoxGrobCenterMode, "Grob Center Mode: Horizontal and Vertical")
            Case CENTER_MODE_HOR
                dradetix2ToolTip.SetToolTip(pictBoxGrobCenterMode, "Grob Center Mode: Horizontal")
            Case CENTER_MODE_VER
                dradetix2ToolTip.SetToolTip(pictBoxGrobCenterMode, "Grob Center Mode: Vertical")
            Case Else
        End Select

        Select Case DrawPen
            Case LINE_WIDTH_1_PIXEL
                dradetix2ToolTip.SetToolTip(pictBoxGrobPenWidth, "Grob Pen Width: 1 pixel")
            Case LINE_WIDTH_3_PIXELS
                dradetix2ToolTip.SetToolTip(pictBoxGrobPenWidth, "Grob Pen Width: 3 pixels")
            Case Else
        End Select

        Select Case CharSize
            Case CHAR_SIZE_SMALL
                dradetix2ToolTip.SetToolTip(pictBoxCharSize, "Character Size: Small")
            Case CHAR_SIZE_MEDIUM
                dradetix2ToolTip.SetToolTip(pictBoxCharSize, "Character Size: Medium")
            Case CHAR_SIZE_LARGE
                dradetix2ToolTip.SetToolTip(pictBoxCharSize, "Character Size: Large")
            Case Else
        End Select

    End Sub

    ''' <summary>
    ''' Returning True for Tab makes the control treat Tab as input instead of focus navigation; any
    ''' other key reaches End Function and returns the default False.
    ''' </summary>
    Protected Overrides Function IsInputKey(ByVal keydata As Keys) As Boolean

        'This method solves tab key not working problem in rich text box!

        If (keydata = Keys.Tab) Then
            Return True
        End If

    End Function

    Private Sub dradetix2Form_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim vareditor_idx As Integer

        ' SelectedIndex is -1 when no variable editor tab is open, which is why both branches
        ' below test it before indexing vareditorinfo.
        vareditor_idx = dradetix2frm.tabVarEditor.SelectedIndex

        Try
            If toolMode = VIEW_GROB_EDITOR Then
                ' The character code goes to the grob editor and the key is marked handled so it
                ' is not processed further.
                Call process_key_press_for_grob_editor(Asc(e.KeyChar))
                e.Handled = True
            ElseIf vareditor_idx <> -1 Then
                If vareditorinfo(vareditor_idx).isReadOnly = True Then
                    ' Marking the key handled suppresses the typed character for a read-only
                    ' variable; the caret position is still recorded below.
                    e.Handled = True
                End If
                ' Assumes the tab page's first control is its RichTextBox; any exception here or
                ' in the index lookups is swallowed by the empty Catch and the keystroke goes on
                ' unchanged.
                Dim vareditorRTBox As RichTextBox = dradetix2frm.tabVarEditor.TabPages(vareditor_idx).Controls.Item(0)
                ' Records the caret position as the starting point for later searches in this
                ' editor.
                vareditorinfo(vareditor_idx).searchIndx = vareditorRTBox.SelectionStart
            End If
        Catch
        End Try
    End Sub

    Private Sub dradetix2Form_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim vareditor_idx, kval As Integer

        vareditor_idx = dradetix2frm.tabVarEditor.SelectedIndex
        kval = e.KeyValue
        Try
            ' Unlike KeyPress, the caret position is only recorded while the variable editor view
            ' is active.
            If toolMode = VIEW_VAR_EDITOR Then
                If vareditor_idx <> -1 Then
                    Dim vareditorRTBox As RichTextBox = dradetix2frm.tabVarEditor.TabPages(vareditor_idx).Controls.Item(0)
                    vareditorinfo(vareditor_idx).searchIndx = vareditorRTBox.SelectionStart
                End If
            End If
        Catch
        End Try
    End Sub

    Private Sub pictBoxGrobWorkSpace_Click(ByVal sender As Object, ByVal e As System.EventArgs)


    End Sub

    Private Sub pictBoxGrobWorkSpace_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pictBoxGrobWorkSpace.Paint

        Setup_GROBSpace(e.Graphics)

    End Sub

    Private Sub pictBoxGrobPenWidth_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pictBoxGrobPenWidth.Click

        ' Cycles the pen width: past the 3-pixel constant it wraps back to the 1-pixel constant.
        DrawPen += 1
        If DrawPen > LINE_WIDTH_3_PIXELS Then DrawPen = LINE_WIDTH_1_PIXEL

        ' The icon index is the mode value offset by 7, so the image list must hold the width
        ' icons in the same order as the width constants.
        dradetix2frm.pictBoxGrobPenWidth.Image = dradetix2frm.imgLstGrobToolBox.Images(7 + DrawPen)
        Call dradetix2SetToolTip(False)

    End Sub

    Private Sub pictBoxMergeMode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pictBoxMergeMode.Click

        ' Cycles REPL, GOR, GXOR and back to REPL; the icon sits at offset 9 from the mode value
        ' in the same image list.
        grob_merge_mode += 1
        If grob_merge_mode > MERGE_MODE_GXOR Then grob_merge_mode = MERGE_MODE_REPL

        dradetix2frm.pictBoxMergeMode.Image = dradetix2frm.imgLstGrobToolBox.Images(9 + grob_merge_mode)
        Call dradetix2SetToolTip(False)

    End Sub


    Private Sub pictBoxGrobCenterMode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pictBoxGrobCenterMode.Click
        centermode += 1
        ' Wraps past the vertical-only mode back to horizontal-and-vertical; the icon index is
        ' centermode - 1, so these icons start at the front of the image list.
        If centermode > CENTER_MODE_VER Then centermode = CENTER_MODE_HOR_VER

        dradetix2frm.pictBoxGrobCenterMode.Image = dradetix2frm.imgLstGrobToolBox.Images(centermode - 1)
        Call dradetix2SetToolTip(False)

    End Sub

    Private Sub pictBoxCharSize_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pictBoxCharSize.Click


        CharSize += 1
        If CharSize > CHAR_SIZE_LARGE Then CharSize = CHAR_SIZE_SMALL

        ' CharHeight is kept in step with CharSize here, so code that reads CharHeight sees the
        ' new size without recomputing it.
        Select Case CharSize
            Case CHAR_SIZE_SMALL
                CharHeight = CHAR_HEIGHT_SMALL
            Case CHAR_SIZE_MEDIUM
                CharHeight = CHAR_HEIGHT_MEDIUM
            Case CHAR_SIZE_LARGE
                CharHeight = CHAR_HEIGHT_LARGE
        End Select


        dradetix2frm.pictBoxCharSize.Image = dradetix2frm.imgLstGrobToolBox.Images(2 + CharSize)
        Call dradetix2SetToolTip(False)

    End Sub

    Private Sub pictBoxGrobPen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pictBoxGrobPen.Click

        ' Toggles between pixel-on and pixel-off drawing; the icon is at offset 5 from the mode
        ' value.
        DrawOn += 1
        If DrawOn > DRAW_MODE_PIXEL_OFF Then DrawOn = DRAW_MODE_PIXEL_ON

        dradetix2frm.pictBoxGrobPen.Image = dradetix2frm.imgLstGrobToolBox.Images(5 + DrawOn)
        Call dradetix2SetToolTip(False)

    End Sub


    Private Sub pictBoxGrobWorkSpace_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pictBoxGrobWorkSpace.MouseMove
        Dim x, y As Integer
        Dim x0, y0, x1, y1 As Integer

        x = e.X
        y = e.Y

        ' Drawing, selecting and moving only happen while DrawDown is nonzero; otherwise only the
        ' coordinate label below is updated.
        If DrawDown <> 0 Then

            Select Case DrawGrob
                Case 0
                    ' Raw pointer pixels are passed here, unlike the other branches, which work in
                    ' grid cells.
                    Draw_Pixel(DrawOn, x, y, 1)

                Case 1

                    ' A cell value of 0 is treated as off the grid and ignored.
                    x0 = Get_cell_x(x)
                    y0 = Get_cell_y(y)

                    ' The rectangle only grows right and down from the anchor cell (pickx0,
                    ' picky0); a pointer above or left of it leaves the selection unchanged.
                    If (x0 <> 0) And (y0 <> 0) And (x0 >= pickx0) And (y0 >= picky0) Then
                        ' When the end cell changes, the old rectangle is redrawn with the grid
                        ' pen to erase it before the new one is drawn.
                        If (pickx1 <> 0) And ((x0 <> pickx1) Or (y0 <> picky1)) Then
                            grobSpace.DrawRectangle(dradetix2PenGrid, (pickx0 - 1) * 4, (picky0 - 1) * 3, (pickx1 - pickx0 + 1) * 4, (picky1 - picky0 + 1) * 3)
                        End If
                        pickx1 = x0
                        picky1 = y0
                        ' Cell n starts at pixel (n-1)*4 across and (n-1)*3 down; a selection from
                        ' cell (2,3) to (5,4) gives a rectangle at (4,6), 16 wide and 6 high, and
                        ' the label reads "dx =  4 dy =  2" because Str pads positive numbers with
                        ' a leading space.
                        grobSpace.DrawRectangle(dradetix2PenPickUp, (pickx0 - 1) * 4, (picky0 - 1) * 3, (x0 - pickx0 + 1) * 4, (y0 - picky0 + 1) * 3)
                        'Update delta x y coordinate label
                        lblDeltaxy.Text = "dx = " & Str(pickx1 - pickx0 + 1) & " dy = " & Str(picky1 - picky0 + 1)
                    End If

                ' Move preview: x and y are overwritten with cell numbers, and dmvx/dmvy hold the
                ' pointer's offset from the selection origin so the preview keeps that grip point.
                Case 3

                    x = Get_cell_x(x)
                    y = Get_cell_y(y)

                    If (x <> 0) And (y <> 0) Then
                        x0 = x - dmvx
                        y0 = y - dmvy
                        ' The preview keeps the selection's size; with pickx0 = 2, pickx1 = 5,
                        ' pointer cell 10 and dmvx = 1, the preview spans cells 9 to 12.
                        x1 = x0 + (pickx1 - pickx0)
                        y1 = y0 + (picky1 - picky0)

                        ' The preview is only moved when it fits fully inside the GRID_X_CELL by
                        ' GRID_Y_CELL grid; otherwise the last valid preview stays drawn.
                        If (x0 >= 1) And (y0 >= 1) And (x1 <= GRID_X_CELL) And (y1 <= GRID_Y_CELL) Then
                            If (smvx0 <> 0) Then
                                ' smvx0 of 0 means no preview has been drawn yet, so there is
                                ' nothing to erase.
                                grobSpace.DrawRectangle(dradetix2PenGrid, (smvx0 - 1) * 4, (smvy0 - 1) * 3, (smvx1 - smvx0 + 1) * 4, (smvy1 - smvy0 + 1) * 3)
                            End If
                            smvx0 = x0
                            smvy0 = y0
                            smvx1 = x1
                            smvy1 = y1
                            grobSpace.DrawRectangle(dradetix2PenPickUp, (smvx0 - 1) * 4, (smvy0 - 1) * 3, (smvx1 - smvx0 + 1) * 4, (smvy1 - smvy0 + 1) * 3)
                            ' The source selection is redrawn after the preview because erasing an
                            ' overlapping old preview with the grid pen can wipe part of its
                            ' outline.
                            grobSpace.DrawRectangle(dradetix2PenPickUp, (pickx0 - 1) * 4, (picky0 - 1) * 3, (pickx1 - pickx0 + 1) * 4, (picky1 - picky0 + 1) * 3)
                        End If
                    End If

            End Select

        End If

        ' From the pointer itself: the move branch above has already turned x and y into cells.
        x = Get_cell_x(e.X)
        y = Get_cell_y(e.Y)

        If (x <> 0) And (y <> 0) Then
            ' Cells are numbered from 1, so subtracting 1 shows zero-based coordinates, e.g. cell
            ' (4,2) displays as "{# 3d,# 1d}".
            x -= 1 : y -= 1
            lblCoordinates.Text = "{#" & Str(x) & "d,#" & Str(y) & "d}"
        Else
            lblCoordinates.Text = ""
        End If

    End Sub

    Private Sub pictBoxGrobWorkSpace_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles pictBoxGrobWorkSpace.MouseLeave

        ' Clears the coordinates so a stale cell is not shown once the pointer has left the work
        ' space.
        lblCoordinates.Text = ""

    End Sub

End Class
