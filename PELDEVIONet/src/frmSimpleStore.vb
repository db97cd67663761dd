Public Class frmSimpleStore
    Inherits PELDEVIO.Net.frmSimpleSlaveBase
    Implements iSetText

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Public Overloads Sub setText(ByVal langcode As Integer) Implements iSetText.setText
        CtlStoredOrder1.setText(langcode)
    End Sub

    ''' <summary>
    ''' frmSimple's Store button is green while any stored order is waiting, as on its load.
    ''' </summary>
    Private Sub CtlStoredOrder1_StoredOrderChanged() Handles CtlStoredOrder1.StoredOrderChanged
        Try
            If cSOrd.Count > 0 Then
                fSimple.btnStore.BackColor = COLOR_SAFETY_GREEN
            Else
                fSimple.btnStore.BackColor = System.Windows.Forms.Control.DefaultBackColor
            End If
        Catch ex As Exception
            writeError("frmSimpleStore:CtlStoredOrder1_StoredOrderChanged - " & ex.Message, False)
        End Try
    End Sub
End Class
