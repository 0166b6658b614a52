''' <summary>
''' Each button click sets DialogResult, which closes a dialog shown with ShowDialog and returns OK
''' or Cancel to its caller.
''' </summary>
Public Class InputDialog

    Private Sub BtndylgOK_Click(sender As Object, e As EventArgs) Handles BtndylgOK.Click
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub BtndylgCansel_Click(sender As Object, e As EventArgs) Handles BtndylgCansel.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub
End Class
