' Probes one guidance address. connect waits 500 ms plus a delay clamped to −500..10000, so the
' wait is 0 to 10.5 s, then downloads the first line. Under a lock on the type, it records the
' address in the shared successGuidanceAddress unless a probe has already done so. wh is signalled
' on both success and failure, so a waiter must read addressIsSet to tell which.
Imports System.net
Imports system.io
Imports system.threading

Public Class clsGuidanceConnector
    Public Shared addressIsSet As Boolean = False
    Public Shared successGuidanceAddress As String = ""
    Public wh As AutoResetEvent
    Public address As String = ""
    Public delay As Integer = 0

    Public Sub connect()
        Dim wc As WebClient
        Dim s As Stream
        Dim sr As StreamReader
        Try
            If (delay > 10000) Then
                delay = 10000
            ElseIf (delay < -500) Then
                delay = -500
            End If
            Thread.Sleep(500 + delay)
            wc = New WebClient()
            s = wc.OpenRead(address)
            sr = New StreamReader(s)
            Dim line As String = sr.ReadLine
            ' The first successful probe wins, and later ones leave the shared address as it is.
            SyncLock GetType(clsGuidanceConnector)
                If Not addressIsSet Then
                    successGuidanceAddress = address
                    addressIsSet = True
                End If
            End SyncLock
            wh.Set()
            sr.close()
            sr = Nothing
            wc.Dispose()
            wc = Nothing
        Catch ex As Exception
            Try
                wh.Set()
                If (Not IsNothing(sr)) Then
                    sr.close()
                    sr = Nothing
                End If
                If (Not IsNothing(wc)) Then
                    wc.Dispose()
                    wc = Nothing
                End If
            Catch e As Exception
            End Try
        End Try
    End Sub
End Class
