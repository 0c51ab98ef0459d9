Imports System.Threading
Imports CS_CheckStock_MC3100_WCF

<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program as its user would: it starts the main form through the count service stand-in
''' and answers each modal box that the program opens, in the order queued, from a timer.
''' </summary>
Public Module UI
    Public ReadOnly Said As New List(Of String)
    Private ReadOnly Answers As New Queue(Of Action(Of Form))
    Private WithEvents Ticker As New System.Windows.Forms.Timer With {.Interval = 50}
    Private Answered As Form

    ''' <summary>
    ''' Queues the answer to the next box: types into its text box, if given, then clicks the button.
    ''' A box that opens with no answer queued is closed, and what it said is kept all the same.
    ''' </summary>
    Public Sub Answer(ByVal button As String, Optional ByVal typed As String = Nothing)
        Answers.Enqueue(Sub(box)
                            If typed IsNot Nothing Then box.Controls.OfType(Of TextBox).First().Text = typed
                            box.Controls.OfType(Of Button).First(Function(b) b.Text = button).PerformClick()
                        End Sub)
    End Sub

    Private Sub Ticker_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Ticker.Tick
        Dim box As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal)
        If box Is Nothing OrElse box Is Answered Then Exit Sub
        Answered = box
        Dim text = box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Said.Add(If(text Is Nothing, box.Text, text.GetValue(box)))
        ' The answer runs after this tick, so that a box that it opens is answered by the next one.
        box.BeginInvoke(If(Answers.Count > 0, Answers.Dequeue(), Sub(b As Form) b.Close()), box)
    End Sub

    ''' <summary>
    ''' Opens Form1 as My.Application does, on the service stand-in, logged in as the user given;
    ''' the buttons given then answer the boxes that follow the login.
    ''' </summary>
    Public Function Start(Optional ByVal user As String = "U001", Optional ByVal thenClick() As String = Nothing) As Form1
        SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext)
        Said.Clear()
        Answers.Clear()
        Answered = Nothing
        Ticker.Start()
        Answer("OK", "127.0.0.1:" & Service.Port)
        Answer("OK", user)
        For Each button In If(thenClick, New String() {})
            Answer(button)
        Next
        Dim form As Form1 = CS_CheckStock_MC3100_WCF.My.MyProject.Forms.Form1
        form.Show()
        Return form
    End Function

    ''' <summary>
    ''' Picks a round and an ST area, as the checker must before a scan.
    ''' </summary>
    Public Function StartCount() As Form1
        Dim form As Form1 = Start()
        form.CboRound.SelectedIndex = 0
        form.CboSTArea.SelectedIndex = 1
        Return form
    End Function

    ''' <summary>
    ''' Scans an FG and an MC2D label in A01 and saves the list to a new folder.
    ''' </summary>
    Public Function SavedCount() As Form1
        Dim form = StartCount()
        Scan(form, "00050120P001234")
        Scan(form, "MAT2D;M-100;x;x;x;x;12;340")
        form.SaveFileDialog1.InitialDirectory = NewFolder()
        Answer("Save")
        Answer("OK")
        form.BtnSave.PerformClick()
        Return form
    End Function

    ''' <summary>
    ''' Types a label into the scan box and presses Enter.
    ''' </summary>
    Public Sub Scan(ByVal form As Form1, ByVal label As String)
        form.TbxScanData.Text = label
        GetType(Form1).GetMethod("TbxScanData_KeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) _
            .Invoke(form, New Object() {form.TbxScanData, New KeyEventArgs(Keys.Enter)})
    End Sub

    Public Function NewFolder() As String
        Return IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())).FullName
    End Function

    Public Function Rows(ByVal form As Form1) As DataRowCollection
        Return CType(form.DataGrid1.DataSource, DataTable).Rows
    End Function

    ''' <summary>
    ''' Runs the message loop until the condition holds, for ten seconds at the most.
    ''' </summary>
    Public Sub WaitFor(ByVal condition As Func(Of Boolean))
        Dim limit As Date = Date.Now.AddSeconds(10)
        While Not condition() AndAlso Date.Now < limit
            Application.DoEvents()
            Thread.Sleep(10)
        End While
    End Sub
End Module

''' <summary>
''' The count service stand-in, started once on a free loopback port; submitted rows go to Store.
''' </summary>
Public Module Service
    Public ReadOnly Store As String = IO.Path.GetTempFileName()
    Public ReadOnly Port As Integer

    Sub New()
        Dim probe As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        probe.Start()
        Port = CType(probe.LocalEndpoint, Net.IPEndPoint).Port
        probe.Stop()
        Dim server As New Thread(Sub() CountService.Program.Main(New String() {Port.ToString, Store}))
        server.IsBackground = True
        server.Start()
        Thread.Sleep(500)
    End Sub
End Module
