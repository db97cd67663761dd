<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOrderResubmit
    Inherits PELDEVIO.Net.frmTransparentMoveResize

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents labReason As System.Windows.Forms.Label
    Friend WithEvents labAccount As System.Windows.Forms.Label
    Friend WithEvents labStock As System.Windows.Forms.Label
    Friend WithEvents labPrice As System.Windows.Forms.Label
    Friend WithEvents labQuantityD As System.Windows.Forms.Label
    Friend WithEvents labPriceD As System.Windows.Forms.Label
    Friend WithEvents labStockD As System.Windows.Forms.Label
    Friend WithEvents labRejectedTimeD As System.Windows.Forms.Label
    Friend WithEvents labAccountD As System.Windows.Forms.Label
    Friend WithEvents txtPrice As PELDEVIO.Net.ctlHighLightTextBox
    Friend WithEvents btnConfirm As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents labQuantity As System.Windows.Forms.Label
    Friend WithEvents labRejectedTime As System.Windows.Forms.Label
    Friend WithEvents cbDSI As System.Windows.Forms.CheckBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.labReason = New System.Windows.Forms.Label()
        Me.labAccount = New System.Windows.Forms.Label()
        Me.labRejectedTime = New System.Windows.Forms.Label()
        Me.labStock = New System.Windows.Forms.Label()
        Me.labPrice = New System.Windows.Forms.Label()
        Me.labQuantity = New System.Windows.Forms.Label()
        Me.labQuantityD = New System.Windows.Forms.Label()
        Me.labPriceD = New System.Windows.Forms.Label()
        Me.labStockD = New System.Windows.Forms.Label()
        Me.labRejectedTimeD = New System.Windows.Forms.Label()
        Me.labAccountD = New System.Windows.Forms.Label()
        Me.txtPrice = New PELDEVIO.Net.ctlHighLightTextBox()
        Me.btnConfirm = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.cbDSI = New System.Windows.Forms.CheckBox()
        Me.txtQuantity = New PELDEVIO.Net.ctlTextboxQuantity()
        Me.cbShortSell = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'labReason
        '
        Me.labReason.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labReason.Location = New System.Drawing.Point(0, 0)
        Me.labReason.Name = "labReason"
        Me.labReason.Size = New System.Drawing.Size(320, 55)
        Me.labReason.TabIndex = 0
        Me.labReason.Text = "Reason"
        Me.labReason.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labAccount
        '
        Me.labAccount.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAccount.Location = New System.Drawing.Point(-8, 55)
        Me.labAccount.Name = "labAccount"
        Me.labAccount.Size = New System.Drawing.Size(112, 25)
        Me.labAccount.TabIndex = 1
        Me.labAccount.Text = "ACCode"
        Me.labAccount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labRejectedTime
        '
        Me.labRejectedTime.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labRejectedTime.Location = New System.Drawing.Point(-24, 80)
        Me.labRejectedTime.Name = "labRejectedTime"
        Me.labRejectedTime.Size = New System.Drawing.Size(128, 24)
        Me.labRejectedTime.TabIndex = 2
        Me.labRejectedTime.Text = "Rejected Time"
        Me.labRejectedTime.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labStock
        '
        Me.labStock.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labStock.Location = New System.Drawing.Point(-8, 104)
        Me.labStock.Name = "labStock"
        Me.labStock.Size = New System.Drawing.Size(112, 24)
        Me.labStock.TabIndex = 3
        Me.labStock.Text = "SCTY Code"
        Me.labStock.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labPrice
        '
        Me.labPrice.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPrice.Location = New System.Drawing.Point(-8, 128)
        Me.labPrice.Name = "labPrice"
        Me.labPrice.Size = New System.Drawing.Size(112, 24)
        Me.labPrice.TabIndex = 4
        Me.labPrice.Text = "Price"
        Me.labPrice.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labQuantity
        '
        Me.labQuantity.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labQuantity.Location = New System.Drawing.Point(-8, 152)
        Me.labQuantity.Name = "labQuantity"
        Me.labQuantity.Size = New System.Drawing.Size(112, 24)
        Me.labQuantity.TabIndex = 5
        Me.labQuantity.Text = "Qty"
        Me.labQuantity.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labQuantityD
        '
        Me.labQuantityD.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labQuantityD.Location = New System.Drawing.Point(112, 152)
        Me.labQuantityD.Name = "labQuantityD"
        Me.labQuantityD.Size = New System.Drawing.Size(96, 24)
        Me.labQuantityD.TabIndex = 10
        Me.labQuantityD.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labPriceD
        '
        Me.labPriceD.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPriceD.Location = New System.Drawing.Point(112, 128)
        Me.labPriceD.Name = "labPriceD"
        Me.labPriceD.Size = New System.Drawing.Size(96, 24)
        Me.labPriceD.TabIndex = 9
        Me.labPriceD.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labStockD
        '
        Me.labStockD.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labStockD.Location = New System.Drawing.Point(112, 104)
        Me.labStockD.Name = "labStockD"
        Me.labStockD.Size = New System.Drawing.Size(96, 24)
        Me.labStockD.TabIndex = 8
        Me.labStockD.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labRejectedTimeD
        '
        Me.labRejectedTimeD.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labRejectedTimeD.Location = New System.Drawing.Point(112, 80)
        Me.labRejectedTimeD.Name = "labRejectedTimeD"
        Me.labRejectedTimeD.Size = New System.Drawing.Size(96, 24)
        Me.labRejectedTimeD.TabIndex = 7
        Me.labRejectedTimeD.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labAccountD
        '
        Me.labAccountD.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAccountD.Location = New System.Drawing.Point(112, 55)
        Me.labAccountD.Name = "labAccountD"
        Me.labAccountD.Size = New System.Drawing.Size(96, 25)
        Me.labAccountD.TabIndex = 6
        Me.labAccountD.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPrice
        '
        Me.txtPrice.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrice.Location = New System.Drawing.Point(216, 128)
        Me.txtPrice.Name = "txtPrice"
        Me.txtPrice.Size = New System.Drawing.Size(96, 22)
        Me.txtPrice.TabIndex = 11
        Me.txtPrice.Text = ""
        '
        'btnConfirm
        '
        Me.btnConfirm.BackColor = System.Drawing.SystemColors.Control
        Me.btnConfirm.Location = New System.Drawing.Point(37, 184)
        Me.btnConfirm.Name = "btnConfirm"
        Me.btnConfirm.Size = New System.Drawing.Size(96, 28)
        Me.btnConfirm.TabIndex = 13
        Me.btnConfirm.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.SystemColors.Control
        Me.btnCancel.Location = New System.Drawing.Point(181, 184)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(96, 28)
        Me.btnCancel.TabIndex = 14
        Me.btnCancel.Text = "Cancel"
        '
        'cbDSI
        '
        Me.cbDSI.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Int32), CType(CType(128, Byte), Int32), CType(CType(128, Byte), Int32))
        Me.cbDSI.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbDSI.Location = New System.Drawing.Point(224, 64)
        Me.cbDSI.Name = "cbDSI"
        Me.cbDSI.Size = New System.Drawing.Size(76, 28)
        Me.cbDSI.TabIndex = 15
        Me.cbDSI.Text = "DSI"
        '
        'txtQuantity
        '
        Me.txtQuantity.Location = New System.Drawing.Point(216, 152)
        Me.txtQuantity.Name = "txtQuantity"
        Me.txtQuantity.Size = New System.Drawing.Size(96, 22)
        Me.txtQuantity.TabIndex = 16
        Me.txtQuantity.Text = ""
        '
        'cbShortSell
        '
        Me.cbShortSell.BackColor = System.Drawing.Color.SandyBrown
        Me.cbShortSell.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbShortSell.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbShortSell.Location = New System.Drawing.Point(224, 96)
        Me.cbShortSell.Name = "cbShortSell"
        Me.cbShortSell.Size = New System.Drawing.Size(76, 28)
        Me.cbShortSell.TabIndex = 17
        Me.cbShortSell.Text = "Short Sell"
        '
        'frmOrderResubmit
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(314, 215)
        Me.Controls.Add(Me.cbShortSell)
        Me.Controls.Add(Me.txtQuantity)
        Me.Controls.Add(Me.txtPrice)
        Me.Controls.Add(Me.cbDSI)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnConfirm)
        Me.Controls.Add(Me.labQuantityD)
        Me.Controls.Add(Me.labPriceD)
        Me.Controls.Add(Me.labStockD)
        Me.Controls.Add(Me.labRejectedTimeD)
        Me.Controls.Add(Me.labAccountD)
        Me.Controls.Add(Me.labQuantity)
        Me.Controls.Add(Me.labPrice)
        Me.Controls.Add(Me.labStock)
        Me.Controls.Add(Me.labRejectedTime)
        Me.Controls.Add(Me.labAccount)
        Me.Controls.Add(Me.labReason)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOrderResubmit"
        Me.ShowInTaskbar = False
        Me.Text = "PELDEVIO.NET 1.0.0.0"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtQuantity As PELDEVIO.Net.ctlTextboxQuantity
    Friend WithEvents cbShortSell As System.Windows.Forms.CheckBox
End Class
