Imports Xunit

Public Class ServiceTests
    <Fact>
    Public Sub StartLoadsUsersAndStockAreasFromTheService()
        Dim form = Start()
        Assert.Equal(New String() {"Select Server", "Login"}, Said)
        Assert.Equal(New Object() {"U001", "U002"}, form.UserList.ToArray())
        Assert.Equal("U001", form.LblUserID.Text)
        Dim areas = CType(form.CboSTArea.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(r) r("ST_AREA"))
        Assert.Equal(New Object() {"", "A01", "A02", "B01"}, areas)
        Assert.True(form.Visible)
        form.Close()
    End Sub

    <Fact>
    Public Sub SubmitStoresTheRowsAndClearsTheForm()
        Dim form = SavedCount()
        ' The timer answers boxes in queue order, so the submit's two boxes get Yes, then OK.
        Answer("Yes")
        Answer("OK")
        form.BtnSubmit.PerformClick()
        Assert.Equal("Submit Successfully.", Said.Last())
        Assert.Equal(0, Rows(form).Count)
        Assert.False(form.BtnSubmit.Enabled)
        ' The first nine tab fields are round, user ID and the row's columns, so "1 U001 1 …" is
        ' round 1, user U001, row 1.
        Dim stored = IO.File.ReadAllLines(Service.Store).Select(Function(l) String.Join(" ", l.Split(vbTab).Take(9)))
        Assert.Contains("1 U001 1 00050120P001234 P001234 A01 FG 5 120", stored)
        Assert.Contains("1 U001 2 MAT2D;M-100;x;x;x;x;12;340 M-100 A01 MC2D 12 340", stored)
        form.Close()
    End Sub

    <Fact>
    Public Sub RefusedSubmitShowsTheReasonAndKeepsTheRows()
        Dim form = SavedCount()
        form.UserID = "U999"
        Answer("Yes")
        Answer("OK")
        form.BtnSubmit.PerformClick()
        Assert.Equal("Unknown user ID: U999", Said.Last())
        Assert.Equal(2, Rows(form).Count)
        Assert.DoesNotContain(IO.File.ReadAllLines(Service.Store), Function(l) l.Contains("U999"))
        form.Close()
    End Sub
End Class
