Partial Public Class ctlTrading
    Inherits System.Windows.Forms.UserControl

End Class
