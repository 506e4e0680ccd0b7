''' <summary>
''' A form for editing 50 key labels, each held in one text box, with a shared background colour and
''' text colour for every filled-in label. On load, the 50-slot array is filled with text boxes, and
''' each box is filled from keyLabels and coloured. While the form is open, each TextChanged
''' handler, the Clear All button and the two colour pickers repaint boxes through the same rule: a
''' box with text gets labelBackColor on labelForeColor, and an empty box gets a white background.
''' When the form closes, every box's text is copied back into keyLabels at the same index. The
''' colours are written straight into labelBackColor and labelForeColor, so they hold whatever was
''' last picked.
''' </summary>
Public Class dradetix2KeyLabelDesigner
    ''' <summary>
    ''' The tooltip texts are set in Load; the tooltip belongs to this form and is never replaced.
    ''' </summary>
    Dim labelToolTip As New ToolTip
    ''' <summary>
    ''' Slot i of this array is the text box for keyLabels(i), and the order is not numeric. The
    ''' array has 50 slots (0 to 49), and every loop in the class uses 49 as its upper bound. Load
    ''' assigns every slot again before any loop reads it, so those assignments are what the loops
    ''' actually use.
    ''' </summary>
    Dim keyLabelTextBoxLabelControls() As Control = {TextBox1, TextBox3, TextBox5, TextBox7, TextBox9, TextBox11, TextBox13, TextBox15, TextBox17, TextBox19, _
            TextBox21, TextBox23, TextBox25, TextBox27, TextBox29, TextBox59, TextBox57, TextBox55, TextBox53, TextBox51, _
            TextBox49, TextBox47, TextBox45, TextBox43, TextBox41, TextBox39, TextBox37, TextBox35, TextBox33, TextBox31, _
            TextBox89, TextBox87, TextBox85, TextBox83, TextBox81, TextBox79, TextBox77, TextBox75, TextBox73, TextBox71, _
            TextBox69, TextBox67, TextBox65, TextBox63, TextBox61, TextBox91, TextBox2, TextBox4, TextBox6, TextBox8}

    ''' <summary>
    ''' Setting each Text to "" raises that box's TextChanged handler, so changeLabelColor repaints
    ''' the box white. This handler therefore does no colouring itself, and keyLabels is only
    ''' updated later, when the form closes.
    ''' </summary>
    Private Sub ButtonClearAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClearAll.Click
        Dim i As Integer
        For i = 0 To 49 Step 1
            keyLabelTextBoxLabelControls(i).Text = ""
        Next i
    End Sub

    ''' <summary>
    ''' Any way of closing the form (the Close button or the window's close box) runs this handler,
    ''' so the edited texts are always copied back. An empty box stores "" in its slot.
    ''' </summary>
    Private Sub dradetix2KeyLabelDesigner_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Dim i As Integer
        For i = 0 To 49 Step 1
            ' keyLabels must have at least 50 elements, because index i here is the same index
            ' Load read from.
            keyLabels(i) = keyLabelTextBoxLabelControls(i).Text
        Next i
    End Sub

    ''' <summary>
    ''' Picks a new background colour for the filled-in labels. The same colour is also shown on
    ''' this clickable label as a preview.
    ''' </summary>
    Private Sub LabelChangeColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelChangeColor.Click
        Dim i As Integer
        ' The colour dialog belongs to dradetix2frm and is shared with LabelTextChangeColor_Click.
        ' That is why both handlers set AllowFullOpen and ShowHelp before every use.
        With dradetix2frm.ColorDialogDRADETIX2
            .AllowFullOpen = True
            .ShowHelp = True
            ' If the dialog is cancelled, labelBackColor stays as it was, but the loop below still
            ' repaints every box with the current colours.
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                labelBackColor = .Color
                LabelChangeColor.BackColor = labelBackColor
            End If
        End With
        ' Existing boxes do not pick up the new colour by themselves, so every box is repainted
        ' here. The loop applies the same rule as changeLabelColor.
        For i = 0 To 49 Step 1
            Dim keyLabelTextBoxCurrentItem As TextBox
            keyLabelTextBoxCurrentItem = keyLabelTextBoxLabelControls(i)
            ' An empty box only has its background set to white; its ForeColor is left as it was,
            ' which does not show because there is no text.
            If keyLabelTextBoxCurrentItem.Text <> "" Then
                keyLabelTextBoxCurrentItem.BackColor = labelBackColor
                keyLabelTextBoxCurrentItem.ForeColor = labelForeColor
            Else : keyLabelTextBoxCurrentItem.BackColor = Color.White
            End If
        Next i
    End Sub

    ''' <summary>
    ''' The order of steps matters. The preview labels and tooltips are set first, then the array is
    ''' filled, and only then are the boxes loaded. Any loop that ran before the array was filled
    ''' would read different slot contents.
    ''' </summary>
    Private Sub dradetix2KeyLabelDesigner_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        ' The colour-picker labels are painted from the saved colours, so reopening the form shows
        ' the last choice.
        LabelChangeColor.BackColor = labelBackColor
        LabelChangeColor.ForeColor = labelForeColor
        LabelTextChangeColor.ForeColor = labelForeColor
        labelToolTip.SetToolTip(LabelChangeColor, "Change the color of the labels")
        labelToolTip.SetToolTip(LabelTextChangeColor, "Change the color of the label text")
        labelToolTip.SetToolTip(ButtonClearAll, "Clear all entries")

        ' Slots 0 to 14 run upward over the odd-numbered boxes 1 to 29.
        keyLabelTextBoxLabelControls(0) = TextBox1
        keyLabelTextBoxLabelControls(1) = TextBox3
        keyLabelTextBoxLabelControls(2) = TextBox5
        keyLabelTextBoxLabelControls(3) = TextBox7
        keyLabelTextBoxLabelControls(4) = TextBox9
        keyLabelTextBoxLabelControls(5) = TextBox11
        keyLabelTextBoxLabelControls(6) = TextBox13
        keyLabelTextBoxLabelControls(7) = TextBox15
        keyLabelTextBoxLabelControls(8) = TextBox17
        keyLabelTextBoxLabelControls(9) = TextBox19
        keyLabelTextBoxLabelControls(10) = TextBox21
        keyLabelTextBoxLabelControls(11) = TextBox23
        keyLabelTextBoxLabelControls(12) = TextBox25
        keyLabelTextBoxLabelControls(13) = TextBox27
        keyLabelTextBoxLabelControls(14) = TextBox29
        ' Slots 15 to 29 run downward from TextBox59 to TextBox31. For example, TextBox59 is slot
        ' 15, so its text is loaded from and saved to keyLabels(15).
        keyLabelTextBoxLabelControls(15) = TextBox59
        keyLabelTextBoxLabelControls(16) = TextBox57
        keyLabelTextBoxLabelControls(17) = TextBox55
        keyLabelTextBoxLabelControls(18) = TextBox53
        keyLabelTextBoxLabelControls(19) = TextBox51
        keyLabelTextBoxLabelControls(20) = TextBox49
        keyLabelTextBoxLabelControls(21) = TextBox47
        keyLabelTextBoxLabelControls(22) = TextBox45
        keyLabelTextBoxLabelControls(23) = TextBox43
        keyLabelTextBoxLabelControls(24) = TextBox41
        keyLabelTextBoxLabelControls(25) = TextBox39
        keyLabelTextBoxLabelControls(26) = TextBox37
        keyLabelTextBoxLabelControls(27) = TextBox35
        keyLabelTextBoxLabelControls(28) = TextBox33
        keyLabelTextBoxLabelControls(29) = TextBox31
        ' Slots 30 to 44 run downward from TextBox89 to TextBox61.
        keyLabelTextBoxLabelControls(30) = TextBox89
        keyLabelTextBoxLabelControls(31) = TextBox87
        keyLabelTextBoxLabelControls(32) = TextBox85
        keyLabelTextBoxLabelControls(33) = TextBox83
        keyLabelTextBoxLabelControls(34) = TextBox81
        keyLabelTextBoxLabelControls(35) = TextBox79
        keyLabelTextBoxLabelControls(36) = TextBox77
        keyLabelTextBoxLabelControls(37) = TextBox75
        keyLabelTextBoxLabelControls(38) = TextBox73
        keyLabelTextBoxLabelControls(39) = TextBox71
        keyLabelTextBoxLabelControls(40) = TextBox69
        keyLabelTextBoxLabelControls(41) = TextBox67
        keyLabelTextBoxLabelControls(42) = TextBox65
        keyLabelTextBoxLabelControls(43) = TextBox63
        keyLabelTextBoxLabelControls(44) = TextBox61
        ' Slot 45 is TextBox91, and slots 46 to 49 are the even-numbered boxes 2, 4, 6 and 8. The
        ' TextChanged handlers below must pass these same indexes.
        keyLabelTextBoxLabelControls(45) = TextBox91
        keyLabelTextBoxLabelControls(46) = TextBox2
        keyLabelTextBoxLabelControls(47) = TextBox4
        keyLabelTextBoxLabelControls(48) = TextBox6
        keyLabelTextBoxLabelControls(49) = TextBox8
        ' A box needs both its text and its colour set. The colouring happens in this loop, after
        ' the text is assigned, so every box ends up painted by the fill rule.
        For i = 0 To 49 Step 1
            Dim keyLabelTextBoxCurrentItem As TextBox
            keyLabelTextBoxCurrentItem = keyLabelTextBoxLabelControls(i)
            ' When the assigned text differs from the current text, the box's TextChanged handler
            ' runs changeLabelColor. The lines that follow repeat the same colouring, which gives
            ' the same result.
            keyLabelTextBoxCurrentItem.Text = keyLabels(i)
            If keyLabelTextBoxCurrentItem.Text <> "" Then
                keyLabelTextBoxCurrentItem.BackColor = labelBackColor
                keyLabelTextBoxCurrentItem.ForeColor = labelForeColor
            Else : keyLabelTextBoxCurrentItem.BackColor = Color.White
            End If
        Next i
    End Sub

    ''' <summary>
    ''' Picks a new text colour. It is shown on both picker labels, because LabelChangeColor
    ''' previews the background and the text colour together.
    ''' </summary>
    Private Sub LabelTextChangeColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelTextChangeColor.Click
        Dim i As Integer
        With dradetix2frm.ColorDialogDRADETIX2
            .AllowFullOpen = True
            .ShowHelp = True
            ' If the dialog is cancelled, labelForeColor is unchanged and the repaint below
            ' reapplies the current colours.
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                labelForeColor = .Color
                LabelTextChangeColor.ForeColor = labelForeColor
                LabelChangeColor.ForeColor = labelForeColor
            End If
        End With
        ' Only boxes that have text receive the new ForeColor; empty boxes get it later, through
        ' changeLabelColor, once text is typed into them.
        For i = 0 To 49 Step 1
            Dim keyLabelTextBoxCurrentItem As TextBox
            keyLabelTextBoxCurrentItem = keyLabelTextBoxLabelControls(i)
            If keyLabelTextBoxCurrentItem.Text <> "" Then
                keyLabelTextBoxCurrentItem.BackColor = labelBackColor
                keyLabelTextBoxCurrentItem.ForeColor = labelForeColor
            Else : keyLabelTextBoxCurrentItem.BackColor = Color.White
            End If
        Next i
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        ' Close raises FormClosing, which saves the texts to keyLabels, before focus moves back to
        ' the main form.
        Me.Close()
        dradetix2frm.Focus()
    End Sub

    ''' <summary>
    ''' id must be from 0 to 49, or the array lookup throws. This is the single rule behind every
    ''' per-box repaint. Typing the first character into an empty box paints it with the label
    ''' colours, and deleting the last character turns it back to white.
    ''' </summary>
    Private Sub changeLabelColor(ByVal id As Integer)
        Dim keyLabelTextBoxCurrentItem As TextBox
        keyLabelTextBoxCurrentItem = keyLabelTextBoxLabelControls(id)
        If keyLabelTextBoxCurrentItem.Text <> "" Then
            keyLabelTextBoxCurrentItem.BackColor = labelBackColor
            keyLabelTextBoxCurrentItem.ForeColor = labelForeColor
        Else : keyLabelTextBoxCurrentItem.BackColor = Color.White
        End If
    End Sub
    ''' <summary>
    ''' Each handler passes the slot index of its own box, not the number in the box's name. For
    ''' example, TextBox1 uses 0 and TextBox3 uses 1.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        changeLabelColor(0)
    End Sub
    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        changeLabelColor(1)
    End Sub
    Private Sub TextBox5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox5.TextChanged
        changeLabelColor(2)
    End Sub
    Private Sub TextBox7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox7.TextChanged
        changeLabelColor(3)
    End Sub
    Private Sub TextBox9_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox9.TextChanged
        changeLabelColor(4)
    End Sub
    Private Sub TextBox11_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox11.TextChanged
        changeLabelColor(5)
    End Sub
    Private Sub TextBox13_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox13.TextChanged
        changeLabelColor(6)
    End Sub
    Private Sub TextBox15_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox15.TextChanged
        changeLabelColor(7)
    End Sub
    Private Sub TextBox17_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox17.TextChanged
        changeLabelColor(8)
    End Sub
    Private Sub TextBox19_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox19.TextChanged
        changeLabelColor(9)
    End Sub
    Private Sub TextBox21_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox21.TextChanged
        changeLabelColor(10)
    End Sub
    Private Sub TextBox23_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox23.TextChanged
        changeLabelColor(11)
    End Sub
    Private Sub TextBox25_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox25.TextChanged
        changeLabelColor(12)
    End Sub
    Private Sub TextBox27_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox27.TextChanged
        changeLabelColor(13)
    End Sub
    Private Sub TextBox29_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox29.TextChanged
        changeLabelColor(14)
    End Sub
    ''' <summary>
    ''' TextBox59 is slot 15, which matches the downward run that Load sets up.
    ''' </summary>
    Private Sub TextBox59_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox59.TextChanged
        changeLabelColor(15)
    End Sub
    Private Sub TextBox57_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox57.TextChanged
        changeLabelColor(16)
    End Sub
    Private Sub TextBox55_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox55.TextChanged
        changeLabelColor(17)
    End Sub
    Private Sub TextBox53_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox53.TextChanged
        changeLabelColor(18)
    End Sub
    Private Sub TextBox51_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox51.TextChanged
        changeLabelColor(19)
    End Sub
    Private Sub TextBox49_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox49.TextChanged
        changeLabelColor(20)
    End Sub
    Private Sub TextBox47_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox47.TextChanged
        changeLabelColor(21)
    End Sub
    Private Sub TextBox45_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox45.TextChanged
        changeLabelColor(22)
    End Sub
    Private Sub TextBox43_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox43.TextChanged
        changeLabelColor(23)
    End Sub
    Private Sub TextBox41_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox41.TextChanged
        changeLabelColor(24)
    End Sub
    Private Sub TextBox39_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox39.TextChanged
        changeLabelColor(25)
    End Sub
    Private Sub TextBox37_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox37.TextChanged
        changeLabelColor(26)
    End Sub
    Private Sub TextBox35_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox35.TextChanged
        changeLabelColor(27)
    End Sub
    Private Sub TextBox33_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox33.TextChanged
        changeLabelColor(28)
    End Sub
    Private Sub TextBox31_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox31.TextChanged
        changeLabelColor(29)
    End Sub
    ''' <summary>
    ''' TextBox89 starts the third run at slot 30.
    ''' </summary>
    Private Sub TextBox89_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox89.TextChanged
        changeLabelColor(30)
    End Sub
    Private Sub TextBox87_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox87.TextChanged
        changeLabelColor(31)
    End Sub
    Private Sub TextBox85_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox85.TextChanged
        changeLabelColor(32)
    End Sub
    Private Sub TextBox83_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox83.TextChanged
        changeLabelColor(33)
    End Sub
    Private Sub TextBox81_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox81.TextChanged
        changeLabelColor(34)
    End Sub
    Private Sub TextBox79_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox79.TextChanged
        changeLabelColor(35)
    End Sub
    Private Sub TextBox77_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox77.TextChanged
        changeLabelColor(36)
    End Sub
    Private Sub TextBox75_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox75.TextChanged
        changeLabelColor(37)
    End Sub
    Private Sub TextBox73_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox73.TextChanged
        changeLabelColor(38)
    End Sub
    Private Sub TextBox71_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox71.TextChanged
        changeLabelColor(39)
    End Sub
    Private Sub TextBox69_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox69.TextChanged
        changeLabelColor(40)
    End Sub
    Private Sub TextBox67_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox67.TextChanged
        changeLabelColor(41)
    End Sub
    Private Sub TextBox65_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox65.TextChanged
        changeLabelColor(42)
    End Sub
    Private Sub TextBox63_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox63.TextChanged
        changeLabelColor(43)
    End Sub
    Private Sub TextBox61_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox61.TextChanged
        changeLabelColor(44)
    End Sub
    ''' <summary>
    ''' TextBox91 is slot 45, outside the three 15-box runs.
    ''' </summary>
    Private Sub TextBox91_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox91.TextChanged
        changeLabelColor(45)
    End Sub
    ''' <summary>
    ''' The even-numbered boxes 2, 4, 6 and 8 fill slots 46 to 49.
    ''' </summary>
    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        changeLabelColor(46)
    End Sub
    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged
        changeLabelColor(47)
    End Sub
    Private Sub TextBox6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox6.TextChanged
        changeLabelColor(48)
    End Sub
    ''' <summary>
    ''' TextBox8 is the last slot, 49. If a box is added, it needs a new array slot, a handler like
    ''' this one, and a higher upper bound in every loop.
    ''' </summary>
    Private Sub TextBox8_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox8.TextChanged
        changeLabelColor(49)
    End Sub
End Class
