Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WRWSEMAILSTORE
    
    ''' <summary>
    ''' SOAP client proxy for the store service. Each operation has a blocking form plus a Begin/End
    ''' pair, and all three must use the same operation name and argument order.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="WSEMAILSTORESoap", [Namespace]:="http://192.168.2.2/GRWEBSERVICE")>  _
    Public Class WSEMAILSTORE
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        Public Sub New()
            MyBase.New
            ' Default endpoint only. Callers can set Url after construction to point elsewhere.
            Me.Url = "http://203.0.113.10/GRWEBSERVICE/WSEMAILSTORE.asmx"
        End Sub
        
        ''' <summary>
        ''' Document/literal wrapped style, so parameter names become XML element names. Renaming
        ''' DS, ARR or CNTR changes the request the service sees.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://192.168.2.2/GRWEBSERVICE/insertgrstore", RequestNamespace:="http://192.168.2.2/GRWEBSERVICE", ResponseNamespace:="http://192.168.2.2/GRWEBSERVICE", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function insertgrstore(ByRef DS As System.Data.DataSet) As Boolean
            ' Invoke returns the return value first, then ByRef values in parameter order, so
            ' results(1) is the data set echoed back.
            Dim results() As Object = Me.Invoke("insertgrstore", New Object() {DS})
            ' The caller's DS variable is replaced by the response data set, so server-side
            ' changes reach the caller.
            DS = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' DS is ByVal here. The updated data set comes back only through the ByRef parameter of
        ''' Endinsertgrstore.
        ''' </summary>
        Public Function Begininsertgrstore(ByVal DS As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("insertgrstore", New Object() {DS}, callback, asyncState)
        End Function
        
        Public Function Endinsertgrstore(ByVal asyncResult As System.IAsyncResult, ByRef DS As System.Data.DataSet) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            DS = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://192.168.2.2/GRWEBSERVICE/checkVersion", RequestNamespace:="http://192.168.2.2/GRWEBSERVICE", ResponseNamespace:="http://192.168.2.2/GRWEBSERVICE", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function checkVersion() As Integer
            ' A zero-length argument array means the operation takes no parameters. A SOAP fault
            ' surfaces as an exception from Invoke rather than a return value.
            Dim results() As Object = Me.Invoke("checkVersion", New Object(-1) {})
            Return CType(results(0),Integer)
        End Function
        
        Public Function BegincheckVersion(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("checkVersion", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndcheckVersion(ByVal asyncResult As System.IAsyncResult) As Integer
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Integer)
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://192.168.2.2/GRWEBSERVICE/getLatestLists", RequestNamespace:="http://192.168.2.2/GRWEBSERVICE", ResponseNamespace:="http://192.168.2.2/GRWEBSERVICE", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getLatestLists() As System.Data.DataSet
            Dim results() As Object = Me.Invoke("getLatestLists", New Object(-1) {})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Function BegingetLatestLists(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("getLatestLists", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndgetLatestLists(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://192.168.2.2/GRWEBSERVICE/insertgrstore_ARRAYLIST", RequestNamespace:="http://192.168.2.2/GRWEBSERVICE", ResponseNamespace:="http://192.168.2.2/GRWEBSERVICE", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function insertgrstore_ARRAYLIST(ByVal ARR As String, ByVal CNTR As Integer) As Boolean
            ' ARR and CNTR are sent in this order, which must match the service's parameter order.
            Dim results() As Object = Me.Invoke("insertgrstore_ARRAYLIST", New Object() {ARR, CNTR})
            Return CType(results(0),Boolean)
        End Function
        
        Public Function Begininsertgrstore_ARRAYLIST(ByVal ARR As String, ByVal CNTR As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("insertgrstore_ARRAYLIST", New Object() {ARR, CNTR}, callback, asyncState)
        End Function
        
        Public Function Endinsertgrstore_ARRAYLIST(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
    End Class
End Namespace
