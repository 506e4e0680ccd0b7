' Routes the form's user input to the GROB pixel editor, the text variable editor, the folder tree
' and the project views. Mouse down and mouse up on the GROB workspace share the mode and
' selection fields DrawGrob, DrawDown and the pick, mp and smv coordinates. Mouse down acts
' according to DrawGrob, and mouse up finishes a move and resets the mode. Most toolbox picture
' boxes and menu items simply call one shared action method, and the GROB menu items switch to the
' GROB editor view first. Expanding a folder node lists its subdirectories one level deeper than
' shown, and selecting a node passes it to the project view display.
Imports System.IO

Partial Public Class dradetix2Form
    Inherits System.Windows.Forms.Form

    ' Grob Workspace Events
    Private Sub pictBoxGrobWorkSpace_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pictBoxGrobWorkSpace.MouseDown
        ' DrawGrob selects the action. 0 draws a pixel, or clears an existing select box and
        ' pointer. 1 records the first corner of a selection. 2 erases a pixel. 4 picks up a
        ' cell's colour. Any other value either drops the select box or starts moving it. The
        ' workspace is a grid of cells 4 pixels wide and 3 high, numbered from 1, so cell (c, r)
        ' starts at pixel ((c - 1) * 4, (r - 1) * 3). A cell number of 0 is treated as off the
        ' grid.
        Dim mouseX As Integer
        Dim mouseY As Integer
        ' get the x cordinate column and y cordinate row values of the mouse pointer
        mouseX = e.X
        mouseY = e.Y
        ' DrawDown stays -1 while the button is held and MouseUp sets it back to 0. Branches that
        ' cancel the action set it to 0 early.
        DrawDown = -1
        If DrawGrob = 0 Then
            mpxCW0 = 0
            ' do not draw a pixel if the user is attempting to draw a new Select Box
            If pickx0 <> 0 Or mpx <> 0 Then
                ' round down the mouse point to grid cell generated the mouse point
                mouseX = Get_cell_x(mouseX)
                mouseY = Get_cell_y(mouseY)
                ' While a select box or pointer cursor exists, a click only erases them, and only
                ' when it lands on a cell. No pixel is drawn by that click.
                If mouseX <> 0 And mouseY <> 0 Then
                    ' Redrawing the outline with the grid pen paints over the box in grid colour.
                    ' For example, pickx0 = 3, pickx1 = 5 and picky0 = picky1 = 2 give a rectangle
                    ' at (8, 3) that is 12 by 3 pixels.
                    If pickx0 <> 0 Then
                        ' delete the old Select Box using the old pick point
                        grobSpace.DrawRectangle( _
                            dradetix2PenGrid, _
                            (pickx0 - 1) * 4, _
                            (picky0 - 1) * 3, _
                            (pickx1 - pickx0 + 1) * 4, _
                            (picky1 - picky0 + 1) * 3)
                        ' reset back to Draw Grob so mouse drag will trigger Draw_Pixel
                        pickx0 = 0
                        picky0 = 0
                        pickx1 = 0
                        picky1 = 0
                        lblDeltaxy.Text = ""
                        DrawDown = 0    ' reset to Draw Grob
                    End If
                    ' The pointer cursor is one cell, so it is painted over with a 4 by 3
                    ' rectangle at its cell's corner.
                    If mpx <> 0 Then
                        ' remove the mouse pointer cursor
                        grobSpace.DrawRectangle( _
                            dradetix2PenGrid, _
                            (mpx - 1) * 4, _
                            (mpy - 1) * 3, _
                            4, _
                            3)
                        ' Zeroing mpx and mpy records that no pointer cursor is shown, which the
                        ' check above relies on for the next click.
                        mpx = 0
                        mpy = 0
                    End If
                End If
            Else
                ' Draw_Pixel is given the raw pixel position, not a cell number. The last argument
                ' is 1 here and 0 in the erase branch.
                Draw_Pixel(DrawOn, mouseX, mouseY, 1)
            End If
        ElseIf DrawGrob = 1 Then
            ' Mark the First Select Point
            If pickx0 = 0 Then
                ' Only the first corner is taken here, and only while none is set. This handler
                ' never sets pickx1 or picky1.
                pickx0 = Get_cell_x(mouseX)
                picky0 = Get_cell_y(mouseY)
                ' A press outside the grid leaves no first corner and sets DrawDown back to 0, so
                ' the held button is no longer marked as down.
                If pickx0 = 0 Or picky0 = 0 Then
                    pickx0 = 0
                    picky0 = 0
                    DrawDown = 0     ' reset back to Draw Grob
                End If
            End If
            ' The pick-up button image is switched whether or not a valid corner was taken.
            dradetix2frm.pictBoxPickUpGrob.Image = dradetix2frm.imgLstGrobToolBox.Images(22)  ' Pick Up Grob Down
        ElseIf DrawGrob = 2 Then
            'delete pixel
            Draw_Pixel(DrawOn, mouseX, mouseY, 0)
            ' Erasing takes one click. DrawDown is cleared at once, the cursor returns to the
            ' arrow and the select point button image is reset.
            DrawDown = 0    ' reset to Draw Grob
            mpxCW0 = 0
            dradetix2frm.pictBoxGrobWorkSpace.Cursor = Cursors.Arrow
            dradetix2frm.pictBoxSelectPoint.Image = dradetix2frm.imgLstGrobToolBox.Images(20)  ' Select Point
        ElseIf DrawGrob = 4 Then
            Dim x As Integer
            Dim y As Integer
            Dim pxColor As Color

            ' Pick Color 
            x = Get_cell_x(mouseX)
            y = Get_cell_y(mouseY)
            pxColor = grob_colors(x, y)
            dradetix2PenPixelOn.Color = pxColor   ' set the Pen color to the grob cell color
            grobSpaceBrushPixelOn.Color = dradetix2PenPixelOn.Color
            dradetix2frm.ButtonPixelColorEdit.BackColor = grobSpaceBrushPixelOn.Color
            dradetix2frm.pictBoxGrobWorkSpace.Cursor = Cursors.Arrow
            dradetix2frm.PictureBoxPickColor.Image = dradetix2frm.imgLstGrobToolBox.Images(27)  ' Pick Color
        Else
            ' Remove Select Box if it exist
            Dim x As Integer
            Dim y As Integer

            ' round down the mouse point to grid cell generated the mouse point
            x = Get_cell_x(mouseX)
            y = Get_cell_y(mouseY)
            ' A press on a cell outside the current select box drops the box and returns to draw
            ' mode. A press inside it, or off the grid where x or y is 0, is taken as the start of
            ' a move.
            If x <> 0 And y <> 0 And Not (x >= pickx0 And x <= pickx1 And y >= picky0 And y <= picky1) Then
                ' delete the old Select Box using the old pick point
                grobSpace.DrawRectangle( _
                    dradetix2PenGrid, _
                    (pickx0 - 1) * 4, _
                    (picky0 - 1) * 3, _
                    (pickx1 - pickx0 + 1) * 4, _
                    (picky1 - picky0 + 1) * 3)

                pickx0 = 0
                picky0 = 0
                pickx1 = 0
                picky1 = 0
                DrawGrob = 0    ' reset to Draw Grob
                lblDeltaxy.Text = ""
                dradetix2frm.pictBoxMoveGrob.Image = dradetix2frm.imgLstGrobToolBox.Images(24)  ' Move Grob
            Else
                ' Start the Grob Move action
                dmvx = x - pickx0
                dmvy = y - picky0
                ' clear the save Select Box coordinates
                smvx0 = 0
                smvy0 = 0
                smvx1 = 0
                smvy1 = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Completes a move only in mode 3, and only when a target box has been stored in smvx0 to
    ''' smvy1. It then resets DrawDown and, outside mode 3, DrawGrob.
    ''' </summary>
    Private Sub pictBoxGrobWorkSpace_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pictBoxGrobWorkSpace.MouseUp

        If DrawGrob = 3 And smvx0 <> 0 Then
            ' Save Mouse Point
            Dim px As Integer
            Dim py As Integer
            ' The pointer position is saved because mpx and mpy are pointed at the target corner
            ' only for the Paste_Grob call, and must be put back afterwards.
            px = mpx
            py = mpy

            ' The selection is cut first and then pasted with its top-left cell at smvx0, smvy0.
            Cut_Grob()
            mpx = smvx0
            mpy = smvy0

            Paste_Grob()

            mpx = px
            mpy = py

            ' Remove Old Select Box
            grobSpace.DrawRectangle( _
                dradetix2PenGrid, _
                (pickx0 - 1) * 4, _
                (picky0 - 1) * 3, _
                (pickx1 - pickx0 + 1) * 4, _
                (picky1 - picky0 + 1) * 3)
            ' Once the old outline is painted over, the selection coordinates become the stored
            ' target box, so a further move starts from the new place.
            pickx0 = smvx0
            pickx1 = smvx1
            picky0 = smvy0
            picky1 = smvy1
        End If
        DrawDown = 0    ' reset to Draw Grob
        ' Move mode survives the release, so the selection can be dragged again. Every other mode,
        ' including 1 after its first corner, drops back to draw mode.
        If DrawGrob <> 3 Then DrawGrob = 0
    End Sub

    ''' <summary>
    ''' The toolbox picture-box handlers call their action directly and leave the current view
    ''' unchanged.
    ''' </summary>
    Private Sub pictBoxSelectPoint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pictBoxSelectPoint.Click
        Select_Point()
    End Sub

    Private Sub pictBoxPickUpGrob_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pictBoxPickUpGrob.Click
        Pick_Up_Grob()
    End Sub

    Private Sub pictBoxPixelColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pictBoxPixelColor.Click
        Change_Pen_Color()
    End Sub

    Private Sub pictBoxCutGrob_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pictBoxCutGrob.Click
        Cut_Grob()
    End Sub

    Private Sub pictBoxCopyGrob_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pictBoxCopyGrob.Click
        Copy_Grob()
    End Sub

    Private Sub pictBoxPasteGrob_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pictBoxPasteGrob.Click
        Paste_Grob()
    End Sub

    Private Sub pictBoxClearGrobWS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pictBoxClearGrobWS.Click
        New_Grob()
    End Sub

    Private Sub pictBoxDrawLineBox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pictBoxDrawLineBox.Click
        Draw_Line_Box()
    End Sub

    Private Sub pictBoxMoveGrob_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pictBoxMoveGrob.Click
        Move_Grob()
    End Sub

    Private Sub pictBoxCenterGrob_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pictBoxCenterGrob.Click
        Center_Grob()
    End Sub

    Private Sub pictBoxChangeColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pictBoxChangeColor.Click
        Change_Color()
    End Sub
    Private Sub menuItemCutGrob_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItemCutGrob.Click
        ' Unlike the toolbox picture boxes, the menu versions switch to the GROB editor before running
        ' the grob action.
        SetToolView(VIEW_GROB_EDITOR)
        Cut_Grob()
    End Sub

    Private Sub menuItemCopyGrob_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItemCopyGrob.Click
        SetToolView(VIEW_GROB_EDITOR)
        Copy_Grob()
    End Sub

    Private Sub menuItemPasteGrob_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItemPasteGrob.Click
        SetToolView(VIEW_GROB_EDITOR)
        Paste_Grob()
    End Sub

    Private Sub menuItemClearWorkSpace_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItemClearWorkSpace.Click
        SetToolView(VIEW_GROB_EDITOR)
        New_Grob()
    End Sub

    Private Sub menuItemSelectPoint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItemSelectPoint.Click
        SetToolView(VIEW_GROB_EDITOR)
        Select_Point()
    End Sub

    Private Sub menuItemSelectRegion_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItemSelectRegion.Click
        SetToolView(VIEW_GROB_EDITOR)
        Pick_Up_Grob()
    End Sub

    Private Sub menuItemMoveGrob_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItemMoveGrob.Click
        SetToolView(VIEW_GROB_EDITOR)
        Move_Grob()
    End Sub

    Private Sub menuItemCenterGrob_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItemCenterGrob.Click
        SetToolView(VIEW_GROB_EDITOR)
        Center_Grob()
    End Sub

    Private Sub menuItemDrawLineBox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItemDrawLineBox.Click
        SetToolView(VIEW_GROB_EDITOR)
        Draw_Line_Box()
    End Sub

    ''' <summary>
    ''' The toolbox new-variable button makes this same New_Var(True) call.
    ''' </summary>
    Private Sub menuItemNewVar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles menuItemNewVar.Click
        New_Var(True)
    End Sub

    ''' <summary>
    ''' The toolbox open button makes this identical Open_Var call.
    ''' </summary>
    Private Sub menuItemOpenVar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles menuItemOpenVar.Click
        Open_Var("")
    End Sub

    Private Sub tabVarEditor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabVarEditor.Click
        ' Set Text View 
        changeTextAsciiSym()
        ' Focus goes to the first control on the selected tab page, which the key handler below
        ' casts to the page's RichTextBox.
        dradetix2frm.tabVarEditor.TabPages(dradetix2frm.tabVarEditor.SelectedIndex).Controls(0).Focus()
    End Sub

    Private Sub pictBoxVarEditorCut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pictBoxVarEditorCut.Click
        Cut_Var()
    End Sub

    Private Sub pictBoxVarEditorCopy_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pictBoxVarEditorCopy.Click
        Copy_Var()
    End Sub

    Private Sub pictBoxVarEditorPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pictBoxVarEditorPaste.Click
        Paste_Var()
    End Sub

    Private Sub pictBoxNewVar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pictBoxNewVar.Click
        New_Var(True)
    End Sub

    Private Sub pictBoxSC128_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pictBoxSC128.Click
        ' The special character buttons pass consecutive indices 0 through 37 to
        ' insertSpecialChar. The numbers in the control names skip values, for example
        ' pictBoxSC159 gets 30 and pictBoxSC247 gets 37. Keep the index, not the name, in step
        ' with insertSpecialChar when adding or reordering buttons.
        insertSpecialChar(0)
    End Sub

    Private Sub tabVarEditor_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tabVarEditor.KeyDown
        Dim tabPageIndex As Integer
        ' On Tab, the selection is replaced with four spaces and the key is marked handled, so the
        ' editor gets spaces instead of a tab character. If the first control is missing or is not
        ' a RichTextBox, the exception is swallowed by the empty Catch and the key is left alone.
        tabPageIndex = dradetix2frm.tabVarEditor.SelectedIndex
        Try
            Dim varEditorTextBox As RichTextBox
            varEditorTextBox = CType(dradetix2frm.tabVarEditor.TabPages(tabPageIndex).Controls(0), RichTextBox)
            If e.KeyCode = Keys.Tab Then
                varEditorTextBox.SelectedText = "    "
                e.Handled = True
            End If
        Catch

        End Try
    End Sub

    Private Sub pictBoxSC129_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pictBoxSC129.Click
        insertSpecialChar(1)
    End Sub

    Private Sub pictBoxSC130_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pictBoxSC130.Click
        insertSpecialChar(2)
    End Sub

    Private Sub pictBoxSC131_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pictBoxSC131.Click
        insertSpecialChar(3)
    End Sub

    Private Sub pictBoxSC132_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pictBoxSC132.Click
        insertSpecialChar(4)
    End Sub

    Private Sub pictBoxSC133_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pictBoxSC133.Click
        insertSpecialChar(5)
    End Sub

    Private Sub pictBoxSC134_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pictBoxSC134.Click
        insertSpecialChar(6)
    End Sub

    Private Sub pictBoxSC135_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pictBoxSC135.Click
        insertSpecialChar(7)
    End Sub

    Private Sub pictBoxSC136_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pictBoxSC136.Click
        insertSpecialChar(8)
    End Sub

    Private Sub pictBoxSC137_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pictBoxSC137.Click
        insertSpecialChar(9)
    End Sub

    Private Sub pictBoxSC138_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pictBoxSC138.Click
        insertSpecialChar(10)
    End Sub

    Private Sub pictBoxSC139_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pictBoxSC139.Click
        insertSpecialChar(11)
    End Sub

    Private Sub pictBoxSC140_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pictBoxSC140.Click
        insertSpecialChar(12)
    End Sub

    Private Sub pictBoxSC141_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pictBoxSC141.Click
        insertSpecialChar(13)
    End Sub

    Private Sub pictBoxSC142_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pictBoxSC142.Click
        insertSpecialChar(14)
    End Sub

    Private Sub pictBoxSC143_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pictBoxSC143.Click
        insertSpecialChar(15)
    End Sub

    Private Sub pictBoxSC144_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pictBoxSC144.Click
        insertSpecialChar(16)
    End Sub

    Private Sub pictBoxSC145_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pictBoxSC145.Click
        insertSpecialChar(17)
    End Sub

    Private Sub pictBoxSC146_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pictBoxSC146.Click
        insertSpecialChar(18)
    End Sub

    Private Sub pictBoxSC147_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pictBoxSC147.Click
        insertSpecialChar(19)
    End Sub

    Private Sub pictBoxSC148_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pictBoxSC148.Click
        insertSpecialChar(20)
    End Sub

    Private Sub pictBoxSC149_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pictBoxSC149.Click
        insertSpecialChar(21)
    End Sub

    Private Sub pictBoxSC150_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pictBoxSC150.Click
        insertSpecialChar(22)
    End Sub

    Private Sub pictBoxSC151_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pictBoxSC151.Click
        insertSpecialChar(23)
    End Sub

    Private Sub pictBoxSC152_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pictBoxSC152.Click
        insertSpecialChar(24)
    End Sub

    Private Sub pictBoxSC153_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pictBoxSC153.Click
        insertSpecialChar(25)
    End Sub

    Private Sub pictBoxSC154_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pictBoxSC154.Click
        insertSpecialChar(26)
    End Sub

    Private Sub pictBoxSC155_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pictBoxSC155.Click
        insertSpecialChar(27)
    End Sub

    Private Sub pictBoxSC156_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pictBoxSC156.Click
        insertSpecialChar(28)
    End Sub

    Private Sub pictBoxSC157_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pictBoxSC157.Click
        insertSpecialChar(29)
    End Sub

    Private Sub pictBoxSC159_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pictBoxSC159.Click
        insertSpecialChar(30)
    End Sub

    Private Sub pictBoxSC171_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pictBoxSC171.Click
        insertSpecialChar(31)
    End Sub

    Private Sub pictBoxSC176_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pictBoxSC176.Click
        insertSpecialChar(32)
    End Sub

    Private Sub pictBoxSC181_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pictBoxSC181.Click
        insertSpecialChar(33)
    End Sub

    Private Sub pictBoxSC187_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pictBoxSC187.Click
        insertSpecialChar(34)
    End Sub

    Private Sub pictBoxSC215_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pictBoxSC215.Click
        insertSpecialChar(35)
    End Sub

    Private Sub pictBoxSC216_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pictBoxSC216.Click
        insertSpecialChar(36)
    End Sub

    Private Sub pictBoxSC247_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pictBoxSC247.Click
        insertSpecialChar(37)
    End Sub

    Private Sub menuItemVarEditorCut_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItemVarEditorCut.Click
        Cut_Var()
    End Sub


    Private Sub menuItemVarEditorCopy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItemVarEditorCopy.Click
        Copy_Var()
    End Sub
    Private Sub menuItemVarEditorPaste_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItemVarEditorPaste.Click
        Paste_Var()
    End Sub

    Private Sub menuItemVarEditorInsertSelPoint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItemVarEditorInsertSelPoint.Click
        ' The menu item and the toolbox button share Insert_Select_Point. Unlike the GROB menu
        ' items, they do not switch view first.
        Insert_Select_Point()
    End Sub

    Private Sub pictBoxVarEditorSelPoint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pictBoxVarEditorSelPoint.Click
        Insert_Select_Point()
    End Sub
    Private Sub pictBoxOpenVar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pictBoxOpenVar.Click
        Open_Var("")
    End Sub

    Private Sub pictBoxVarEditorDrawLineBox_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pictBoxVarEditorDrawLineBox.Click
        Insert_Draw_Line_Box()
    End Sub

    Private Sub menuItemVarEditorDrawLineBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItemVarEditorDrawLineBox.Click
        Insert_Draw_Line_Box()
    End Sub
    Private Sub menuItemVarEditorPaintBlankBox_Click(ByVal sender As Object, ByVal e As EventArgs) Handles menuItemVarEditorPaintBlankBox.Click
        Paint_Blank_Box()
    End Sub

    Private Sub pictBoxVarEditorPaintBlankBox_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pictBoxVarEditorPaintBlankBox.Click
        Paint_Blank_Box()
    End Sub
    Private Sub menuItemVarEditorInsertTimeDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItemVarEditorInsertTimeDate.Click
        Insert_Date_Time()
    End Sub

    Private Sub menuItemVarEditorUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItemVarEditorUndo.Click
        Undo_Var()
    End Sub

    Private Sub pictBoxVarEditorUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pictBoxVarEditorUndo.Click
        Undo_Var()
    End Sub

    Private Sub menuItemVarEditorRedo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItemVarEditorRedo.Click
        Redo_Var()
    End Sub

    Private Sub pictBoxVarEditorRedo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pictBoxVarEditorRedo.Click
        Redo_Var()
    End Sub

    Private Sub menuItemFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItemFind.Click

        ' Find and its toolbox button go through find(), while Find Next goes straight to
        ' findText().
        find()
    End Sub

    Private Sub menuItemFindNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItemFindNext.Click
        findText()
    End Sub

    Private Sub pictBoxFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pictBoxFind.Click
        find()
    End Sub

    Private Sub pictBoxSaveVar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pictBoxSaveVar.Click
        ' Both plain save entries pass False, and only Save As passes True to Save_Var.
        Save_Var(False)
    End Sub

    Private Sub menuItemSaveVar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItemSaveVar.Click
        Save_Var(False)
    End Sub

    Private Sub menuItemSaveVarAs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItemSaveVarAs.Click
        Save_Var(True)
    End Sub

    Private Sub pictBoxSaveAllVars_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pictBoxSaveAllVars.Click
        Save_All_Vars()
    End Sub

    Private Sub pictBoxSaveGrob_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pictBoxSaveGrob.Click
        SaveGrob()
    End Sub

    Private Sub pictBoxOpenGrob_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pictBoxOpenGrob.Click
        OpenGrob()
    End Sub

    Private Sub menuItemInsertFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItemInsertFile.Click
        InsertFile()
    End Sub

    Private Sub menuItemOpenProject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItemOpenProject.Click
        OpenProject("")
    End Sub
    Private Sub menuItemInsertGrob_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItemInsertGrob.Click
        InsertGrob()
    End Sub

    Private Sub menuItemDisplaySelectedGrob_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItemDisplaySelectedGrob.Click

        DisplaySelectedGrob()

    End Sub
    Private Sub pictBoxInsertFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pictBoxInsertFile.Click
        InsertFile()
    End Sub

    Private Sub pictBoxVarEditorInsertGrob_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pictBoxVarEditorInsertGrob.Click
        InsertGrob()
    End Sub

    Private Sub pictBoxVarEditorDisplaySelectedGrob_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pictBoxVarEditorDisplaySelectedGrob.Click
        DisplaySelectedGrob()
    End Sub

    Private Sub menuItemNewProject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItemNewProject.Click
        NewProject()
    End Sub

    ' Tree View Events
    Private Sub treeViewDRADETIX2_BeforeExpand(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles treeViewDRADETIX2.BeforeExpand

        ' Fill up the path to the selected node

        Dim dirs() As String
        Dim dirsSub() As String
        Dim dir As String
        Dim subDir As String
        Dim dFound As Boolean
        Dim expNode As TreeNode

        ' Children are rebuilt from disk on every expand. Each subdirectory becomes a child, and
        ' each child is filled with its own subdirectories, so a child with folders shows as
        ' expandable before it is opened.
        expNode = e.Node

        dFound = True
        With expNode.Nodes

            dradetix2frm.Cursor = Cursors.WaitCursor
            ' BeginUpdate stops repainting while nodes are added. The EndUpdate and cursor reset
            ' at the end restore drawing and the normal cursor.
            dradetix2frm.treeViewDRADETIX2.BeginUpdate()

            ' Add the child directories

            expNode.Nodes.Clear()

            Try
                ' FullPath joins node texts with the tree's separator, so a node text already
                ' ending in a separator produces a doubled one. Replace collapses a doubled
                ' separator before the folder is listed.
                dirs = Directory.GetDirectories(expNode.FullPath.Replace(IO.Path.DirectorySeparatorChar & IO.Path.DirectorySeparatorChar, IO.Path.DirectorySeparatorChar))
            Catch ex As System.IO.IOException
                ' Any failure to list the expanded folder leaves it with no children, since its
                ' old nodes were already cleared.
                dFound = False
            Catch ex As System.Security.SecurityException
                dFound = False
            Catch
                dFound = False
            End Try


            If dFound = True Then

                If dirs.Length <> 0 Then
                    ' i is the index of the child just added, so its subfolders attach to that
                    ' child. It advances even when that child's listing fails.
                    Dim i As Integer = 0

                    ' Mid is 1-based and LastIndexOf is 0-based, so start p + 2 and length Len - p
                    ' - 1 take the text after the last separator. For example, C:\A\Docs has its
                    ' last separator at 4, giving start 6, length 4 and the name Docs.
                    For Each dir In dirs
                        ' add the directory 

                        expNode.Nodes.Add(New TreeNode(Mid(dir, dir.LastIndexOf(IO.Path.DirectorySeparatorChar) + 2, Len(dir) - dir.LastIndexOf(IO.Path.DirectorySeparatorChar) - 1)))

                        ' dFound is reset for each child, so one unreadable folder does not stop
                        ' later folders from getting their subfolders.
                        dFound = True

                        Try
                            dirsSub = Directory.GetDirectories(dir)
                        Catch ex As System.IO.IOException
                            dFound = False
                        Catch ex As System.Security.SecurityException
                            dFound = False
                        Catch
                            dFound = False
                        End Try

                        If dFound = True Then
                            If dirsSub.Length <> 0 Then

                                For Each subDir In dirsSub
                                    ' Grandchildren use the same Mid slicing. They get no children
                                    ' of their own until their parent is expanded, when this
                                    ' handler rebuilds that level.
                                    expNode.Nodes.Item(i).Nodes.Add(New TreeNode(Mid(subDir, subDir.LastIndexOf(IO.Path.DirectorySeparatorChar) + 2, Len(subDir) - subDir.LastIndexOf(IO.Path.DirectorySeparatorChar) - 1)))
                                Next
                            End If
                        End If
                        i += 1
                    Next
                End If
            End If
        End With
        dradetix2frm.Cursor = Cursors.Default
        dradetix2frm.treeViewDRADETIX2.EndUpdate()
    End Sub


    Private Sub treeViewDRADETIX2_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles treeViewDRADETIX2.AfterSelect
        ' Display the Directory or File information in the Project View 

        Display_File_Or_Project_View(e.Node)

    End Sub

    ' Project View Events
    Private Sub pictBoxProjectView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pictBoxProjectView.Click
        ' Set the Project View Mode

        SetUpView(PROJECT_VIEW)
    End Sub

    ''' <summary>
    ''' Each view button only calls SetUpView with its view constant: project, project download or
    ''' file download.
    ''' </summary>
    Private Sub pictBoxDownloadProjView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pictBoxDownloadProjView.Click
        ' Set the Download View Mode Active

        SetUpView(DOWNLOAD_PROJECT_VIEW)

    End Sub

    Private Sub pictBoxDownloadFileView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pictBoxDownloadFileView.Click

        SetUpView(DOWNLOAD_FILE_VIEW)

    End Sub

End Class
