' Stand-in for the count service that the program calls over SOAP (CSWCFService.CS_WCF_Service).
' Usage: CountService.exe <port> <store file>. It listens on 127.0.0.1:<port>, any path, and answers
' GetUser, CH_ST_GetStockArea and CH_ST_Submit (SOAP 1.1, document/literal wrapped). Its users and
' stock areas come from CountService.xml beside it; each submitted row is appended to the store file
' with its round and user ID.
Imports System.IO
Imports System.Net
Imports System.Xml
Imports System.Xml.Serialization

Public Module Program
    Const Ns As String = "http://tempuri.org/"
    Const SoapNs As String = "http://schemas.xmlsoap.org/soap/envelope/"

    Dim Data As New DataSet
    Dim StoreFile As String

    Public Sub Main(ByVal args() As String)
        Data.ReadXml(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "CountService.xml"))
        Data.Tables("USER").PrimaryKey = New DataColumn() {Data.Tables("USER").Columns("ID")}
        StoreFile = args(1)
        Dim listener As New HttpListener
        listener.Prefixes.Add("http://127.0.0.1:" & args(0) & "/")
        listener.Start()
        Console.WriteLine("Count service listening on http://127.0.0.1:" & args(0) & "/")
        While True
            Answer(listener.GetContext())
        End While
    End Sub

    Private Sub Answer(ByVal context As HttpListenerContext)
        Dim request As New XmlDocument
        request.Load(context.Request.InputStream)
        Dim body As XmlElement = request.GetElementsByTagName("Body", SoapNs)(0)
        Dim operation As XmlElement = body.FirstChild
        context.Response.ContentType = "text/xml; charset=utf-8"
        Dim writer As XmlWriter = XmlWriter.Create(context.Response.OutputStream, New XmlWriterSettings With {.Encoding = New Text.UTF8Encoding(False)})
        writer.WriteStartElement("soap", "Envelope", SoapNs)
        writer.WriteStartElement("Body", SoapNs)
        writer.WriteStartElement(operation.LocalName & "Response", Ns)
        Select Case operation.LocalName
            Case "GetUser"
                WriteTable(writer, "GetUserResult", Data.Tables("USER"))
            Case "CH_ST_GetStockArea"
                WriteTable(writer, "CH_ST_GetStockAreaResult", Data.Tables("CS_ST_AREA"))
            Case "CH_ST_Submit"
                Dim dt As DataTable = TableSerializer("dt").Deserialize(New XmlNodeReader(operation("dt", Ns)))
                Dim errorMsg As String = Submit(dt, operation("Round", Ns).InnerText, operation("UserID", Ns).InnerText)
                writer.WriteElementString("CH_ST_SubmitResult", Ns, (errorMsg = "").ToString.ToLower)
                writer.WriteElementString("ErrorMsg", Ns, errorMsg)
        End Select
        writer.WriteEndDocument()
        writer.Close()
        context.Response.Close()
    End Sub

    Private Sub WriteTable(ByVal writer As XmlWriter, ByVal name As String, ByVal table As DataTable)
        TableSerializer(name).Serialize(writer, table.Copy())
    End Sub

    ''' <summary>
    ''' Reads or writes a DataTable in the element given, as the program's SOAP client does.
    ''' </summary>
    Private Function TableSerializer(ByVal element As String) As XmlSerializer
        Return New XmlSerializer(GetType(DataTable), New XmlRootAttribute(element) With {.Namespace = Ns})
    End Function

    ''' <summary>
    ''' Stores the rows and returns "", or returns the reason that they were refused.
    ''' </summary>
    Private Function Submit(ByVal dt As DataTable, ByVal round As String, ByVal userID As String) As String
        If Data.Tables("USER").Rows.Find(userID) Is Nothing Then
            Return "Unknown user ID: " & userID
        End If
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then
            Return "The check list holds no rows."
        End If
        Using store As New StreamWriter(StoreFile, True)
            For Each row As DataRow In dt.Rows
                store.WriteLine(round & vbTab & userID & vbTab & String.Join(vbTab, row.ItemArray))
            Next
        End Using
        Return ""
    End Function
End Module
