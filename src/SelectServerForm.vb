Public Class SelectServerForm
    Private Sub SelectServerForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TbxServer.Text = Form1.DBServer
    End Sub

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        ' Form1_Load builds the service URL from DBServer and closes the wait box once the users load.
        Form1.DBServer = TbxServer.Text
        WaitDialog.Show()
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
End Class
