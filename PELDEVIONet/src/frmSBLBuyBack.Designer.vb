Partial Public Class frmSBLBuyBack

    Public Sub New()
        MyBase.New()

        InitializeComponent()
    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents labSellQuantity As System.Windows.Forms.Label
    Friend WithEvents labSellPrice As System.Windows.Forms.Label
    Friend WithEvents cbShortSell As System.Windows.Forms.CheckBox
    Friend WithEvents txtQuantity As ctlTextboxQuantity
    Friend WithEvents txtPrice As ctlHighLightTextBox
    Friend WithEvents cbDSI As System.Windows.Forms.CheckBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnConfirm As System.Windows.Forms.Button
    Friend WithEvents labQuantityD As System.Windows.Forms.Label
    Friend WithEvents labPriceD As System.Windows.Forms.Label
    Friend WithEvents labStockD As System.Windows.Forms.Label
    Friend WithEvents labAccountD As System.Windows.Forms.Label
    Friend WithEvents labQuantity As System.Windows.Forms.Label
    Friend WithEvents labPrice As System.Windows.Forms.Label
    Friend WithEvents labStock As System.Windows.Forms.Label
    Friend WithEvents labAccount As System.Windows.Forms.Label
    Friend WithEvents labReason As System.Windows.Forms.Label

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmSBLBuyBack))
        Me.labSellQuantity = New System.Windows.Forms.Label
        Me.labSellPrice = New System.Windows.Forms.Label
        Me.cbShortSell = New System.Windows.Forms.CheckBox
        Me.txtQuantity = New PELDEVIO.Net.ctlTextboxQuantity
        Me.txtPrice = New PELDEVIO.Net.ctlHighLightTextBox
        Me.cbDSI = New System.Windows.Forms.CheckBox
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnConfirm = New System.Windows.Forms.Button
        Me.labQuantityD = New System.Windows.Forms.Label
        Me.labPriceD = New System.Windows.Forms.Label
        Me.labStockD = New System.Windows.Forms.Label
        Me.labAccountD = New System.Windows.Forms.Label
        Me.labQuantity = New System.Windows.Forms.Label
        Me.labPrice = New System.Windows.Forms.Label
        Me.labStock = New System.Windows.Forms.Label
        Me.labAccount = New System.Windows.Forms.Label
        Me.labReason = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'labSellQuantity
        '
        Me.labSellQuantity.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSellQuantity.Location = New System.Drawing.Point(217, 134)
        Me.labSellQuantity.Name = "labSellQuantity"
        Me.labSellQuantity.Size = New System.Drawing.Size(112, 24)
        Me.labSellQuantity.TabIndex = 36
        Me.labSellQuantity.Text = "Qty"
        Me.labSellQuantity.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labSellPrice
        '
        Me.labSellPrice.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSellPrice.Location = New System.Drawing.Point(-7, 134)
        Me.labSellPrice.Name = "labSellPrice"
        Me.labSellPrice.Size = New System.Drawing.Size(112, 24)
        Me.labSellPrice.TabIndex = 35
        Me.labSellPrice.Text = "Price"
        Me.labSellPrice.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbShortSell
        '
        Me.cbShortSell.BackColor = System.Drawing.Color.SandyBrown
        Me.cbShortSell.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbShortSell.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbShortSell.Location = New System.Drawing.Point(233, 70)
        Me.cbShortSell.Name = "cbShortSell"
        Me.cbShortSell.Size = New System.Drawing.Size(76, 28)
        Me.cbShortSell.TabIndex = 34
        Me.cbShortSell.Text = "Short Sell"
        '
        'txtQuantity
        '
        Me.txtQuantity.Location = New System.Drawing.Point(337, 134)
        Me.txtQuantity.Name = "txtQuantity"
        Me.txtQuantity.Size = New System.Drawing.Size(96, 22)
        Me.txtQuantity.TabIndex = 33
        Me.txtQuantity.Text = ""
        '
        'txtPrice
        '
        Me.txtPrice.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrice.Location = New System.Drawing.Point(113, 134)
        Me.txtPrice.Name = "txtPrice"
        Me.txtPrice.Size = New System.Drawing.Size(96, 22)
        Me.txtPrice.TabIndex = 29
        Me.txtPrice.Text = ""
        '
        'cbDSI
        '
        Me.cbDSI.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cbDSI.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbDSI.Location = New System.Drawing.Point(313, 70)
        Me.cbDSI.Name = "cbDSI"
        Me.cbDSI.Size = New System.Drawing.Size(76, 28)
        Me.cbDSI.TabIndex = 32
        Me.cbDSI.Text = "DSI"
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.SystemColors.Control
        Me.btnCancel.Location = New System.Drawing.Point(238, 174)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(96, 28)
        Me.btnCancel.TabIndex = 31
        Me.btnCancel.Text = "Cancel"
        '
        'btnConfirm
        '
        Me.btnConfirm.BackColor = System.Drawing.SystemColors.Control
        Me.btnConfirm.Location = New System.Drawing.Point(110, 174)
        Me.btnConfirm.Name = "btnConfirm"
        Me.btnConfirm.Size = New System.Drawing.Size(96, 28)
        Me.btnConfirm.TabIndex = 30
        Me.btnConfirm.Text = "OK"
        '
        'labQuantityD
        '
        Me.labQuantityD.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labQuantityD.Location = New System.Drawing.Point(337, 110)
        Me.labQuantityD.Name = "labQuantityD"
        Me.labQuantityD.Size = New System.Drawing.Size(96, 24)
        Me.labQuantityD.TabIndex = 28
        Me.labQuantityD.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labPriceD
        '
        Me.labPriceD.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPriceD.Location = New System.Drawing.Point(113, 110)
        Me.labPriceD.Name = "labPriceD"
        Me.labPriceD.Size = New System.Drawing.Size(96, 24)
        Me.labPriceD.TabIndex = 27
        Me.labPriceD.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labStockD
        '
        Me.labStockD.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labStockD.Location = New System.Drawing.Point(113, 86)
        Me.labStockD.Name = "labStockD"
        Me.labStockD.Size = New System.Drawing.Size(96, 24)
        Me.labStockD.TabIndex = 26
        Me.labStockD.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labAccountD
        '
        Me.labAccountD.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAccountD.Location = New System.Drawing.Point(113, 61)
        Me.labAccountD.Name = "labAccountD"
        Me.labAccountD.Size = New System.Drawing.Size(96, 25)
        Me.labAccountD.TabIndex = 25
        Me.labAccountD.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labQuantity
        '
        Me.labQuantity.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labQuantity.Location = New System.Drawing.Point(217, 110)
        Me.labQuantity.Name = "labQuantity"
        Me.labQuantity.Size = New System.Drawing.Size(112, 24)
        Me.labQuantity.TabIndex = 24
        Me.labQuantity.Text = "Qty"
        Me.labQuantity.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labPrice
        '
        Me.labPrice.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPrice.Location = New System.Drawing.Point(-7, 110)
        Me.labPrice.Name = "labPrice"
        Me.labPrice.Size = New System.Drawing.Size(112, 24)
        Me.labPrice.TabIndex = 23
        Me.labPrice.Text = "Price"
        Me.labPrice.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labStock
        '
        Me.labStock.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labStock.Location = New System.Drawing.Point(-7, 86)
        Me.labStock.Name = "labStock"
        Me.labStock.Size = New System.Drawing.Size(112, 24)
        Me.labStock.TabIndex = 22
        Me.labStock.Text = "SCTY Code"
        Me.labStock.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labAccount
        '
        Me.labAccount.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAccount.Location = New System.Drawing.Point(-7, 61)
        Me.labAccount.Name = "labAccount"
        Me.labAccount.Size = New System.Drawing.Size(112, 25)
        Me.labAccount.TabIndex = 21
        Me.labAccount.Text = "ACCode"
        Me.labAccount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labReason
        '
        Me.labReason.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labReason.Location = New System.Drawing.Point(1, 6)
        Me.labReason.Name = "labReason"
        Me.labReason.Size = New System.Drawing.Size(448, 55)
        Me.labReason.TabIndex = 20
        Me.labReason.Text = "Reason"
        Me.labReason.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmSBLBuyBack
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 15)
        Me.ClientSize = New System.Drawing.Size(442, 208)
        Me.Controls.Add(Me.labSellQuantity)
        Me.Controls.Add(Me.labSellPrice)
        Me.Controls.Add(Me.cbShortSell)
        Me.Controls.Add(Me.txtQuantity)
        Me.Controls.Add(Me.txtPrice)
        Me.Controls.Add(Me.cbDSI)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnConfirm)
        Me.Controls.Add(Me.labQuantityD)
        Me.Controls.Add(Me.labPriceD)
        Me.Controls.Add(Me.labStockD)
        Me.Controls.Add(Me.labAccountD)
        Me.Controls.Add(Me.labQuantity)
        Me.Controls.Add(Me.labPrice)
        Me.Controls.Add(Me.labStock)
        Me.Controls.Add(Me.labAccount)
        Me.Controls.Add(Me.labReason)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSBLBuyBack"
        Me.ShowInTaskbar = False
        Me.Text = "PELDEVIO.NET 1.0.0.0"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

End Class
