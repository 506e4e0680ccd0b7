''' <summary>
''' Maintains a command/function name list held in the shared array hp4xcmdlst and its count
''' numCmdFuncNames, working through controls on dradetix2CmdListfrm. Adding checks for an empty
''' name, asks for confirmation, rejects duplicates, then appends the name by growing the array.
''' Revert replaces the list with the entries of hp4xcmdlst0. Both paths then call
''' SortHP4xCmdLstInReverseOrder and SetUpCommandFunctionList, in that order.
''' </summary>
Public Class dradetix2CmdForm

    Private Sub textboxCommand_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles textboxCommand.TextChanged
        ' Any edit re-enables adding, even one that clears the box; the empty case is caught on
        ' click instead.
        dradetix2CmdListfrm.buttonAddCommand.Enabled = True
    End Sub

    Private Sub buttonAddCommand_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles buttonAddCommand.Click
        Dim newCommandName As String
        Dim newCmdResponse As DialogResult
        Dim cmdIndex As Integer
        newCommandName = dradetix2CmdListfrm.textboxCommand.Text
        ' An empty name only disables the button, with no prompt.
        If newCommandName = "" Then
            dradetix2CmdListfrm.buttonAddCommand.Enabled = False
            Exit Sub
        End If

        newCmdResponse = _
        MessageBox.Show("Add '" & newCommandName & "' to the command and function list?", "Add Command/Function Name", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
        If newCmdResponse = Windows.Forms.DialogResult.OK Then
            ' Every entry, index 0 included, is compared against the new name.
            For cmdIndex = 0 To numCmdFuncNames - 1
                If newCommandName = hp4xcmdlst(cmdIndex) Then
                    MessageBox.Show("'" & newCommandName & "' is already in the list!", "Add Command/Function Name", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                    dradetix2CmdListfrm.buttonAddCommand.Enabled = False
                    Exit Sub
                End If
            Next cmdIndex
            ' The count is raised first so that numCmdFuncNames - 1 is the new last slot. For
            ' example, 5 names become 6: Preserve keeps indexes 0–4, and the new name lands at
            ' index 5.
            numCmdFuncNames = numCmdFuncNames + 1
            ReDim Preserve hp4xcmdlst(numCmdFuncNames - 1)
            hp4xcmdlst(numCmdFuncNames - 1) = newCommandName

            Call SortHP4xCmdLstInReverseOrder()
            Call SetUpCommandFunctionList()
            dradetix2CmdListfrm.buttonAddCommand.Enabled = False
        End If

    End Sub

    Private Sub buttonCloseCommandTool_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles buttonCloseCommandTool.Click
        dradetix2CmdListfrm.Close()
    End Sub

    Private Sub buttonRevert_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles buttonRevert.Click
        Dim newCmdResponse As DialogResult
        Dim cmdIndex As Integer
        newCmdResponse = _
        MessageBox.Show("Revert to default list?", "Add Command/Function Name", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
        If newCmdResponse = Windows.Forms.DialogResult.OK Then
            ' ReDim without Preserve discards the current entries, so every slot is refilled from
            ' hp4xcmdlst0 below.
            ReDim hp4xcmdlst(hp4xcmdlst0.Length - 1)
            For cmdIndex = 0 To hp4xcmdlst0.Length - 1
                hp4xcmdlst(cmdIndex) = hp4xcmdlst0(cmdIndex)
            Next cmdIndex
            ' The count must equal the copied length, because the duplicate scan on add only reads
            ' up to numCmdFuncNames - 1.
            numCmdFuncNames = hp4xcmdlst0.Length
            Call SortHP4xCmdLstInReverseOrder()
            Call SetUpCommandFunctionList()
        End If

    End Sub

    Private Sub dradetix2CmdForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        dradetix2CmdListfrm.textboxCommand.Text = ""
    End Sub
End Class
