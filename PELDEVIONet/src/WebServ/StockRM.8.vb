' Wraps a remote SOAP web service so that each of its operations can be called like a local
' method, either blocking or through a Begin/End pair. Each blocking and Begin method packs its
' parameters, in declaration order, into an Object array and passes it with the operation's name
' to the inherited Invoke or BeginInvoke. That inherited code serializes a document-literal,
' wrapped request and returns the response as an array whose first element is the operation's
' result. The blocking and End methods convert that element to String, except for the GTC delete
' pair, which return it as Object. An asynchronous call is finished only by passing the
' IAsyncResult from its Begin method to the matching End method, which is also where errors from
' the call appear. Settings such as the endpoint URL and timeout belong to the inherited protocol
' object and apply to every call made through the same instance.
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
        ''' The first argument becomes the SOAPAction header of the request. Literal use with
        ''' Wrapped style sends the parameters as child elements of a wrapper named after the
        ''' operation in the request namespace, each element named after its VB parameter, so
        ''' renaming userid or the method changes what goes on the wire. Every attribute below
        ''' repeats this pattern with its own action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/CheckF1Login", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckF1Login(ByVal userid As String) As String
            ' Invoke finds this method's SOAP metadata by the name string, so it must match the
            ' method's own name exactly. The Object array carries one value per parameter in
            ' declaration order, and the first element of the returned array holds the operation's
            ' return value. A SOAP fault from the service is raised here as an exception.
            Dim results() As Object = Me.Invoke("CheckF1Login", New Object() {userid})
            ' When results(0) is Nothing, CType yields a Nothing String rather than an empty one,
            ' so callers should test for Nothing before using the text.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the same request without blocking and returns at once. The callback, if given,
        ''' runs when the response arrives, and asyncState comes back unchanged as the AsyncState of
        ''' the returned IAsyncResult, so the caller can tell concurrent calls apart.
        ''' </summary>
        Public Function BeginCheckF1Login(ByVal userid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CheckF1Login", New Object() {userid}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must receive the IAsyncResult returned by BeginCheckF1Login. EndInvoke waits for the
        ''' call to finish if it has not yet done so, and any fault or transport error from the
        ''' request surfaces here rather than in the Begin method.
        ''' </summary>
        Public Function EndCheckF1Login(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetNettingPositions", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetNettingPositions(ByVal accode As String, ByVal sctycode As String) As String
            ' Invoke matches these values to parameters by position, so swapping accode and
            ' sctycode here would send each value under the other's element name without any
            ' error.
            Dim results() As Object = Me.Invoke("GetNettingPositions", New Object() {accode, sctycode})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Asynchronous form; pair it with EndGetNettingPositions on the returned IAsyncResult,
        ''' which yields the same String the blocking call returns.
        ''' </summary>
        Public Function BeginGetNettingPositions(ByVal accode As String, ByVal sctycode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetNettingPositions", New Object() {accode, sctycode}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until the request begun by BeginGetNettingPositions completes, then converts the
        ''' first result to String.
        ''' </summary>
        Public Function EndGetNettingPositions(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Six parameters; qty is a Long, so the quantity travels as a 64-bit integer, while the
        ''' identifiers and channel are plain strings that the proxy sends without any checking.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/InputSBLBookingReturnErrorCode", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InputSBLBookingReturnErrorCode(ByVal accode As String, ByVal aecode As String, ByVal sctycode As String, ByVal qty As Long, ByVal inputer As String, ByVal channel As String) As String
            ' qty sits fourth in the array, matching its place in the signature, because Invoke
            ' pairs values with parameters by position, not by name.
            Dim results() As Object = Me.Invoke("InputSBLBookingReturnErrorCode", New Object() {accode, aecode, sctycode, qty, inputer, channel})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The async form takes the same six values before callback and asyncState; those last two
        ''' stay on the client and are never sent to the service.
        ''' </summary>
        Public Function BeginInputSBLBookingReturnErrorCode(ByVal accode As String, ByVal aecode As String, ByVal sctycode As String, ByVal qty As Long, ByVal inputer As String, ByVal channel As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("InputSBLBookingReturnErrorCode", New Object() {accode, aecode, sctycode, qty, inputer, channel}, callback, asyncState)
        End Function
        
        Public Function EndInputSBLBookingReturnErrorCode(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Ten parameters mix a Long quantity, a Double amount and strings. orderside, ordertype
        ''' and ExecuteDay are free-form strings, and this proxy converts nothing, so meeting any
        ''' format the service requires is up to the caller.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/InputGTCOrder", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InputGTCOrder(ByVal accode As String, ByVal sctycode As String, ByVal orderqty As Long, ByVal amount As Double, ByVal orderside As String, ByVal ordertype As String, ByVal aecode As String, ByVal inputer As String, ByVal msgtext As String, ByVal ExecuteDay As String) As String
            ' orderqty and amount are boxed into the Object array here, and Invoke serializes them
            ' according to their declared Long and Double types.
            Dim results() As Object = Me.Invoke("InputGTCOrder", New Object() {accode, sctycode, orderqty, amount, orderside, ordertype, aecode, inputer, msgtext, ExecuteDay})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' callback and asyncState follow the ten order values and are used only on the client
        ''' side.
        ''' </summary>
        Public Function BeginInputGTCOrder(ByVal accode As String, ByVal sctycode As String, ByVal orderqty As Long, ByVal amount As Double, ByVal orderside As String, ByVal ordertype As String, ByVal aecode As String, ByVal inputer As String, ByVal msgtext As String, ByVal ExecuteDay As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("InputGTCOrder", New Object() {accode, sctycode, orderqty, amount, orderside, ordertype, aecode, inputer, msgtext, ExecuteDay}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Yields the String result of the request started by BeginInputGTCOrder; errors from that
        ''' request are thrown here.
        ''' </summary>
        Public Function EndInputGTCOrder(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Unlike every other operation in this class, this one is declared to return Object, so
        ''' the proxy does not fix the result's type and callers must inspect or convert the value
        ''' themselves.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/DeleteGTCOrder", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteGTCOrder(ByVal accode As String, ByVal withdrawby As String, ByVal inputnumber As Long) As Object
            Dim results() As Object = Me.Invoke("DeleteGTCOrder", New Object() {accode, withdrawby, inputnumber})
            ' results(0) is returned without CType, so whatever the deserializer produced reaches
            ' the caller as it is.
            Return results(0)
        End Function
        
        Public Function BeginDeleteGTCOrder(ByVal accode As String, ByVal withdrawby As String, ByVal inputnumber As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DeleteGTCOrder", New Object() {accode, withdrawby, inputnumber}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Gives back the same uncast Object as the blocking DeleteGTCOrder, taken from the
        ''' IAsyncResult that BeginDeleteGTCOrder returned.
        ''' </summary>
        Public Function EndDeleteGTCOrder(ByVal asyncResult As System.IAsyncResult) As Object
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return results(0)
        End Function
        
        ''' <summary>
        ''' usertype is an Integer and inputNo is a Long, so the three values go out as a string, a
        ''' 32-bit integer and a 64-bit integer element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/RecoverGTCOrder", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RecoverGTCOrder(ByVal userid As String, ByVal usertype As Integer, ByVal inputNo As Long) As String
            Dim results() As Object = Me.Invoke("RecoverGTCOrder", New Object() {userid, usertype, inputNo})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginRecoverGTCOrder(ByVal userid As String, ByVal usertype As Integer, ByVal inputNo As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("RecoverGTCOrder", New Object() {userid, usertype, inputNo}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a call started by BeginRecoverGTCOrder and converts its first result to
        ''' String.
        ''' </summary>
        Public Function EndRecoverGTCOrder(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' amount is a Double here, whereas ModifyWithdrawMoney2 takes its amount as a String, so
        ''' callers moving between the two must convert the value themselves.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/InputWithdrawMoney2", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InputWithdrawMoney2(ByVal accode As String, ByVal amount As Double, ByVal withdrawtype As String, ByVal aecode As String, ByVal inputer As String, ByVal msgtext As String) As String
            Dim results() As Object = Me.Invoke("InputWithdrawMoney2", New Object() {accode, amount, withdrawtype, aecode, inputer, msgtext})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginInputWithdrawMoney2(ByVal accode As String, ByVal amount As Double, ByVal withdrawtype As String, ByVal aecode As String, ByVal inputer As String, ByVal msgtext As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("InputWithdrawMoney2", New Object() {accode, amount, withdrawtype, aecode, inputer, msgtext}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Waits for the request from BeginInputWithdrawMoney2 if it has not finished, then returns
        ''' its String result.
        ''' </summary>
        Public Function EndInputWithdrawMoney2(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Takes the same accode, withdrawby and inputnumber shape as DeleteGTCOrder but, unlike
        ''' it, converts the result to String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/DeleteWithdrawMoney2", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteWithdrawMoney2(ByVal accode As String, ByVal withdrawby As String, ByVal inputnumber As Long) As String
            Dim results() As Object = Me.Invoke("DeleteWithdrawMoney2", New Object() {accode, withdrawby, inputnumber})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginDeleteWithdrawMoney2(ByVal accode As String, ByVal withdrawby As String, ByVal inputnumber As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DeleteWithdrawMoney2", New Object() {accode, withdrawby, inputnumber}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The matching End for BeginDeleteWithdrawMoney2; passing an IAsyncResult from a different
        ''' Begin method is not valid.
        ''' </summary>
        Public Function EndDeleteWithdrawMoney2(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' side and amount are both strings, so the amount's text goes out exactly as the caller
        ''' formatted it, with no numeric parsing on the client.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/ModifyWithdrawMoney2", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ModifyWithdrawMoney2(ByVal accode As String, ByVal side As String, ByVal amount As String, ByVal inputer As String, ByVal msgtext As String, ByVal inputnumber As Long) As String
            Dim results() As Object = Me.Invoke("ModifyWithdrawMoney2", New Object() {accode, side, amount, inputer, msgtext, inputnumber})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginModifyWithdrawMoney2(ByVal accode As String, ByVal side As String, ByVal amount As String, ByVal inputer As String, ByVal msgtext As String, ByVal inputnumber As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ModifyWithdrawMoney2", New Object() {accode, side, amount, inputer, msgtext, inputnumber}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the String result of the request started by BeginModifyWithdrawMoney2; any error
        ''' from that request surfaces here.
        ''' </summary>
        Public Function EndModifyWithdrawMoney2(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Takes no arguments and returns the service's answer as a single String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetExchRate", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetExchRate() As String
            ' New Object(-1) {} builds an empty array, since -1 is the upper bound and leaves zero
            ' elements, so the request wrapper carries no parameter elements.
            Dim results() As Object = Me.Invoke("GetExchRate", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetExchRate(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same empty argument array as the blocking call; only callback and
            ' asyncState are supplied.
            Return Me.BeginInvoke("GetExchRate", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes the request from BeginGetExchRate and converts its first result to String.
        ''' </summary>
        Public Function EndGetExchRate(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Sixteen parameters: three Longs (orderqty, ref1, ref2), one Double price and twelve
        ''' strings. ShortSell, AllOrNothing, OddLot and ConfirmFlag are strings rather than
        ''' Booleans, so their values reach the service exactly as the caller wrote them.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/InputOrderCNY", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InputOrderCNY(ByVal accode As String, ByVal sctycode As String, ByVal orderside As String, ByVal ordertype As String, ByVal orderqty As Long, ByVal orderprice As Double, ByVal aecode As String, ByVal inputer As String, ByVal dsi As String, ByVal ShortSell As String, ByVal AllOrNothing As String, ByVal OddLot As String, ByVal ConfirmFlag As String, ByVal ref1 As Long, ByVal ref2 As Long, ByVal usercode As String) As String
            ' With sixteen positional values in an Object array, a misplaced entry still compiles;
            ' for example, putting ref2 before ref1 would send each under the other's element name
            ' with no error raised anywhere.
            Dim results() As Object = Me.Invoke("InputOrderCNY", New Object() {accode, sctycode, orderside, ordertype, orderqty, orderprice, aecode, inputer, dsi, ShortSell, AllOrNothing, OddLot, ConfirmFlag, ref1, ref2, usercode})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Takes the same sixteen values in the same order as InputOrderCNY, followed by callback
        ''' and asyncState, which stay on the client.
        ''' </summary>
        Public Function BeginInputOrderCNY(ByVal accode As String, ByVal sctycode As String, ByVal orderside As String, ByVal ordertype As String, ByVal orderqty As Long, ByVal orderprice As Double, ByVal aecode As String, ByVal inputer As String, ByVal dsi As String, ByVal ShortSell As String, ByVal AllOrNothing As String, ByVal OddLot As String, ByVal ConfirmFlag As String, ByVal ref1 As Long, ByVal ref2 As Long, ByVal usercode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("InputOrderCNY", New Object() {accode, sctycode, orderside, ordertype, orderqty, orderprice, aecode, inputer, dsi, ShortSell, AllOrNothing, OddLot, ConfirmFlag, ref1, ref2, usercode}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes the call from BeginInputOrderCNY; faults raised by the service are thrown here
        ''' rather than in the Begin method.
        ''' </summary>
        Public Function EndInputOrderCNY(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Has exactly the signature of InputOrderCNY; only the operation name and action differ,
        ''' so the same caller code can build arguments for either.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/ReInputOrderConfirmCNY", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReInputOrderConfirmCNY(ByVal accode As String, ByVal sctycode As String, ByVal orderside As String, ByVal ordertype As String, ByVal orderqty As Long, ByVal orderprice As Double, ByVal aecode As String, ByVal inputer As String, ByVal dsi As String, ByVal ShortSell As String, ByVal AllOrNothing As String, ByVal OddLot As String, ByVal ConfirmFlag As String, ByVal ref1 As Long, ByVal ref2 As Long, ByVal usercode As String) As String
            ' Any change to this parameter list must be mirrored here and in both async forms,
            ' because each of the three builds its own positional array.
            Dim results() As Object = Me.Invoke("ReInputOrderConfirmCNY", New Object() {accode, sctycode, orderside, ordertype, orderqty, orderprice, aecode, inputer, dsi, ShortSell, AllOrNothing, OddLot, ConfirmFlag, ref1, ref2, usercode})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The asynchronous form of ReInputOrderConfirmCNY; its argument order must stay identical
        ''' to the blocking method's.
        ''' </summary>
        Public Function BeginReInputOrderConfirmCNY(ByVal accode As String, ByVal sctycode As String, ByVal orderside As String, ByVal ordertype As String, ByVal orderqty As Long, ByVal orderprice As Double, ByVal aecode As String, ByVal inputer As String, ByVal dsi As String, ByVal ShortSell As String, ByVal AllOrNothing As String, ByVal OddLot As String, ByVal ConfirmFlag As String, ByVal ref1 As Long, ByVal ref2 As Long, ByVal usercode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ReInputOrderConfirmCNY", New Object() {accode, sctycode, orderside, ordertype, orderqty, orderprice, aecode, inputer, dsi, ShortSell, AllOrNothing, OddLot, ConfirmFlag, ref1, ref2, usercode}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes the call begun by BeginReInputOrderConfirmCNY and yields its String result;
        ''' faults from the service are thrown here.
        ''' </summary>
        Public Function EndReInputOrderConfirmCNY(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
    End Class
    
End Namespace
