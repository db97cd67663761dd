' Client proxy for a SOAP web service: every remote operation appears as a blocking method that
' calls Invoke and as a Begin/End pair that calls BeginInvoke and EndInvoke. Only the blocking
' method carries the SoapDocumentMethod attribute, which sets the SOAPAction, the request and
' response namespaces and the literal, wrapped message shape. The asynchronous pair passes the
' same operation name string, so the base class reuses that metadata. Arguments travel as an
' object array in signature order, and the first element of the returned array is cast to the
' declared return type. Endpoint URL, timeout and credentials belong to the inherited
' SoapHttpClientProtocol, so every call made through one instance shares them.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WebServ
    
    Partial Public Class StockRM
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Starts the call without blocking and returns the IAsyncResult that must later go to
        ''' EndReInputOrderConfirm. The base class matches values to message elements by array
        ''' position, so the sixteen values must stay in parameter order. Moving one would send it
        ''' under another element's name. orderqty, ref1 and ref2 go out as Long, orderprice as
        ''' Double and the rest as strings. callback runs when the reply arrives, and asyncState
        ''' comes back on the IAsyncResult as passed.
        ''' </summary>
        Public Function BeginReInputOrderConfirm(ByVal accode As String, ByVal sctycode As String, ByVal orderside As String, ByVal ordertype As String, ByVal orderqty As Long, ByVal orderprice As Double, ByVal aecode As String, ByVal inputer As String, ByVal dsi As String, ByVal ShortSell As String, ByVal AllOrNothing As String, ByVal OddLot As String, ByVal ConfirmFlag As String, ByVal ref1 As Long, ByVal ref2 As Long, ByVal usercode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The base class uses the operation name to find the blocking method of that name and
            ' read its SOAP attribute, so this string must match that method's name exactly.
            Return Me.BeginInvoke("ReInputOrderConfirm", New Object() {accode, sctycode, orderside, ordertype, orderqty, orderprice, aecode, inputer, dsi, ShortSell, AllOrNothing, OddLot, ConfirmFlag, ref1, ref2, usercode}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Finishes a call started by BeginReInputOrderConfirm and takes the IAsyncResult that
        ''' Begin returned. EndInvoke waits if the reply has not arrived yet. It also rethrows any
        ''' SOAP fault or transport error here, not in Begin.
        ''' </summary>
        Public Function EndReInputOrderConfirm(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' results(0) is the operation's return value; these operations have no ByRef
            ' parameters, so the array carries nothing else worth reading.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Document/literal, wrapped: the request body is one element named after the operation, in
        ''' the request namespace, with one child element per parameter written by XmlSerializer.
        ''' The reply is read from the matching wrapper element in the response namespace. The first
        ''' argument becomes the SOAPAction header that the server routes on, so it and both
        ''' namespaces must match the service description.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetPermission", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPermission(ByVal userid As String) As String
            ' Invoke blocks the calling thread until the reply is parsed. A server fault arrives
            ' as SoapException and a network failure as WebException, so callers on a UI thread
            ' will stall for up to the inherited Timeout.
            Dim results() As Object = Me.Invoke("GetPermission", New Object() {userid})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Same single-element array as the blocking call, plus the callback and the state object
        ''' handed back through the IAsyncResult.
        ''' </summary>
        Public Function BeginGetPermission(ByVal userid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetPermission", New Object() {userid}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Pass only the IAsyncResult from BeginGetPermission. The result string is the same one
        ''' the blocking GetPermission would return.
        ''' </summary>
        Public Function EndGetPermission(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Takes no parameters, so the request wrapper element is sent with no children.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetIndexClosing", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetIndexClosing() As String
            ' New Object(-1) {} has an upper bound of -1 and so holds zero elements. This is how a
            ' parameterless operation is invoked, and Invoke still expects an array rather than
            ' Nothing here.
            Dim results() As Object = Me.Invoke("GetIndexClosing", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetIndexClosing(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same empty-array convention; only the callback and state are added.
            Return Me.BeginInvoke("GetIndexClosing", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetIndexClosing(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke returns the deserialized reply parts. As with the blocking form, the
            ' string is taken from index 0.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' A parameterless read like GetIndexClosing, differing only in the operation name, which
        ''' drives the SOAPAction and the wrapper element name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetStockName", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetStockName() As String
            ' The string in results(0) is passed through unparsed, so any structure in it is left
            ' to the caller.
            Dim results() As Object = Me.Invoke("GetStockName", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetStockName(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The name string here must stay in step with the attribute's action and the method
            ' name above. Renaming only one of them breaks the asynchronous lookup or the server's
            ' routing.
            Return Me.BeginInvoke("GetStockName", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetStockName(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Another parameterless operation returning the reply as one string; its wire format
        ''' follows the same wrapped, literal rules as the other operations.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetSpreadTable", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSpreadTable() As String
            Dim results() As Object = Me.Invoke("GetSpreadTable", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetSpreadTable(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' No argument array content; the async call differs from the blocking one only in
            ' returning at once.
            Return Me.BeginInvoke("GetSpreadTable", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetSpreadTable(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Product is the wrapper's only child element, with the parameter name as its element
        ''' name. Renaming the parameter would change that element name unless the message is also
        ''' described some other way.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetLatestInfo", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetLatestInfo(ByVal Product As String) As String
            Dim results() As Object = Me.Invoke("GetLatestInfo", New Object() {Product})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetLatestInfo(ByVal Product As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Product is placed alone in the array; the callback fires once the reply, or an
            ' error, is ready, and the error is then raised by EndGetLatestInfo.
            Return Me.BeginInvoke("GetLatestInfo", New Object() {Product}, callback, asyncState)
        End Function
        
        Public Function EndGetLatestInfo(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Returns Long instead of String, so the reply element is read as a 64-bit integer.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetSingleTradeLimit", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSingleTradeLimit(ByVal userid As String) As Long
            Dim results() As Object = Me.Invoke("GetSingleTradeLimit", New Object() {userid})
            ' CType unboxes the deserialized value to Long. For example, a reply of 500000 reaches
            ' the caller as the Long 500000 rather than as text.
            Return CType(results(0),Long)
        End Function
        
        Public Function BeginGetSingleTradeLimit(ByVal userid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetSingleTradeLimit", New Object() {userid}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Mirrors the blocking conversion, so both paths yield the same Long for the same reply.
        ''' </summary>
        Public Function EndGetSingleTradeLimit(ByVal asyncResult As System.IAsyncResult) As Long
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Long)
        End Function
        
        ''' <summary>
        ''' Same single-argument shape as GetPermission but a distinct operation with its own
        ''' SOAPAction, so the two cannot be swapped by changing only the name string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetUserType", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetUserType(ByVal userid As String) As String
            Dim results() As Object = Me.Invoke("GetUserType", New Object() {userid})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetUserType(ByVal userid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetUserType", New Object() {userid}, callback, asyncState)
        End Function
        
        Public Function EndGetUserType(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns whatever string the server sent; an empty or missing element is not checked
            ' here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Argument order here is account, side, then security. The order-entry call instead passes
        ''' security before side. Both are String, so swapping them compiles cleanly and only sends
        ''' the values under the wrong elements.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/CalAvgDNPrice", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CalAvgDNPrice(ByVal ACCode As String, ByVal OrderSide As String, ByVal SCTYCode As String) As String
            ' The array must follow ACCode, OrderSide, SCTYCode exactly, matching the parameter
            ' list, because position decides each value's element.
            Dim results() As Object = Me.Invoke("CalAvgDNPrice", New Object() {ACCode, OrderSide, SCTYCode})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginCalAvgDNPrice(ByVal ACCode As String, ByVal OrderSide As String, ByVal SCTYCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The same three values in the same order as the blocking call.
            Return Me.BeginInvoke("CalAvgDNPrice", New Object() {ACCode, OrderSide, SCTYCode}, callback, asyncState)
        End Function
        
        Public Function EndCalAvgDNPrice(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Mixes types across eight parameters. For example, donePrice 12.5 and doneQty 1000 go out
        ''' as a double element and a long element, and the six strings as text elements, in the
        ''' order declared.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/SMSNotify", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SMSNotify(ByVal OrderRef As String, ByVal OrderSide As String, ByVal SCTYCode As String, ByVal donePrice As Double, ByVal doneQty As Long, ByVal ACCode As String, ByVal Inputer As String, ByVal Mobile As String) As Boolean
            Dim results() As Object = Me.Invoke("SMSNotify", New Object() {OrderRef, OrderSide, SCTYCode, donePrice, doneQty, ACCode, Inputer, Mobile})
            ' The reply is unboxed to Boolean, so the caller gets True or False rather than a
            ' string to compare.
            Return CType(results(0),Boolean)
        End Function
        
        Public Function BeginSMSNotify(ByVal OrderRef As String, ByVal OrderSide As String, ByVal SCTYCode As String, ByVal donePrice As Double, ByVal doneQty As Long, ByVal ACCode As String, ByVal Inputer As String, ByVal Mobile As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The eight values keep the blocking method's order; only the callback and state are
            ' appended as separate arguments.
            Return Me.BeginInvoke("SMSNotify", New Object() {OrderRef, OrderSide, SCTYCode, donePrice, doneQty, ACCode, Inputer, Mobile}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Unboxes to Boolean exactly as SMSNotify does, so code can switch between the blocking
        ''' and async forms without changing how it tests the result.
        ''' </summary>
        Public Function EndSMSNotify(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Parameterless; a separate operation from GetSctyInfo2 below, each with its own action,
        ''' even though their .NET signatures are identical.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetSctyInfo", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSctyInfo() As String
            Dim results() As Object = Me.Invoke("GetSctyInfo", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetSctyInfo(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Empty argument array; the operation name alone selects which of the two
            ' security-info operations is called.
            Return Me.BeginInvoke("GetSctyInfo", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetSctyInfo(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Same shape as GetSctyInfo. Only the name, action and wrapper element tell the two apart,
        ''' so a copy-paste slip in any one of them calls the other operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetSctyInfo2", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSctyInfo2() As String
            Dim results() As Object = Me.Invoke("GetSctyInfo2", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetSctyInfo2(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetSctyInfo2", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetSctyInfo2(ByVal asyncResult As System.IAsyncResult) As String
            ' Ends the GetSctyInfo2 call; pass the IAsyncResult from BeginGetSctyInfo2, not from
            ' BeginGetSctyInfo.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' accode is the sole parameter; GetAcctDetails2 below has the same signature but a
        ''' different operation name and action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetAcctDetails", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAcctDetails(ByVal accode As String) As String
            Dim results() As Object = Me.Invoke("GetAcctDetails", New Object() {accode})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetAcctDetails(ByVal accode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Single-value array, the same as the blocking form.
            Return Me.BeginInvoke("GetAcctDetails", New Object() {accode}, callback, asyncState)
        End Function
        
        Public Function EndGetAcctDetails(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Distinct remote operation sharing GetAcctDetails's signature; the server distinguishes
        ''' the two only by the action and the wrapper element name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetAcctDetails2", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAcctDetails2(ByVal accode As String) As String
            Dim results() As Object = Me.Invoke("GetAcctDetails2", New Object() {accode})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetAcctDetails2(ByVal accode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The name passed here must be GetAcctDetails2 so that BeginInvoke picks up this
            ' method's attribute rather than GetAcctDetails's.
            Return Me.BeginInvoke("GetAcctDetails2", New Object() {accode}, callback, asyncState)
        End Function
        
        Public Function EndGetAcctDetails2(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' usertype is sent as a 32-bit integer and inputNo as a 64-bit integer. The three Recover
        ''' operations share this exact signature, so adding another means changing the name in the
        ''' attribute, in Invoke and in BeginInvoke.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/RecoverAllOrders", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RecoverAllOrders(ByVal userid As String, ByVal usertype As Integer, ByVal inputNo As Long) As String
            ' Values are boxed into the array in parameter order: userid, usertype, inputNo.
            Dim results() As Object = Me.Invoke("RecoverAllOrders", New Object() {userid, usertype, inputNo})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginRecoverAllOrders(ByVal userid As String, ByVal usertype As Integer, ByVal inputNo As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The same order as the blocking call; the name string is the only thing linking this
            ' to RecoverAllOrders's metadata.
            Return Me.BeginInvoke("RecoverAllOrders", New Object() {userid, usertype, inputNo}, callback, asyncState)
        End Function
        
        Public Function EndRecoverAllOrders(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Another parameterless string query, built the same way as GetStockName.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetWarrantIssuer", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetWarrantIssuer() As String
            Dim results() As Object = Me.Invoke("GetWarrantIssuer", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetWarrantIssuer(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Empty array with a callback, so the list can be fetched off the calling thread.
            Return Me.BeginInvoke("GetWarrantIssuer", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetWarrantIssuer(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Takes no arguments and returns a string; each call is a full SOAP round trip under the
        ''' inherited timeout.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetHeartBeat", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetHeartBeat() As String
            Dim results() As Object = Me.Invoke("GetHeartBeat", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetHeartBeat(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starting this asynchronously lets a caller check the service repeatedly without
            ' blocking a thread for each round trip.
            Return Me.BeginInvoke("GetHeartBeat", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetHeartBeat(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Two strings sent as separate child elements, FeederName first and then Location.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetWDSIP", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetWDSIP(ByVal FeederName As String, ByVal Location As String) As String
            ' Order matters even though both values are strings: swapping them in the array would
            ' send each value under the other's element.
            Dim results() As Object = Me.Invoke("GetWDSIP", New Object() {FeederName, Location})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetWDSIP(ByVal FeederName As String, ByVal Location As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Keeps FeederName before Location, matching the blocking call.
            Return Me.BeginInvoke("GetWDSIP", New Object() {FeederName, Location}, callback, asyncState)
        End Function
        
        Public Function EndGetWDSIP(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Parameterless query returning one string, built the same way as the other read-only
        ''' operations.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetIPOAgreement", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetIPOAgreement() As String
            Dim results() As Object = Me.Invoke("GetIPOAgreement", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetIPOAgreement(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' No arguments beyond callback and state.
            Return Me.BeginInvoke("GetIPOAgreement", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetIPOAgreement(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Same parameters and types as RecoverAllOrders; only the operation name and action
        ''' differ.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/RecoverAllIPOOrders", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RecoverAllIPOOrders(ByVal userid As String, ByVal usertype As Integer, ByVal inputNo As Long) As String
            Dim results() As Object = Me.Invoke("RecoverAllIPOOrders", New Object() {userid, usertype, inputNo})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginRecoverAllIPOOrders(ByVal userid As String, ByVal usertype As Integer, ByVal inputNo As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Values go in the same order as the blocking form; the name string ties this call to
            ' RecoverAllIPOOrders's attribute.
            Return Me.BeginInvoke("RecoverAllIPOOrders", New Object() {userid, usertype, inputNo}, callback, asyncState)
        End Function
        
        Public Function EndRecoverAllIPOOrders(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Third operation with the Recover signature (userid, usertype, inputNo). It is told apart
        ''' from the other two by its action and wrapper name alone.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/RecoverAllMoneyOrders", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RecoverAllMoneyOrders(ByVal userid As String, ByVal usertype As Integer, ByVal inputNo As Long) As String
            Dim results() As Object = Me.Invoke("RecoverAllMoneyOrders", New Object() {userid, usertype, inputNo})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginRecoverAllMoneyOrders(ByVal userid As String, ByVal usertype As Integer, ByVal inputNo As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same argument order as the blocking call.
            Return Me.BeginInvoke("RecoverAllMoneyOrders", New Object() {userid, usertype, inputNo}, callback, asyncState)
        End Function
        
        Public Function EndRecoverAllMoneyOrders(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Sctycode is sent as a 32-bit integer element, not a string as in the order calls, so a
        ''' code held as text must be converted before calling. The reply is a Long.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetNetQuantity", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetNetQuantity(ByVal accode As String, ByVal Sctycode As Integer) As Long
            ' accode and then Sctycode; the Integer is boxed as it is placed in the array.
            Dim results() As Object = Me.Invoke("GetNetQuantity", New Object() {accode, Sctycode})
            ' Unboxes the quantity to Long, so a reply of 2000 arrives as 2000 rather than "2000".
            Return CType(results(0),Long)
        End Function
        
        Public Function BeginGetNetQuantity(ByVal accode As String, ByVal Sctycode As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetNetQuantity", New Object() {accode, Sctycode}, callback, asyncState)
        End Function
        
        Public Function EndGetNetQuantity(ByVal asyncResult As System.IAsyncResult) As Long
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same Long conversion as GetNetQuantity.
            Return CType(results(0),Long)
        End Function
        
        ''' <summary>
        ''' Parameterless string query, built the same way as GetSpreadTable and GetWarrantIssuer.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetFuturesContract", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFuturesContract() As String
            Dim results() As Object = Me.Invoke("GetFuturesContract", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetFuturesContract(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Empty argument array; the result is collected with EndGetFuturesContract.
            Return Me.BeginInvoke("GetFuturesContract", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetFuturesContract(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' One account code in, a Long out, so the amount the server returns is carried as a whole
        ''' number with no fractional part.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetIPOFreezeMoney", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetIPOFreezeMoney(ByVal accode As String) As Long
            Dim results() As Object = Me.Invoke("GetIPOFreezeMoney", New Object() {accode})
            Return CType(results(0),Long)
        End Function
        
        Public Function BeginGetIPOFreezeMoney(ByVal accode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Single-value array with accode, as in the blocking call.
            Return Me.BeginInvoke("GetIPOFreezeMoney", New Object() {accode}, callback, asyncState)
        End Function
        
        Public Function EndGetIPOFreezeMoney(ByVal asyncResult As System.IAsyncResult) As Long
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Unboxes to Long the same way as GetIPOFreezeMoney, so both paths report the same
            ' amount for the same reply.
            Return CType(results(0),Long)
        End Function
        
    End Class
    
End Namespace
