''' <summary>
''' Centres the form in the primary screen's working area when it loads, so the taskbar is not
''' counted in the space it centres within.
''' </summary>
Public Class WaitDialog
    Private Sub MoveCenter()
        Dim PriScHeight As Integer = Screen.PrimaryScreen.WorkingArea.Height
        Dim PriScWidth As Integer = Screen.PrimaryScreen.WorkingArea.Width
        Me.Location = New System.Drawing.Point((PriScWidth - Me.Width) / 2, (PriScHeight - Me.Height) / 2)
    End Sub

    Private Sub WaitDialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call MoveCenter()
    End Sub
End Class
