' Stand-in server: the StockRM SOAP 1.1 endpoint (document/literal, wrapped). The operation comes from
' the SOAPAction header, the parameters from the child elements of the operation element, by name; the
' reply is <OpResponse><OpResult>value</OpResult></OpResponse>. Each operation is a public method of
' clsOperations with the proxy's parameter names. An ASP.NET-style session cookie keeps the login.
Imports System.Collections.Generic
Imports System.IO
Imports System.Net
Imports System.Reflection
Imports System.Text
Imports System.Xml

''' <summary>
''' Handle finds the method from the last segment of the SOAPAction, converts each child element by
''' parameter name with fromXml (a missing or empty argument gives Nothing or the type's default),
''' and invokes it on a new clsOperations holding the cookie's session; a thrown exception becomes a
''' soap:Server fault with status 500.
''' </summary>
Public Class clsSoap

    Public Const NS As String = "http://tempuri.org/PELDEVIO/Service1"
    Private Const COOKIE As String = "ASP.NET_SessionId"
    ''' <summary>
    ''' Sessions are never removed, unlike ASP.NET session state, which drops a session after its
    ''' idle timeout.
    ''' </summary>
    Private Shared sessions As New Dictionary(Of String, clsSession)

    Public Shared Sub Handle(ByVal ctx As HttpListenerContext)
        Dim action As String = ctx.Request.Headers("SOAPAction").Trim(""""c)
        Dim op As String = action.Substring(action.LastIndexOf("/"c) + 1)
        Dim doc As New XmlDocument()
        doc.Load(ctx.Request.InputStream)
        Dim args As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        For Each n As XmlNode In doc.GetElementsByTagName(op, NS)(0).ChildNodes
            If n.NodeType = XmlNodeType.Element Then args(n.LocalName) = n.InnerText
        Next

        Dim session As clsSession = getSession(ctx)
        Dim m As MethodInfo = GetType(clsOperations).GetMethod(op, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
        Dim body As String
        Dim status As Integer = 200
        If m Is Nothing Then
            status = 500
            body = "<soap:Fault><faultcode>soap:Client</faultcode><faultstring>Unknown operation " & op & "</faultstring></soap:Fault>"
        Else
            Dim ps() As ParameterInfo = m.GetParameters()
            Dim values(ps.Length - 1) As Object
            For i As Integer = 0 To ps.Length - 1
                Dim s As String = Nothing
                args.TryGetValue(ps(i).Name, s)
                values(i) = fromXml(s, ps(i).ParameterType)
            Next
            Dim ops As New clsOperations(session, ctx)
            Dim result As Object
            Try
                result = m.Invoke(ops, values)
                body = "<" & op & "Response xmlns=""" & NS & """><" & op & "Result>" & toXml(result) & "</" & op & "Result></" & op & "Response>"
            Catch ex As TargetInvocationException
                status = 500
                body = "<soap:Fault><faultcode>soap:Server</faultcode><faultstring>" & SecurityElementEscape(ex.InnerException.Message) & "</faultstring></soap:Fault>"
            End Try
        End If
        Console.WriteLine("  " & op & " -> " & body)
        Dim envelope As String = "<?xml version=""1.0"" encoding=""utf-8""?><soap:Envelope xmlns:soap=""http://schemas.xmlsoap.org/soap/envelope/"" xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"" xmlns:xsd=""http://www.w3.org/2001/XMLSchema""><soap:Body>" & body & "</soap:Body></soap:Envelope>"
        modServer.reply(ctx, status, "text/xml; charset=utf-8", Encoding.UTF8.GetBytes(envelope))
    End Sub

    Private Shared Function getSession(ByVal ctx As HttpListenerContext) As clsSession
        Dim c As Cookie = ctx.Request.Cookies(COOKIE)
        SyncLock sessions
            If c IsNot Nothing AndAlso sessions.ContainsKey(c.Value) Then Return sessions(c.Value)
            Dim id As String = Guid.NewGuid().ToString("N").Substring(0, 24)
            sessions(id) = New clsSession()
            ctx.Response.Headers.Add("Set-Cookie", COOKIE & "=" & id & "; path=/")
            Return sessions(id)
        End SyncLock
    End Function

    Private Shared Function fromXml(ByVal s As String, ByVal t As Type) As Object
        If t Is GetType(String) Then Return s
        If String.IsNullOrEmpty(s) Then Return If(t.IsValueType, Activator.CreateInstance(t), Nothing)
        If t Is GetType(Boolean) Then Return XmlConvert.ToBoolean(s)
        If t Is GetType(Double) Then Return XmlConvert.ToDouble(s)
        Return Convert.ChangeType(s, t, Globalization.CultureInfo.InvariantCulture)
    End Function

    Private Shared Function toXml(ByVal v As Object) As String
        If v Is Nothing Then Return ""
        If TypeOf v Is Boolean Then Return XmlConvert.ToString(CBool(v))
        If TypeOf v Is Double Then Return XmlConvert.ToString(CDbl(v))
        Return SecurityElementEscape(Convert.ToString(v, Globalization.CultureInfo.InvariantCulture))
    End Function

    Private Shared Function SecurityElementEscape(ByVal s As String) As String
        Return Global.System.Security.SecurityElement.Escape(s)
    End Function

End Class

' What the server keeps for one client between calls.
Public Class clsSession
    Public userID As String = ""
End Class
