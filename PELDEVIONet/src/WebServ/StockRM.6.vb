' Calls operations of a remote SOAP web service over HTTP, giving each operation a synchronous
' wrapper and a Begin/End pair built on the inherited SoapHttpClientProtocol. Each wrapper packs
' its arguments into an object array in parameter order. The base class then serializes them as a
' document-literal, wrapped request, using the action and namespaces named in the attribute of the
' synchronous method. Element 0 of the array that comes back is the operation's return value, and
' the wrapper casts it to its own return type. The calls keep no state of their own; they share
' only the base class settings such as Url and Timeout.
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
        ''' Starts the InputOrderShortSellReturn request and returns at once, without waiting for
        ''' the reply. The sixteen order values are serialized by position, so the array below must
        ''' list them in the same order as the parameters. Swapping two entries of the same type,
        ''' such as ref1 and ref2, would still compile but would send each value under the other's
        ''' element. The callback, when not Nothing, runs once the reply has arrived, and asyncState
        ''' comes back as IAsyncResult.AsyncState.
        ''' </summary>
        Public Function BeginInputOrderShortSellReturn(ByVal accode As String, ByVal sctycode As String, ByVal orderside As String, ByVal ordertype As String, ByVal orderqty As Long, ByVal orderprice As Double, ByVal aecode As String, ByVal inputer As String, ByVal dsi As String, ByVal ShortSell As String, ByVal AllOrNothing As String, ByVal OddLot As String, ByVal ConfirmFlag As String, ByVal ref1 As Long, ByVal ref2 As Long, ByVal usercode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' BeginInvoke looks up the message layout by this name, so the string has to match a
            ' method of this class that carries the SOAP attribute. A mistyped name is only caught
            ' when the call runs, not at compile time.
            Return Me.BeginInvoke("InputOrderShortSellReturn", New Object() {accode, sctycode, orderside, ordertype, orderqty, orderprice, aecode, inputer, dsi, ShortSell, AllOrNothing, OddLot, ConfirmFlag, ref1, ref2, usercode}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must receive the IAsyncResult that BeginInputOrderShortSellReturn returned; if that
        ''' request has not finished yet, EndInvoke blocks until it does.
        ''' </summary>
        Public Function EndInputOrderShortSellReturn(ByVal asyncResult As System.IAsyncResult) As String
            ' A SOAP fault returned by the service is raised here as an exception, not when the
            ' Begin method was called, so error handling for the asynchronous path belongs around
            ' this call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Element 0 holds the operation's return value; any later elements would hold out
            ' parameters, and this operation declares none.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Sends userid, usertype and inputNo, then blocks the calling thread until the reply
        ''' arrives or the base class Timeout expires. The first attribute argument becomes the
        ''' SOAPAction header. RequestElementName is not set, so the request wrapper element is
        ''' named after the method, and renaming the method would also rename the element the
        ''' service receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/RecoverAllOrdersWithShortSell6839", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RecoverAllOrdersWithShortSell6839(ByVal userid As String, ByVal usertype As Integer, ByVal inputNo As Long) As String
            ' usertype is written as a 32-bit integer and inputNo as a 64-bit one, following their
            ' VB types Integer and Long.
            Dim results() As Object = Me.Invoke("RecoverAllOrdersWithShortSell6839", New Object() {userid, usertype, inputNo})
            ' If element 0 is Nothing, CType to String yields Nothing, so callers should be ready
            ' for Nothing as well as for an empty string.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Sends the same request as RecoverAllOrdersWithShortSell6839 without blocking. The reply
        ''' can only be read by passing the returned IAsyncResult to
        ''' EndRecoverAllOrdersWithShortSell6839.
        ''' </summary>
        Public Function BeginRecoverAllOrdersWithShortSell6839(ByVal userid As String, ByVal usertype As Integer, ByVal inputNo As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("RecoverAllOrdersWithShortSell6839", New Object() {userid, usertype, inputNo}, callback, asyncState)
        End Function
        
        Public Function EndRecoverAllOrdersWithShortSell6839(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke blocks until the request has finished, so calling this straight after the
            ' Begin method gives the same wait as the synchronous form.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Sends only userid and hands back the service's string as received; the wrapper itself
        ''' does no processing of the value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetEncryptStr", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetEncryptStr(ByVal userid As String) As String
            Dim results() As Object = Me.Invoke("GetEncryptStr", New Object() {userid})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The IAsyncResult returned here is the only handle to the pending reply; if it is
        ''' discarded, EndGetEncryptStr can never collect the result.
        ''' </summary>
        Public Function BeginGetEncryptStr(ByVal userid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetEncryptStr", New Object() {userid}, callback, asyncState)
        End Function
        
        Public Function EndGetEncryptStr(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Sends userid, usertype and langCode. langCode travels as a plain integer, and this
        ''' method does not check its range, so whatever value the caller passes reaches the
        ''' service.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/RecoverAllDoneOrders", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RecoverAllDoneOrders(ByVal userid As String, ByVal usertype As Integer, ByVal langCode As Integer) As String
            ' The values go in the order userid, usertype, langCode; that order must match the
            ' parameter order declared above, because serialization is by position.
            Dim results() As Object = Me.Invoke("RecoverAllDoneOrders", New Object() {userid, usertype, langCode})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Non-blocking form of RecoverAllDoneOrders. The callback may run on a different thread
        ''' from the one that called Begin, so code inside it should not assume the caller's thread.
        ''' </summary>
        Public Function BeginRecoverAllDoneOrders(ByVal userid As String, ByVal usertype As Integer, ByVal langCode As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("RecoverAllDoneOrders", New Object() {userid, usertype, langCode}, callback, asyncState)
        End Function
        
        Public Function EndRecoverAllDoneOrders(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Sends a single Acct string and returns the service's string without interpreting it, so
        ''' any pass or fail meaning has to be read from its content by the caller.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/CheckSBLAcctNew", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckSBLAcctNew(ByVal Acct As String) As String
            Dim results() As Object = Me.Invoke("CheckSBLAcctNew", New Object() {Acct})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginCheckSBLAcctNew(ByVal Acct As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CheckSBLAcctNew", New Object() {Acct}, callback, asyncState)
        End Function
        
        Public Function EndCheckSBLAcctNew(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Sends six values describing one order (accode, sctycode, price, qty, inputer and
        ''' channel) and returns the service's string reply unchanged.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/CheckSBLOrder", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckSBLOrder(ByVal accode As String, ByVal sctycode As String, ByVal price As Double, ByVal qty As Long, ByVal inputer As String, ByVal channel As String) As String
            ' price goes out as an XML double and qty as a 64-bit integer. A price such as 10.25
            ' is serialized from the Double as it is, with no rounding on this side.
            Dim results() As Object = Me.Invoke("CheckSBLOrder", New Object() {accode, sctycode, price, qty, inputer, channel})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginCheckSBLOrder(ByVal accode As String, ByVal sctycode As String, ByVal price As Double, ByVal qty As Long, ByVal inputer As String, ByVal channel As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CheckSBLOrder", New Object() {accode, sctycode, price, qty, inputer, channel}, callback, asyncState)
        End Function
        
        Public Function EndCheckSBLOrder(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Takes exactly the same six parameters, in the same order, as CheckSBLOrder; only the
        ''' operation name and SOAPAction differ. Calling one in place of the other still builds a
        ''' valid request, but to the other operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/CheckSBLReSellOrder", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckSBLReSellOrder(ByVal accode As String, ByVal sctycode As String, ByVal price As Double, ByVal qty As Long, ByVal inputer As String, ByVal channel As String) As String
            Dim results() As Object = Me.Invoke("CheckSBLReSellOrder", New Object() {accode, sctycode, price, qty, inputer, channel})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginCheckSBLReSellOrder(ByVal accode As String, ByVal sctycode As String, ByVal price As Double, ByVal qty As Long, ByVal inputer As String, ByVal channel As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument array mirrors the synchronous CheckSBLReSellOrder, so both paths send
            ' an identical message body.
            Return Me.BeginInvoke("CheckSBLReSellOrder", New Object() {accode, sctycode, price, qty, inputer, channel}, callback, asyncState)
        End Function
        
        Public Function EndCheckSBLReSellOrder(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Takes no arguments and returns the service's string; the request carries only the empty
        ''' wrapper element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetSBLAvailPositions", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSBLAvailPositions() As String
            ' New Object(-1) {} declares an array whose upper bound is -1, which means zero
            ' elements, matching the zero parameters this operation takes.
            Dim results() As Object = Me.Invoke("GetSBLAvailPositions", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Async form of the parameterless call. Only callback and asyncState are supplied, and the
        ''' same empty array stands in for the argument list.
        ''' </summary>
        Public Function BeginGetSBLAvailPositions(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetSBLAvailPositions", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetSBLAvailPositions(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Has the same shape as GetSBLAvailPositions, with no arguments and a String reply, but a
        ''' distinct operation name and SOAPAction, so the two reach different server operations.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetSBLAvailPositionsNew", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSBLAvailPositionsNew() As String
            Dim results() As Object = Me.Invoke("GetSBLAvailPositionsNew", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetSBLAvailPositionsNew(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetSBLAvailPositionsNew", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetSBLAvailPositionsNew(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Unlike the other operations here, sctycode is typed Integer, so it is sent as an XML
        ''' int. A caller holding the code as a String, as the other methods take it, must convert
        ''' it first.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetSBLAvailPositionsByStock", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSBLAvailPositionsByStock(ByVal sctycode As Integer) As Integer
            Dim results() As Object = Me.Invoke("GetSBLAvailPositionsByStock", New Object() {sctycode})
            ' The reply is cast to Integer. If element 0 is Nothing, VB converts it to 0, which
            ' the caller cannot tell apart from a genuine 0 result.
            Return CType(results(0),Integer)
        End Function
        
        Public Function BeginGetSBLAvailPositionsByStock(ByVal sctycode As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetSBLAvailPositionsByStock", New Object() {sctycode}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The End form also returns Integer and applies the same cast, so a Nothing reply again
        ''' becomes 0.
        ''' </summary>
        Public Function EndGetSBLAvailPositionsByStock(ByVal asyncResult As System.IAsyncResult) As Integer
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Sends accode, aecode, sctycode, qty, inputer and channel. InputSBLBooking below takes
        ''' the identical list in the identical order and differs only by operation name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/InputSBLBookingTemp", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InputSBLBookingTemp(ByVal accode As String, ByVal aecode As String, ByVal sctycode As String, ByVal qty As Long, ByVal inputer As String, ByVal channel As String) As String
            Dim results() As Object = Me.Invoke("InputSBLBookingTemp", New Object() {accode, aecode, sctycode, qty, inputer, channel})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginInputSBLBookingTemp(ByVal accode As String, ByVal aecode As String, ByVal sctycode As String, ByVal qty As Long, ByVal inputer As String, ByVal channel As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("InputSBLBookingTemp", New Object() {accode, aecode, sctycode, qty, inputer, channel}, callback, asyncState)
        End Function
        
        Public Function EndInputSBLBookingTemp(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The parameter list is the booking list with orderno put in front. Here orderno is a Long
        ''' and is sent as a 64-bit integer, whereas getOrderRef takes its orderno as a String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/InputSBLBookingApprove", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InputSBLBookingApprove(ByVal orderno As Long, ByVal accode As String, ByVal aecode As String, ByVal sctycode As String, ByVal qty As Long, ByVal inputer As String, ByVal channel As String) As String
            Dim results() As Object = Me.Invoke("InputSBLBookingApprove", New Object() {orderno, accode, aecode, sctycode, qty, inputer, channel})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginInputSBLBookingApprove(ByVal orderno As Long, ByVal accode As String, ByVal aecode As String, ByVal sctycode As String, ByVal qty As Long, ByVal inputer As String, ByVal channel As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("InputSBLBookingApprove", New Object() {orderno, accode, aecode, sctycode, qty, inputer, channel}, callback, asyncState)
        End Function
        
        Public Function EndInputSBLBookingApprove(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Carries exactly the same seven values as InputSBLBookingApprove. The operation name in
        ''' the Invoke string and in the attribute is therefore the only thing that tells a
        ''' rejection apart from an approval on the wire.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/InputSBLBookingReject", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InputSBLBookingReject(ByVal orderno As Long, ByVal accode As String, ByVal aecode As String, ByVal sctycode As String, ByVal qty As Long, ByVal inputer As String, ByVal channel As String) As String
            Dim results() As Object = Me.Invoke("InputSBLBookingReject", New Object() {orderno, accode, aecode, sctycode, qty, inputer, channel})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginInputSBLBookingReject(ByVal orderno As Long, ByVal accode As String, ByVal aecode As String, ByVal sctycode As String, ByVal qty As Long, ByVal inputer As String, ByVal channel As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' orderno must stay first in this array, just as in the synchronous form; moving it
            ' would send the order number under the accode element.
            Return Me.BeginInvoke("InputSBLBookingReject", New Object() {orderno, accode, aecode, sctycode, qty, inputer, channel}, callback, asyncState)
        End Function
        
        Public Function EndInputSBLBookingReject(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Takes the same six values as InputSBLBookingTemp, in the same order, but is sent under
        ''' its own action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/InputSBLBooking", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InputSBLBooking(ByVal accode As String, ByVal aecode As String, ByVal sctycode As String, ByVal qty As Long, ByVal inputer As String, ByVal channel As String) As String
            Dim results() As Object = Me.Invoke("InputSBLBooking", New Object() {accode, aecode, sctycode, qty, inputer, channel})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginInputSBLBooking(ByVal accode As String, ByVal aecode As String, ByVal sctycode As String, ByVal qty As Long, ByVal inputer As String, ByVal channel As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("InputSBLBooking", New Object() {accode, aecode, sctycode, qty, inputer, channel}, callback, asyncState)
        End Function
        
        Public Function EndInputSBLBooking(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Sends one userid and returns the service's string reply, cast without change.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetSBLPositionsNew", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSBLPositionsNew(ByVal userid As String) As String
            Dim results() As Object = Me.Invoke("GetSBLPositionsNew", New Object() {userid})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetSBLPositionsNew(ByVal userid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetSBLPositionsNew", New Object() {userid}, callback, asyncState)
        End Function
        
        Public Function EndGetSBLPositionsNew(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The reply is a String, not a Boolean, and the wrapper does no conversion, so the caller
        ''' must interpret its content.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/isInternetAE", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function isInternetAE(ByVal userid As String) As String
            Dim results() As Object = Me.Invoke("isInternetAE", New Object() {userid})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The async pair is named BeginisInternetAE and EndisInternetAE, keeping the operation's
        ''' lowercase initial after the prefix. The string passed to BeginInvoke is still the bare
        ''' operation name.
        ''' </summary>
        Public Function BeginisInternetAE(ByVal userid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("isInternetAE", New Object() {userid}, callback, asyncState)
        End Function
        
        Public Function EndisInternetAE(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' orderno is a String here, so it is serialized as text rather than as a number.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/getOrderRef", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getOrderRef(ByVal orderno As String) As String
            Dim results() As Object = Me.Invoke("getOrderRef", New Object() {orderno})
            Return CType(results(0),String)
        End Function
        
        Public Function BegingetOrderRef(ByVal orderno As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("getOrderRef", New Object() {orderno}, callback, asyncState)
        End Function
        
        Public Function EndgetOrderRef(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Returns Boolean. Of the eight values, skipCheck is sent to the service as an XML
        ''' boolean; this method itself does not act on it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/PostedSBLOrder", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PostedSBLOrder(ByVal orderno As Long, ByVal accode As String, ByVal sctycode As String, ByVal price As Double, ByVal qty As Long, ByVal inputer As String, ByVal channel As String, ByVal skipCheck As Boolean) As Boolean
            Dim results() As Object = Me.Invoke("PostedSBLOrder", New Object() {orderno, accode, sctycode, price, qty, inputer, channel, skipCheck})
            ' Cast to Boolean: if element 0 is Nothing, it becomes False, the same value as a
            ' False reply, so a False result alone does not show which of the two happened.
            Return CType(results(0),Boolean)
        End Function
        
        Public Function BeginPostedSBLOrder(ByVal orderno As Long, ByVal accode As String, ByVal sctycode As String, ByVal price As Double, ByVal qty As Long, ByVal inputer As String, ByVal channel As String, ByVal skipCheck As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' skipCheck sits last in the array, after channel, matching its position in the
            ' parameter list.
            Return Me.BeginInvoke("PostedSBLOrder", New Object() {orderno, accode, sctycode, price, qty, inputer, channel, skipCheck}, callback, asyncState)
        End Function
        
        Public Function EndPostedSBLOrder(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Takes the same seven order values as PostedSBLOrder, minus skipCheck, and returns
        ''' Boolean through the same cast.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/DoneSBLOrder", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DoneSBLOrder(ByVal orderno As Long, ByVal accode As String, ByVal sctycode As String, ByVal price As Double, ByVal qty As Long, ByVal inputer As String, ByVal channel As String) As Boolean
            Dim results() As Object = Me.Invoke("DoneSBLOrder", New Object() {orderno, accode, sctycode, price, qty, inputer, channel})
            ' As with the other Boolean replies, a Nothing element 0 is converted to False.
            Return CType(results(0),Boolean)
        End Function
        
        Public Function BeginDoneSBLOrder(ByVal orderno As Long, ByVal accode As String, ByVal sctycode As String, ByVal price As Double, ByVal qty As Long, ByVal inputer As String, ByVal channel As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DoneSBLOrder", New Object() {orderno, accode, sctycode, price, qty, inputer, channel}, callback, asyncState)
        End Function
        
        Public Function EndDoneSBLOrder(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Has the same parameter list and return type as DoneSBLOrder. Only the operation name
        ''' differs, so the two are easy to swap by mistake without any compile error.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/CancelSBLOrder", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CancelSBLOrder(ByVal orderno As Long, ByVal accode As String, ByVal sctycode As String, ByVal price As Double, ByVal qty As Long, ByVal inputer As String, ByVal channel As String) As Boolean
            Dim results() As Object = Me.Invoke("CancelSBLOrder", New Object() {orderno, accode, sctycode, price, qty, inputer, channel})
            Return CType(results(0),Boolean)
        End Function
        
        Public Function BeginCancelSBLOrder(ByVal orderno As Long, ByVal accode As String, ByVal sctycode As String, ByVal price As Double, ByVal qty As Long, ByVal inputer As String, ByVal channel As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument array must match the order of the parameters declared in
            ' CancelSBLOrder, because the base class serializes it by position.
            Return Me.BeginInvoke("CancelSBLOrder", New Object() {orderno, accode, sctycode, price, qty, inputer, channel}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until the cancel request finishes, then casts element 0 to Boolean, turning
        ''' Nothing into False.
        ''' </summary>
        Public Function EndCancelSBLOrder(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Takes the same eight values as PostedSBLOrder, with skipCheck last, and blocks until the
        ''' Boolean reply arrives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/PostedReSellOrder", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PostedReSellOrder(ByVal orderno As Long, ByVal accode As String, ByVal sctycode As String, ByVal price As Double, ByVal qty As Long, ByVal inputer As String, ByVal channel As String, ByVal skipCheck As Boolean) As Boolean
            ' The values go in declared order, with orderno first and skipCheck last, so each one
            ' is written under its matching element.
            Dim results() As Object = Me.Invoke("PostedReSellOrder", New Object() {orderno, accode, sctycode, price, qty, inputer, channel, skipCheck})
            ' If element 0 is Nothing, the Boolean cast yields False, the same as a False reply
            ' from the service.
            Return CType(results(0),Boolean)
        End Function
        
    End Class
    
End Namespace
