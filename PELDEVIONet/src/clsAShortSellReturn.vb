''' <summary>
''' Holds one record parsed from a seven-element string array, where elements 1 and 2 go through
''' CInt and fail on non-numeric text. Each instance takes the next number from a shared counter
''' that starts at 0. ToString rejoins the seven fields in input order with "~:~" between them.
''' </summary>
Public Class clsAShortSellReturn

    Public key As Integer
    Public accode As String
    Public sctycode As Integer
    Public qty As Integer
    Public ordtime As String
    Public aecode As String
    Public orderno As String
    Public ordstatus As String

    Private Shared keyBase As Integer = 0

    Public Sub New(ByVal data() As String)
        key = keyBase
        keyBase += 1

        accode = data(0)
        sctycode = CInt(data(1))
        qty = CInt(data(2))
        ordtime = data(3)
        aecode = data(4)
        orderno = data(5)
        ordstatus = data(6)
    End Sub

    Public Function ToString() As String
        Return accode & "~:~" & CStr(sctycode) & "~:~" & CStr(qty) & "~:~" & ordtime & "~:~" _
                & aecode & "~:~" & orderno & "~:~" & ordstatus
    End Function

End Class
