' Calls a remote SOAP service over HTTP. Each remote operation appears as a blocking method and a
' Begin/End pair. All of them pack their arguments into an Object array, in parameter order, and
' pass it with the operation name to the inherited Invoke, BeginInvoke or EndInvoke of
' SoapHttpClientProtocol. The base class serializes the array into a document-literal wrapped
' request, posts it to Url, and returns the response values as an array whose first element is the
' return value. Base-class state such as Url is shared by every operation, and each End call needs
' the IAsyncResult from its own Begin call.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace CSWCFService
    
    ''' <summary>
    ''' The binding name and namespace here must match the ones the service publishes, since they
    ''' decide the XML element names the base class writes and expects. DebuggerStepThrough makes
    ''' the debugger step over these methods instead of into them.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="BasicHttpBinding_ICS_WCF_Service", [Namespace]:="http://tempuri.org/")>  _
    Public Class CS_WCF_Service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' The endpoint address is fixed here, but Url can be reassigned after construction,
        ''' because each call reads Url when it is sent.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.Url = "http://server.example/CS%20WCF%20Service/CS%20WCF%20Service.svc"
        End Sub
        
        ''' <summary>
        ''' The action string goes out as the SOAPAction header. Literal with Wrapped puts the
        ''' parameters inside an element named after the operation in the request namespace, so
        ''' renaming a parameter changes the XML the server receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICS_WCF_Service/GetUser", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetUser() As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> System.Data.DataTable
            ' Invoke finds this method by the name given in the string, so renaming the VB method
            ' without changing the string breaks the call. New Object(-1) {} is an empty array,
            ' meaning the operation has no parameters.
            Dim results() As Object = Me.Invoke("GetUser", New Object(-1) {})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        ''' <summary>
        ''' Returns at once without waiting for the response. The callback runs when the call
        ''' completes, and asyncState comes back as the AsyncState of the IAsyncResult.
        ''' </summary>
        Public Function BeginGetUser(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetUser", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetUser(ByVal asyncResult As System.IAsyncResult) As System.Data.DataTable
            ' EndInvoke waits if the call has not finished yet. It rethrows any SOAP fault or
            ' transport error here, not in the Begin call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICS_WCF_Service/MC_CL_GetMCbyIN_NO", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MC_CL_GetMCbyIN_NO(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal InNo As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> System.Data.DataTable
            ' Because InNo is marked nullable, passing Nothing sends a nil element instead of
            ' leaving the element out.
            Dim results() As Object = Me.Invoke("MC_CL_GetMCbyIN_NO", New Object() {InNo})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        Public Function BeginMC_CL_GetMCbyIN_NO(ByVal InNo As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("MC_CL_GetMCbyIN_NO", New Object() {InNo}, callback, asyncState)
        End Function
        
        Public Function EndMC_CL_GetMCbyIN_NO(ByVal asyncResult As System.IAsyncResult) As System.Data.DataTable
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICS_WCF_Service/MC_CL_Submit", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MC_CL_Submit(ByVal dt As System.Data.DataTable, ByVal UserID As String) As Boolean
            ' The array order {dt, UserID} must follow the parameter order above, because the base
            ' class pairs array elements with parameters by position.
            Dim results() As Object = Me.Invoke("MC_CL_Submit", New Object() {dt, UserID})
            ' CType unboxes the first response value. For example, a response of true gives
            ' results = {True}, and the method returns True.
            Return CType(results(0),Boolean)
        End Function
        
        Public Function BeginMC_CL_Submit(ByVal dt As System.Data.DataTable, ByVal UserID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("MC_CL_Submit", New Object() {dt, UserID}, callback, asyncState)
        End Function
        
        Public Function EndMC_CL_Submit(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Same call pattern as the other single-string lookups: AssetCode is sent as a nullable
        ''' element, and a DataTable, or Nothing, is returned.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICS_WCF_Service/ASS_CH_GetAssetByAssetCode", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ASS_CH_GetAssetByAssetCode(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal AssetCode As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> System.Data.DataTable
            Dim results() As Object = Me.Invoke("ASS_CH_GetAssetByAssetCode", New Object() {AssetCode})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        Public Function BeginASS_CH_GetAssetByAssetCode(ByVal AssetCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ASS_CH_GetAssetByAssetCode", New Object() {AssetCode}, callback, asyncState)
        End Function
        
        Public Function EndASS_CH_GetAssetByAssetCode(ByVal asyncResult As System.IAsyncResult) As System.Data.DataTable
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        ''' <summary>
        ''' Dep is sent by position as the only parameter, and a nil response gives Nothing.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICS_WCF_Service/ASS_CH_GetAssetByDepartment", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ASS_CH_GetAssetByDepartment(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Dep As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> System.Data.DataTable
            Dim results() As Object = Me.Invoke("ASS_CH_GetAssetByDepartment", New Object() {Dep})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        Public Function BeginASS_CH_GetAssetByDepartment(ByVal Dep As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ASS_CH_GetAssetByDepartment", New Object() {Dep}, callback, asyncState)
        End Function
        
        Public Function EndASS_CH_GetAssetByDepartment(ByVal asyncResult As System.IAsyncResult) As System.Data.DataTable
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        ''' <summary>
        ''' Takes no parameters, so an empty argument array is sent, as for GetUser.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICS_WCF_Service/CH_ST_GetStockArea", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CH_ST_GetStockArea() As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> System.Data.DataTable
            Dim results() As Object = Me.Invoke("CH_ST_GetStockArea", New Object(-1) {})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        Public Function BeginCH_ST_GetStockArea(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CH_ST_GetStockArea", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndCH_ST_GetStockArea(ByVal asyncResult As System.IAsyncResult) As System.Data.DataTable
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICS_WCF_Service/CH_ST_Submit", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CH_ST_Submit(ByVal dt As System.Data.DataTable, ByVal Round As String, ByVal UserID As String, ByRef ErrorMsg As String) As Boolean
            ' The current ErrorMsg value is sent as the fourth request part, so whatever the
            ' caller left in it goes to the server.
            Dim results() As Object = Me.Invoke("CH_ST_Submit", New Object() {dt, Round, UserID, ErrorMsg})
            ' results(0) holds the return value and results(1) the returned ErrorMsg. For example,
            ' a response of false with message "m" gives {False, "m"}, so ErrorMsg becomes "m" and
            ' the method returns False.
            ErrorMsg = CType(results(1),String)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' ErrorMsg is ByVal here because a Begin call cannot write back to the caller. The
        ''' returned message is delivered through EndCH_ST_Submit.
        ''' </summary>
        Public Function BeginCH_ST_Submit(ByVal dt As System.Data.DataTable, ByVal Round As String, ByVal UserID As String, ByVal ErrorMsg As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CH_ST_Submit", New Object() {dt, Round, UserID, ErrorMsg}, callback, asyncState)
        End Function
        
        Public Function EndCH_ST_Submit(ByVal asyncResult As System.IAsyncResult, ByRef ErrorMsg As String) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Read results(1) before returning, or the message the server sent back is lost.
            ErrorMsg = CType(results(1),String)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Like CH_ST_GetStockArea, it sends no parameters and returns the table from results(0).
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICS_WCF_Service/ASS_CH_GetDepartment", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ASS_CH_GetDepartment() As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> System.Data.DataTable
            Dim results() As Object = Me.Invoke("ASS_CH_GetDepartment", New Object(-1) {})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        Public Function BeginASS_CH_GetDepartment(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ASS_CH_GetDepartment", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndASS_CH_GetDepartment(ByVal asyncResult As System.IAsyncResult) As System.Data.DataTable
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICS_WCF_Service/ASS_CH_Submit", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ASS_CH_Submit(ByVal dt As System.Data.DataTable, ByVal UserID As String, ByRef ErrorMsg As String) As Boolean
            Dim results() As Object = Me.Invoke("ASS_CH_Submit", New Object() {dt, UserID, ErrorMsg})
            ErrorMsg = CType(results(1),String)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' The ErrorMsg passed here is only the outgoing value. Get the server's message from the
        ''' ByRef parameter of EndASS_CH_Submit.
        ''' </summary>
        Public Function BeginASS_CH_Submit(ByVal dt As System.Data.DataTable, ByVal UserID As String, ByVal ErrorMsg As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ASS_CH_Submit", New Object() {dt, UserID, ErrorMsg}, callback, asyncState)
        End Function
        
        Public Function EndASS_CH_Submit(ByVal asyncResult As System.IAsyncResult, ByRef ErrorMsg As String) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Index 1 is the returned ErrorMsg, as in EndCH_ST_Submit, because it is the only
            ' ByRef parameter.
            ErrorMsg = CType(results(1),String)
            Return CType(results(0),Boolean)
        End Function
    End Class
    
End Namespace
