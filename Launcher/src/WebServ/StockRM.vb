' Wraps a remote SOAP service in one client class. Each public operation sends a single named
' request and converts the first value of the reply to a .NET type. Every operation appears in
' three forms over one wire call: a blocking method built on Invoke, a Begin method built on
' BeginInvoke that returns an IAsyncResult at once, and an End method that passes that
' IAsyncResult to EndInvoke and applies the same conversion as the blocking form. The only state
' the class adds to its base is the endpoint address set in the constructor, which every call
' reads. The Begin methods name their blocking method by string to find its parameters and
' attribute, so each blocking method must keep its name, signature and attribute for its
' asynchronous pair to work, and each End call must be given the IAsyncResult that its own Begin
' call returned.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WebServ
    
    ''' <summary>
    ''' These attributes apply to every member. DebuggerStepThrough makes the debugger step over the
    ''' calls instead of into them. DesignerCategory("code") keeps the class opening as plain code
    ''' rather than in a component designer. WebServiceBinding names the binding and the XML
    ''' namespace that each operation's attribute repeats as its request and response namespace.
    ''' Deriving from SoapHttpClientProtocol supplies Url, Timeout, Credentials and the Invoke,
    ''' BeginInvoke and EndInvoke methods that every operation below relies on.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="StockRMSoap", [Namespace]:="http://tempuri.org/PELDEVIO/Service1")>  _
    Public Class StockRM
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each new instance starts aimed at a fixed address. Url is an ordinary property of the
        ''' base class, so a caller can assign another endpoint after construction, and every later
        ''' call, blocking or asynchronous, goes there instead.
        ''' </summary>
        Public Sub New()
            ' VB requires MyBase.New to be the first statement of a constructor, so the base
            ' defaults are already in place when Url is overwritten on the next line.
            MyBase.New
            ' The address is a literal with no configuration lookup, so reaching another server
            ' means either editing this literal or setting Url on the instance after it is
            ' created.
            Me.Url = "http://192.168.15.99/PELDEVIO/STOCKRM.asmx"
        End Sub
        
        ''' <summary>
        ''' LoginFake takes nothing and returns nothing. As a Sub it discards whatever the reply
        ''' holds, so the caller learns only whether the call completed. A failure surfaces as an
        ''' exception from Invoke, for example a SoapException when the service answers with a SOAP
        ''' fault, or a WebException when the server cannot be reached.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/LoginFake", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub LoginFake()
            ' New Object(-1) {} is an array whose upper bound is -1, so its Length is 0. Invoke
            ' still needs an array for a parameterless operation, and an empty one matches the
            ' empty parameter list.
            Me.Invoke("LoginFake", New Object(-1) {})
        End Sub
        
        ''' <summary>
        ''' Sends the same empty request without waiting. The callback, when not Nothing, runs after
        ''' the reply or failure arrives, and asyncState comes back unchanged as the AsyncState of
        ''' the returned IAsyncResult.
        ''' </summary>
        Public Function BeginLoginFake(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("LoginFake", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a BeginLoginFake call. EndInvoke blocks until the reply is in and rethrows any
        ''' exception the call met, so this is where an asynchronous failure first becomes visible
        ''' to the caller.
        ''' </summary>
        Public Sub EndLoginFake(ByVal asyncResult As System.IAsyncResult)
            Me.EndInvoke(asyncResult)
        End Sub
        
        ''' <summary>
        ''' Sends twenty values and reads back a Boolean. Under the wrapped literal style every
        ''' parameter becomes a child element named after the VB parameter. Renaming accode or
        ''' MarketGroup, or even changing the case of one letter, therefore changes the XML element
        ''' the service receives. orderqty, ref1 and ref2 go as 64-bit Long, and orderprice goes as
        ''' Double.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/PreInputOrder", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PreInputOrder(ByVal accode As String, ByVal sctycode As String, ByVal orderside As String, ByVal ordertype As String, ByVal orderqty As Long, ByVal orderprice As Double, ByVal aecode As String, ByVal inputer As String, ByVal dsi As String, ByVal MarketGroup As String, ByVal MarketCode As String, ByVal Curr As String, ByVal ShortSell As String, ByVal AllOrNothing As String, ByVal OddLot As String, ByVal BrokerID As String, ByVal ConfirmFlag As String, ByVal ref1 As Long, ByVal ref2 As Long, ByVal usercode As String) As Boolean
            ' The array must follow the parameter list exactly: index 0 accode, 4 orderqty, 5
            ' orderprice, 9 MarketGroup, 16 ConfirmFlag, 17 ref1, 18 ref2, 19 usercode, twenty
            ' entries in all. Each entry is serialized against the parameter at its position, so a
            ' value moved one slot is sent under its neighbour's element name, or fails when its
            ' type does not fit.
            Dim results() As Object = Me.Invoke("PreInputOrder", New Object() {accode, sctycode, orderside, ordertype, orderqty, orderprice, aecode, inputer, dsi, MarketGroup, MarketCode, Curr, ShortSell, AllOrNothing, OddLot, BrokerID, ConfirmFlag, ref1, ref2, usercode})
            ' results holds the deserialized return values, with the operation's result at index
            ' 0. CType turns that Object into a Boolean, and a Nothing there converts to False, so
            ' a False result alone does not show whether the reply carried a value.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Takes the same twenty values, then the callback and state. Only the twenty values go
        ''' into the array. It must stay identical in order and length to the one in PreInputOrder,
        ''' because both are matched against that method's parameters.
        ''' </summary>
        Public Function BeginPreInputOrder(ByVal accode As String, ByVal sctycode As String, ByVal orderside As String, ByVal ordertype As String, ByVal orderqty As Long, ByVal orderprice As Double, ByVal aecode As String, ByVal inputer As String, ByVal dsi As String, ByVal MarketGroup As String, ByVal MarketCode As String, ByVal Curr As String, ByVal ShortSell As String, ByVal AllOrNothing As String, ByVal OddLot As String, ByVal BrokerID As String, ByVal ConfirmFlag As String, ByVal ref1 As Long, ByVal ref2 As Long, ByVal usercode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("PreInputOrder", New Object() {accode, sctycode, orderside, ordertype, orderqty, orderprice, aecode, inputer, dsi, MarketGroup, MarketCode, Curr, ShortSell, AllOrNothing, OddLot, BrokerID, ConfirmFlag, ref1, ref2, usercode}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Finishes a BeginPreInputOrder call and converts index 0 to Boolean exactly as
        ''' PreInputOrder does, so both paths give the same value for the same reply.
        ''' </summary>
        Public Function EndPreInputOrder(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Sends six values and returns a Boolean. order_no, reduceQty, ref1 and ref2 travel as
        ''' Long, while withdrawby and usercode travel as strings. Long holds values above
        ''' 2,147,483,647, so an order_no of 3,000,000,000 is sent whole where an Integer parameter
        ''' could not hold it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/CancelOrder", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CancelOrder(ByVal order_no As Long, ByVal reduceQty As Long, ByVal withdrawby As String, ByVal ref1 As Long, ByVal ref2 As Long, ByVal usercode As String) As Boolean
            ' The six entries follow the parameter list. PreCancelOrder further down sends an
            ' array with the same six names, types and order, so one set of argument values fits
            ' both operations.
            Dim results() As Object = Me.Invoke("CancelOrder", New Object() {order_no, reduceQty, withdrawby, ref1, ref2, usercode})
            Return CType(results(0),Boolean)
        End Function
        
        Public Function BeginCancelOrder(ByVal order_no As Long, ByVal reduceQty As Long, ByVal withdrawby As String, ByVal ref1 As Long, ByVal ref2 As Long, ByVal usercode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The asynchronous form packs the same six values. callback and asyncState stay
            ' outside the array because BeginInvoke takes them as separate arguments.
            Return Me.BeginInvoke("CancelOrder", New Object() {order_no, reduceQty, withdrawby, ref1, ref2, usercode}, callback, asyncState)
        End Function
        
        Public Function EndCancelOrder(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' If the call has not finished, EndInvoke blocks the caller until it does. Calling
            ' EndCancelOrder from inside the callback given to BeginCancelOrder avoids that wait,
            ' because the callback runs only after completion.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Same parameter names, types and order as CancelOrder, and it also returns a Boolean.
        ''' Only the operation name in the attribute and in the Invoke string differs, and those two
        ''' must agree with each other.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/PreCancelOrder", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PreCancelOrder(ByVal order_no As Long, ByVal reduceQty As Long, ByVal withdrawby As String, ByVal ref1 As Long, ByVal ref2 As Long, ByVal usercode As String) As Boolean
            ' The string "PreCancelOrder" names this method itself. Invoke uses it to find the
            ' method's attribute and parameter list, so renaming the method without changing the
            ' string breaks both this call and BeginPreCancelOrder.
            Dim results() As Object = Me.Invoke("PreCancelOrder", New Object() {order_no, reduceQty, withdrawby, ref1, ref2, usercode})
            Return CType(results(0),Boolean)
        End Function
        
        Public Function BeginPreCancelOrder(ByVal order_no As Long, ByVal reduceQty As Long, ByVal withdrawby As String, ByVal ref1 As Long, ByVal ref2 As Long, ByVal usercode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same string lookup as the blocking form, which is why the Begin method
            ' carries no attribute of its own.
            Return Me.BeginInvoke("PreCancelOrder", New Object() {order_no, reduceQty, withdrawby, ref1, ref2, usercode}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must receive the IAsyncResult that BeginPreCancelOrder returned. The Boolean conversion
        ''' below assumes the reply belongs to this operation.
        ''' </summary>
        Public Function EndPreCancelOrder(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Sends five values and returns a Boolean. Unlike CancelOrder it has no ref1, ref2 or
        ''' usercode, and ends with a channel string. Because Option Strict Off allows narrowing, a
        ''' caller who swaps newPrice and newQty still compiles: a price of 12.5 passed as newQty is
        ''' silently rounded to the Long 12 (VB rounds half to even).
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/ModifyOrder", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ModifyOrder(ByVal order_no As Long, ByVal newPrice As Double, ByVal newQty As Long, ByVal ModifyBy As String, ByVal channel As String) As Boolean
            ' The order is order_no, newPrice, newQty, ModifyBy, channel. The Double sits between
            ' two Long values, and the array carries no names, so only position ties each value to
            ' its element.
            Dim results() As Object = Me.Invoke("ModifyOrder", New Object() {order_no, newPrice, newQty, ModifyBy, channel})
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' The same five values as ModifyOrder, then the callback and state, in the pattern every
        ''' Begin method here follows.
        ''' </summary>
        Public Function BeginModifyOrder(ByVal order_no As Long, ByVal newPrice As Double, ByVal newQty As Long, ByVal ModifyBy As String, ByVal channel As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ModifyOrder", New Object() {order_no, newPrice, newQty, ModifyBy, channel}, callback, asyncState)
        End Function
        
        Public Function EndModifyOrder(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' EndInvoke yields the same Object array as the blocking Invoke, so index 0 again
            ' holds the result.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Sends three strings in the order userid, pwd, computerName, and returns a String whose
        ''' content this class does not inspect. Any meaning in the reply is left to the caller.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/CheckLogin", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckLogin(ByVal userid As String, ByVal pwd As String, ByVal computerName As String) As String
            ' The array follows the parameter order. A caller who swaps pwd and computerName sends
            ' each under the other's element name, and nothing here notices.
            Dim results() As Object = Me.Invoke("CheckLogin", New Object() {userid, pwd, computerName})
            ' Casting Object to String leaves Nothing as Nothing, so a reply with no value reaches
            ' the caller as Nothing, not as an empty string. Test for Nothing before calling
            ' string members on the result.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Same three strings followed by callback and state. The request sent over the wire is
        ''' identical to CheckLogin's.
        ''' </summary>
        Public Function BeginCheckLogin(ByVal userid As String, ByVal pwd As String, ByVal computerName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CheckLogin", New Object() {userid, pwd, computerName}, callback, asyncState)
        End Function
        
        Public Function EndCheckLogin(ByVal asyncResult As System.IAsyncResult) As String
            ' After EndInvoke returns, results(0) is treated exactly as in the blocking form.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Takes one string, userid, and returns a String. Many operations below share this
        ''' one-string-in, one-string-out shape and differ only in operation name and parameter
        ''' name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetAcct", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAcct(ByVal userid As String) As String
            ' New Object() {userid} builds a one-element array. Its Length of 1 matches the single
            ' parameter, and its element name on the wire is "userid".
            Dim results() As Object = Me.Invoke("GetAcct", New Object() {userid})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts GetAcct without blocking. The returned IAsyncResult can be waited on through its
        ''' AsyncWaitHandle or passed to EndGetAcct.
        ''' </summary>
        Public Function BeginGetAcct(ByVal userid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAcct", New Object() {userid}, callback, asyncState)
        End Function
        
        Public Function EndGetAcct(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same String conversion as GetAcct, including the Nothing case.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Same shape as GetAcct, but the single parameter is named accode. The element sent is
        ''' therefore "accode", and a userid value in that slot still travels under that name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/RecoverOrders", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RecoverOrders(ByVal accode As String) As String
            ' One-element array keyed by accode, the same element name that PreInputOrder uses for
            ' its first entry.
            Dim results() As Object = Me.Invoke("RecoverOrders", New Object() {accode})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin form of RecoverOrders. Its array has to keep matching the blocking method's one
        ''' parameter.
        ''' </summary>
        Public Function BeginRecoverOrders(ByVal accode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("RecoverOrders", New Object() {accode}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the RecoverOrders reply as a String, which may be Nothing.
        ''' </summary>
        Public Function EndRecoverOrders(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Declared with no As clause, which Option Strict Off permits, so the function returns
        ''' Object. The userid is sent as the only element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/LogOut", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LogOut(ByVal userid As String)
            ' Invoke still returns the full result array here, even though the method does not
            ' declare a result type.
            Dim results() As Object = Me.Invoke("LogOut", New Object() {userid})
            ' No CType is applied, unlike the typed operations. The caller receives results(0) as
            ' an Object whose runtime type is whatever the deserializer produced, possibly
            ' Nothing, and must convert it itself.
            Return results(0)
        End Function
        
        ''' <summary>
        ''' Starts LogOut asynchronously. The return type is IAsyncResult, so this form is typed
        ''' even though the blocking form is not.
        ''' </summary>
        Public Function BeginLogOut(ByVal userid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("LogOut", New Object() {userid}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Like LogOut, this End method has no As clause and returns Object.
        ''' </summary>
        Public Function EndLogOut(ByVal asyncResult As System.IAsyncResult)
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Hands back results(0) without conversion, matching LogOut, so both paths give the
            ' caller the same untyped value.
            Return results(0)
        End Function
        
        ''' <summary>
        ''' Sends userid, Opwd and Npwd, and returns a Boolean. Element names follow the parameters,
        ''' so a caller who passes the two passwords in the wrong order sends each under the other's
        ''' name, with no error raised in this class.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/ChangePwd", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ChangePwd(ByVal userid As String, ByVal Opwd As String, ByVal Npwd As String) As Boolean
            ' Three entries, in parameter order.
            Dim results() As Object = Me.Invoke("ChangePwd", New Object() {userid, Opwd, Npwd})
            ' Boolean conversion, where a missing value would read as False, indistinguishable
            ' from an explicit False.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' The three strings are packed the same way as in ChangePwd, with callback and state
        ''' appended outside the array.
        ''' </summary>
        Public Function BeginChangePwd(ByVal userid As String, ByVal Opwd As String, ByVal Npwd As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ChangePwd", New Object() {userid, Opwd, Npwd}, callback, asyncState)
        End Function
        
        Public Function EndChangePwd(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Reads index 0 from the EndInvoke array and converts it to Boolean, as the blocking
            ' form does.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Takes one accode and returns a String, the same shape as RecoverOrders.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetPositions", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPositions(ByVal accode As String) As String
            ' Single-element array whose only element is sent as "accode".
            Dim results() As Object = Me.Invoke("GetPositions", New Object() {accode})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetPositions(ByVal accode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' BeginInvoke returns immediately. A WebException or SoapException from this call is
            ' raised only when EndGetPositions runs.
            Return Me.BeginInvoke("GetPositions", New Object() {accode}, callback, asyncState)
        End Function
        
        Public Function EndGetPositions(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The String conversion happens after EndInvoke has rethrown any failure, so reaching
            ' this line means the call itself succeeded.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Takes a Long named orderno and returns a String. The parameter is spelled orderno here
        ''' but order_no in CancelOrder and ModifyOrder, so the two operations send differently
        ''' named elements for what callers may pass as the same number.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/ApproveOrder", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ApproveOrder(ByVal orderno As Long) As String
            ' The Long is boxed into the Object array. The serializer writes it using the
            ' parameter's declared Long type.
            Dim results() As Object = Me.Invoke("ApproveOrder", New Object() {orderno})
            ' A String result, in contrast to the Boolean from CancelOrder, so callers cannot
            ' treat the two replies alike.
            Return CType(results(0),String)
        End Function
        
        Public Function BeginApproveOrder(ByVal orderno As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form with the same single Long argument.
            Return Me.BeginInvoke("ApproveOrder", New Object() {orderno}, callback, asyncState)
        End Function
        
        Public Function EndApproveOrder(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Converts the finished reply to String.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Sends four values: orderno as Long, msg and withdrawby as strings, and msgnum as a
        ''' 32-bit Integer. It returns a String. msgnum is limited to -2,147,483,648 through
        ''' 2,147,483,647, unlike the Long numbers elsewhere in this class.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/RejectOrder", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RejectOrder(ByVal orderno As Long, ByVal msg As String, ByVal withdrawby As String, ByVal msgnum As Integer) As String
            ' Order is orderno, msg, withdrawby, msgnum. The two strings sit next to each other,
            ' so swapping them in a call compiles and sends the wrong text under each element.
            Dim results() As Object = Me.Invoke("RejectOrder", New Object() {orderno, msg, withdrawby, msgnum})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Same four values, then the callback and state.
        ''' </summary>
        Public Function BeginRejectOrder(ByVal orderno As Long, ByVal msg As String, ByVal withdrawby As String, ByVal msgnum As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("RejectOrder", New Object() {orderno, msg, withdrawby, msgnum}, callback, asyncState)
        End Function
        
        Public Function EndRejectOrder(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the String reply of a BeginRejectOrder call.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' One userid in, one String out, with the same wire shape as GetAcct under a different
        ''' operation name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/CheckSupervisor", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckSupervisor(ByVal userid As String) As String
            ' One-element array sent as "userid".
            Dim results() As Object = Me.Invoke("CheckSupervisor", New Object() {userid})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginCheckSupervisor(ByVal userid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts CheckSupervisor without waiting for the reply.
            Return Me.BeginInvoke("CheckSupervisor", New Object() {userid}, callback, asyncState)
        End Function
        
        Public Function EndCheckSupervisor(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The result may be Nothing when the reply carries no value, as with every String
            ' operation here.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Another userid-to-String operation. Only the operation string "RequestList" tells it
        ''' apart from CheckSupervisor on the wire.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/RequestList", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RequestList(ByVal userid As String) As String
            ' The operation string here and the attribute's action name must stay in step with the
            ' method name for the lookup to succeed.
            Dim results() As Object = Me.Invoke("RequestList", New Object() {userid})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginRequestList(ByVal userid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form. The userid is packed as the single array element.
            Return Me.BeginInvoke("RequestList", New Object() {userid}, callback, asyncState)
        End Function
        
        Public Function EndRequestList(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Converts index 0 of the finished call to String.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' A userid-to-String operation named AcctList. It is distinct from GetAcct above, which
        ''' has the same signature but a different operation name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/AcctList", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AcctList(ByVal userid As String) As String
            ' Sends userid as the only element of the AcctList request.
            Dim results() As Object = Me.Invoke("AcctList", New Object() {userid})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginAcctList(ByVal userid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts AcctList and returns the IAsyncResult for EndAcctList.
            Return Me.BeginInvoke("AcctList", New Object() {userid}, callback, asyncState)
        End Function
        
        Public Function EndAcctList(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' String conversion of the AcctList reply.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Takes two strings, userid and ErrorMsg, and, like LogOut, has no As clause, so it
        ''' returns Object. A caller that ignores the result still waits for the full round trip,
        ''' because Invoke blocks until the reply arrives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/WriteErrorLog", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function WriteErrorLog(ByVal userid As String, ByVal ErrorMsg As String)
            ' Two-element array in the order userid, ErrorMsg.
            Dim results() As Object = Me.Invoke("WriteErrorLog", New Object() {userid, ErrorMsg})
            ' Returns the raw Object at index 0 without conversion.
            Return results(0)
        End Function
        
        ''' <summary>
        ''' Starting the call with BeginWriteErrorLog lets a caller send the two strings without
        ''' blocking. Any failure still surfaces only when EndWriteErrorLog is called.
        ''' </summary>
        Public Function BeginWriteErrorLog(ByVal userid As String, ByVal ErrorMsg As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("WriteErrorLog", New Object() {userid, ErrorMsg}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Untyped End method that mirrors WriteErrorLog's Object return.
        ''' </summary>
        Public Function EndWriteErrorLog(ByVal asyncResult As System.IAsyncResult)
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Raw results(0), left for the caller to convert.
            Return results(0)
        End Function
        
        ''' <summary>
        ''' Takes accode and returns a String, sharing its wire shape with GetPositions.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetBalance", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetBalance(ByVal accode As String) As String
            ' Sends accode as the only element.
            Dim results() As Object = Me.Invoke("GetBalance", New Object() {accode})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts GetBalance asynchronously.
        ''' </summary>
        Public Function BeginGetBalance(ByVal accode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetBalance", New Object() {accode}, callback, asyncState)
        End Function
        
        Public Function EndGetBalance(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Turns the finished reply into a String, which may be Nothing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Takes a single String named securities and returns a String. Whatever the caller places
        ''' in that string, whether one code or several, goes as one element, with no splitting
        ''' here.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetMarketinfo", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMarketinfo(ByVal securities As String) As String
            ' One-element array carrying the securities string unchanged.
            Dim results() As Object = Me.Invoke("GetMarketinfo", New Object() {securities})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetMarketinfo(ByVal securities As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form for GetMarketinfo with the same single string.
            Return Me.BeginInvoke("GetMarketinfo", New Object() {securities}, callback, asyncState)
        End Function
        
        Public Function EndGetMarketinfo(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Converts the GetMarketinfo reply to String.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' accode in, String out. It follows the same path as GetBalance under the name
        ''' GetOutAmount.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetOutAmount", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetOutAmount(ByVal accode As String) As String
            ' One-element request carrying accode.
            Dim results() As Object = Me.Invoke("GetOutAmount", New Object() {accode})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetOutAmount(ByVal accode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts GetOutAmount without blocking.
            Return Me.BeginInvoke("GetOutAmount", New Object() {accode}, callback, asyncState)
        End Function
        
        Public Function EndGetOutAmount(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' String conversion of the finished call.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Takes no arguments and returns a String, so it uses the empty array form.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetBrokerName", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetBrokerName() As String
            ' A zero-length array, as in LoginFake, because the operation has no parameters.
            Dim results() As Object = Me.Invoke("GetBrokerName", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetBrokerName(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The asynchronous form passes the same empty array plus callback and state.
            Return Me.BeginInvoke("GetBrokerName", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetBrokerName(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the reply of BeginGetBrokerName as a String.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Sends userid and version, both strings, and returns an untyped Object. The version
        ''' travels as text, so "1.10" and "1.1" are different values on the wire.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/UpdateVersion", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateVersion(ByVal userid As String, ByVal version As String)
            ' Two entries in the order userid, version.
            Dim results() As Object = Me.Invoke("UpdateVersion", New Object() {userid, version})
            ' Raw Object result with no conversion, like LogOut and WriteErrorLog.
            Return results(0)
        End Function
        
        ''' <summary>
        ''' Begin form for UpdateVersion.
        ''' </summary>
        Public Function BeginUpdateVersion(ByVal userid As String, ByVal version As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("UpdateVersion", New Object() {userid, version}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Untyped End method returning Object.
        ''' </summary>
        Public Function EndUpdateVersion(ByVal asyncResult As System.IAsyncResult)
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Hands back results(0) exactly as received from EndInvoke.
            Return results(0)
        End Function
        
        ''' <summary>
        ''' userid in, String out, under the operation name CheckDealer.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/CheckDealer", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckDealer(ByVal userid As String) As String
            ' Single-element request.
            Dim results() As Object = Me.Invoke("CheckDealer", New Object() {userid})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginCheckDealer(ByVal userid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts CheckDealer asynchronously.
            Return Me.BeginInvoke("CheckDealer", New Object() {userid}, callback, asyncState)
        End Function
        
        Public Function EndCheckDealer(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' String conversion of the CheckDealer reply.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Same signature as CheckDealer, but a separate operation: the string "CheckDealer2" in
        ''' the attribute and in Invoke is all that routes the request differently.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/CheckDealer2", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckDealer2(ByVal userid As String) As String
            ' Uses "CheckDealer2". Changing this string to "CheckDealer" would make the method
            ' look up CheckDealer's metadata instead of its own.
            Dim results() As Object = Me.Invoke("CheckDealer2", New Object() {userid})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginCheckDealer2(ByVal userid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form keyed by the same "CheckDealer2" name.
            Return Me.BeginInvoke("CheckDealer2", New Object() {userid}, callback, asyncState)
        End Function
        
        Public Function EndCheckDealer2(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' String conversion of the CheckDealer2 reply.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' userid in, String out, under CheckAEVersion. The reply is returned as text, and any
        ''' comparison of versions is left to the caller.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/CheckAEVersion", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckAEVersion(ByVal userid As String) As String
            ' One-element array sent as "userid".
            Dim results() As Object = Me.Invoke("CheckAEVersion", New Object() {userid})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginCheckAEVersion(ByVal userid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts CheckAEVersion asynchronously.
            Return Me.BeginInvoke("CheckAEVersion", New Object() {userid}, callback, asyncState)
        End Function
        
        Public Function EndCheckAEVersion(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' String conversion of the finished call.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Parameterless operation returning a String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetChineseName", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetChineseName() As String
            ' Empty array, since the operation has no parameters.
            Dim results() As Object = Me.Invoke("GetChineseName", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetChineseName(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form with an empty argument array.
            Return Me.BeginInvoke("GetChineseName", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetChineseName(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the GetChineseName reply as a String. The XML reply carries Unicode text,
            ' and a .NET String holds it without any code-page conversion here.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Takes a Long named inputnumber and returns a String. DeleteWithdrawMoney,
        ''' ModifyWithdrawMoney and CheckQty use the same name and type for one of their parameters.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetSystemMsg", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSystemMsg(ByVal inputnumber As Long) As String
            ' One boxed Long, serialized under the element name "inputnumber".
            Dim results() As Object = Me.Invoke("GetSystemMsg", New Object() {inputnumber})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetSystemMsg(ByVal inputnumber As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form with the same Long argument.
            Return Me.BeginInvoke("GetSystemMsg", New Object() {inputnumber}, callback, asyncState)
        End Function
        
        Public Function EndGetSystemMsg(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' String conversion of the GetSystemMsg reply.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' No arguments and a String result, in the same pattern as GetBrokerName.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetAgreement", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAgreement() As String
            ' Empty argument array.
            Dim results() As Object = Me.Invoke("GetAgreement", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetAgreement(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts GetAgreement without waiting.
            Return Me.BeginInvoke("GetAgreement", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetAgreement(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the agreement reply as a String.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Parameterless operation returning a String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetMessage", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMessage() As String
            ' Zero-length array, matching the empty parameter list.
            Dim results() As Object = Me.Invoke("GetMessage", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetMessage(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form with no arguments besides callback and state.
            Return Me.BeginInvoke("GetMessage", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetMessage(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' String conversion of the GetMessage reply.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' No arguments and a String result.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetDefaultContracts", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDefaultContracts() As String
            ' Empty array for the parameterless GetDefaultContracts.
            Dim results() As Object = Me.Invoke("GetDefaultContracts", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetDefaultContracts(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts GetDefaultContracts asynchronously.
            Return Me.BeginInvoke("GetDefaultContracts", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetDefaultContracts(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Turns the finished reply into a String.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' userid in, String out. Unlike UpdateVersion, it sends only the userid and reads a value
        ''' back.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetLatestVersion", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetLatestVersion(ByVal userid As String) As String
            ' Single-element request carrying userid.
            Dim results() As Object = Me.Invoke("GetLatestVersion", New Object() {userid})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetLatestVersion(ByVal userid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form for GetLatestVersion.
            Return Me.BeginInvoke("GetLatestVersion", New Object() {userid}, callback, asyncState)
        End Function
        
        Public Function EndGetLatestVersion(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' String conversion of the reply.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' userid in, String out, under GetDealerAE.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetDealerAE", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDealerAE(ByVal userid As String) As String
            ' One-element array sent as "userid".
            Dim results() As Object = Me.Invoke("GetDealerAE", New Object() {userid})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetDealerAE(ByVal userid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts GetDealerAE asynchronously.
            Return Me.BeginInvoke("GetDealerAE", New Object() {userid}, callback, asyncState)
        End Function
        
        Public Function EndGetDealerAE(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' String conversion of the GetDealerAE reply.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Takes an Integer named stockcode and returns a String. As an Integer the code carries no
        ''' leading zeros, so a code written "00005" and one written "5" send the same value, 5.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetLastPrice", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetLastPrice(ByVal stockcode As Integer) As String
            ' The Integer is boxed and sent under the element name "stockcode".
            Dim results() As Object = Me.Invoke("GetLastPrice", New Object() {stockcode})
            ' The price comes back as a String, not a number, so any arithmetic needs a conversion
            ' by the caller.
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetLastPrice(ByVal stockcode As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form with the same Integer argument.
            Return Me.BeginInvoke("GetLastPrice", New Object() {stockcode}, callback, asyncState)
        End Function
        
        Public Function EndGetLastPrice(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Converts the finished GetLastPrice reply to String.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Parameterless, returning a 32-bit Integer. This differs from GetIndexClosing further
        ''' down, which returns its value as a String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetHSIClosing", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetHSIClosing() As Integer
            ' Empty array, since no arguments are sent.
            Dim results() As Object = Me.Invoke("GetHSIClosing", New Object(-1) {})
            ' CType to Integer turns a Nothing into 0, so a reply without a value cannot be told
            ' apart from an actual 0.
            Return CType(results(0),Integer)
        End Function
        
        Public Function BeginGetHSIClosing(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form with an empty argument array.
            Return Me.BeginInvoke("GetHSIClosing", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The End method is typed Integer to match GetHSIClosing.
        ''' </summary>
        Public Function EndGetHSIClosing(ByVal asyncResult As System.IAsyncResult) As Integer
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The same Integer conversion as the blocking form, with the same 0-for-Nothing
            ' behaviour.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Takes an Integer named sctycode and returns a String. Elsewhere sctycode is a String, as
        ''' in PreInputOrder and InputOrder, so callers holding a String code need a conversion
        ''' before calling here.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/Get52HighLow", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Get52HighLow(ByVal sctycode As Integer) As String
            ' The Integer is sent under "sctycode". With Option Strict Off a String argument such
            ' as "5" converts to 5 at the call site, and a non-numeric string throws
            ' InvalidCastException before any request is sent.
            Dim results() As Object = Me.Invoke("Get52HighLow", New Object() {sctycode})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGet52HighLow(ByVal sctycode As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form with the same Integer.
            Return Me.BeginInvoke("Get52HighLow", New Object() {sctycode}, callback, asyncState)
        End Function
        
        Public Function EndGet52HighLow(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' String conversion of the Get52HighLow reply.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Sends Symbol and STypeNo as strings, a StartTime and EndTime pair as Date, and a Long
        ''' StartSeq, and returns a String. A Date with no time part is sent as midnight of that
        ''' day, which matters when the range is meant to include all of EndTime's day.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetHisData", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetHisData(ByVal Symbol As String, ByVal STypeNo As String, ByVal StartTime As Date, ByVal EndTime As Date, ByVal StartSeq As Long) As String
            ' Five entries, with the two Dates in slots 2 and 3. Swapping them compiles, because
            ' both are Date, and sends a reversed range.
            Dim results() As Object = Me.Invoke("GetHisData", New Object() {Symbol, STypeNo, StartTime, EndTime, StartSeq})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetHisData(ByVal Symbol As String, ByVal STypeNo As String, ByVal StartTime As Date, ByVal EndTime As Date, ByVal StartSeq As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same five values as GetHisData, then the callback and state.
            Return Me.BeginInvoke("GetHisData", New Object() {Symbol, STypeNo, StartTime, EndTime, StartSeq}, callback, asyncState)
        End Function
        
        Public Function EndGetHisData(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Converts the finished GetHisData reply to String.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Like GetHisData but without STypeNo, and the first parameter is named ContCode instead
        ''' of Symbol. It sends four values and returns a String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetMinHisData", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMinHisData(ByVal ContCode As String, ByVal StartTime As Date, ByVal EndTime As Date, ByVal StartSeq As Long) As String
            ' Order is ContCode, StartTime, EndTime, StartSeq. The element for the code is
            ' "ContCode", not "Symbol".
            Dim results() As Object = Me.Invoke("GetMinHisData", New Object() {ContCode, StartTime, EndTime, StartSeq})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetMinHisData(ByVal ContCode As String, ByVal StartTime As Date, ByVal EndTime As Date, ByVal StartSeq As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form with the same four values.
            Return Me.BeginInvoke("GetMinHisData", New Object() {ContCode, StartTime, EndTime, StartSeq}, callback, asyncState)
        End Function
        
        Public Function EndGetMinHisData(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' String conversion of the GetMinHisData reply.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Parameterless operation whose result is a String, not a Date, so any parsing into Date
        ''' is the caller's job and depends on the text format the reply uses.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetTime", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTime() As String
            ' Empty argument array.
            Dim results() As Object = Me.Invoke("GetTime", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetTime(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts GetTime without waiting. The value arrives later than the moment of this call
            ' by the round-trip time.
            Return Me.BeginInvoke("GetTime", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetTime(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' String conversion of the GetTime reply.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Parameterless, String result, in the same pattern as GetTime.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetDate", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDate() As String
            ' Zero-length argument array.
            Dim results() As Object = Me.Invoke("GetDate", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetDate(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form for GetDate.
            Return Me.BeginInvoke("GetDate", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetDate(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the GetDate reply as a String.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' No arguments, String result.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetHSIWarrant", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetHSIWarrant() As String
            ' Empty array for GetHSIWarrant.
            Dim results() As Object = Me.Invoke("GetHSIWarrant", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetHSIWarrant(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts GetHSIWarrant asynchronously.
            Return Me.BeginInvoke("GetHSIWarrant", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetHSIWarrant(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' String conversion of the finished call.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Sends seven values: accode, an Integer sctycode, ordertype, a Long orderqty, a Double
        ''' orderprice, aecode and inputer. It returns a String. InputEPlacement further down has
        ''' exactly this parameter list.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/InputIPO", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InputIPO(ByVal accode As String, ByVal sctycode As Integer, ByVal ordertype As String, ByVal orderqty As Long, ByVal orderprice As Double, ByVal aecode As String, ByVal inputer As String) As String
            ' Order is accode, sctycode, ordertype, orderqty, orderprice, aecode, inputer. There
            ' is no orderside here, unlike PreInputOrder, so arrays built for that operation
            ' cannot be reused.
            Dim results() As Object = Me.Invoke("InputIPO", New Object() {accode, sctycode, ordertype, orderqty, orderprice, aecode, inputer})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginInputIPO(ByVal accode As String, ByVal sctycode As Integer, ByVal ordertype As String, ByVal orderqty As Long, ByVal orderprice As Double, ByVal aecode As String, ByVal inputer As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same seven values, then the callback and state.
            Return Me.BeginInvoke("InputIPO", New Object() {accode, sctycode, ordertype, orderqty, orderprice, aecode, inputer}, callback, asyncState)
        End Function
        
        Public Function EndInputIPO(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Converts the InputIPO reply to String.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Sends accode, an Integer sctycode and withdrawby, and returns a String. The shape
        ''' matches DeleteEPlacement.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/DeleteIPO", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteIPO(ByVal accode As String, ByVal sctycode As Integer, ByVal withdrawby As String) As String
            ' Three entries in parameter order.
            Dim results() As Object = Me.Invoke("DeleteIPO", New Object() {accode, sctycode, withdrawby})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginDeleteIPO(ByVal accode As String, ByVal sctycode As Integer, ByVal withdrawby As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form for DeleteIPO.
            Return Me.BeginInvoke("DeleteIPO", New Object() {accode, sctycode, withdrawby}, callback, asyncState)
        End Function
        
        Public Function EndDeleteIPO(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' String conversion of the DeleteIPO reply.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Sends five values, with no price, and returns untyped Object, since there is no As
        ''' clause. orderqty is a Long, so a quantity above the Integer range is still sent whole.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/ModifyIPO", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ModifyIPO(ByVal accode As String, ByVal sctycode As Integer, ByVal ordertype As String, ByVal orderqty As Long, ByVal inputer As String)
            ' Order is accode, sctycode, ordertype, orderqty, inputer.
            Dim results() As Object = Me.Invoke("ModifyIPO", New Object() {accode, sctycode, ordertype, orderqty, inputer})
            ' Returns results(0) unconverted, leaving the type to the caller.
            Return results(0)
        End Function
        
        Public Function BeginModifyIPO(ByVal accode As String, ByVal sctycode As Integer, ByVal ordertype As String, ByVal orderqty As Long, ByVal inputer As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form with the same five values.
            Return Me.BeginInvoke("ModifyIPO", New Object() {accode, sctycode, ordertype, orderqty, inputer}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Untyped End method that mirrors ModifyIPO.
        ''' </summary>
        Public Function EndModifyIPO(ByVal asyncResult As System.IAsyncResult)
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Raw Object at index 0 from EndInvoke.
            Return results(0)
        End Function
        
        ''' <summary>
        ''' accode in, String out, under IPOOrders.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/IPOOrders", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IPOOrders(ByVal accode As String) As String
            ' Single-element array sent as "accode".
            Dim results() As Object = Me.Invoke("IPOOrders", New Object() {accode})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginIPOOrders(ByVal accode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts IPOOrders asynchronously.
            Return Me.BeginInvoke("IPOOrders", New Object() {accode}, callback, asyncState)
        End Function
        
        Public Function EndIPOOrders(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' String conversion of the IPOOrders reply.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Parameterless operation returning a String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetIPOInfo", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetIPOInfo() As String
            ' Empty argument array.
            Dim results() As Object = Me.Invoke("GetIPOInfo", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetIPOInfo(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form for GetIPOInfo.
            Return Me.BeginInvoke("GetIPOInfo", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetIPOInfo(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the GetIPOInfo reply as a String.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Takes an Integer sctycode and returns a String, even though the name speaks of a
        ''' quantity. Any number inside the text has to be parsed by the caller.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetIPOQty", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetIPOQty(ByVal sctycode As Integer) As String
            ' One boxed Integer under the element name "sctycode".
            Dim results() As Object = Me.Invoke("GetIPOQty", New Object() {sctycode})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetIPOQty(ByVal sctycode As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form with the same Integer.
            Return Me.BeginInvoke("GetIPOQty", New Object() {sctycode}, callback, asyncState)
        End Function
        
        Public Function EndGetIPOQty(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' String conversion of the GetIPOQty reply.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' userid in, String out, under GetIPOACList.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetIPOACList", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetIPOACList(ByVal userid As String) As String
            ' Single-element request.
            Dim results() As Object = Me.Invoke("GetIPOACList", New Object() {userid})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetIPOACList(ByVal userid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts GetIPOACList asynchronously.
            Return Me.BeginInvoke("GetIPOACList", New Object() {userid}, callback, asyncState)
        End Function
        
        Public Function EndGetIPOACList(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' String conversion of the reply.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' accode in, String out. The name GetACDetails differs by a few letters from
        ''' GetAcctDetails further down, but the operation string makes them two separate calls.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetACDetails", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetACDetails(ByVal accode As String) As String
            ' Sends accode under "accode" for the GetACDetails operation.
            Dim results() As Object = Me.Invoke("GetACDetails", New Object() {accode})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetACDetails(ByVal accode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form for GetACDetails.
            Return Me.BeginInvoke("GetACDetails", New Object() {accode}, callback, asyncState)
        End Function
        
        Public Function EndGetACDetails(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Converts the finished GetACDetails reply to String.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' userid in, String out, under GetWithdrawACList.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetWithdrawACList", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetWithdrawACList(ByVal userid As String) As String
            ' One-element array.
            Dim results() As Object = Me.Invoke("GetWithdrawACList", New Object() {userid})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetWithdrawACList(ByVal userid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts GetWithdrawACList asynchronously.
            Return Me.BeginInvoke("GetWithdrawACList", New Object() {userid}, callback, asyncState)
        End Function
        
        Public Function EndGetWithdrawACList(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' String conversion of the reply.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Sends accode, a Double amount, withdrawtype, aecode, inputer and msgtext, and returns a
        ''' String. The amount is a Double here but a String in ModifyWithdrawMoney, so the two
        ''' operations take the same figure in different forms.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/InputWithdrawMoney", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InputWithdrawMoney(ByVal accode As String, ByVal amount As Double, ByVal withdrawtype As String, ByVal aecode As String, ByVal inputer As String, ByVal msgtext As String) As String
            ' Six entries, with the Double in slot 1. A Double such as 0.1 is binary floating
            ' point, and the serializer writes the text it formats for that value.
            Dim results() As Object = Me.Invoke("InputWithdrawMoney", New Object() {accode, amount, withdrawtype, aecode, inputer, msgtext})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginInputWithdrawMoney(ByVal accode As String, ByVal amount As Double, ByVal withdrawtype As String, ByVal aecode As String, ByVal inputer As String, ByVal msgtext As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same six values, then the callback and state.
            Return Me.BeginInvoke("InputWithdrawMoney", New Object() {accode, amount, withdrawtype, aecode, inputer, msgtext}, callback, asyncState)
        End Function
        
        Public Function EndInputWithdrawMoney(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' String conversion of the InputWithdrawMoney reply.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Sends accode, side, an amount as String, inputer, msgtext and a Long inputnumber, and
        ''' returns untyped Object. Because amount is a String, its exact text, for example
        ''' "1000.50" versus "1000.5", is whatever the caller formats.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/ModifyWithdrawMoney", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ModifyWithdrawMoney(ByVal accode As String, ByVal side As String, ByVal amount As String, ByVal inputer As String, ByVal msgtext As String, ByVal inputnumber As Long)
            ' Order is accode, side, amount, inputer, msgtext, inputnumber. A numeric argument
            ' passed for amount is converted to its String form at the call site under Option
            ' Strict Off.
            Dim results() As Object = Me.Invoke("ModifyWithdrawMoney", New Object() {accode, side, amount, inputer, msgtext, inputnumber})
            ' Raw Object result with no conversion.
            Return results(0)
        End Function
        
        Public Function BeginModifyWithdrawMoney(ByVal accode As String, ByVal side As String, ByVal amount As String, ByVal inputer As String, ByVal msgtext As String, ByVal inputnumber As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form with the same six values.
            Return Me.BeginInvoke("ModifyWithdrawMoney", New Object() {accode, side, amount, inputer, msgtext, inputnumber}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Untyped End method for ModifyWithdrawMoney.
        ''' </summary>
        Public Function EndModifyWithdrawMoney(ByVal asyncResult As System.IAsyncResult)
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns index 0 of the EndInvoke array as received.
            Return results(0)
        End Function
        
        ''' <summary>
        ''' Sends accode, withdrawby and a Long inputnumber, and returns untyped Object.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/DeleteWithdrawMoney", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteWithdrawMoney(ByVal accode As String, ByVal withdrawby As String, ByVal inputnumber As Long)
            ' Three entries in parameter order. inputnumber is last here, but it is sixth in
            ' ModifyWithdrawMoney.
            Dim results() As Object = Me.Invoke("DeleteWithdrawMoney", New Object() {accode, withdrawby, inputnumber})
            ' No conversion, as with the other untyped operations.
            Return results(0)
        End Function
        
        Public Function BeginDeleteWithdrawMoney(ByVal accode As String, ByVal withdrawby As String, ByVal inputnumber As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form for DeleteWithdrawMoney.
            Return Me.BeginInvoke("DeleteWithdrawMoney", New Object() {accode, withdrawby, inputnumber}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Untyped End method.
        ''' </summary>
        Public Function EndDeleteWithdrawMoney(ByVal asyncResult As System.IAsyncResult)
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Raw results(0) from the finished call.
            Return results(0)
        End Function
        
        ''' <summary>
        ''' accode in, String out, under RecoverWithdrawMoney.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/RecoverWithdrawMoney", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RecoverWithdrawMoney(ByVal accode As String) As String
            ' Single-element request keyed by accode.
            Dim results() As Object = Me.Invoke("RecoverWithdrawMoney", New Object() {accode})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginRecoverWithdrawMoney(ByVal accode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts RecoverWithdrawMoney asynchronously.
            Return Me.BeginInvoke("RecoverWithdrawMoney", New Object() {accode}, callback, asyncState)
        End Function
        
        Public Function EndRecoverWithdrawMoney(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' String conversion of the reply.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Parameterless operation returning a String. The text is returned as is, and nothing here
        ''' checks that it is a valid address.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetDataPumpIP", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDataPumpIP() As String
            ' Empty argument array.
            Dim results() As Object = Me.Invoke("GetDataPumpIP", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetDataPumpIP(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form for GetDataPumpIP.
            Return Me.BeginInvoke("GetDataPumpIP", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetDataPumpIP(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Converts the finished GetDataPumpIP reply to String.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Same seven parameters, types and order as InputIPO, and also returns a String. Only the
        ''' operation string separates the two requests.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/InputEPlacement", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InputEPlacement(ByVal accode As String, ByVal sctycode As Integer, ByVal ordertype As String, ByVal orderqty As Long, ByVal orderprice As Double, ByVal aecode As String, ByVal inputer As String) As String
            ' The array matches InputIPO's element for element, under the name "InputEPlacement".
            Dim results() As Object = Me.Invoke("InputEPlacement", New Object() {accode, sctycode, ordertype, orderqty, orderprice, aecode, inputer})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginInputEPlacement(ByVal accode As String, ByVal sctycode As Integer, ByVal ordertype As String, ByVal orderqty As Long, ByVal orderprice As Double, ByVal aecode As String, ByVal inputer As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same seven values plus callback and state.
            Return Me.BeginInvoke("InputEPlacement", New Object() {accode, sctycode, ordertype, orderqty, orderprice, aecode, inputer}, callback, asyncState)
        End Function
        
        Public Function EndInputEPlacement(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' String conversion of the InputEPlacement reply.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Same three parameters as DeleteIPO: accode, an Integer sctycode and withdrawby. It
        ''' returns a String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/DeleteEPlacement", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteEPlacement(ByVal accode As String, ByVal sctycode As Integer, ByVal withdrawby As String) As String
            ' Three entries in parameter order.
            Dim results() As Object = Me.Invoke("DeleteEPlacement", New Object() {accode, sctycode, withdrawby})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginDeleteEPlacement(ByVal accode As String, ByVal sctycode As Integer, ByVal withdrawby As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form for DeleteEPlacement.
            Return Me.BeginInvoke("DeleteEPlacement", New Object() {accode, sctycode, withdrawby}, callback, asyncState)
        End Function
        
        Public Function EndDeleteEPlacement(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' String conversion of the reply.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Same five parameters as ModifyIPO, and also untyped, returning Object.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/ModifyEPlacement", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ModifyEPlacement(ByVal accode As String, ByVal sctycode As Integer, ByVal ordertype As String, ByVal orderqty As Long, ByVal inputer As String)
            ' Order is accode, sctycode, ordertype, orderqty, inputer.
            Dim results() As Object = Me.Invoke("ModifyEPlacement", New Object() {accode, sctycode, ordertype, orderqty, inputer})
            ' Raw Object at index 0, left unconverted.
            Return results(0)
        End Function
        
        Public Function BeginModifyEPlacement(ByVal accode As String, ByVal sctycode As Integer, ByVal ordertype As String, ByVal orderqty As Long, ByVal inputer As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form with the same five values.
            Return Me.BeginInvoke("ModifyEPlacement", New Object() {accode, sctycode, ordertype, orderqty, inputer}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Untyped End method that mirrors ModifyEPlacement.
        ''' </summary>
        Public Function EndModifyEPlacement(ByVal asyncResult As System.IAsyncResult)
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Hands back results(0) as received.
            Return results(0)
        End Function
        
        ''' <summary>
        ''' accode in, String out, parallel to IPOOrders.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/EPlacementOrders", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function EPlacementOrders(ByVal accode As String) As String
            ' Single-element request.
            Dim results() As Object = Me.Invoke("EPlacementOrders", New Object() {accode})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginEPlacementOrders(ByVal accode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts EPlacementOrders asynchronously.
            Return Me.BeginInvoke("EPlacementOrders", New Object() {accode}, callback, asyncState)
        End Function
        
        Public Function EndEPlacementOrders(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' String conversion of the EPlacementOrders reply.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Parameterless operation returning a String, parallel to GetIPOInfo.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetEPlacementInfo", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetEPlacementInfo() As String
            ' Zero-length argument array.
            Dim results() As Object = Me.Invoke("GetEPlacementInfo", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetEPlacementInfo(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form for GetEPlacementInfo.
            Return Me.BeginInvoke("GetEPlacementInfo", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetEPlacementInfo(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the reply as a String.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' userid in, String out, parallel to GetIPOACList.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetEPlacementACList", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetEPlacementACList(ByVal userid As String) As String
            ' One-element array sent as "userid".
            Dim results() As Object = Me.Invoke("GetEPlacementACList", New Object() {userid})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetEPlacementACList(ByVal userid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts GetEPlacementACList asynchronously.
            Return Me.BeginInvoke("GetEPlacementACList", New Object() {userid}, callback, asyncState)
        End Function
        
        Public Function EndGetEPlacementACList(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' String conversion of the reply.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Sends two strings, stock and callput, and returns a String. Both are plain strings, so
        ''' the accepted spellings of callput are decided by the service, not checked here.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetWarrantList", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetWarrantList(ByVal stock As String, ByVal callput As String) As String
            ' Order is stock, callput. Swapping them compiles and sends each under the other's
            ' element name.
            Dim results() As Object = Me.Invoke("GetWarrantList", New Object() {stock, callput})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetWarrantList(ByVal stock As String, ByVal callput As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form with the same two strings.
            Return Me.BeginInvoke("GetWarrantList", New Object() {stock, callput}, callback, asyncState)
        End Function
        
        Public Function EndGetWarrantList(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' String conversion of the GetWarrantList reply.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Takes an Integer warrantcode and returns a String. As with stockcode, leading zeros are
        ''' not carried.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetWarrantDetails", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetWarrantDetails(ByVal warrantcode As Integer) As String
            ' One boxed Integer under "warrantcode".
            Dim results() As Object = Me.Invoke("GetWarrantDetails", New Object() {warrantcode})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetWarrantDetails(ByVal warrantcode As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form with the same Integer.
            Return Me.BeginInvoke("GetWarrantDetails", New Object() {warrantcode}, callback, asyncState)
        End Function
        
        Public Function EndGetWarrantDetails(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' String conversion of the GetWarrantDetails reply.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Sends a Long inputnumber and a String inputer, and returns a String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/CheckQty", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckQty(ByVal inputnumber As Long, ByVal inputer As String) As String
            ' Two entries: the number first, then the string.
            Dim results() As Object = Me.Invoke("CheckQty", New Object() {inputnumber, inputer})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginCheckQty(ByVal inputnumber As Long, ByVal inputer As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form for CheckQty.
            Return Me.BeginInvoke("CheckQty", New Object() {inputnumber, inputer}, callback, asyncState)
        End Function
        
        Public Function EndCheckQty(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Converts the finished CheckQty reply to String.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Sends sixteen values and returns a String, whereas PreInputOrder sends twenty and
        ''' returns a Boolean. It drops MarketGroup, MarketCode, Curr and BrokerID and keeps the
        ''' others in the same relative order, so argument lists cannot be copied between the two
        ''' calls unchanged.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/InputOrder", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InputOrder(ByVal accode As String, ByVal sctycode As String, ByVal orderside As String, ByVal ordertype As String, ByVal orderqty As Long, ByVal orderprice As Double, ByVal aecode As String, ByVal inputer As String, ByVal dsi As String, ByVal ShortSell As String, ByVal AllOrNothing As String, ByVal OddLot As String, ByVal ConfirmFlag As String, ByVal ref1 As Long, ByVal ref2 As Long, ByVal usercode As String) As String
            ' Indices: 0 accode, 4 orderqty, 5 orderprice, 8 dsi, 9 ShortSell, 12 ConfirmFlag, 13
            ' ref1, 14 ref2, 15 usercode, sixteen entries in all. ShortSell is at index 9 here but
            ' index 12 in PreInputOrder.
            Dim results() As Object = Me.Invoke("InputOrder", New Object() {accode, sctycode, orderside, ordertype, orderqty, orderprice, aecode, inputer, dsi, ShortSell, AllOrNothing, OddLot, ConfirmFlag, ref1, ref2, usercode})
            ' The reply is text rather than a flag, so success or failure has to be read from its
            ' content by the caller. Nothing here parses it.
            Return CType(results(0),String)
        End Function
        
        Public Function BeginInputOrder(ByVal accode As String, ByVal sctycode As String, ByVal orderside As String, ByVal ordertype As String, ByVal orderqty As Long, ByVal orderprice As Double, ByVal aecode As String, ByVal inputer As String, ByVal dsi As String, ByVal ShortSell As String, ByVal AllOrNothing As String, ByVal OddLot As String, ByVal ConfirmFlag As String, ByVal ref1 As Long, ByVal ref2 As Long, ByVal usercode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same sixteen values, then callback and state. The array must stay identical to the
            ' one in InputOrder.
            Return Me.BeginInvoke("InputOrder", New Object() {accode, sctycode, orderside, ordertype, orderqty, orderprice, aecode, inputer, dsi, ShortSell, AllOrNothing, OddLot, ConfirmFlag, ref1, ref2, usercode}, callback, asyncState)
        End Function
        
        Public Function EndInputOrder(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' String conversion of the finished InputOrder reply, which may be Nothing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' userid in, String out, under GetPermission.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetPermission", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPermission(ByVal userid As String) As String
            ' Single-element request.
            Dim results() As Object = Me.Invoke("GetPermission", New Object() {userid})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetPermission(ByVal userid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts GetPermission asynchronously.
            Return Me.BeginInvoke("GetPermission", New Object() {userid}, callback, asyncState)
        End Function
        
        Public Function EndGetPermission(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' String conversion of the reply.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Parameterless operation returning a String, unlike GetHSIClosing, which returns an
        ''' Integer. Here a missing value stays Nothing instead of becoming 0.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetIndexClosing", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetIndexClosing() As String
            ' Empty argument array.
            Dim results() As Object = Me.Invoke("GetIndexClosing", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetIndexClosing(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form for GetIndexClosing.
            Return Me.BeginInvoke("GetIndexClosing", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetIndexClosing(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Converts the finished reply to String.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Parameterless operation returning a String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetStockName", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetStockName() As String
            ' Zero-length argument array.
            Dim results() As Object = Me.Invoke("GetStockName", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetStockName(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts GetStockName asynchronously.
            Return Me.BeginInvoke("GetStockName", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetStockName(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' String conversion of the GetStockName reply.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' No arguments, String result.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetSpreadTable", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSpreadTable() As String
            ' Empty array for GetSpreadTable.
            Dim results() As Object = Me.Invoke("GetSpreadTable", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetSpreadTable(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form for GetSpreadTable.
            Return Me.BeginInvoke("GetSpreadTable", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetSpreadTable(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the reply as a String.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Takes one String named Product and returns a String. The element name "Product" begins
        ''' with a capital letter, and XML element names are case-sensitive.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetLatestInfo", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetLatestInfo(ByVal Product As String) As String
            ' One-element array sent as "Product".
            Dim results() As Object = Me.Invoke("GetLatestInfo", New Object() {Product})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetLatestInfo(ByVal Product As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form with the same string.
            Return Me.BeginInvoke("GetLatestInfo", New Object() {Product}, callback, asyncState)
        End Function
        
        Public Function EndGetLatestInfo(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' String conversion of the GetLatestInfo reply.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' userid in, 64-bit Long out. CType turns a missing value into 0, so a limit of 0 and an
        ''' empty reply look the same to the caller.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetSingleTradeLimit", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSingleTradeLimit(ByVal userid As String) As Long
            ' Single-element request carrying userid.
            Dim results() As Object = Me.Invoke("GetSingleTradeLimit", New Object() {userid})
            ' Converts index 0 to Long. A value outside the Long range could not come back through
            ' this conversion without an exception.
            Return CType(results(0),Long)
        End Function
        
        Public Function BeginGetSingleTradeLimit(ByVal userid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form for GetSingleTradeLimit.
            Return Me.BeginInvoke("GetSingleTradeLimit", New Object() {userid}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The End method is typed Long to match the blocking form.
        ''' </summary>
        Public Function EndGetSingleTradeLimit(ByVal asyncResult As System.IAsyncResult) As Long
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The same Long conversion and 0-for-Nothing behaviour as GetSingleTradeLimit.
            Return CType(results(0),Long)
        End Function
        
        ''' <summary>
        ''' userid in, String out. RecoverAllOrders takes its usertype as an Integer, so a value
        ''' read from here must be converted before it is passed on. With Option Strict Off, "2"
        ''' converts to 2 implicitly, and a non-numeric string throws InvalidCastException.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetUserType", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetUserType(ByVal userid As String) As String
            ' One-element array.
            Dim results() As Object = Me.Invoke("GetUserType", New Object() {userid})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetUserType(ByVal userid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts GetUserType asynchronously.
            Return Me.BeginInvoke("GetUserType", New Object() {userid}, callback, asyncState)
        End Function
        
        Public Function EndGetUserType(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' String conversion of the GetUserType reply.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Sends ACCode, OrderSide and SCTYCode, all strings, and returns a String. The element
        ''' names here use capital letters, ACCode rather than accode and SCTYCode rather than
        ''' sctycode, so they differ on the wire from the lower-case names used elsewhere.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/CalAvgDNPrice", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CalAvgDNPrice(ByVal ACCode As String, ByVal OrderSide As String, ByVal SCTYCode As String) As String
            ' Three entries in the order ACCode, OrderSide, SCTYCode.
            Dim results() As Object = Me.Invoke("CalAvgDNPrice", New Object() {ACCode, OrderSide, SCTYCode})
            ' The computed figure comes back as text, so the caller parses it before doing any
            ' arithmetic.
            Return CType(results(0),String)
        End Function
        
        Public Function BeginCalAvgDNPrice(ByVal ACCode As String, ByVal OrderSide As String, ByVal SCTYCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form with the same three strings.
            Return Me.BeginInvoke("CalAvgDNPrice", New Object() {ACCode, OrderSide, SCTYCode}, callback, asyncState)
        End Function
        
        Public Function EndCalAvgDNPrice(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' String conversion of the CalAvgDNPrice reply.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Sends seven values, OrderRef, OrderSide and SCTYCode as strings, donePrice as Double,
        ''' doneQty as Long, then ACCode and Mobile, and returns a Boolean. A Mobile value passed as
        ''' a number under Option Strict Off is turned into its digit string first, losing any
        ''' leading zero: 0123 becomes "123".
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/SMSNotify", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SMSNotify(ByVal OrderRef As String, ByVal OrderSide As String, ByVal SCTYCode As String, ByVal donePrice As Double, ByVal doneQty As Long, ByVal ACCode As String, ByVal Mobile As String) As Boolean
            ' Order is OrderRef, OrderSide, SCTYCode, donePrice, doneQty, ACCode, Mobile.
            Dim results() As Object = Me.Invoke("SMSNotify", New Object() {OrderRef, OrderSide, SCTYCode, donePrice, doneQty, ACCode, Mobile})
            ' Boolean conversion, where a missing value reads as False.
            Return CType(results(0),Boolean)
        End Function
        
        Public Function BeginSMSNotify(ByVal OrderRef As String, ByVal OrderSide As String, ByVal SCTYCode As String, ByVal donePrice As Double, ByVal doneQty As Long, ByVal ACCode As String, ByVal Mobile As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same seven values, then callback and state.
            Return Me.BeginInvoke("SMSNotify", New Object() {OrderRef, OrderSide, SCTYCode, donePrice, doneQty, ACCode, Mobile}, callback, asyncState)
        End Function
        
        Public Function EndSMSNotify(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Boolean conversion of the finished SMSNotify call.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Parameterless operation returning a String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetSctyInfo", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSctyInfo() As String
            ' Empty argument array.
            Dim results() As Object = Me.Invoke("GetSctyInfo", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetSctyInfo(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form for GetSctyInfo.
            Return Me.BeginInvoke("GetSctyInfo", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetSctyInfo(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' String conversion of the reply.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' accode in, String out, under GetAcctDetails. This is a different operation from
        ''' GetACDetails above even though both take the same single accode.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetAcctDetails", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAcctDetails(ByVal accode As String) As String
            ' Sends accode as the only element of the GetAcctDetails request.
            Dim results() As Object = Me.Invoke("GetAcctDetails", New Object() {accode})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetAcctDetails(ByVal accode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts GetAcctDetails asynchronously.
            Return Me.BeginInvoke("GetAcctDetails", New Object() {accode}, callback, asyncState)
        End Function
        
        Public Function EndGetAcctDetails(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' String conversion of the reply.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Sends userid as String, usertype as 32-bit Integer and inputNo as 64-bit Long, and
        ''' returns a String. The name inputNo differs in case from inputnumber in other operations,
        ''' so the element is named "inputNo".
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/RecoverAllOrders", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RecoverAllOrders(ByVal userid As String, ByVal usertype As Integer, ByVal inputNo As Long) As String
            ' Three entries in the order userid, usertype, inputNo.
            Dim results() As Object = Me.Invoke("RecoverAllOrders", New Object() {userid, usertype, inputNo})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginRecoverAllOrders(ByVal userid As String, ByVal usertype As Integer, ByVal inputNo As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form with the same three values.
            Return Me.BeginInvoke("RecoverAllOrders", New Object() {userid, usertype, inputNo}, callback, asyncState)
        End Function
        
        Public Function EndRecoverAllOrders(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' String conversion of the RecoverAllOrders reply.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Parameterless operation returning a String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetWarrantIssuer", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetWarrantIssuer() As String
            ' Zero-length argument array.
            Dim results() As Object = Me.Invoke("GetWarrantIssuer", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetWarrantIssuer(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form for GetWarrantIssuer.
            Return Me.BeginInvoke("GetWarrantIssuer", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetWarrantIssuer(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the reply as a String.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Parameterless operation returning a String. Invoke waits up to the base class Timeout,
        ''' 100000 milliseconds unless changed, before throwing a WebException, so a short Timeout
        ''' is what bounds a blocked call.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetHeartBeat", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetHeartBeat() As String
            ' Empty argument array.
            Dim results() As Object = Me.Invoke("GetHeartBeat", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetHeartBeat(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starting the call with BeginGetHeartBeat keeps the calling thread free while the
            ' request is in flight.
            Return Me.BeginInvoke("GetHeartBeat", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetHeartBeat(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' String conversion of the GetHeartBeat reply. A failed call throws from EndInvoke
            ' before this line runs.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Sends FeederName and Location, both strings, and returns a String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetWDSIP", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetWDSIP(ByVal FeederName As String, ByVal Location As String) As String
            ' Two entries in the order FeederName, Location.
            Dim results() As Object = Me.Invoke("GetWDSIP", New Object() {FeederName, Location})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetWDSIP(ByVal FeederName As String, ByVal Location As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form with the same two strings.
            Return Me.BeginInvoke("GetWDSIP", New Object() {FeederName, Location}, callback, asyncState)
        End Function
        
        Public Function EndGetWDSIP(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' String conversion of the GetWDSIP reply.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Parameterless operation returning a String, in the same pattern as GetAgreement.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetIPOAgreement", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetIPOAgreement() As String
            ' Empty argument array.
            Dim results() As Object = Me.Invoke("GetIPOAgreement", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetIPOAgreement(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form for GetIPOAgreement.
            Return Me.BeginInvoke("GetIPOAgreement", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetIPOAgreement(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Converts the finished GetIPOAgreement reply to String, which may be Nothing.
            Return CType(results(0),String)
        End Function
    End Class
    
End Namespace
