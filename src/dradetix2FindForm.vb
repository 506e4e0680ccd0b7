''' <summary>
''' Collects the search settings for a find. Its radio buttons and check boxes write shared state in
''' modMain (gFindScope and gFindOptions), and the Find button or the Enter key then calls findText.
''' </summary>
Public Class dradetix2FindForm

    Private Sub buttonFindClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles buttonFindClose.Click
        ' Close the Find Form.
        dradetix2Findfrm.Close()

        ' Re-set the focus to the main form.
        dradetix2frm.Focus()
    End Sub

    Private Sub radioButtonCurrentVar_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radioButtonCurrentVar.CheckedChanged
        ' Scope is recomputed from all the radio buttons rather than taken from sender, so the
        ' events from the button being cleared and the one being set both leave the same value.
        modMain.gFindScope = modMain.Check_Find_Radio_Buttons()
    End Sub

    Private Sub radioButtonOpenedVars_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radioButtonOpenedVars.CheckedChanged
        modMain.gFindScope = modMain.Check_Find_Radio_Buttons()
    End Sub

    Private Sub radioButtonCurrentProject_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        modMain.gFindScope = modMain.Check_Find_Radio_Buttons()
    End Sub

    Private Sub buttonFind_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles buttonFind.Click
        findText()
    End Sub

    Private Sub chkBoxMatchCase_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkBoxMatchCase.CheckedChanged
        ' Xor flips the MatchCase bit rather than setting it from Checked, so gFindOptions stays
        ' correct only if it matched the check box before the first change.
        modMain.gFindOptions = modMain.gFindOptions Xor RichTextBoxFinds.MatchCase
    End Sub


    Private Sub chkBoxMatchWholeWord_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkBoxMatchWholeWord.CheckedChanged
        modMain.gFindOptions = modMain.gFindOptions Xor RichTextBoxFinds.WholeWord
    End Sub

    Private Sub chkBoxSearchUp_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkBoxSearchUp.CheckedChanged
        ' Reverse makes the RichTextBox search run backward from the current position.
        modMain.gFindOptions = modMain.gFindOptions Xor RichTextBoxFinds.Reverse
    End Sub

    Private Sub txtBoxFindText_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBoxFindText.KeyPress
        ' Find the Variable when 'Enter' key is pressed.
        If e.KeyChar = Chr(13) Then
            modMain.findText()
        End If
    End Sub

    Private Sub dradetix2FindForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Select the default text in the text box.
        If txtBoxFindText.Text <> "" Then
            txtBoxFindText.Focus()
            ' Selecting the earlier search text lets typing replace it at once.
            txtBoxFindText.SelectAll()
        End If
    End Sub
End Class
