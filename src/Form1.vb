' Runs a stock-check screen on a scanner device. Each barcode read, or typed text ended with
' Enter, is classified by label type and parsed into a material number, quantity and weight. The
' result goes into an in-memory table keyed on material number, which the grid shows. Startup asks
' for a server and a user, points the service client at that server, and loads users and stock
' areas. Scanning needs a round and a non-blank area. Saving the table to an XML file enables
' Submit, which sends the table to the service and clears the form on success.
Imports Symbol
Imports System.Xml

Public Class Form1

    ''' <summary>
    ''' Service client shared by every remote call; its Url is only set in Form1_Load, so no call
    ''' may run before that.
    ''' </summary>
    Dim WCFclient As New CSWCFService.CS_WCF_Service
    ''' <summary>
    ''' Scanned rows; gets its columns and its MAT_NO primary key from InitScanMatNoDataTable. The
    ''' grid, counters, save and submit all read this one table.
    ''' </summary>
    Dim DT_ScanMatNo As New DataTable("CS_CHECKSTOCK")
    ''' <summary>
    ''' Replaced by the table GetSTArea receives from the service, so this initial empty table is
    ''' not what the combo ends up bound to.
    ''' </summary>
    Dim DT_ST_AREA As New DataTable("CS_ST_AREA")

    ''' <summary>
    ''' Host part of the service URL built in Form1_Load.
    ''' </summary>
    Public DBServer As String = "stockserver.example"
    Public DBName As String = "StockDB_Main"
    Public UserID As String = ""
    ''' <summary>
    ''' Filled with the ID column of every user row before the user dialog is shown.
    ''' </summary>
    Public UserList As New ArrayList

    ''' <summary>
    ''' Sends the whole scan table with the round and user ID. Returns False both when the service
    ''' refuses (showing Msg) and when the call throws, because the function value is never set on
    ''' that path.
    ''' </summary>
    Private Function Submit() As Boolean
        Try
            Dim Msg As String = ""
            Submit = WCFclient.CH_ST_Submit(DT_ScanMatNo, CboRound.Text, UserID, Msg)
            If Not Submit Then
                MsgBox(Msg)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    Private Sub GetUserList()
        Try
            Dim dt_user As DataTable
            Dim row As DataRow
            ' A failure here shows the message but leaves UserList as far as it got; loading still
            ' goes on to the user dialog.
            dt_user = WCFclient.GetUser
            For Each row In dt_user.Rows
                UserList.Add(row.Item("ID").ToString)
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Binds the area combo to the service's area list with a blank first row, so index 0 means no
    ''' area chosen; DoCheck and ClearForm rely on that.
    ''' </summary>
    Private Sub GetSTArea()
        Try
            DT_ST_AREA = WCFclient.CH_ST_GetStockArea
            Dim new_row As DataRow = DT_ST_AREA.NewRow()
            new_row.Item("ST_AREA") = ""
            ' Inserted at position 0 rather than appended so the blank is the first combo entry.
            DT_ST_AREA.Rows.InsertAt(new_row, 0)

            Dim primaryKeyArray(0) As DataColumn
            primaryKeyArray(0) = DT_ST_AREA.Columns("ST_AREA")
            DT_ST_AREA.PrimaryKey = primaryKeyArray

            CboSTArea.DataSource = DT_ST_AREA
            CboSTArea.DisplayMember = "ST_AREA"
            CboSTArea.ValueMember = "ST_AREA"
        Catch ex As Exception
            ' Form1_Load set the wait cursor before calling here, so it is reset before the
            ' message shows.
            Cursor.Current = Cursors.Default
            MsgBox(ex.Message)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Must run only once, because adding the same column names a second time throws; ClearForm
    ''' empties rows but keeps the columns.
    ''' </summary>
    Private Sub InitScanMatNoDataTable()
        DT_ScanMatNo.TableName = "CS_CHECKSTOCK"
        DT_ScanMatNo.Columns.Add("ITEM", Type.GetType("System.Int32"))       'รายการที่
        DT_ScanMatNo.Columns.Add("SCAN_DATA", Type.GetType("System.String")) 'Barcode ที่ Scan
        DT_ScanMatNo.Columns.Add("MAT_NO", Type.GetType("System.String")) 'MaterialNo
        DT_ScanMatNo.Columns.Add("ST_AREA", Type.GetType("System.String"))
        DT_ScanMatNo.Columns.Add("TAG", Type.GetType("System.String"))
        DT_ScanMatNo.Columns.Add("QTY", Type.GetType("System.String"))
        DT_ScanMatNo.Columns.Add("WT", Type.GetType("System.String"))
        DT_ScanMatNo.Columns.Add("SCAN_DATE", Type.GetType("System.DateTime"))

        Dim primaryKeyArray(0) As DataColumn
        primaryKeyArray(0) = DT_ScanMatNo.Columns("MAT_NO")
        ' Keying on MAT_NO lets DoCheck find duplicates with Rows.Find, so a material number is
        ' kept only once whatever label it came from.
        DT_ScanMatNo.PrimaryKey = primaryKeyArray
    End Sub

    ''' <summary>
    ''' MC, MC2D and SEMI2D rows count as MC, and FG and FG2D rows count as FG. With one FG and two
    ''' MC2D rows, the labels read "2MC" and "1FG".
    ''' </summary>
    Private Sub CountItem()
        Dim CountRowMC As Integer = 0
        Dim CountRowFG As Integer = 0
        For Each row As DataRow In DT_ScanMatNo.Rows
            If row.Item("TAG").ToString = "MC" Or row.Item("TAG").ToString = "MC2D" Or row.Item("TAG").ToString = "SEMI2D" Then
                CountRowMC = CountRowMC + 1
            ElseIf row.Item("TAG").ToString = "FG" Or row.Item("TAG").ToString = "FG2D" Then
                CountRowFG = CountRowFG + 1
            End If

        Next
        LblCountMC.Text = CountRowMC.ToString & "MC"
        LblCountFG.Text = CountRowFG.ToString & "FG"
    End Sub
    ''' <summary>
    ''' Numbers the rows 1..n in table order. After deleting the middle of ITEM 1,2,3, the rows left
    ''' become 1 and 2.
    ''' </summary>
    Private Sub RearrangeItem(ByVal Dt As DataTable, ByVal Col As String)
        For icount As Integer = 0 To Dt.Rows.Count - 1
            If Dt.Rows(icount).RowState <> DataRowState.Deleted Then
                Dt.Rows(icount).Item(Col) = icount + 1
            End If
        Next
    End Sub
    ''' <summary>
    ''' The default file name is the area, the date, and then hour, minute and second without
    ''' padding, so 09:05:07 gives "957". Returns False if the dialog is cancelled or writing fails.
    ''' </summary>
    Private Function SaveXML() As Boolean
        Dim DateTimeStr As String = CboSTArea.Text & "-" & Date.Now.ToString("yyyyMMdd") & "-" & Date.Now.Hour.ToString & Date.Now.Minute.ToString & Date.Now.Second.ToString & ".xml"
        SaveFileDialog1.FileName = DateTimeStr
        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Try
                Dim xr As XmlTextWriter
                xr = New XmlTextWriter(New IO.FileStream(SaveFileDialog1.FileName, IO.FileMode.Create), System.Text.Encoding.Unicode)
                ' WriteSchema stores the column types with the data, so the file can be read back
                ' with the same columns.
                DT_ScanMatNo.WriteXml(xr, XmlWriteMode.WriteSchema)
                xr.Close()

                MsgBox("Save File Completed")
                ' Saving is the only place that enables Submit, so a list must be written to a
                ' file before it can be submitted.
                BtnSubmit.Enabled = True
                SaveXML = True
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Function
    ''' <summary>
    ''' Setting the area to index 0 raises CboSTArea_SelectedIndexChanged. The table is already
    ''' empty then, so that handler only records 0 in Tag.
    ''' </summary>
    Private Sub ClearForm()
        DT_ScanMatNo.Clear()
        CboSTArea.SelectedIndex = 0
        LblCountMC.Text = "0MC"
        LblCountFG.Text = "0FG"
        TbxScanData.Text = ""
        CboSTArea.Focus()
        BtnSubmit.Enabled = False
    End Sub

    ''' <summary>
    ''' Uses the text before the first semicolon as the 2D label kind and returns "unknow" for
    ''' anything else, including text with no semicolon.
    ''' </summary>
    Private Function Is2D(ByVal ScanData As String) As String
        Dim type As String = ScanData.Split(";"c)(0)
        If type = "PACK2D" Then
            Is2D = "FG2D"
        ElseIf type = "MAT2D" Then
            Is2D = "MC2D"
        ElseIf type = "SEMI2D" Then
            Is2D = "SEMI2D"
        Else
            Is2D = "unknow"
        End If

    End Function
    Private Function IsMcFG(ByVal ScanData As String) As String
        ' Characters 8 and 9 decide first: any P, T or S there, or one of the two-letter codes,
        ' makes the label FG. Strings shorter than 10 return "unknow" and are rejected by DoCheck.
        If ScanData.Length < 10 Then
            Return "unknow"
        ElseIf (ScanData.Substring(8, 2).IndexOf("P") > -1 Or ScanData.Substring(8, 2).IndexOf("T") > -1 Or ScanData.Substring(8, 2).IndexOf("S") > -1 Or _
                ScanData.Substring(8, 2).IndexOf("DA") > -1 Or ScanData.Substring(8, 2).IndexOf("DB") > -1 Or ScanData.Substring(8, 2).IndexOf("DK") > _
                -1 Or ScanData.Substring(8, 2).IndexOf("DE") > -1 Or ScanData.Substring(8, 2).IndexOf("DN") > -1) Then
            Return "FG"
        Else
            ' Only reached for strings of 10 or more characters. Two or more separator characters
            ' give MC. With none, both indexes are -1, and with one they are equal, so both give
            ' FG. For "001000250AB-12-3" the separators are at 11 and 14, so it is MC.
            Dim strSeparateChar As String = "-+=*#$_@"
            Dim FirstIndex As Integer = -1
            Dim LastIndex As Integer = -1
            FirstIndex = ScanData.IndexOfAny(strSeparateChar)
            LastIndex = ScanData.LastIndexOfAny(strSeparateChar)

            If FirstIndex <> LastIndex Then
                Return "MC"
            Else
                Return "FG"
            End If
        End If
    End Function
    ''' <summary>
    ''' 2D prefixes are tested first, so a PACK2D, MAT2D or SEMI2D text never reaches the
    ''' position-based FG/MC test.
    ''' </summary>
    Private Function CheckLabelType(ByVal ScanData As String) As String
        Dim LabelType As String
        LabelType = Is2D(ScanData)
        If LabelType <> "unknow" Then
            Return LabelType
        Else
            Return IsMcFG(ScanData)
        End If
    End Function

    Private Sub DoCheck(ByVal ScanData As String)

        ' Both checks come before parsing, so nothing is added while the round is blank or the
        ' area is the blank first row.
        If CboRound.Text = "" Then
            MsgBox("Please select Round first.")
            CboRound.Focus()
            Exit Sub
        End If

        If CboSTArea.SelectedIndex = 0 Then
            MsgBox("Please select ST-Area first.")
            CboSTArea.Focus()
            Exit Sub
        End If

        Try
            Dim MatNo As String = ""
            Dim Qty As Integer = 0
            Dim Wt As Integer = 0
            Dim Tag As String = CheckLabelType(ScanData)
            'CheckLabelType = {"FG","MC","FG2D","MC2D","SEMI2D"}
            If Tag = "FG2D" Then
                Dim PackArray() As String = ScanData.Split(";"c)

                ' FG2D texts use two field layouts, told apart by field count. With fewer than 16
                ' fields the material is field 2 with quantity and weight in 7 and 8; otherwise it
                ' is field 1 with 8 and 9.
                If PackArray.Length < 16 Then
                    MatNo = PackArray(2)
                    Qty = Val(PackArray(7))
                    Wt = Val(PackArray(8))
                Else
                    MatNo = PackArray(1)
                    Qty = Val(PackArray(8))
                    Wt = Val(PackArray(9))
                End If
            ElseIf Tag = "MC2D" Then
                Dim MatArray() As String = ScanData.Split(";"c)

                MatNo = MatArray(1)
                Qty = Val(MatArray(6))
                Wt = Val(MatArray(7))
            ElseIf Tag = "SEMI2D" Then
                Dim PackArray() As String = ScanData.Split(";"c)
                MatNo = PackArray(12)
                Qty = Val(PackArray(18))
                Wt = Val(PackArray(19))
            ElseIf Tag = "FG" Or Tag = "MC" Then
                ' Quantity is always the first 4 characters. For FG the weight is the next 4 and
                ' the material starts at 8; for MC the weight is 5 long and the material starts at
                ' 9. "00100250P12345" gives FG, quantity 10, weight 250, material "P12345".
                Dim MatNoPosition As Integer = IIf(Tag = "MC", 9, 8)
                Dim WtLength As Integer = IIf(Tag = "MC", 5, 4)
                MatNo = ScanData.Substring(MatNoPosition, ScanData.Length - MatNoPosition)
                Qty = Val(ScanData.Substring(0, 4))
                Wt = Val(ScanData.Substring(4, WtLength))
            Else
                ShowError("Unknow Label Type.")
                Exit Sub
            End If

            Dim row As DataRow
            ' Looks up by the MAT_NO key, so an already scanned material is selected in the grid
            ' and rejected instead of added.
            row = DT_ScanMatNo.Rows.Find(MatNo)
            If row Is Nothing Then
                Dim newRow As DataRow = DT_ScanMatNo.NewRow()
                ' Numbers are based on the current row count, so they stay consecutive only
                ' because deletes renumber through RearrangeItem.
                newRow.Item("ITEM") = DT_ScanMatNo.Rows.Count + 1
                newRow.Item("SCAN_DATA") = ScanData
                newRow.Item("MAT_NO") = MatNo
                newRow.Item("ST_AREA") = CboSTArea.Text
                newRow.Item("QTY") = Qty
                newRow.Item("WT") = Wt
                newRow.Item("TAG") = Tag
                newRow.Item("SCAN_DATE") = Date.Now
                DT_ScanMatNo.Rows.Add(newRow)
                DataGrid1.CurrentRowIndex = DT_ScanMatNo.Rows.Count - 1
            Else
                DataGrid1.CurrentRowIndex = DT_ScanMatNo.Rows.IndexOf(row)
                ShowError("Duplicated Scan.")
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Beeps 101 times in each of two loops, then keeps the grid red while the modal message is
    ''' open and turns it white again afterwards.
    ''' </summary>
    Private Sub ShowError(ByVal msg As String)
        Dim i As Integer = 0
        While i <= 100
            Beep()
            i = i + 1
        End While

        Dim counter As Integer = 0
        While counter <= 100
            Beep()
            counter = counter + 1
        End While

        DataGrid1.BackColor = Color.Red
        MsgBox(msg)
        DataGrid1.BackColor = Color.White
    End Sub

    Private Sub Form1_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        DT_ScanMatNo.Dispose()
        DT_ST_AREA.Dispose()
        ' The scanner is turned off before it is disposed.
        Barcode1.EnableScanner = False
        Barcode1.Dispose()
        Me.Dispose()
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Any dialog result other than OK closes the form before the service URL is set.
            If SelectServerForm.ShowDialog <> Windows.Forms.DialogResult.OK Then
                Me.Close()
                Exit Sub
            End If

            WCFclient.Url = "http://" & DBServer & "/ZALVETIA%20WCF%20Service/ZALVETIA%20WCF%20Service.svc"

            ' The user list is loaded before the user dialog is shown.
            GetUserList()

            WaitDialog.Close()
            If InputUserForm.ShowDialog <> Windows.Forms.DialogResult.OK Then
                Me.Close()
                Exit Sub
            End If

            Cursor.Current = Cursors.WaitCursor
            ' The areas are bound and the scan table is built before the grid is bound to it and
            ' the first area index is set.
            GetSTArea()
            InitScanMatNoDataTable()
            DataGrid1.DataSource = DT_ScanMatNo

            CboSTArea.SelectedIndex = 0

            LblUserID.Text = UserID
            TbxScanData.Focus()

            Barcode1.EnableScanner = True

            Me.WindowState = FormWindowState.Maximized

            WaitDialog.Close()
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            ' Any startup failure closes the form without a message.
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Only successful reads are handled; the text is shown in the box and goes through the same
    ''' path as pressing Enter.
    ''' </summary>
    Private Sub Barcode1_OnRead(ByVal sender As System.Object, ByVal readerData As Symbol.Barcode.ReaderData) Handles Barcode1.OnRead
        If readerData.Result = Results.SUCCESS Then
            Dim msg As String = readerData.Text
            TbxScanData.Text = msg
            DoCheck(msg)
            CountItem()
        End If
    End Sub

    Private Sub BtnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClear.Click
        If MessageBox.Show("Clear All Data in Table?", "Action Confirmation.", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
            ClearForm()
        End If
    End Sub

    Private Sub BtnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDel.Click
        If DataGrid1.CurrentRowIndex = -1 Then
            Exit Sub
        End If
        ' Uses the grid's current index directly as the table row index, so this needs the grid to
        ' show rows in table order.
        Dim row As DataRow = CType(DataGrid1.DataSource, DataTable).Rows(DataGrid1.CurrentRowIndex)
        row.Delete()
        ' AcceptChanges removes the deleted row from the table, so RearrangeItem renumbers only
        ' the rows that remain.
        DT_ScanMatNo.AcceptChanges()
        TbxScanData.Text = ""
        RearrangeItem(DT_ScanMatNo, "ITEM")
        CountItem()
        TbxScanData.Focus()
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        SaveXML()
    End Sub

    Private Sub CboSTArea_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CboSTArea.SelectedIndexChanged
        ' Tag holds the last accepted index. Setting SelectedIndex back to it raises this handler
        ' again, and this check stops that call from prompting a second time.
        If CboSTArea.Tag = CboSTArea.SelectedIndex Then
            Exit Sub
        End If
        If DT_ScanMatNo.Rows.Count > 0 Then
            Dim NewIndex As Integer = CboSTArea.SelectedIndex
            ' Yes saves first and keeps the old area if saving fails or is cancelled. No discards
            ' the rows. Cancel restores the old area.
            Select Case MessageBox.Show("After change ST-Area, Data will be reset. Do you want to Save Data before reset?", "Warning", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button3)
                Case DialogResult.Yes
                    If Not SaveXML() Then
                        CboSTArea.SelectedIndex = CboSTArea.Tag
                        Exit Sub
                    End If
                    ClearForm()
                Case DialogResult.No
                    ClearForm()
                Case DialogResult.Cancel
                    CboSTArea.SelectedIndex = CboSTArea.Tag
                    Exit Sub
            End Select
            ' ClearForm blanks the area; the one just picked is kept.
            CboSTArea.SelectedIndex = NewIndex
        End If
        ' Records the accepted area so a later change can be reverted to it.
        CboSTArea.Tag = CboSTArea.SelectedIndex
    End Sub

    Private Sub TbxScanData_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbxScanData.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim msg As String = TbxScanData.Text
            DoCheck(msg)
            CountItem()
        End If
    End Sub

    Private Sub BtnSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSubmit.Click
        'Return Submit DT to DataBase
        'if OK clear DT_ScanMatNo in Form
        If MessageBox.Show("Submit This Check List?", "Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
            ' The form is cleared only when the service accepts the list; on failure the rows stay
            ' for another try.
            If Submit() Then
                MsgBox("Submit Successfully.")
                ClearForm()
            End If
        End If
    End Sub
End Class
