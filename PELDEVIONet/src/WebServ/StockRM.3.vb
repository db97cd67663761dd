' Client-side methods for a SOAP web service over HTTP. Each method packs its arguments into an
' object array and hands it to the inherited SoapHttpClientProtocol machinery. That machinery
' serializes the array as a document-literal, wrapped request under the namespace in the method's
' attribute, sends it, and deserializes the reply. All operations except ReInputOrderConfirm come
' in two forms: a blocking call, and a Begin/End pair that runs the same request in the
' background. Every call on an instance uses the settings held by the inherited base object, such
' as Url, timeout and credentials. An End method must receive the IAsyncResult returned by its own
' Begin method.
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
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/IPOOrders", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IPOOrders(ByVal accode As String) As String
            ' Invoke looks up the attribute metadata of the method in this class whose name
            ' matches the string, so "IPOOrders" must match the method name exactly. The array
            ' values are written positionally as children of the wrapper element. The call blocks
            ' until the response is read, and a server fault surfaces as a SoapException instead
            ' of a return value.
            Dim results() As Object = Me.Invoke("IPOOrders", New Object() {accode})
            ' Element 0 holds the deserialized return value, and any out parameters would follow
            ' it. If the response carries no value, CType gives Nothing, so callers should check
            ' for it.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginIPOOrders(ByVal accode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request without blocking the caller. The callback fires when the
            ' reply is in, and asyncState comes back through the returned IAsyncResult.
            ' Serialization rules are still taken from the synchronous method named by the string.
            Return Me.BeginInvoke("IPOOrders", New Object() {accode}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndIPOOrders(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the request has not yet finished. Any transport error or SOAP
            ' fault raised in the background is thrown here, not in BeginIPOOrders.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Unpacks the result exactly as the blocking form does, so both paths return the same
            ' string for the same reply.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetIPOInfo", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetIPOInfo() As String
            ' New Object(-1) {} declares an upper bound of -1, which gives an array of length 0.
            ' This matches GetIPOInfo's empty parameter list and sends an empty wrapper element.
            Dim results() As Object = Me.Invoke("GetIPOInfo", New Object(-1) {})
            ' The whole reply arrives as a single string, and any structure inside it is left for
            ' the caller to parse.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetIPOInfo(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same zero-length argument array as the blocking call, because the
            ' background request must match the declared parameter list.
            Return Me.BeginInvoke("GetIPOInfo", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetIPOInfo(ByVal asyncResult As System.IAsyncResult) As String
            ' Pass only the IAsyncResult obtained from BeginGetIPOInfo. A handle from a different
            ' Begin call would be unpacked against the wrong operation.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Casts element 0 to String, just as GetIPOInfo does.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetIPOQty", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetIPOQty(ByVal sctycode As Integer) As String
            ' sctycode is declared as an Integer here, so it is written as an XML int. InputOrder
            ' declares a parameter with the same name as a String, so the two operations do not
            ' share one wire type for it.
            Dim results() As Object = Me.Invoke("GetIPOQty", New Object() {sctycode})
            ' Returns the reply text unchanged, with no parsing or trimming on the client side.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetIPOQty(ByVal sctycode As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Boxes the Integer into the object array in the same position as the blocking call,
            ' keeping the request body identical.
            Return Me.BeginInvoke("GetIPOQty", New Object() {sctycode}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetIPOQty(ByVal asyncResult As System.IAsyncResult) As String
            ' Faults raised by the server during the background GetIPOQty request are rethrown at
            ' this point.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Takes the single return value from slot 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetIPOACList", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetIPOACList(ByVal userid As String) As String
            ' userid is sent as a string exactly as given, and no validation or defaulting happens
            ' before the request goes out.
            Dim results() As Object = Me.Invoke("GetIPOACList", New Object() {userid})
            ' The account list comes back as one string, so splitting it into entries is the
            ' caller's job.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetIPOACList(ByVal userid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the background GetIPOACList request with userid as the only child element.
            Return Me.BeginInvoke("GetIPOACList", New Object() {userid}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetIPOACList(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks only if the background request is still outstanding when this method is
            ' called.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same cast as the synchronous list call.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetSettleCashDetails", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSettleCashDetails(ByVal accode As String) As String
            ' Sends accode as the only child element of the GetSettleCashDetails wrapper.
            Dim results() As Object = Me.Invoke("GetSettleCashDetails", New Object() {accode})
            ' A Nothing result becomes Nothing here rather than an empty string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetSettleCashDetails(ByVal accode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The caller's callback runs on completion and should call EndGetSettleCashDetails to
            ' obtain the data or the error.
            Return Me.BeginInvoke("GetSettleCashDetails", New Object() {accode}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetSettleCashDetails(ByVal asyncResult As System.IAsyncResult) As String
            ' Collects the response of the background GetSettleCashDetails request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the details text from element 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetWithdrawACList", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetWithdrawACList(ByVal userid As String) As String
            ' Same request shape as GetIPOACList, with userid as the only value, but it is sent
            ' under a different SOAP action.
            Dim results() As Object = Me.Invoke("GetWithdrawACList", New Object() {userid})
            ' The withdrawal account list is returned as raw text.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetWithdrawACList(ByVal userid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Queues the GetWithdrawACList request and returns its IAsyncResult at once, without
            ' waiting for the reply.
            Return Me.BeginInvoke("GetWithdrawACList", New Object() {userid}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetWithdrawACList(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for and unpacks the reply of the background GetWithdrawACList request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Converts element 0 to String.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/InputWithdrawMoney", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InputWithdrawMoney(ByVal accode As String, ByVal amount As Double, ByVal withdrawtype As String, ByVal aecode As String, ByVal inputer As String, ByVal msgtext As String) As String
            ' The six values must stay in signature order, because each one fills the wrapper
            ' child at its position. amount is a Double and is written through XML conversion
            ' rules that ignore the client's regional settings. For example, 1234.5 goes out as
            ' 1234.5 even where a comma is the local decimal mark.
            Dim results() As Object = Me.Invoke("InputWithdrawMoney", New Object() {accode, amount, withdrawtype, aecode, inputer, msgtext})
            ' The server's reply to the withdrawal request comes back as a string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginInputWithdrawMoney(ByVal accode As String, ByVal amount As Double, ByVal withdrawtype As String, ByVal aecode As String, ByVal inputer As String, ByVal msgtext As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Builds the same six-element array as InputWithdrawMoney, so the background and
            ' blocking requests carry identical bodies.
            Return Me.BeginInvoke("InputWithdrawMoney", New Object() {accode, amount, withdrawtype, aecode, inputer, msgtext}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndInputWithdrawMoney(ByVal asyncResult As System.IAsyncResult) As String
            ' Any fault from the background withdrawal request is raised here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the reply text of the background InputWithdrawMoney request.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/ModifyWithdrawMoney", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ModifyWithdrawMoney(ByVal accode As String, ByVal side As String, ByVal amount As String, ByVal inputer As String, ByVal msgtext As String, ByVal inputnumber As Long) As Object
            ' Unlike InputWithdrawMoney, amount is declared as a String here, so the caller's text
            ' goes out unchanged with no numeric formatting. inputnumber is a Long and is written
            ' as an XML long.
            Dim results() As Object = Me.Invoke("ModifyWithdrawMoney", New Object() {accode, side, amount, inputer, msgtext, inputnumber})
            ' The return type is Object and no cast is applied. The caller gets whatever the
            ' serializer produced for the response element and must test its runtime type before
            ' use.
            Return results(0)
        End Function
        
        '''<remarks/>
        Public Function BeginModifyWithdrawMoney(ByVal accode As String, ByVal side As String, ByVal amount As String, ByVal inputer As String, ByVal msgtext As String, ByVal inputnumber As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The background form keeps the same six-value order, ending with inputnumber.
            Return Me.BeginInvoke("ModifyWithdrawMoney", New Object() {accode, side, amount, inputer, msgtext, inputnumber}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndModifyWithdrawMoney(ByVal asyncResult As System.IAsyncResult) As Object
            ' Waits for and unpacks the reply of the background ModifyWithdrawMoney request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns element 0 uncast, matching the blocking ModifyWithdrawMoney.
            Return results(0)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/DeleteWithdrawMoney", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteWithdrawMoney(ByVal accode As String, ByVal withdrawby As String, ByVal inputnumber As Long) As Object
            ' Sends three values in order: the account, withdrawby and the Long inputnumber.
            Dim results() As Object = Me.Invoke("DeleteWithdrawMoney", New Object() {accode, withdrawby, inputnumber})
            ' Like ModifyWithdrawMoney, this passes the raw deserialized object back without
            ' converting it to a string.
            Return results(0)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteWithdrawMoney(ByVal accode As String, ByVal withdrawby As String, ByVal inputnumber As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The background request carries the same three-value body as DeleteWithdrawMoney.
            Return Me.BeginInvoke("DeleteWithdrawMoney", New Object() {accode, withdrawby, inputnumber}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeleteWithdrawMoney(ByVal asyncResult As System.IAsyncResult) As Object
            ' Rethrows any fault raised while the background DeleteWithdrawMoney request ran.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the result object without a type conversion.
            Return results(0)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/RecoverWithdrawMoney", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RecoverWithdrawMoney(ByVal accode As String) As String
            ' Sends only the account code, with no input number.
            Dim results() As Object = Me.Invoke("RecoverWithdrawMoney", New Object() {accode})
            ' Returns the reply to the recover request as text.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginRecoverWithdrawMoney(ByVal accode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the background RecoverWithdrawMoney request with the single accode value.
            Return Me.BeginInvoke("RecoverWithdrawMoney", New Object() {accode}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndRecoverWithdrawMoney(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes the background RecoverWithdrawMoney request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Casts the reply to String.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetDataPumpIP", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDataPumpIP() As String
            ' Takes no arguments, so it sends an empty, zero-length argument array.
            Dim results() As Object = Me.Invoke("GetDataPumpIP", New Object(-1) {})
            ' The server's answer arrives as a string, and no address parsing happens here.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetDataPumpIP(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same empty argument array in the background form.
            Return Me.BeginInvoke("GetDataPumpIP", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetDataPumpIP(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes the background GetDataPumpIP request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns element 0 as text.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/InputEPlacement", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InputEPlacement(ByVal accode As String, ByVal sctycode As Integer, ByVal ordertype As String, ByVal orderqty As Long, ByVal orderprice As Double, ByVal aecode As String, ByVal inputer As String) As String
            ' Sends seven values in signature order. sctycode is an XML int, orderqty an XML long
            ' and orderprice an XML double. Swapping two same-typed entries, such as aecode and
            ' inputer, would still compile but would send each value under the other's element
            ' name.
            Dim results() As Object = Me.Invoke("InputEPlacement", New Object() {accode, sctycode, ordertype, orderqty, orderprice, aecode, inputer})
            ' Returns the server's response to the new placement as a string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginInputEPlacement(ByVal accode As String, ByVal sctycode As Integer, ByVal ordertype As String, ByVal orderqty As Long, ByVal orderprice As Double, ByVal aecode As String, ByVal inputer As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Builds the same seven-element array for the background request.
            Return Me.BeginInvoke("InputEPlacement", New Object() {accode, sctycode, ordertype, orderqty, orderprice, aecode, inputer}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndInputEPlacement(ByVal asyncResult As System.IAsyncResult) As String
            ' Errors from the background placement request surface here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Unpacks the placement reply from element 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/DeleteEPlacement", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteEPlacement(ByVal accode As String, ByVal sctycode As Integer, ByVal withdrawby As String) As String
            ' Identifies the entry by account and security code and sends withdrawby as the third
            ' value.
            Dim results() As Object = Me.Invoke("DeleteEPlacement", New Object() {accode, sctycode, withdrawby})
            ' Unlike DeleteWithdrawMoney, this casts the reply to String.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteEPlacement(ByVal accode As String, ByVal sctycode As Integer, ByVal withdrawby As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the background DeleteEPlacement request with the same three values.
            Return Me.BeginInvoke("DeleteEPlacement", New Object() {accode, sctycode, withdrawby}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeleteEPlacement(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for the background DeleteEPlacement request to finish if it has not already.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the reply text.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/ModifyEPlacement", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ModifyEPlacement(ByVal accode As String, ByVal sctycode As Integer, ByVal ordertype As String, ByVal orderqty As Long, ByVal inputer As String) As Object
            ' Sends five values. Unlike InputEPlacement, this carries no price and no aecode, only
            ' type, quantity and inputer.
            Dim results() As Object = Me.Invoke("ModifyEPlacement", New Object() {accode, sctycode, ordertype, orderqty, inputer})
            ' The result is returned as an uncast Object, as in the other Modify operations.
            Return results(0)
        End Function
        
        '''<remarks/>
        Public Function BeginModifyEPlacement(ByVal accode As String, ByVal sctycode As Integer, ByVal ordertype As String, ByVal orderqty As Long, ByVal inputer As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Mirrors the five-value array of ModifyEPlacement.
            Return Me.BeginInvoke("ModifyEPlacement", New Object() {accode, sctycode, ordertype, orderqty, inputer}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndModifyEPlacement(ByVal asyncResult As System.IAsyncResult) As Object
            ' Completes the background ModifyEPlacement request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the raw deserialized object.
            Return results(0)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/EPlacementOrders", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function EPlacementOrders(ByVal accode As String) As String
            ' Requests the placement orders for one account.
            Dim results() As Object = Me.Invoke("EPlacementOrders", New Object() {accode})
            ' The order listing comes back as a single string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginEPlacementOrders(ByVal accode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the background EPlacementOrders request with accode only.
            Return Me.BeginInvoke("EPlacementOrders", New Object() {accode}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndEPlacementOrders(ByVal asyncResult As System.IAsyncResult) As String
            ' Collects the result of the background EPlacementOrders request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Casts element 0 to String.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetEPlacementInfo", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetEPlacementInfo() As String
            ' A parameterless operation, so it passes a zero-length array.
            Dim results() As Object = Me.Invoke("GetEPlacementInfo", New Object(-1) {})
            ' Returns the information as text for the caller to interpret.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetEPlacementInfo(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the background form with no arguments.
            Return Me.BeginInvoke("GetEPlacementInfo", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetEPlacementInfo(ByVal asyncResult As System.IAsyncResult) As String
            ' Finishes the background GetEPlacementInfo request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the reply string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetEPlacementACList", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetEPlacementACList(ByVal userid As String) As String
            ' Has the same userid-only request shape as the other account-list calls, under its
            ' own SOAP action.
            Dim results() As Object = Me.Invoke("GetEPlacementACList", New Object() {userid})
            ' Returns the list text.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetEPlacementACList(ByVal userid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the background GetEPlacementACList request with userid.
            Return Me.BeginInvoke("GetEPlacementACList", New Object() {userid}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetEPlacementACList(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes the background GetEPlacementACList request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Converts the reply to String.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetWarrantList", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetWarrantList(ByVal stock As String, ByVal callput As String) As String
            ' stock and callput are sent as the two child elements in that order. callput is
            ' passed through as any string the caller gives.
            Dim results() As Object = Me.Invoke("GetWarrantList", New Object() {stock, callput})
            ' The warrant list is returned as raw text.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetWarrantList(ByVal stock As String, ByVal callput As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Keeps stock first and callput second in the background request.
            Return Me.BeginInvoke("GetWarrantList", New Object() {stock, callput}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetWarrantList(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for and rethrows faults from the background GetWarrantList request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns element 0 as a string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetWarrantDetails", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetWarrantDetails(ByVal warrantcode As Integer) As String
            ' warrantcode is an Integer and is written as an XML int.
            Dim results() As Object = Me.Invoke("GetWarrantDetails", New Object() {warrantcode})
            ' Returns the warrant details as one string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetWarrantDetails(ByVal warrantcode As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the background GetWarrantDetails request.
            Return Me.BeginInvoke("GetWarrantDetails", New Object() {warrantcode}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetWarrantDetails(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes the background GetWarrantDetails request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Casts the reply to String.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/CheckQty", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckQty(ByVal inputnumber As Long, ByVal inputer As String) As String
            ' Sends the Long inputnumber first and inputer second.
            Dim results() As Object = Me.Invoke("CheckQty", New Object() {inputnumber, inputer})
            ' The server's check result arrives as text.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginCheckQty(ByVal inputnumber As Long, ByVal inputer As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the background CheckQty request with the same two values.
            Return Me.BeginInvoke("CheckQty", New Object() {inputnumber, inputer}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCheckQty(ByVal asyncResult As System.IAsyncResult) As String
            ' Collects the result of the background CheckQty request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns element 0 as a string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/InputOrder", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InputOrder(ByVal accode As String, ByVal sctycode As String, ByVal orderside As String, ByVal ordertype As String, ByVal orderqty As Long, ByVal orderprice As Double, ByVal aecode As String, ByVal inputer As String, ByVal dsi As String, ByVal ShortSell As String, ByVal AllOrNothing As String, ByVal OddLot As String, ByVal ConfirmFlag As String, ByVal ref1 As Long, ByVal ref2 As Long, ByVal usercode As String) As String
            ' Sixteen values go out positionally, so the array order must match the signature.
            ' ref1 and ref2 are the 14th and 15th entries, and usercode is the 16th. Because most
            ' entries are Strings, swapping two of them, such as ShortSell and OddLot, would still
            ' compile but would send each flag under the other's element.
            Dim results() As Object = Me.Invoke("InputOrder", New Object() {accode, sctycode, orderside, ordertype, orderqty, orderprice, aecode, inputer, dsi, ShortSell, AllOrNothing, OddLot, ConfirmFlag, ref1, ref2, usercode})
            ' The order submission reply is returned as a string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginInputOrder(ByVal accode As String, ByVal sctycode As String, ByVal orderside As String, ByVal ordertype As String, ByVal orderqty As Long, ByVal orderprice As Double, ByVal aecode As String, ByVal inputer As String, ByVal dsi As String, ByVal ShortSell As String, ByVal AllOrNothing As String, ByVal OddLot As String, ByVal ConfirmFlag As String, ByVal ref1 As Long, ByVal ref2 As Long, ByVal usercode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Builds the same sixteen-element array ahead of the callback and state arguments.
            Return Me.BeginInvoke("InputOrder", New Object() {accode, sctycode, orderside, ordertype, orderqty, orderprice, aecode, inputer, dsi, ShortSell, AllOrNothing, OddLot, ConfirmFlag, ref1, ref2, usercode}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndInputOrder(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for and rethrows faults from the background InputOrder request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Unpacks the background order reply from element 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/ReInputOrderConfirm", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReInputOrderConfirm(ByVal accode As String, ByVal sctycode As String, ByVal orderside As String, ByVal ordertype As String, ByVal orderqty As Long, ByVal orderprice As Double, ByVal aecode As String, ByVal inputer As String, ByVal dsi As String, ByVal ShortSell As String, ByVal AllOrNothing As String, ByVal OddLot As String, ByVal ConfirmFlag As String, ByVal ref1 As Long, ByVal ref2 As Long, ByVal usercode As String) As String
            ' Uses the same sixteen parameters in the same order as InputOrder. Only the SOAP
            ' action and the operation name differ, so both requests have the same element layout
            ' inside their wrappers.
            Dim results() As Object = Me.Invoke("ReInputOrderConfirm", New Object() {accode, sctycode, orderside, ordertype, orderqty, orderprice, aecode, inputer, dsi, ShortSell, AllOrNothing, OddLot, ConfirmFlag, ref1, ref2, usercode})
            ' Returns the confirmation reply as text.
            Return CType(results(0),String)
        End Function
        
    End Class
    
End Namespace
