Public Class frmSimpleGraph
    Inherits PELDEVIO.Net.frmSimpleSlaveBase
    Implements iSetText

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Public Overloads Sub setText(ByVal langcode As Integer) Implements iSetText.setText
        CtlGraph1.setText(langcode)
    End Sub
End Class
