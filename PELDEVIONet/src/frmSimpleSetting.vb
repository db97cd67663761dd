Public Class frmSimpleSetting
    Inherits PELDEVIO.Net.frmSimpleSlaveBase
    Implements iSetText

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Public Overloads Sub setText(ByVal langcode As Integer) Implements iSetText.setText
        CtlSetting1.setText(langcode)
    End Sub

    ''' <summary>
    ''' The ticket's account lock follows the confirmed setting, as the lock sets the setting
    ''' (frmSimpleOrder.cbLockAccount_CheckedChanged).
    ''' </summary>
    Private Sub CtlSetting1_KeepAccountChanged() Handles CtlSetting1.KeepAccountChanged
        Try
            fSimpleOrder.cbLockAccount.Checked = keepAccount
        Catch ex As Exception
            writeError("frmSimpleSetting:CtlSetting1_KeepAccountChanged - " & ex.Message, False)
        End Try
    End Sub
End Class
