Public Class InputUserForm
    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        ' Only an ID from the service's user list logs in; the dialog stays open for another try.
        If Not Form1.UserList.Contains(TbxUserID.Text) Then
            MsgBox("User ID not found.")
            TbxUserID.Focus()
            Exit Sub
        End If
        Form1.UserID = TbxUserID.Text
        WaitDialog.Show()
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
End Class
