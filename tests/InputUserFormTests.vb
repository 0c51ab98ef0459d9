Imports Xunit

Public Class InputUserFormTests
    <Fact>
    Public Sub UnknownUserIsRefusedAndCancelClosesTheProgram()
        ' U999 is unknown to the service, so login reopens after the error; Cancel there leaves no
        ' user and hides the form.
        Dim form = Start("U999", New String() {"OK", "Cancel"})
        Assert.Equal(New String() {"Select Server", "Login", "User ID not found.", "Login"}, Said)
        Assert.Equal("", form.UserID)
        Assert.False(form.Visible)
    End Sub
End Class
