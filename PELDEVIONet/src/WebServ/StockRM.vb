Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WebServ

    <System.Web.Services.WebServiceBindingAttribute(Name:="StockRMSoap", [Namespace]:="http://tempuri.org/PELDEVIO/Service1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class StockRM
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Each new proxy starts pointed at one fixed endpoint. Url is a settable property of the
        ''' base protocol class. A caller can point an instance elsewhere after construction and
        ''' before the first call, and every later Invoke or BeginInvoke on that instance then uses
        ''' the new value.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            ' The constructor is the only place in this class that assigns Url. Any other target
            ' has to be set by the code that creates the proxy, and it applies per instance, not
            ' to the class as a whole.
            Me.Url = "http://192.168.18.111/PELDEVIO/StockRM.asmx"
        End Sub

        ''' <summary>
        ''' The attribute supplies the SOAPAction value and the request and response namespaces.
        ''' Wrapped means the sixteen arguments go out as child elements of a single element named
        ''' after the operation. Literal means they are written by schema, with no SOAP-encoding
        ''' type annotations. If these namespaces change on one side only, the server can no longer
        ''' match the request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/PreInputOrder", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PreInputOrder(ByVal accode As String, ByVal sctycode As String, ByVal orderside As String, ByVal ordertype As String, ByVal orderqty As Long, ByVal orderprice As Double, ByVal aecode As String, ByVal inputer As String, ByVal dsi As String, ByVal ShortSell As String, ByVal AllOrNothing As String, ByVal OddLot As String, ByVal ConfirmFlag As String, ByVal ref1 As Long, ByVal ref2 As Long, ByVal usercode As String) As String
            ' Invoke looks up this operation's metadata by the name string, so the string must
            ' stay equal to the name of the function carrying the attribute. The Object array must
            ' hold the arguments in declared order, for example index 4 is orderqty and index 15
            ' is usercode, because values are matched to parameters by position. A server fault
            ' surfaces as a SoapException and a transport failure as a WebException; neither is
            ' caught here.
            Dim results() As Object = Me.Invoke("PreInputOrder", New Object() {accode, sctycode, orderside, ordertype, orderqty, orderprice, aecode, inputer, dsi, ShortSell, AllOrNothing, OddLot, ConfirmFlag, ref1, ref2, usercode})
            ' With a wrapped response, the operation's return value arrives as element 0 of the
            ' results array. CType to String gives Nothing when that element is Nothing, so
            ' callers must allow for a Nothing result as well as an empty string.
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Sends the same request as PreInputOrder, but control returns at once with an
        ''' IAsyncResult. Only the first sixteen arguments are sent. callback runs when the response
        ''' arrives, and asyncState stays on the client and comes back through
        ''' IAsyncResult.AsyncState.
        ''' </summary>
        Public Function BeginPreInputOrder(ByVal accode As String, ByVal sctycode As String, ByVal orderside As String, ByVal ordertype As String, ByVal orderqty As Long, ByVal orderprice As Double, ByVal aecode As String, ByVal inputer As String, ByVal dsi As String, ByVal ShortSell As String, ByVal AllOrNothing As String, ByVal OddLot As String, ByVal ConfirmFlag As String, ByVal ref1 As Long, ByVal ref2 As Long, ByVal usercode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin form has no attribute of its own. Passing "PreInputOrder" makes
            ' BeginInvoke reuse the synchronous function's attribute and parameter list, so
            ' renaming either function without updating this string breaks the call.
            Return Me.BeginInvoke("PreInputOrder", New Object() {accode, sctycode, orderside, ordertype, orderqty, orderprice, aecode, inputer, dsi, ShortSell, AllOrNothing, OddLot, ConfirmFlag, ref1, ref2, usercode}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Must receive the IAsyncResult that BeginPreInputOrder returned on this same proxy
        ''' instance. It waits if the call has not finished yet. Any fault or transport error raised
        ''' during the call is thrown here, not in the callback.
        ''' </summary>
        Public Function EndPreInputOrder(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke hands back the same results array layout as Invoke, so element 0 is again
            ' the return value.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' CancelOrder and PreCancelOrder take the same six arguments in the same order and return
        ''' Boolean. They differ only in the operation name and SOAPAction, so calling the wrong one
        ''' compiles without complaint.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/CancelOrder", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CancelOrder(ByVal order_no As Long, ByVal reduceQty As Long, ByVal withdrawby As String, ByVal ref1 As Long, ByVal ref2 As Long, ByVal usercode As String) As Boolean
            ' order_no, reduceQty, ref1 and ref2 are Long and travel as 64-bit integers. Because
            ' the array is typed Object, the compiler cannot catch two values being swapped; the
            ' serializer matches them to the parameter list purely by position.
            Dim results() As Object = Me.Invoke("CancelOrder", New Object() {order_no, reduceQty, withdrawby, ref1, ref2, usercode})
            ' If results(0) were Nothing, CType to Boolean would yield False. This code therefore
            ' cannot tell a False answer from an absent one.
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' callback and asyncState are kept on the client; only order_no through usercode are
        ''' written into the request.
        ''' </summary>
        Public Function BeginCancelOrder(ByVal order_no As Long, ByVal reduceQty As Long, ByVal withdrawby As String, ByVal ref1 As Long, ByVal ref2 As Long, ByVal usercode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CancelOrder", New Object() {order_no, reduceQty, withdrawby, ref1, ref2, usercode}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Pair this with the IAsyncResult from BeginCancelOrder on the same instance. Errors from
        ''' the call are rethrown here.
        ''' </summary>
        Public Function EndCancelOrder(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' The message has the same shape as CancelOrder but is sent under its own SOAPAction and
        ''' wrapper element name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/PreCancelOrder", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PreCancelOrder(ByVal order_no As Long, ByVal reduceQty As Long, ByVal withdrawby As String, ByVal ref1 As Long, ByVal ref2 As Long, ByVal usercode As String) As Boolean
            ' The argument order is order_no, reduceQty, withdrawby, ref1, ref2, usercode, exactly
            ' as in CancelOrder, so the two arrays must be kept in step if either parameter list
            ' changes.
            Dim results() As Object = Me.Invoke("PreCancelOrder", New Object() {order_no, reduceQty, withdrawby, ref1, ref2, usercode})
            Return CType(results(0), Boolean)
        End Function

        Public Function BeginPreCancelOrder(ByVal order_no As Long, ByVal reduceQty As Long, ByVal withdrawby As String, ByVal ref1 As Long, ByVal ref2 As Long, ByVal usercode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("PreCancelOrder", New Object() {order_no, reduceQty, withdrawby, ref1, ref2, usercode}, callback, asyncState)
        End Function

        Public Function EndPreCancelOrder(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' newPrice travels as a double, so a decimal price with no exact binary form, such as 0.1,
        ''' is sent as the nearest double value. newQty is a 64-bit Long.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/ModifyOrder", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ModifyOrder(ByVal order_no As Long, ByVal newPrice As Double, ByVal newQty As Long, ByVal ModifyBy As String, ByVal channel As String) As Boolean
            ' The position order is order_no, newPrice, newQty, ModifyBy, channel. Putting newQty
            ' at index 1 would still compile, because the array is Object, but the values would be
            ' bound to the wrong parameters.
            Dim results() As Object = Me.Invoke("ModifyOrder", New Object() {order_no, newPrice, newQty, ModifyBy, channel})
            Return CType(results(0), Boolean)
        End Function

        Public Function BeginModifyOrder(ByVal order_no As Long, ByVal newPrice As Double, ByVal newQty As Long, ByVal ModifyBy As String, ByVal channel As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ModifyOrder", New Object() {order_no, newPrice, newQty, ModifyBy, channel}, callback, asyncState)
        End Function

        Public Function EndModifyOrder(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' CheckLogin and CheckLoginAuto take the same three strings and return String. Only the
        ''' operation name and SOAPAction tell them apart.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/CheckLogin", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckLogin(ByVal userid As String, ByVal pwd As String, ByVal computerName As String) As String
            ' Array order is userid, pwd, computerName. The three are plain strings, so a swap
            ' would go unnoticed at compile time and at serialization.
            Dim results() As Object = Me.Invoke("CheckLogin", New Object() {userid, pwd, computerName})
            Return CType(results(0), String)
        End Function

        Public Function BeginCheckLogin(ByVal userid As String, ByVal pwd As String, ByVal computerName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CheckLogin", New Object() {userid, pwd, computerName}, callback, asyncState)
        End Function

        Public Function EndCheckLogin(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' This is a separate operation from CheckLogin, with an identical argument array.
        ''' Switching between the two changes only which server operation receives the request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/CheckLoginAuto", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckLoginAuto(ByVal userid As String, ByVal pwd As String, ByVal computerName As String) As String
            ' The result is taken from element 0 and cast to String, the same way CheckLogin does
            ' it.
            Dim results() As Object = Me.Invoke("CheckLoginAuto", New Object() {userid, pwd, computerName})
            Return CType(results(0), String)
        End Function

        Public Function BeginCheckLoginAuto(ByVal userid As String, ByVal pwd As String, ByVal computerName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CheckLoginAuto", New Object() {userid, pwd, computerName}, callback, asyncState)
        End Function

        Public Function EndCheckLoginAuto(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' QTY is Long and is sent as a 64-bit integer. The other four are strings, in the order
        ''' Accode, SCTYCode, QTY, Status, Inputer.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/InputGreymarketStockTransfer", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InputGreymarketStockTransfer(ByVal Accode As String, ByVal SCTYCode As String, ByVal QTY As Long, ByVal Status As String, ByVal Inputer As String) As Boolean
            Dim results() As Object = Me.Invoke("InputGreymarketStockTransfer", New Object() {Accode, SCTYCode, QTY, Status, Inputer})
            ' The Boolean conversion has the same limit as the other Boolean operations: a Nothing
            ' element would read as False.
            Return CType(results(0), Boolean)
        End Function

        Public Function BeginInputGreymarketStockTransfer(ByVal Accode As String, ByVal SCTYCode As String, ByVal QTY As Long, ByVal Status As String, ByVal Inputer As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("InputGreymarketStockTransfer", New Object() {Accode, SCTYCode, QTY, Status, Inputer}, callback, asyncState)
        End Function

        Public Function EndInputGreymarketStockTransfer(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' This operation has no parameters, so the wrapper element in the request carries no child
        ''' elements.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetGreyMarketStatus", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetGreyMarketStatus() As String
            ' New Object(-1) {} is an empty array: in Visual Basic the bound is the highest index,
            ' and -1 yields zero elements. That matches the empty parameter list of this function.
            Dim results() As Object = Me.Invoke("GetGreyMarketStatus", New Object(-1) {})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' The Begin form takes only callback and asyncState, yet it still passes the empty
        ''' argument array, so the request matches the synchronous form.
        ''' </summary>
        Public Function BeginGetGreyMarketStatus(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetGreyMarketStatus", New Object(-1) {}, callback, asyncState)
        End Function

        Public Function EndGetGreyMarketStatus(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' One string goes in and one string comes out. The reply is handed back as received,
        ''' without further parsing in this class.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetPermissionForGreyMarket", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPermissionForGreyMarket(ByVal userid As String) As String
            Dim results() As Object = Me.Invoke("GetPermissionForGreyMarket", New Object() {userid})
            Return CType(results(0), String)
        End Function

        Public Function BeginGetPermissionForGreyMarket(ByVal userid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetPermissionForGreyMarket", New Object() {userid}, callback, asyncState)
        End Function

        Public Function EndGetPermissionForGreyMarket(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' GetAcct and AcctList both take only userid and return String, but they are distinct
        ''' operations with distinct SOAPAction values.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetAcct", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAcct(ByVal userid As String) As String
            Dim results() As Object = Me.Invoke("GetAcct", New Object() {userid})
            Return CType(results(0), String)
        End Function

        Public Function BeginGetAcct(ByVal userid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAcct", New Object() {userid}, callback, asyncState)
        End Function

        Public Function EndGetAcct(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' This operation is keyed by accode rather than userid. The single-element array carries
        ''' that account code.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/RecoverOrders", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RecoverOrders(ByVal accode As String) As String
            Dim results() As Object = Me.Invoke("RecoverOrders", New Object() {accode})
            Return CType(results(0), String)
        End Function

        Public Function BeginRecoverOrders(ByVal accode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("RecoverOrders", New Object() {accode}, callback, asyncState)
        End Function

        Public Function EndRecoverOrders(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' LogOut is declared As Object. The value in element 0 is returned with no conversion, so
        ''' a caller receives whatever the serializer produced, possibly Nothing, and must cast it
        ''' itself.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/LogOut", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LogOut(ByVal userid As String) As Object
            ' The one-element array holds userid. The response's element 0 is passed through
            ' unchanged on the next line.
            Dim results() As Object = Me.Invoke("LogOut", New Object() {userid})
            Return results(0)
        End Function

        ''' <summary>
        ''' As with the other Begin forms, only userid is sent; callback and asyncState remain
        ''' local.
        ''' </summary>
        Public Function BeginLogOut(ByVal userid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("LogOut", New Object() {userid}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Returns Object, just as the synchronous LogOut does, so asynchronous callers face the
        ''' same need to convert the result themselves.
        ''' </summary>
        Public Function EndLogOut(ByVal asyncResult As System.IAsyncResult) As Object
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return results(0)
        End Function

        ''' <summary>
        ''' Opwd and Npwd are both strings in the positions right after userid. Swapping them would
        ''' compile and serialize without error, so their order in the array must follow the
        ''' parameter list.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/ChangePwd", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ChangePwd(ByVal userid As String, ByVal Opwd As String, ByVal Npwd As String) As Boolean
            ' Array order is userid, Opwd, Npwd. The Boolean result is read from element 0 on the
            ' next line.
            Dim results() As Object = Me.Invoke("ChangePwd", New Object() {userid, Opwd, Npwd})
            Return CType(results(0), Boolean)
        End Function

        Public Function BeginChangePwd(ByVal userid As String, ByVal Opwd As String, ByVal Npwd As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ChangePwd", New Object() {userid, Opwd, Npwd}, callback, asyncState)
        End Function

        Public Function EndChangePwd(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' Takes an account code and returns String, cast from element 0 as in the other string
        ''' operations.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetPositions", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPositions(ByVal accode As String) As String
            Dim results() As Object = Me.Invoke("GetPositions", New Object() {accode})
            Return CType(results(0), String)
        End Function

        Public Function BeginGetPositions(ByVal accode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetPositions", New Object() {accode}, callback, asyncState)
        End Function

        Public Function EndGetPositions(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' ApproveOrder takes only the 64-bit orderno and returns String rather than Boolean,
        ''' unlike CancelOrder and ModifyOrder.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/ApproveOrder", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ApproveOrder(ByVal orderno As Long) As String
            Dim results() As Object = Me.Invoke("ApproveOrder", New Object() {orderno})
            Return CType(results(0), String)
        End Function

        Public Function BeginApproveOrder(ByVal orderno As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ApproveOrder", New Object() {orderno}, callback, asyncState)
        End Function

        Public Function EndApproveOrder(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' msgnum is Integer, a 32-bit value, while orderno is a 64-bit Long, so msgnum cannot
        ''' carry values outside the Integer range.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/RejectOrder", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RejectOrder(ByVal orderno As Long, ByVal msg As String, ByVal withdrawby As String, ByVal msgnum As Integer) As String
            ' Array order is orderno, msg, withdrawby, msgnum. msg and withdrawby are both
            ' strings, so only their position keeps them apart.
            Dim results() As Object = Me.Invoke("RejectOrder", New Object() {orderno, msg, withdrawby, msgnum})
            Return CType(results(0), String)
        End Function

        Public Function BeginRejectOrder(ByVal orderno As Long, ByVal msg As String, ByVal withdrawby As String, ByVal msgnum As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("RejectOrder", New Object() {orderno, msg, withdrawby, msgnum}, callback, asyncState)
        End Function

        Public Function EndRejectOrder(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' One userid in, one String out, following the same single-argument pattern as
        ''' GetPermissionForGreyMarket and RequestList.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/CheckSupervisor", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckSupervisor(ByVal userid As String) As String
            Dim results() As Object = Me.Invoke("CheckSupervisor", New Object() {userid})
            Return CType(results(0), String)
        End Function

        Public Function BeginCheckSupervisor(ByVal userid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CheckSupervisor", New Object() {userid}, callback, asyncState)
        End Function

        Public Function EndCheckSupervisor(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' RequestList sends userid and returns the reply element as String. A Nothing element
        ''' yields Nothing.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/RequestList", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RequestList(ByVal userid As String) As String
            Dim results() As Object = Me.Invoke("RequestList", New Object() {userid})
            Return CType(results(0), String)
        End Function

        Public Function BeginRequestList(ByVal userid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("RequestList", New Object() {userid}, callback, asyncState)
        End Function

        Public Function EndRequestList(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' AcctList has the same argument and result shape as GetAcct but goes to a separate
        ''' operation name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/AcctList", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AcctList(ByVal userid As String) As String
            Dim results() As Object = Me.Invoke("AcctList", New Object() {userid})
            Return CType(results(0), String)
        End Function

        Public Function BeginAcctList(ByVal userid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("AcctList", New Object() {userid}, callback, asyncState)
        End Function

        Public Function EndAcctList(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' WriteErrorLog, like LogOut, is declared As Object and passes element 0 through without
        ''' conversion. Callers that ignore the result need not handle its type.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/WriteErrorLog", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function WriteErrorLog(ByVal userid As String, ByVal ErrorMsg As String) As Object
            ' Array order is userid, ErrorMsg. The call is still synchronous, so a transport
            ' failure while logging throws a WebException to the caller.
            Dim results() As Object = Me.Invoke("WriteErrorLog", New Object() {userid, ErrorMsg})
            Return results(0)
        End Function

        Public Function BeginWriteErrorLog(ByVal userid As String, ByVal ErrorMsg As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("WriteErrorLog", New Object() {userid, ErrorMsg}, callback, asyncState)
        End Function

        ''' <summary>
        ''' The asynchronous result is likewise returned as Object, unconverted.
        ''' </summary>
        Public Function EndWriteErrorLog(ByVal asyncResult As System.IAsyncResult) As Object
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return results(0)
        End Function

        ''' <summary>
        ''' Takes an account code and returns String, from element 0 cast as in the other string
        ''' operations.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetBalance", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetBalance(ByVal accode As String) As String
            Dim results() As Object = Me.Invoke("GetBalance", New Object() {accode})
            Return CType(results(0), String)
        End Function

        Public Function BeginGetBalance(ByVal accode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetBalance", New Object() {accode}, callback, asyncState)
        End Function

        Public Function EndGetBalance(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' GetMarketinfo is offered here only in blocking form, so each call holds the calling
        ''' thread until the response or an exception arrives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PELDEVIO/Service1/GetMarketinfo", RequestNamespace:="http://tempuri.org/PELDEVIO/Service1", ResponseNamespace:="http://tempuri.org/PELDEVIO/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMarketinfo(ByVal securities As String) As String
            ' The single argument securities is sent as one string element, and the reply's
            ' element 0 is cast to String on the next line.
            Dim results() As Object = Me.Invoke("GetMarketinfo", New Object() {securities})
            Return CType(results(0), String)
        End Function

    End Class

End Namespace
