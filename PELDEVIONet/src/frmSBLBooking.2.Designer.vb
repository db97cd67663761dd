Partial Class frmSBLBooking
	Inherits PELDEVIO.Net.frmTransparentMoveResize

End Class
