Option Strict Off
Option Explicit On
Imports System.Drawing.Printing

Partial Public Class ctlTrading
    Inherits System.Windows.Forms.UserControl

#Region " Designer Use Only "

#End Region


End Class
