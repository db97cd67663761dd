' Accepts a server certificate only when the reported certificate problem code is zero, rejecting
' every nonzero problem code.
Imports System.Net
Imports System.Security.Cryptography.X509Certificates

Public Class MyPolicy
    Implements ICertificatePolicy

    Public Function CheckValidationResult(ByVal srvPoint As ServicePoint, ByVal cert As X509Certificate, ByVal request As WebRequest, ByVal certificateProblem As Integer) As Boolean Implements ICertificatePolicy.CheckValidationResult
        Return certificateProblem = 0
    End Function
End Class
