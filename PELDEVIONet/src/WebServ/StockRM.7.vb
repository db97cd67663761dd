' Wraps a remote SOAP service's operations as client calls: reselling, SBL order correction and
' booking, order cancel and modify, credit-free order entry, approval updates, and message and
' account lookups. Each operation has a blocking method plus a Begin/End pair for asynchronous
' use. Every method packs its arguments into an Object array in declaration order, hands it with
' the operation name to the inherited Invoke or BeginInvoke, and casts element 0 of the returned
' array to the declared type. All calls share the inherited protocol state, such as Url, Timeout
' and credentials, so changing it on an instance affects every later call through that instance.
' With Option Strict Off, callers may pass values that need narrowing conversions, which are
' checked only at run time.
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
        ''' Starts PostedReSellOrder without blocking. The eight values go into the array in the
        ''' same order as the parameters because the serializer maps them by position onto the
        ''' request's child elements. A reordered array would put values under the wrong element
        ''' names.
        ''' </summary>
        Public Function BeginPostedReSellOrder(ByVal orderno As Long, ByVal accode As String, ByVal sctycode As String, ByVal price As Double, ByVal qty As Long, ByVal inputer As String, ByVal channel As String, ByVal skipCheck As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The string is the key the protocol uses to find the operation's SOAP action,
            ' namespaces and message layout. It must equal the name of a method in this class that
            ' carries the SoapDocumentMethod attribute. When the call completes, callback runs
            ' with the IAsyncResult, and asyncState comes back unchanged as its AsyncState.
            Return Me.BeginInvoke("PostedReSellOrder", New Object() {orderno, accode, sctycode, price, qty, inputer, channel, skipCheck}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must be passed the IAsyncResult returned by BeginPostedReSellOrder. It blocks until that
        ''' call finishes and rethrows any SOAP fault or transport error raised meanwhile, so error
        ''' handling belongs around the End call rather than the Begin call.
        ''' </summary>
        Public Function EndPostedReSellOrder(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Element 0 of the result array holds the operation's return value. Under VB
            ' conversion rules a Nothing element would become False here, so False alone does not
            ' show whether the element held a value.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Blocks the calling thread until a reply arrives or the inherited Timeout elapses.
        ''' Wrapped style sends the seven arguments as children of one request element named after
        ''' the operation. Literal use means the XML carries no SOAP-encoding type attributes.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/DoneReSellOrder", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DoneReSellOrder(ByVal orderno As Long, ByVal accode As String, ByVal sctycode As String, ByVal price As Double, ByVal qty As Long, ByVal inputer As String, ByVal channel As String) As Boolean
            ' Invoke serializes the array, posts it to the inherited Url and parses the reply. A
            ' SOAP fault comes out of this line as a SoapException, and an HTTP or network failure
            ' as a WebException.
            Dim results() As Object = Me.Invoke("DoneReSellOrder", New Object() {orderno, accode, sctycode, price, qty, inputer, channel})
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Takes the same seven values as DoneReSellOrder, followed by callback and asyncState. The
        ''' SOAP metadata is found through the operation name in the string, not through an
        ''' attribute on this method.
        ''' </summary>
        Public Function BeginDoneReSellOrder(ByVal orderno As Long, ByVal accode As String, ByVal sctycode As String, ByVal price As Double, ByVal qty As Long, ByVal inputer As String, ByVal channel As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DoneReSellOrder", New Object() {orderno, accode, sctycode, price, qty, inputer, channel}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Pair this only with BeginDoneReSellOrder. An IAsyncResult from another Begin method
        ''' would be read against a different operation's response layout.
        ''' </summary>
        Public Function EndDoneReSellOrder(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Same seven-argument shape and Boolean result as DoneReSellOrder; only the operation name
        ''' and SOAP action differ. A caller that picks the wrong wrapper still compiles and sends a
        ''' well-formed request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/CancelReSellOrder", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CancelReSellOrder(ByVal orderno As Long, ByVal accode As String, ByVal sctycode As String, ByVal price As Double, ByVal qty As Long, ByVal inputer As String, ByVal channel As String) As Boolean
            Dim results() As Object = Me.Invoke("CancelReSellOrder", New Object() {orderno, accode, sctycode, price, qty, inputer, channel})
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Argument order must match CancelReSellOrder exactly, since both build the same
        ''' positional array for the same operation.
        ''' </summary>
        Public Function BeginCancelReSellOrder(ByVal orderno As Long, ByVal accode As String, ByVal sctycode As String, ByVal price As Double, ByVal qty As Long, ByVal inputer As String, ByVal channel As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CancelReSellOrder", New Object() {orderno, accode, sctycode, price, qty, inputer, channel}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Ends a BeginCancelReSellOrder call and yields the same Boolean the blocking method would
        ''' return.
        ''' </summary>
        Public Function EndCancelReSellOrder(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Sends two price and quantity pairs: dnPrice and dnQty fourth and fifth, outPrice and
        ''' outQty sixth and seventh. Both pairs are Double then Long, so swapping them compiles
        ''' silently. For example, a call with 10.5, 2000, 10.4, 1500 in those places sends dnPrice
        ''' 10.5, dnQty 2000, outPrice 10.4 and outQty 1500.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/RectifySBLOrder", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RectifySBLOrder(ByVal orderno As Long, ByVal accode As String, ByVal sctycode As String, ByVal dnPrice As Double, ByVal dnQty As Long, ByVal outPrice As Double, ByVal outQty As Long, ByVal inputer As String, ByVal channel As String) As Boolean
            ' The nine values follow the parameter order, including the pair order above.
            Dim results() As Object = Me.Invoke("RectifySBLOrder", New Object() {orderno, accode, sctycode, dnPrice, dnQty, outPrice, outQty, inputer, channel})
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Asynchronous form of RectifySBLOrder with the same nine values in the same order.
        ''' </summary>
        Public Function BeginRectifySBLOrder(ByVal orderno As Long, ByVal accode As String, ByVal sctycode As String, ByVal dnPrice As Double, ByVal dnQty As Long, ByVal outPrice As Double, ByVal outQty As Long, ByVal inputer As String, ByVal channel As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("RectifySBLOrder", New Object() {orderno, accode, sctycode, dnPrice, dnQty, outPrice, outQty, inputer, channel}, callback, asyncState)
        End Function
        
        Public Function EndRectifySBLOrder(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Its parameter list matches RectifySBLOrder exactly, so the operation name alone decides
        ''' which remote method runs.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/RectifyReSellOrder", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RectifyReSellOrder(ByVal orderno As Long, ByVal accode As String, ByVal sctycode As String, ByVal dnPrice As Double, ByVal dnQty As Long, ByVal outPrice As Double, ByVal outQty As Long, ByVal inputer As String, ByVal channel As String) As Boolean
            Dim results() As Object = Me.Invoke("RectifyReSellOrder", New Object() {orderno, accode, sctycode, dnPrice, dnQty, outPrice, outQty, inputer, channel})
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Starts RectifyReSellOrder; the dn pair again precedes the out pair in the array.
        ''' </summary>
        Public Function BeginRectifyReSellOrder(ByVal orderno As Long, ByVal accode As String, ByVal sctycode As String, ByVal dnPrice As Double, ByVal dnQty As Long, ByVal outPrice As Double, ByVal outQty As Long, ByVal inputer As String, ByVal channel As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("RectifyReSellOrder", New Object() {orderno, accode, sctycode, dnPrice, dnQty, outPrice, outQty, inputer, channel}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until the RectifyReSellOrder call started by the Begin method finishes, then
        ''' returns its Boolean.
        ''' </summary>
        Public Function EndRectifyReSellOrder(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Returns text rather than a Boolean. CType leaves a Nothing element as Nothing, so
        ''' callers should test for Nothing before using string members on the result.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/RecoverAllSBLOrdersWithShortSell", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RecoverAllSBLOrdersWithShortSell(ByVal userid As String, ByVal usertype As Integer, ByVal inputNo As Long) As String
            Dim results() As Object = Me.Invoke("RecoverAllSBLOrdersWithShortSell", New Object() {userid, usertype, inputNo})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' usertype is an Integer and inputNo a Long. With Option Strict Off, a Long passed for
        ''' usertype is narrowed at run time and throws OverflowException above 2,147,483,647.
        ''' </summary>
        Public Function BeginRecoverAllSBLOrdersWithShortSell(ByVal userid As String, ByVal usertype As Integer, ByVal inputNo As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("RecoverAllSBLOrdersWithShortSell", New Object() {userid, usertype, inputNo}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the String from the call started by BeginRecoverAllSBLOrdersWithShortSell.
        ''' </summary>
        Public Function EndRecoverAllSBLOrdersWithShortSell(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Under wrapped literal style, the XML element names come from these parameter names, so
        ''' renaming order_no, reduceQty or the others changes the elements sent. The service must
        ''' still recognize the new names. ref1 and ref2 are passed through unchanged.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/CancelOrder_DDE", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CancelOrder_DDE(ByVal order_no As Long, ByVal reduceQty As Long, ByVal withdrawby As String, ByVal ref1 As Long, ByVal ref2 As Long, ByVal usercode As String) As String
            ' Six values in parameter order; reduceQty sits second, directly after order_no.
            Dim results() As Object = Me.Invoke("CancelOrder_DDE", New Object() {order_no, reduceQty, withdrawby, ref1, ref2, usercode})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts CancelOrder_DDE with the same six values plus callback and asyncState.
        ''' </summary>
        Public Function BeginCancelOrder_DDE(ByVal order_no As Long, ByVal reduceQty As Long, ByVal withdrawby As String, ByVal ref1 As Long, ByVal ref2 As Long, ByVal usercode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CancelOrder_DDE", New Object() {order_no, reduceQty, withdrawby, ref1, ref2, usercode}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a BeginCancelOrder_DDE call and returns the service's text result.
        ''' </summary>
        Public Function EndCancelOrder_DDE(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' XML element names are case-sensitive, so the capitalized ModifyBy is sent as a different
        ''' element name from modifyBy. newPrice is a Double and newQty a Long, matching the types
        ''' used by the resell operations.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/ModifyOrder_DDE", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ModifyOrder_DDE(ByVal order_no As Long, ByVal newPrice As Double, ByVal newQty As Long, ByVal ModifyBy As String, ByVal channel As String) As String
            ' Five values in parameter order; channel is last, as in the resell operations.
            Dim results() As Object = Me.Invoke("ModifyOrder_DDE", New Object() {order_no, newPrice, newQty, ModifyBy, channel})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Asynchronous form of ModifyOrder_DDE; the argument order is unchanged.
        ''' </summary>
        Public Function BeginModifyOrder_DDE(ByVal order_no As Long, ByVal newPrice As Double, ByVal newQty As Long, ByVal ModifyBy As String, ByVal channel As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ModifyOrder_DDE", New Object() {order_no, newPrice, newQty, ModifyBy, channel}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a BeginModifyOrder_DDE call and rethrows any error it raised.
        ''' </summary>
        Public Function EndModifyOrder_DDE(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' accode and aecode are adjacent String parameters, so passing them in swapped order
        ''' compiles and sends each value under the other's element name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/ReturnSBLBooking", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReturnSBLBooking(ByVal accode As String, ByVal aecode As String, ByVal sctycode As String, ByVal qty As Long, ByVal inputer As String, ByVal channel As String) As String
            ' Six values; unlike the resell operations there is no order number, and aecode sits
            ' second.
            Dim results() As Object = Me.Invoke("ReturnSBLBooking", New Object() {accode, aecode, sctycode, qty, inputer, channel})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts ReturnSBLBooking; callback and asyncState always follow the operation's own
        ''' arguments.
        ''' </summary>
        Public Function BeginReturnSBLBooking(ByVal accode As String, ByVal aecode As String, ByVal sctycode As String, ByVal qty As Long, ByVal inputer As String, ByVal channel As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ReturnSBLBooking", New Object() {accode, aecode, sctycode, qty, inputer, channel}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the String from the ReturnSBLBooking call started earlier.
        ''' </summary>
        Public Function EndReturnSBLBooking(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Single-argument lookup keyed by accode. The one-element array still goes inside the
        ''' wrapper element named after the operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetSBLCollaterals", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSBLCollaterals(ByVal accode As String) As String
            Dim results() As Object = Me.Invoke("GetSBLCollaterals", New Object() {accode})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts GetSBLCollaterals for one account code.
        ''' </summary>
        Public Function BeginGetSBLCollaterals(ByVal accode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetSBLCollaterals", New Object() {accode}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a BeginGetSBLCollaterals call; its String result may be Nothing.
        ''' </summary>
        Public Function EndGetSBLCollaterals(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Looks up text by a category string. The result is passed back exactly as the serializer
        ''' produced it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetPromotionMsg", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPromotionMsg(ByVal category As String) As String
            Dim results() As Object = Me.Invoke("GetPromotionMsg", New Object() {category})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Asynchronous form of GetPromotionMsg.
        ''' </summary>
        Public Function BeginGetPromotionMsg(ByVal category As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetPromotionMsg", New Object() {category}, callback, asyncState)
        End Function
        
        Public Function EndGetPromotionMsg(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' MsgNo is an Integer, unlike the Long order numbers elsewhere in this class. A Long
        ''' argument is narrowed implicitly under Option Strict Off and throws OverflowException at
        ''' run time if it falls outside the Integer range.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetSingleMessage", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSingleMessage(ByVal MsgNo As Integer) As String
            Dim results() As Object = Me.Invoke("GetSingleMessage", New Object() {MsgNo})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts GetSingleMessage; the same Integer range applies to MsgNo.
        ''' </summary>
        Public Function BeginGetSingleMessage(ByVal MsgNo As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetSingleMessage", New Object() {MsgNo}, callback, asyncState)
        End Function
        
        Public Function EndGetSingleMessage(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Takes sixteen arguments, twelve of them Strings, including the flags ShortSell,
        ''' AllOrNothing, OddLot and ConfirmFlag, which travel as text. The compiler cannot catch a
        ''' misplaced string, so callers are better off using VB named arguments such as accode:=
        ''' for this method.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/InputOrderNoCreditControl", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InputOrderNoCreditControl(ByVal accode As String, ByVal sctycode As String, ByVal orderside As String, ByVal ordertype As String, ByVal orderqty As Long, ByVal orderprice As Double, ByVal aecode As String, ByVal inputer As String, ByVal dsi As String, ByVal ShortSell As String, ByVal AllOrNothing As String, ByVal OddLot As String, ByVal ConfirmFlag As String, ByVal ref1 As Long, ByVal ref2 As Long, ByVal usercode As String) As String
            ' The array order must match the parameter order exactly: orderqty and orderprice
            ' fifth and sixth, ref1 and ref2 fourteenth and fifteenth, usercode last.
            Dim results() As Object = Me.Invoke("InputOrderNoCreditControl", New Object() {accode, sctycode, orderside, ordertype, orderqty, orderprice, aecode, inputer, dsi, ShortSell, AllOrNothing, OddLot, ConfirmFlag, ref1, ref2, usercode})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Sixteen operation arguments, then callback and asyncState, in the same order as the
        ''' blocking method.
        ''' </summary>
        Public Function BeginInputOrderNoCreditControl(ByVal accode As String, ByVal sctycode As String, ByVal orderside As String, ByVal ordertype As String, ByVal orderqty As Long, ByVal orderprice As Double, ByVal aecode As String, ByVal inputer As String, ByVal dsi As String, ByVal ShortSell As String, ByVal AllOrNothing As String, ByVal OddLot As String, ByVal ConfirmFlag As String, ByVal ref1 As Long, ByVal ref2 As Long, ByVal usercode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("InputOrderNoCreditControl", New Object() {accode, sctycode, orderside, ordertype, orderqty, orderprice, aecode, inputer, dsi, ShortSell, AllOrNothing, OddLot, ConfirmFlag, ref1, ref2, usercode}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a BeginInputOrderNoCreditControl call and returns the service's text result.
        ''' </summary>
        Public Function EndInputOrderNoCreditControl(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Takes thirty-two arguments. orderno is a String here, so a Long passed under Option
        ''' Strict Off is converted to its decimal text, for example 123456 becomes "123456".
        ''' Amounts are Singles, so a Double argument is narrowed to about seven significant digits:
        ''' 1234567.89 is sent as 1234567.875. qty, singleLimit and dayLimit are Integers limited to
        ''' 2,147,483,647.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/UpdateApprovalUsed", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateApprovalUsed(ByVal orderno As String, ByVal stock As String, ByVal buysell As String, ByVal price As Single, ByVal priceBackStyle As String, ByVal qty As Integer, ByVal consideration As Single, ByVal accode As String, ByVal name As String, ByVal ae As String, ByVal positions As Single, ByVal status As String, ByVal inputer As String, ByVal pBalance As Single, ByVal allowance As Single, ByVal cashFlow As Single, ByVal marketValue As Single, ByVal marginValue As Single, ByVal loanLimit As Single, ByVal bidAmount As Single, ByVal askAmount As Single, ByVal ipoAmount As Single, ByVal reason As String, ByVal choice As String, ByVal inDecision As String, ByVal boolDecision As Boolean, ByVal approver As String, ByVal computer As String, ByVal singleLimit As Integer, ByVal dayLimit As Integer, ByVal todayUsed As Single, ByVal approveValue As Single) As Object
            ' The thirty-two values are laid out in declaration order. boolDecision is the only
            ' Boolean and sits twenty-sixth, between inDecision and approver.
            Dim results() As Object = Me.Invoke("UpdateApprovalUsed", New Object() {orderno, stock, buysell, price, priceBackStyle, qty, consideration, accode, name, ae, positions, status, inputer, pBalance, allowance, cashFlow, marketValue, marginValue, loanLimit, bidAmount, askAmount, ipoAmount, reason, choice, inDecision, boolDecision, approver, computer, singleLimit, dayLimit, todayUsed, approveValue})
            ' Casting to Object performs no conversion. The caller gets whatever object the
            ' serializer built for the response element and must check its runtime type before
            ' using it.
            Return CType(results(0),Object)
        End Function
        
        ''' <summary>
        ''' The argument list repeats UpdateApprovalUsed's thirty-two values, with callback and
        ''' asyncState last.
        ''' </summary>
        Public Function BeginUpdateApprovalUsed(ByVal orderno As String, ByVal stock As String, ByVal buysell As String, ByVal price As Single, ByVal priceBackStyle As String, ByVal qty As Integer, ByVal consideration As Single, ByVal accode As String, ByVal name As String, ByVal ae As String, ByVal positions As Single, ByVal status As String, ByVal inputer As String, ByVal pBalance As Single, ByVal allowance As Single, ByVal cashFlow As Single, ByVal marketValue As Single, ByVal marginValue As Single, ByVal loanLimit As Single, ByVal bidAmount As Single, ByVal askAmount As Single, ByVal ipoAmount As Single, ByVal reason As String, ByVal choice As String, ByVal inDecision As String, ByVal boolDecision As Boolean, ByVal approver As String, ByVal computer As String, ByVal singleLimit As Integer, ByVal dayLimit As Integer, ByVal todayUsed As Single, ByVal approveValue As Single, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("UpdateApprovalUsed", New Object() {orderno, stock, buysell, price, priceBackStyle, qty, consideration, accode, name, ae, positions, status, inputer, pBalance, allowance, cashFlow, marketValue, marginValue, loanLimit, bidAmount, askAmount, ipoAmount, reason, choice, inDecision, boolDecision, approver, computer, singleLimit, dayLimit, todayUsed, approveValue}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' As with the blocking form, the Object result carries no declared type, so callers must
        ''' inspect it after this returns.
        ''' </summary>
        Public Function EndUpdateApprovalUsed(ByVal asyncResult As System.IAsyncResult) As Object
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Object)
        End Function
        
        ''' <summary>
        ''' The next four operations share one shape: one userid String in, one String out. Only the
        ''' operation name selects which data comes back.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetApproverDetails", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetApproverDetails(ByVal userid As String) As String
            Dim results() As Object = Me.Invoke("GetApproverDetails", New Object() {userid})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts GetApproverDetails for one user id.
        ''' </summary>
        Public Function BeginGetApproverDetails(ByVal userid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetApproverDetails", New Object() {userid}, callback, asyncState)
        End Function
        
        Public Function EndGetApproverDetails(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Same shape as GetApproverDetails; the userid value is the only request content.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetSBLAcct", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSBLAcct(ByVal userid As String) As String
            Dim results() As Object = Me.Invoke("GetSBLAcct", New Object() {userid})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Asynchronous form of GetSBLAcct.
        ''' </summary>
        Public Function BeginGetSBLAcct(ByVal userid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetSBLAcct", New Object() {userid}, callback, asyncState)
        End Function
        
        Public Function EndGetSBLAcct(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The reference comes back as text, so any numeric use needs a conversion that can fail on
        ''' empty, Nothing or non-numeric text.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetSBLOrderReference", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSBLOrderReference(ByVal userid As String) As String
            Dim results() As Object = Me.Invoke("GetSBLOrderReference", New Object() {userid})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts GetSBLOrderReference; pair it with EndGetSBLOrderReference.
        ''' </summary>
        Public Function BeginGetSBLOrderReference(ByVal userid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetSBLOrderReference", New Object() {userid}, callback, asyncState)
        End Function
        
        Public Function EndGetSBLOrderReference(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The order number is returned as a String rather than a Long like the orderno parameters
        ''' elsewhere, so callers convert it before passing it to the resell methods.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetSBLReSellOrderNumber", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSBLReSellOrderNumber(ByVal userid As String) As String
            Dim results() As Object = Me.Invoke("GetSBLReSellOrderNumber", New Object() {userid})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Asynchronous form of GetSBLReSellOrderNumber.
        ''' </summary>
        Public Function BeginGetSBLReSellOrderNumber(ByVal userid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetSBLReSellOrderNumber", New Object() {userid}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until the GetSBLReSellOrderNumber call finishes and returns its text; faults from
        ''' the call are rethrown here.
        ''' </summary>
        Public Function EndGetSBLReSellOrderNumber(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
    End Class
    
End Namespace
