' Calls a remote SOAP service that takes stock orders, next-day withdrawal requests, short-sell
' and securities-lending data, index data and server time, by turning each Visual Basic call into
' a document/literal SOAP request. Every operation follows the same pattern: the arguments are
' packed into an object array, and the inherited Invoke, BeginInvoke or EndInvoke sends or
' collects the message. The first element of the returned array is then cast to the declared
' return type. The Begin and End forms of an operation must be used as a pair, with the
' IAsyncResult from Begin passed to the matching End. Option Strict Off applies to this file only,
' not to other parts of the partial class.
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
        ''' The action URI and the request and response namespaces must match the service's contract
        ''' exactly, or the server will not find the operation. With the Wrapped parameter style,
        ''' the request element is named after the method and each parameter becomes a child element
        ''' named after that parameter. Renaming a Visual Basic parameter therefore changes the XML
        ''' that is sent.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/MWSInputOrder", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>  _
        Public Function MWSInputOrder(ByVal accode As String, ByVal sctycode As String, ByVal orderside As String, ByVal ordertype As String, ByVal orderqty As Long, ByVal orderprice As Double, ByVal aecode As String, ByVal inputer As String, ByVal dsi As String, ByVal ShortSell As String, ByVal AllOrNothing As String, ByVal OddLot As String, ByVal ConfirmFlag As String, ByVal ref1 As Long, ByVal ref2 As Long, ByVal usercode As String) As String
            ' The array elements must follow the declared parameter order, because the serializer
            ' pairs them with the method's parameters by position. Swapping ref1 and ref2 here
            ' would still compile, but each value would go out under the other element name. The
            ' Long values are sent as 64-bit integers and orderprice as a double.
            Dim results() As Object = Me.Invoke("MWSInputOrder", New Object() {accode, sctycode, orderside, ordertype, orderqty, orderprice, aecode, inputer, dsi, ShortSell, AllOrNothing, OddLot, ConfirmFlag, ref1, ref2, usercode})
            ' For a wrapped response, Invoke returns the decoded return value first, followed by
            ' any out parameters. This operation has none, so results holds one element. A SOAP
            ' fault from the server surfaces from Invoke as an exception and never reaches this
            ' line.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' This is the asynchronous form of MWSInputOrder. It takes the same 16 values in the same
        ''' order, plus a callback that runs when the reply arrives and an asyncState object that is
        ''' handed back through the returned IAsyncResult.
        ''' </summary>
        Public Function BeginMWSInputOrder(ByVal accode As String, ByVal sctycode As String, ByVal orderside As String, ByVal ordertype As String, ByVal orderqty As Long, ByVal orderprice As Double, ByVal aecode As String, ByVal inputer As String, ByVal dsi As String, ByVal ShortSell As String, ByVal AllOrNothing As String, ByVal OddLot As String, ByVal ConfirmFlag As String, ByVal ref1 As Long, ByVal ref2 As Long, ByVal usercode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument list must stay identical to the one in the synchronous method, because
            ' both are serialized against the same method metadata. Only the dispatch differs.
            Return Me.BeginInvoke("MWSInputOrder", New Object() {accode, sctycode, orderside, ordertype, orderqty, orderprice, aecode, inputer, dsi, ShortSell, AllOrNothing, OddLot, ConfirmFlag, ref1, ref2, usercode}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Pass only the IAsyncResult returned by BeginMWSInputOrder. EndInvoke decodes the reply
        ''' of whichever call that result belongs to, so a result from another Begin method could
        ''' fail the String cast below.
        ''' </summary>
        Public Function EndMWSInputOrder(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke blocks until the reply has arrived if it has not already. It rethrows any
            ' transport error or SOAP fault from the request, so errors from an asynchronous call
            ' appear here rather than in Begin.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Has the same binding settings as the other operations. Only the action name and the
        ''' wrapper element name differ.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetBlackListed", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>  _
        Public Function GetBlackListed() As String
            ' New Object(-1) {} is a zero-length array, so the request wrapper element has no
            ' children. Passing Nothing instead would not describe an operation with no
            ' parameters.
            Dim results() As Object = Me.Invoke("GetBlackListed", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Sends the same empty parameter list as GetBlackListed, without blocking. The callback
        ''' and asyncState are passed straight through to BeginInvoke.
        ''' </summary>
        Public Function BeginGetBlackListed(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetBlackListed", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must receive the IAsyncResult from BeginGetBlackListed. The string result is taken from
        ''' the first element, just as in the synchronous form.
        ''' </summary>
        Public Function EndGetBlackListed(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Takes one userid string. The wrapper therefore carries a single child element named
        ''' userid.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetEncryptPwd", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>  _
        Public Function GetEncryptPwd(ByVal userid As String) As String
            ' The single-element array lines up with the one parameter, and its reply is a single
            ' string.
            Dim results() As Object = Me.Invoke("GetEncryptPwd", New Object() {userid})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Runs the same one-parameter request without blocking.
        ''' </summary>
        Public Function BeginGetEncryptPwd(ByVal userid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetEncryptPwd", New Object() {userid}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes the call started by BeginGetEncryptPwd and casts the returned value to String.
        ''' </summary>
        Public Function EndGetEncryptPwd(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Here amount is declared as Double, so it is serialized as an XML double.
        ''' ModifyNextDayWithdrawMoney declares its amount as String, so the same figure goes over
        ''' the wire in different ways for the two operations.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/InputNextDayWithdrawMoney", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>  _
        Public Function InputNextDayWithdrawMoney(ByVal accode As String, ByVal amount As Double, ByVal withdrawtype As String, ByVal aecode As String, ByVal inputer As String, ByVal msgtext As String, ByVal ExecuteDay As String) As String
            ' Seven values in declared order. ExecuteDay is passed through as a string, and no
            ' date format is applied on this side.
            Dim results() As Object = Me.Invoke("InputNextDayWithdrawMoney", New Object() {accode, amount, withdrawtype, aecode, inputer, msgtext, ExecuteDay})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Asynchronous form with the same seven arguments, followed by the callback and state.
        ''' </summary>
        Public Function BeginInputNextDayWithdrawMoney(ByVal accode As String, ByVal amount As Double, ByVal withdrawtype As String, ByVal aecode As String, ByVal inputer As String, ByVal msgtext As String, ByVal ExecuteDay As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("InputNextDayWithdrawMoney", New Object() {accode, amount, withdrawtype, aecode, inputer, msgtext, ExecuteDay}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Pairs only with BeginInputNextDayWithdrawMoney.
        ''' </summary>
        Public Function EndInputNextDayWithdrawMoney(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Returns Object rather than a typed value, so the caller gets whatever the XML serializer
        ''' produced for the response element. The caller must check its runtime type before using
        ''' it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/ModifyNextDayWithdrawMoney", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>  _
        Public Function ModifyNextDayWithdrawMoney(ByVal accode As String, ByVal side As String, ByVal amount As String, ByVal inputer As String, ByVal msgtext As String, ByVal inputnumber As Long, ByVal ExecuteDay As String) As Object
            ' inputnumber is a Long and identifies the existing request. Its position among the
            ' seven values must match the declared parameter order.
            Dim results() As Object = Me.Invoke("ModifyNextDayWithdrawMoney", New Object() {accode, side, amount, inputer, msgtext, inputnumber, ExecuteDay})
            ' CType to Object does not convert anything. The value from results(0) is returned as
            ' the deserializer produced it, and may be Nothing.
            Return CType(results(0),Object)
        End Function
        
        ''' <summary>
        ''' Asynchronous form. The argument order matches the synchronous call exactly.
        ''' </summary>
        Public Function BeginModifyNextDayWithdrawMoney(ByVal accode As String, ByVal side As String, ByVal amount As String, ByVal inputer As String, ByVal msgtext As String, ByVal inputnumber As Long, ByVal ExecuteDay As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ModifyNextDayWithdrawMoney", New Object() {accode, side, amount, inputer, msgtext, inputnumber, ExecuteDay}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns Object for the same reason as the synchronous form, so callers receive an
        ''' untyped result here as well.
        ''' </summary>
        Public Function EndModifyNextDayWithdrawMoney(ByVal asyncResult As System.IAsyncResult) As Object
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Object)
        End Function
        
        ''' <summary>
        ''' Takes three parameters and, like ModifyNextDayWithdrawMoney, returns an untyped Object.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/DeleteNextDayWithdrawMoney", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>  _
        Public Function DeleteNextDayWithdrawMoney(ByVal accode As String, ByVal withdrawby As String, ByVal inputnumber As Long) As Object
            ' accode, withdrawby and inputnumber are sent in that order as three child elements.
            Dim results() As Object = Me.Invoke("DeleteNextDayWithdrawMoney", New Object() {accode, withdrawby, inputnumber})
            Return CType(results(0),Object)
        End Function
        
        ''' <summary>
        ''' Asynchronous form of the delete, with the same three values followed by the callback and
        ''' state.
        ''' </summary>
        Public Function BeginDeleteNextDayWithdrawMoney(ByVal accode As String, ByVal withdrawby As String, ByVal inputnumber As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DeleteNextDayWithdrawMoney", New Object() {accode, withdrawby, inputnumber}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes BeginDeleteNextDayWithdrawMoney and returns the untyped result.
        ''' </summary>
        Public Function EndDeleteNextDayWithdrawMoney(ByVal asyncResult As System.IAsyncResult) As Object
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Passes the deserialized value through unchanged. Callers must cope with whatever
            ' type comes back, including Nothing.
            Return CType(results(0),Object)
        End Function
        
        ''' <summary>
        ''' The RecoverAll operations share the signature (userid As String, usertype As Integer,
        ''' inputNo As Long) and return a String. Only the action URI and the method name string
        ''' tell them apart on the wire.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/RecoverAllNextDayMoneyOrders", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>  _
        Public Function RecoverAllNextDayMoneyOrders(ByVal userid As String, ByVal usertype As Integer, ByVal inputNo As Long) As String
            ' usertype is sent as a 32-bit integer and inputNo as a 64-bit integer. Narrowing
            ' either type here would change the XML schema type the serializer emits.
            Dim results() As Object = Me.Invoke("RecoverAllNextDayMoneyOrders", New Object() {userid, usertype, inputNo})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Same three values, sent without blocking.
        ''' </summary>
        Public Function BeginRecoverAllNextDayMoneyOrders(ByVal userid As String, ByVal usertype As Integer, ByVal inputNo As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("RecoverAllNextDayMoneyOrders", New Object() {userid, usertype, inputNo}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Pairs with BeginRecoverAllNextDayMoneyOrders and returns the string from the first
        ''' element of the result.
        ''' </summary>
        Public Function EndRecoverAllNextDayMoneyOrders(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Takes a single indexName string and returns a string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetIndexComposite", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>  _
        Public Function GetIndexComposite(ByVal indexName As String) As String
            ' The index name is sent as-is. No validation or trimming happens before Invoke.
            Dim results() As Object = Me.Invoke("GetIndexComposite", New Object() {indexName})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Asynchronous form of the index request.
        ''' </summary>
        Public Function BeginGetIndexComposite(ByVal indexName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetIndexComposite", New Object() {indexName}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes BeginGetIndexComposite.
        ''' </summary>
        Public Function EndGetIndexComposite(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Same parameter shape as RecoverAllNextDayMoneyOrders, bound to a different action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/RecoverAllOrdersWithShortSell", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>  _
        Public Function RecoverAllOrdersWithShortSell(ByVal userid As String, ByVal usertype As Integer, ByVal inputNo As Long) As String
            ' The method name string must equal this Visual Basic method's name. Invoke uses it to
            ' look up the method's serialization metadata.
            Dim results() As Object = Me.Invoke("RecoverAllOrdersWithShortSell", New Object() {userid, usertype, inputNo})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Asynchronous form with the same three values.
        ''' </summary>
        Public Function BeginRecoverAllOrdersWithShortSell(ByVal userid As String, ByVal usertype As Integer, ByVal inputNo As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("RecoverAllOrdersWithShortSell", New Object() {userid, usertype, inputNo}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Pairs only with BeginRecoverAllOrdersWithShortSell.
        ''' </summary>
        Public Function EndRecoverAllOrdersWithShortSell(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Same three-parameter shape again. Copying one of these methods for a new operation means
        ''' changing both the attribute's action and the name string in Invoke.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/RecoverAllIPOOrdersWithShortSell", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>  _
        Public Function RecoverAllIPOOrdersWithShortSell(ByVal userid As String, ByVal usertype As Integer, ByVal inputNo As Long) As String
            ' If this string and the method name differed, the lookup of serialization metadata
            ' would fail at run time, not at compile time.
            Dim results() As Object = Me.Invoke("RecoverAllIPOOrdersWithShortSell", New Object() {userid, usertype, inputNo})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Asynchronous form.
        ''' </summary>
        Public Function BeginRecoverAllIPOOrdersWithShortSell(ByVal userid As String, ByVal usertype As Integer, ByVal inputNo As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("RecoverAllIPOOrdersWithShortSell", New Object() {userid, usertype, inputNo}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes BeginRecoverAllIPOOrdersWithShortSell.
        ''' </summary>
        Public Function EndRecoverAllIPOOrdersWithShortSell(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Same three-parameter shape, with its own action URI.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/RecoverAllMoneyOrdersWithShortSell", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>  _
        Public Function RecoverAllMoneyOrdersWithShortSell(ByVal userid As String, ByVal usertype As Integer, ByVal inputNo As Long) As String
            ' The values go out in the order userid, usertype, inputNo, matching the declaration.
            Dim results() As Object = Me.Invoke("RecoverAllMoneyOrdersWithShortSell", New Object() {userid, usertype, inputNo})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Asynchronous form.
        ''' </summary>
        Public Function BeginRecoverAllMoneyOrdersWithShortSell(ByVal userid As String, ByVal usertype As Integer, ByVal inputNo As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("RecoverAllMoneyOrdersWithShortSell", New Object() {userid, usertype, inputNo}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes BeginRecoverAllMoneyOrdersWithShortSell.
        ''' </summary>
        Public Function EndRecoverAllMoneyOrdersWithShortSell(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The last operation in this file with the shared three-parameter shape.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/RecoverAllNextDayMoneyOrdersWithShortSell", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>  _
        Public Function RecoverAllNextDayMoneyOrdersWithShortSell(ByVal userid As String, ByVal usertype As Integer, ByVal inputNo As Long) As String
            ' The name string here is the long form and must be spelled exactly as the method is.
            Dim results() As Object = Me.Invoke("RecoverAllNextDayMoneyOrdersWithShortSell", New Object() {userid, usertype, inputNo})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Asynchronous form.
        ''' </summary>
        Public Function BeginRecoverAllNextDayMoneyOrdersWithShortSell(ByVal userid As String, ByVal usertype As Integer, ByVal inputNo As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("RecoverAllNextDayMoneyOrdersWithShortSell", New Object() {userid, usertype, inputNo}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes BeginRecoverAllNextDayMoneyOrdersWithShortSell.
        ''' </summary>
        Public Function EndRecoverAllNextDayMoneyOrdersWithShortSell(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Returns a Boolean. The response element is decoded as an XML boolean, unlike the string
        ''' results of most other operations here.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/ShortSellNotify", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>  _
        Public Function ShortSellNotify(ByVal OrderRef As String, ByVal OrderSide As String, ByVal SCTYCode As String, ByVal donePrice As Double, ByVal doneQty As Long, ByVal ACCode As String) As Boolean
            ' Six values: donePrice as a double and doneQty as a 64-bit integer, in declared
            ' order.
            Dim results() As Object = Me.Invoke("ShortSellNotify", New Object() {OrderRef, OrderSide, SCTYCode, donePrice, doneQty, ACCode})
            ' CType unboxes the Boolean that the deserializer placed in results(0).
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Asynchronous form with the same six values.
        ''' </summary>
        Public Function BeginShortSellNotify(ByVal OrderRef As String, ByVal OrderSide As String, ByVal SCTYCode As String, ByVal donePrice As Double, ByVal doneQty As Long, ByVal ACCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ShortSellNotify", New Object() {OrderRef, OrderSide, SCTYCode, donePrice, doneQty, ACCode}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns a Boolean, so it must be paired with BeginShortSellNotify and not with a Begin
        ''' method whose reply is a string.
        ''' </summary>
        Public Function EndShortSellNotify(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Unboxes the Boolean result in the same way as the synchronous form.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Takes one userid and returns a string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetShortSellPositions", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>  _
        Public Function GetShortSellPositions(ByVal userid As String) As String
            ' Single-element argument array.
            Dim results() As Object = Me.Invoke("GetShortSellPositions", New Object() {userid})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Asynchronous form.
        ''' </summary>
        Public Function BeginGetShortSellPositions(ByVal userid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetShortSellPositions", New Object() {userid}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes BeginGetShortSellPositions.
        ''' </summary>
        Public Function EndGetShortSellPositions(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Takes no parameters, like GetBlackListed. Whatever time the string holds comes from the
        ''' server, not from this machine's clock.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetTimeString", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>  _
        Public Function GetTimeString() As String
            ' Uses the same zero-length array as GetBlackListed, so the request wrapper has no
            ' children.
            Dim results() As Object = Me.Invoke("GetTimeString", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Asynchronous form with an empty argument array.
        ''' </summary>
        Public Function BeginGetTimeString(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetTimeString", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes BeginGetTimeString.
        ''' </summary>
        Public Function EndGetTimeString(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The one parameter is named Acct, so the child element sent on the wire is named Acct as
        ''' well.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/CheckSBLAcct", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>  _
        Public Function CheckSBLAcct(ByVal Acct As String) As String
            ' Sends the account string unchanged and returns the string reply.
            Dim results() As Object = Me.Invoke("CheckSBLAcct", New Object() {Acct})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Asynchronous form.
        ''' </summary>
        Public Function BeginCheckSBLAcct(ByVal Acct As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CheckSBLAcct", New Object() {Acct}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes BeginCheckSBLAcct.
        ''' </summary>
        Public Function EndCheckSBLAcct(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Takes one userid and returns a string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetSBLPositions", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>  _
        Public Function GetSBLPositions(ByVal userid As String) As String
            ' Single-element argument array.
            Dim results() As Object = Me.Invoke("GetSBLPositions", New Object() {userid})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Asynchronous form.
        ''' </summary>
        Public Function BeginGetSBLPositions(ByVal userid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetSBLPositions", New Object() {userid}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes BeginGetSBLPositions.
        ''' </summary>
        Public Function EndGetSBLPositions(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Returns a Boolean. QTY and Return_ID are Longs, sent as 64-bit integers.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/InputShortSellReturn", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>  _
        Public Function InputShortSellReturn(ByVal Accode As String, ByVal SCTYCode As String, ByVal QTY As Long, ByVal Status As String, ByVal Return_ID As Long, ByVal Inputer As String) As Boolean
            ' Six values in declared order, ending with Inputer.
            Dim results() As Object = Me.Invoke("InputShortSellReturn", New Object() {Accode, SCTYCode, QTY, Status, Return_ID, Inputer})
            ' Unboxes the Boolean result.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Asynchronous form.
        ''' </summary>
        Public Function BeginInputShortSellReturn(ByVal Accode As String, ByVal SCTYCode As String, ByVal QTY As Long, ByVal Status As String, ByVal Return_ID As Long, ByVal Inputer As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("InputShortSellReturn", New Object() {Accode, SCTYCode, QTY, Status, Return_ID, Inputer}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Pairs only with BeginInputShortSellReturn, since the cast expects a Boolean.
        ''' </summary>
        Public Function EndInputShortSellReturn(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Unboxes the Boolean result of the asynchronous call.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Takes one userid and returns a string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetSBLReturn", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>  _
        Public Function GetSBLReturn(ByVal userid As String) As String
            ' Single-element argument array.
            Dim results() As Object = Me.Invoke("GetSBLReturn", New Object() {userid})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Asynchronous form.
        ''' </summary>
        Public Function BeginGetSBLReturn(ByVal userid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetSBLReturn", New Object() {userid}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes BeginGetSBLReturn.
        ''' </summary>
        Public Function EndGetSBLReturn(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Takes the same 16 parameters in the same order as MWSInputOrder but is bound to a
        ''' different action. A change to one signature does not carry over to the other.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/InputOrderShortSellReturn", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>  _
        Public Function InputOrderShortSellReturn(ByVal accode As String, ByVal sctycode As String, ByVal orderside As String, ByVal ordertype As String, ByVal orderqty As Long, ByVal orderprice As Double, ByVal aecode As String, ByVal inputer As String, ByVal dsi As String, ByVal ShortSell As String, ByVal AllOrNothing As String, ByVal OddLot As String, ByVal ConfirmFlag As String, ByVal ref1 As Long, ByVal ref2 As Long, ByVal usercode As String) As String
            ' The array mirrors the one in MWSInputOrder, so any reordering of parameters must be
            ' repeated here to keep the values and element names paired.
            Dim results() As Object = Me.Invoke("InputOrderShortSellReturn", New Object() {accode, sctycode, orderside, ordertype, orderqty, orderprice, aecode, inputer, dsi, ShortSell, AllOrNothing, OddLot, ConfirmFlag, ref1, ref2, usercode})
            ' Returns the first element of the wrapped response as the order call's string result.
            Return CType(results(0),String)
        End Function
        
    End Class
    
End Namespace
