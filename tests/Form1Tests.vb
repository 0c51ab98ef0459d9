Imports Xunit

''' <summary>
''' Each test drives Form1 through the UI module: modal boxes are answered from the queue that
''' Answer fills, so answers are queued before the action that opens the box, and Said.Skip(2) drops
''' the Select Server and Login boxes that every Start records.
''' </summary>
Public Class Form1Tests
    <Fact>
    Public Sub ScansEachLabelTypeIntoNumberedRowsAndCounts()
        ' StartCount has already picked the first round and stock area A01, which is why every
        ' expected row ends in A01.
        Dim form = StartCount()
        Scan(form, "00050120P001234")
        Scan(form, "001000250AB-12-3")
        Scan(form, "PACK2D;x;P-200;x;x;x;x;3;45")
        Scan(form, "PACK2D;F-1;b;c;d;e;f;g;2;30;k;l;m;n;o;p")
        Scan(form, "MAT2D;M-100;x;x;x;x;12;340")
        Scan(form, "SEMI2D;1;2;3;4;5;6;7;8;9;10;11;S-300;13;14;15;16;17;7;70")
        ' ITEM counts up from 1 in scan order; the counters below show MC, MC2D and SEMI2D rows
        ' counted as MC (3) and FG and the two FG2D rows as FG (3).
        Dim expected = New String() {"1 FG P001234 5 120 A01", "2 MC AB-12-3 10 250 A01", "3 FG2D P-200 3 45 A01",
                                     "4 FG2D F-1 2 30 A01", "5 MC2D M-100 12 340 A01", "6 SEMI2D S-300 7 70 A01"}
        Assert.Equal(expected, Rows(form).Cast(Of DataRow).Select(Function(r) String.Join(" ", r("ITEM"), r("TAG"), r("MAT_NO"), r("QTY"), r("WT"), r("ST_AREA"))))
        Assert.Equal("3MC", form.LblCountMC.Text)
        Assert.Equal("3FG", form.LblCountFG.Text)
        ' No box opened during the six scans, so each label was taken without a warning.
        Assert.Empty(Said.Skip(2))
        form.Close()
    End Sub

    <Fact>
    Public Sub RefusesDuplicateAndUnknownLabels()
        Dim form = StartCount()
        Scan(form, "MAT2D;M-100;x;x;x;x;12;340")
        ' This OK answers the "Duplicated Scan." box that the next scan opens; queued after the
        ' scan it would come too late, because the scan waits while the box is modal.
        Answer("OK")
        ' Same MAT_NO as the first label with other fields changed, and it is still refused as a
        ' duplicate.
        Scan(form, "MAT2D;M-100;other;x;x;x;1;1")
        Answer("OK")
        Scan(form, "ABC")
        Assert.Equal(New String() {"Duplicated Scan.", "Unknow Label Type."}, Said.Skip(2))
        Assert.Equal(1, Rows(form).Count)
        Assert.Equal("1MC", form.LblCountMC.Text)
        form.Close()
    End Sub

    <Fact>
    Public Sub RefusesScansBeforeRoundAndStockArea()
        Dim form = Start()
        ' The first scan has neither round nor area; after the round is picked, CboSTArea is still
        ' on its blank first entry, which gives the second message.
        Answer("OK")
        Scan(form, "00050120P001234")
        form.CboRound.SelectedIndex = 0
        Answer("OK")
        Scan(form, "00050120P001234")
        Assert.Equal(New String() {"Please select Round first.", "Please select ST-Area first."}, Said.Skip(2))
        Assert.Equal(0, Rows(form).Count)
        form.Close()
    End Sub

    <Fact>
    Public Sub DeleteRenumbersAndRecounts()
        Dim form = StartCount()
        Scan(form, "00050120P001234")
        Scan(form, "001000250AB-12-3")
        Scan(form, "MAT2D;M-100;x;x;x;x;12;340")
        ' Deleting row 0, the FG label, leaves the others renumbered 1 and 2 rather than 2 and 3,
        ' and the FG counter back at 0.
        form.DataGrid1.CurrentRowIndex = 0
        form.BtnDel.PerformClick()
        Assert.Equal(New Object() {1, 2}, Rows(form).Cast(Of DataRow).Select(Function(r) r("ITEM")))
        Assert.Equal(New Object() {"AB-12-3", "M-100"}, Rows(form).Cast(Of DataRow).Select(Function(r) r("MAT_NO")))
        Assert.Equal("0FG", form.LblCountFG.Text)
        Assert.Equal("2MC", form.LblCountMC.Text)
        form.Close()
    End Sub

    <Fact>
    Public Sub ClearEmptiesTheList()
        Dim form = StartCount()
        Scan(form, "00050120P001234")
        ' Yes answers the confirmation; after the clear the area returns to index 0, the blank
        ' entry that heads the list.
        Answer("Yes")
        form.BtnClear.PerformClick()
        Assert.Equal("Clear All Data in Table?", Said.Last())
        Assert.Equal(0, Rows(form).Count)
        Assert.Equal("0FG", form.LblCountFG.Text)
        Assert.Equal(0, form.CboSTArea.SelectedIndex)
        form.Close()
    End Sub

    <Fact>
    Public Sub SaveWritesXmlWithItsSchemaAndEnablesSubmit()
        Dim form = SavedCount()
        Assert.Equal("Save File Completed", Said.Last())
        Assert.True(form.BtnSubmit.Enabled)
        Dim saved As New DataTable
        ' SavedCount saved into a new folder, so Single finds just this file; DataTable.ReadXml
        ' needs a schema in the file to set the table name, column types and key, so these checks
        ' show the schema was written with the data.
        saved.ReadXml(IO.Directory.GetFiles(form.SaveFileDialog1.InitialDirectory, "A01-*.xml").Single())
        Assert.Equal("CS_CHECKSTOCK", saved.TableName)
        Assert.Equal(GetType(Integer), saved.Columns("ITEM").DataType)
        Assert.Equal("MAT_NO", saved.PrimaryKey.Single().ColumnName)
        Assert.Equal(New Object() {"P001234", "M-100"}, saved.Rows.Cast(Of DataRow).Select(Function(r) r("MAT_NO")))
        form.Close()
    End Sub

    <Fact>
    Public Sub ChangingStockAreaWithRowsAsksFirst()
        Dim form = StartCount()
        Scan(form, "00050120P001234")
        ' Cancel on the reset warning puts the selection back on A01 and keeps the row.
        Answer("Cancel")
        form.CboSTArea.SelectedIndex = 2
        Assert.Equal(1, form.CboSTArea.SelectedIndex)
        Assert.Equal(1, Rows(form).Count)

        ' No changes the area and drops the row without saving.
        Answer("No")
        form.CboSTArea.SelectedIndex = 2
        Assert.Equal(0, Rows(form).Count)

        ' With no rows this change opens no warning; the four warnings counted at the end come
        ' from the Cancel, No, Yes-then-Cancel and Yes-then-Save changes.
        form.CboSTArea.SelectedIndex = 1
        Scan(form, "00050120P001234")
        ' Yes leads to the save dialog, and Cancel there keeps A01 and the row, as a plain Cancel
        ' does.
        Answer("Yes")
        Answer("Cancel")
        form.CboSTArea.SelectedIndex = 3
        Assert.Equal(1, form.CboSTArea.SelectedIndex)
        Assert.Equal(1, Rows(form).Count)

        form.SaveFileDialog1.InitialDirectory = NewFolder()
        ' Yes, then Save in the file dialog, then OK on the completion box; the rows are cleared
        ' only once the file is written.
        Answer("Yes")
        Answer("Save")
        Answer("OK")
        form.CboSTArea.SelectedIndex = 3
        Assert.Equal("Save File Completed", Said.Last())
        Assert.Single(IO.Directory.GetFiles(form.SaveFileDialog1.InitialDirectory))
        Assert.Equal(0, Rows(form).Count)
        Assert.Equal(4, Said.Where(Function(s) s.StartsWith("After change ST-Area, Data will be reset.")).Count())
        form.Close()
    End Sub

    <Fact>
    Public Sub ScannerLineAddsARow()
        Dim scanner As New ScannerInput
        Dim keyboard = Console.In
        ' The stub Barcode reads from whatever Console.In is when the scanner is first enabled, so
        ' this input must be in place while the form starts; restoring the keyboard afterwards
        ' does not move the reader.
        Console.SetIn(scanner)
        Dim form = StartCount()
        Console.SetIn(keyboard)
        scanner.Lines.Add("MAT2D;M-100;x;x;x;x;12;340")
        ' The stub posts each line to the UI thread, so WaitFor must pump messages before the row
        ' appears.
        WaitFor(Function() Rows(form).Count = 1)
        Assert.Equal("M-100", Rows(form)(0)("MAT_NO"))
        Assert.Equal("MAT2D;M-100;x;x;x;x;12;340", form.TbxScanData.Text)
        Assert.Equal("1MC", form.LblCountMC.Text)
        form.Close()
    End Sub

    ''' <summary>
    ''' The program's standard input: each line added is read as one scan.
    ''' </summary>
    Private Class ScannerInput
        Inherits IO.TextReader
        ''' <summary>
        ''' Take blocks the stub's reader thread until a line is added and never returns Nothing, so
        ''' the reading never ends on its own.
        ''' </summary>
        Public ReadOnly Lines As New Concurrent.BlockingCollection(Of String)

        Public Overrides Function ReadLine() As String
            Return Lines.Take()
        End Function
    End Class
End Class
