Partial Public Class frmSBLBooking
	Inherits frmTransparentMoveResize
	Implements iSetText


#Region " Windows Form Designer generated code "

	'Windows Form Designer generated code

#End Region
End Class
