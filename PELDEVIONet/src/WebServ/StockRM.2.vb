' Wraps a set of remote SOAP operations as typed methods on an HTTP client proxy, offering each
' operation as a blocking call plus a Begin/End pair for asynchronous use. Each blocking method
' packs its arguments into an object array in the operation's parameter order and hands it to the
' inherited Invoke, which serializes the request, posts it and returns the response values as an
' array whose first slot holds the result. Each Begin method starts the same request through
' BeginInvoke and returns an IAsyncResult. That result must later be passed to the matching End
' method, which calls EndInvoke to collect the array or rethrow the call's failure. The endpoint
' address, credentials and timeout used by every call come from the inherited state of the proxy
' instance.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WebServ
    
    Partial Public Class StockRM
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Starts the GetMarketinfo operation without blocking the caller. BeginInvoke finds the
        ''' operation's SOAP metadata by reading the method named GetMarketinfo in this class, so
        ''' that method and its attribute must keep exactly that name. callback runs once the
        ''' response arrives, and asyncState is handed back through the result's AsyncState
        ''' property.
        ''' </summary>
        Public Function BeginGetMarketinfo(ByVal securities As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The one-element array carries securities as the only request parameter. Its length
            ' and order must match the parameters of the GetMarketinfo method, since the
            ' serializer maps array slots to parameters by position.
            Return Me.BeginInvoke("GetMarketinfo", New Object() {securities}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must receive the IAsyncResult returned by BeginGetMarketinfo on this same proxy
        ''' instance. Passing one from a different operation or instance makes EndInvoke throw
        ''' rather than return a result.
        ''' </summary>
        Public Function EndGetMarketinfo(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke blocks until the request completes if it has not finished yet. It also
            ' rethrows any SOAP fault or transport failure raised during the call, so errors
            ' surface here rather than in the callback.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Slot 0 holds the operation's return value. With Option Strict Off, CType converts
            ' the Object to String, and an absent value comes back as Nothing rather than an empty
            ' string.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The attribute supplies the SOAPAction header and the request and response namespaces.
        ''' Literal use with Wrapped style means the parameters travel as child elements of an
        ''' element named after the operation, written by XmlSerializer rather than by SOAP
        ''' encoding. Changing either namespace makes proxy and service disagree on element names.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetOutAmount", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetOutAmount(ByVal accode As String) As String
            ' Invoke blocks until the response is read. A SOAP fault from the server surfaces as a
            ' SoapException and a network failure as a WebException, and neither is caught here,
            ' so callers must handle both.
            Dim results() As Object = Me.Invoke("GetOutAmount", New Object() {accode})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Same request as GetOutAmount with accode as the sole parameter, but it returns at once.
        ''' The result must be redeemed with EndGetOutAmount.
        ''' </summary>
        Public Function BeginGetOutAmount(ByVal accode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetOutAmount", New Object() {accode}, callback, asyncState)
        End Function
        
        Public Function EndGetOutAmount(ByVal asyncResult As System.IAsyncResult) As String
            ' If the call failed, the stored exception is thrown at this point rather than when
            ' BeginGetOutAmount ran.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The operation takes no parameters, so the wrapper element in the request body is empty
        ''' apart from its name and namespace.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetBrokerName", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetBrokerName() As String
            ' New Object(-1) {} builds a zero-length array, because an upper bound of -1 gives no
            ' elements. This matches the parameterless signature, so nothing is serialized inside
            ' the wrapper.
            Dim results() As Object = Me.Invoke("GetBrokerName", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetBrokerName(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same empty argument array as the blocking call. Only callback and
            ' asyncState differ from GetBrokerName.
            Return Me.BeginInvoke("GetBrokerName", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetBrokerName(ByVal asyncResult As System.IAsyncResult) As String
            ' For a parameterless operation the response still comes back as an array, with the
            ' return value in slot 0.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Unlike most operations here, this one is declared to return Object. The response element
        ''' is therefore deserialized without a fixed schema type.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/UpdateVersion", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateVersion(ByVal userid As String, ByVal version As String) As Object
            ' Two parameters go in the order userid, then version. Swapping them in the array
            ' would send each value under the other parameter's element name.
            Dim results() As Object = Me.Invoke("UpdateVersion", New Object() {userid, version})
            ' The result is returned uncast as Object, so callers get whatever the deserializer
            ' produced and must check its runtime type before converting it.
            Return results(0)
        End Function
        
        Public Function BeginUpdateVersion(ByVal userid As String, ByVal version As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Argument order must stay identical to the array in UpdateVersion so that both paths
            ' send the same request shape.
            Return Me.BeginInvoke("UpdateVersion", New Object() {userid, version}, callback, asyncState)
        End Function
        
        Public Function EndUpdateVersion(ByVal asyncResult As System.IAsyncResult) As Object
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the raw Object from slot 0 with no conversion, mirroring UpdateVersion.
            Return results(0)
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/CheckDealer", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckDealer(ByVal userid As String) As String
            ' userid is the only request parameter. The reply is read as a string.
            Dim results() As Object = Me.Invoke("CheckDealer", New Object() {userid})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginCheckDealer(ByVal userid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Pairs with EndCheckDealer. Several requests may be outstanding at once, each told
            ' apart by its own IAsyncResult.
            Return Me.BeginInvoke("CheckDealer", New Object() {userid}, callback, asyncState)
        End Function
        
        Public Function EndCheckDealer(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' CheckDealer2 is a separate operation with its own SOAPAction. It takes the same single
        ''' userid parameter as CheckDealer, but calls are not interchangeable because the action
        ''' name differs.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/CheckDealer2", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckDealer2(ByVal userid As String) As String
            ' The operation name string must match the method name CheckDealer2 exactly, since
            ' Invoke looks up the method's attribute by that name.
            Dim results() As Object = Me.Invoke("CheckDealer2", New Object() {userid})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginCheckDealer2(ByVal userid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CheckDealer2", New Object() {userid}, callback, asyncState)
        End Function
        
        Public Function EndCheckDealer2(ByVal asyncResult As System.IAsyncResult) As String
            ' Collects the response of a BeginCheckDealer2 call, rethrowing its failure if it had
            ' one.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/CheckAEVersion", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckAEVersion(ByVal userid As String) As String
            ' Sends userid alone and returns the reply converted to String.
            Dim results() As Object = Me.Invoke("CheckAEVersion", New Object() {userid})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginCheckAEVersion(ByVal userid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts CheckAEVersion asynchronously. The callback may run on a worker thread, so
            ' code in it should not touch UI controls directly.
            Return Me.BeginInvoke("CheckAEVersion", New Object() {userid}, callback, asyncState)
        End Function
        
        Public Function EndCheckAEVersion(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetChineseName", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetChineseName() As String
            ' Takes no arguments and returns the server's string reply.
            Dim results() As Object = Me.Invoke("GetChineseName", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetChineseName(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Empty argument array, as in the blocking version.
            Return Me.BeginInvoke("GetChineseName", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetChineseName(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' inputnumber is declared Long, so it is serialized as an xsd:long element rather than an
        ''' int.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetSystemMsg", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSystemMsg(ByVal inputnumber As Long) As String
            ' Boxing the Long into the Object array keeps its 64-bit type. The serializer uses the
            ' method's declared parameter type, not the boxed value, to pick the element type.
            Dim results() As Object = Me.Invoke("GetSystemMsg", New Object() {inputnumber})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetSystemMsg(ByVal inputnumber As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Long argument is boxed the same way as in GetSystemMsg.
            Return Me.BeginInvoke("GetSystemMsg", New Object() {inputnumber}, callback, asyncState)
        End Function
        
        Public Function EndGetSystemMsg(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetAgreement", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAgreement() As String
            ' Parameterless call; the reply string is returned as received.
            Dim results() As Object = Me.Invoke("GetAgreement", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetAgreement(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins GetAgreement with no arguments.
            Return Me.BeginInvoke("GetAgreement", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetAgreement(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetMessage", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMessage() As String
            ' Parameterless call returning the reply in slot 0.
            Dim results() As Object = Me.Invoke("GetMessage", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetMessage(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins GetMessage with no arguments.
            Return Me.BeginInvoke("GetMessage", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetMessage(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetDefaultContracts", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDefaultContracts() As String
            ' Parameterless call returning a string reply.
            Dim results() As Object = Me.Invoke("GetDefaultContracts", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetDefaultContracts(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins GetDefaultContracts with no arguments.
            Return Me.BeginInvoke("GetDefaultContracts", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetDefaultContracts(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetLatestVersion", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetLatestVersion(ByVal userid As String) As String
            ' userid is the single parameter sent.
            Dim results() As Object = Me.Invoke("GetLatestVersion", New Object() {userid})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetLatestVersion(ByVal userid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins GetLatestVersion with userid.
            Return Me.BeginInvoke("GetLatestVersion", New Object() {userid}, callback, asyncState)
        End Function
        
        Public Function EndGetLatestVersion(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetDealerAE", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDealerAE(ByVal userid As String) As String
            ' userid is the single parameter sent.
            Dim results() As Object = Me.Invoke("GetDealerAE", New Object() {userid})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetDealerAE(ByVal userid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins GetDealerAE with userid.
            Return Me.BeginInvoke("GetDealerAE", New Object() {userid}, callback, asyncState)
        End Function
        
        Public Function EndGetDealerAE(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' stockcode is an Integer here and is serialized as xsd:int. Callers holding a string code
        ''' must convert it first, and values beyond Int32 range cannot be passed.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetLastPrice", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetLastPrice(ByVal stockcode As Integer) As String
            ' The boxed Integer fills the one parameter slot.
            Dim results() As Object = Me.Invoke("GetLastPrice", New Object() {stockcode})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetLastPrice(ByVal stockcode As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same single Integer argument as GetLastPrice.
            Return Me.BeginInvoke("GetLastPrice", New Object() {stockcode}, callback, asyncState)
        End Function
        
        Public Function EndGetLastPrice(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Returns Integer instead of String, so the response element is read as xsd:int during
        ''' deserialization inside Invoke. A non-integer reply fails there rather than at the cast.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetHSIClosing", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetHSIClosing() As Integer
            Dim results() As Object = Me.Invoke("GetHSIClosing", New Object(-1) {})
            ' Slot 0 already holds a boxed Integer, and CType only unboxes it. For example, a
            ' reply of 17 arrives as the array {17} and the method returns 17.
            Return CType(results(0),Integer)
        End Function
        
        Public Function BeginGetHSIClosing(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetHSIClosing", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The End method must also be typed Integer so that the asynchronous path reads the same
        ''' response shape as GetHSIClosing.
        ''' </summary>
        Public Function EndGetHSIClosing(ByVal asyncResult As System.IAsyncResult) As Integer
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Unboxes slot 0 exactly as the blocking version does.
            Return CType(results(0),Integer)
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/Get52HighLow", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Get52HighLow(ByVal sctycode As Integer) As String
            ' sctycode is an Integer and is sent as the only parameter.
            Dim results() As Object = Me.Invoke("Get52HighLow", New Object() {sctycode})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGet52HighLow(ByVal sctycode As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins Get52HighLow with the Integer code.
            Return Me.BeginInvoke("Get52HighLow", New Object() {sctycode}, callback, asyncState)
        End Function
        
        Public Function EndGet52HighLow(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Takes five parameters. StartTime and EndTime are Date values written as xsd:dateTime
        ''' text, and StartSeq is a Long written as xsd:long.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetHisData", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetHisData(ByVal Symbol As String, ByVal STypeNo As String, ByVal StartTime As Date, ByVal EndTime As Date, ByVal StartSeq As Long) As String
            ' Array positions 0 through 4 hold Symbol, STypeNo, StartTime, EndTime and StartSeq.
            ' This order must match the method's parameter list, because each slot is written
            ' under the element name of the parameter at the same position.
            Dim results() As Object = Me.Invoke("GetHisData", New Object() {Symbol, STypeNo, StartTime, EndTime, StartSeq})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetHisData(ByVal Symbol As String, ByVal STypeNo As String, ByVal StartTime As Date, ByVal EndTime As Date, ByVal StartSeq As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same five-element array as GetHisData, followed by callback and asyncState.
            Return Me.BeginInvoke("GetHisData", New Object() {Symbol, STypeNo, StartTime, EndTime, StartSeq}, callback, asyncState)
        End Function
        
        Public Function EndGetHisData(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetMinHisData", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMinHisData(ByVal ContCode As String, ByVal StartTime As Date, ByVal EndTime As Date, ByVal StartSeq As Long) As String
            ' Four slots in the order ContCode, StartTime, EndTime, StartSeq. Unlike GetHisData,
            ' there is no type-number parameter.
            Dim results() As Object = Me.Invoke("GetMinHisData", New Object() {ContCode, StartTime, EndTime, StartSeq})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetMinHisData(ByVal ContCode As String, ByVal StartTime As Date, ByVal EndTime As Date, ByVal StartSeq As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Must mirror the four-element array in GetMinHisData.
            Return Me.BeginInvoke("GetMinHisData", New Object() {ContCode, StartTime, EndTime, StartSeq}, callback, asyncState)
        End Function
        
        Public Function EndGetMinHisData(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetTime", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTime() As String
            ' Parameterless call. The time comes back as a String, not a Date, so callers parse it
            ' themselves.
            Dim results() As Object = Me.Invoke("GetTime", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetTime(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins GetTime with no arguments.
            Return Me.BeginInvoke("GetTime", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetTime(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetDate", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDate() As String
            ' Parameterless call. The date is returned as a String, not a Date value.
            Dim results() As Object = Me.Invoke("GetDate", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetDate(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins GetDate with no arguments.
            Return Me.BeginInvoke("GetDate", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetDate(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetHSIWarrant", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetHSIWarrant() As String
            ' Parameterless call returning the reply string.
            Dim results() As Object = Me.Invoke("GetHSIWarrant", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetHSIWarrant(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins GetHSIWarrant with no arguments.
            Return Me.BeginInvoke("GetHSIWarrant", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetHSIWarrant(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The largest request in the proxy, with seven parameters. orderqty is a Long, orderprice
        ''' a Double sent as xsd:double, and the rest are strings apart from the Integer sctycode.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/InputIPO", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InputIPO(ByVal accode As String, ByVal sctycode As Integer, ByVal ordertype As String, ByVal orderqty As Long, ByVal orderprice As Double, ByVal aecode As String, ByVal inputer As String) As String
            ' Slots 0 through 6 hold accode, sctycode, ordertype, orderqty, orderprice, aecode and
            ' inputer. Reordering any of them sends values under the wrong element names without
            ' any compile-time error.
            Dim results() As Object = Me.Invoke("InputIPO", New Object() {accode, sctycode, ordertype, orderqty, orderprice, aecode, inputer})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginInputIPO(ByVal accode As String, ByVal sctycode As Integer, ByVal ordertype As String, ByVal orderqty As Long, ByVal orderprice As Double, ByVal aecode As String, ByVal inputer As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The seven-element array must stay in step with InputIPO whenever either changes.
            Return Me.BeginInvoke("InputIPO", New Object() {accode, sctycode, ordertype, orderqty, orderprice, aecode, inputer}, callback, asyncState)
        End Function
        
        Public Function EndInputIPO(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Returns Object like UpdateVersion, so no string conversion is applied to the reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/DeleteIPO", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteIPO(ByVal accode As String, ByVal sctycode As Integer, ByVal withdrawby As String) As Object
            ' Three parameters: accode, the Integer sctycode, then withdrawby.
            Dim results() As Object = Me.Invoke("DeleteIPO", New Object() {accode, sctycode, withdrawby})
            Return results(0)
        End Function
        
        Public Function BeginDeleteIPO(ByVal accode As String, ByVal sctycode As Integer, ByVal withdrawby As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins DeleteIPO with the same three-element array.
            Return Me.BeginInvoke("DeleteIPO", New Object() {accode, sctycode, withdrawby}, callback, asyncState)
        End Function
        
        Public Function EndDeleteIPO(ByVal asyncResult As System.IAsyncResult) As Object
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return results(0)
        End Function
        
        ''' <summary>
        ''' Five parameters. Unlike InputIPO, there is no price or aecode, so only ordertype and
        ''' orderqty are sent alongside the account, security code and inputer.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/ModifyIPO", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ModifyIPO(ByVal accode As String, ByVal sctycode As Integer, ByVal ordertype As String, ByVal orderqty As Long, ByVal inputer As String) As Object
            ' Slots hold accode, sctycode, ordertype, orderqty and inputer in that order.
            Dim results() As Object = Me.Invoke("ModifyIPO", New Object() {accode, sctycode, ordertype, orderqty, inputer})
            Return results(0)
        End Function
        
        Public Function BeginModifyIPO(ByVal accode As String, ByVal sctycode As Integer, ByVal ordertype As String, ByVal orderqty As Long, ByVal inputer As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same five-element array as ModifyIPO.
            Return Me.BeginInvoke("ModifyIPO", New Object() {accode, sctycode, ordertype, orderqty, inputer}, callback, asyncState)
        End Function
        
        Public Function EndModifyIPO(ByVal asyncResult As System.IAsyncResult) As Object
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the raw slot 0 Object, as in ModifyIPO, leaving type checks to the caller.
            Return results(0)
        End Function
    End Class
End Namespace
