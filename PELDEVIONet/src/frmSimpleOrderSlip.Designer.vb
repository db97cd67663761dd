Partial Class frmSimpleOrderSlip
    Inherits frmSimpleSlaveBase

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents labAccount As System.Windows.Forms.Label
    Friend WithEvents labStock As System.Windows.Forms.Label
    Friend WithEvents labPrice As System.Windows.Forms.Label
    Friend WithEvents labQuantity As System.Windows.Forms.Label
    Friend WithEvents labAmount As System.Windows.Forms.Label
    Friend WithEvents labAvailable As System.Windows.Forms.Label
    Friend WithEvents labType As System.Windows.Forms.Label
    Friend WithEvents labOnHand As System.Windows.Forms.Label
    Friend WithEvents btnConfirm As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Public WithEvents labName As System.Windows.Forms.Label
    Public WithEvents labAccountD As System.Windows.Forms.Label
    Public WithEvents labStockD As System.Windows.Forms.Label
    Public WithEvents labPriceD As System.Windows.Forms.Label
    Public WithEvents labQuantityD As System.Windows.Forms.Label
    Public WithEvents labAmountD As System.Windows.Forms.Label
    Public WithEvents labAvailableD As System.Windows.Forms.Label
    Public WithEvents labTypeD As System.Windows.Forms.Label
    Public WithEvents labOnHandD As System.Windows.Forms.Label
    Public WithEvents cbDSI As System.Windows.Forms.CheckBox
    Public WithEvents labConfirmQty As System.Windows.Forms.Label
    Friend WithEvents labLine As System.Windows.Forms.Label
    Friend WithEvents labStore As System.Windows.Forms.Label
    Friend WithEvents txtConfirmQty As PELDEVIO.Net.ctlTextboxQuantity
    Public WithEvents labStockNameD As System.Windows.Forms.Label
    Public WithEvents cbShortSell As System.Windows.Forms.CheckBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.labAccount = New System.Windows.Forms.Label
        Me.labStock = New System.Windows.Forms.Label
        Me.labPrice = New System.Windows.Forms.Label
        Me.labQuantity = New System.Windows.Forms.Label
        Me.labAmount = New System.Windows.Forms.Label
        Me.labAvailable = New System.Windows.Forms.Label
        Me.labType = New System.Windows.Forms.Label
        Me.labLine = New System.Windows.Forms.Label
        Me.labOnHand = New System.Windows.Forms.Label
        Me.labConfirmQty = New System.Windows.Forms.Label
        Me.btnConfirm = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.labName = New System.Windows.Forms.Label
        Me.labAccountD = New System.Windows.Forms.Label
        Me.labStockD = New System.Windows.Forms.Label
        Me.labPriceD = New System.Windows.Forms.Label
        Me.labQuantityD = New System.Windows.Forms.Label
        Me.labAmountD = New System.Windows.Forms.Label
        Me.labAvailableD = New System.Windows.Forms.Label
        Me.labTypeD = New System.Windows.Forms.Label
        Me.labOnHandD = New System.Windows.Forms.Label
        Me.cbDSI = New System.Windows.Forms.CheckBox
        Me.labStore = New System.Windows.Forms.Label
        Me.txtConfirmQty = New PELDEVIO.Net.ctlTextboxQuantity
        Me.labStockNameD = New System.Windows.Forms.Label
        Me.cbShortSell = New System.Windows.Forms.CheckBox
        Me.SuspendLayout()
        '
        'labAccount
        '
        Me.labAccount.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAccount.Location = New System.Drawing.Point(0, 0)
        Me.labAccount.Name = "labAccount"
        Me.labAccount.Size = New System.Drawing.Size(80, 24)
        Me.labAccount.TabIndex = 0
        Me.labAccount.Text = "A/C"
        Me.labAccount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labStock
        '
        Me.labStock.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labStock.Location = New System.Drawing.Point(0, 48)
        Me.labStock.Name = "labStock"
        Me.labStock.Size = New System.Drawing.Size(40, 24)
        Me.labStock.TabIndex = 1
        Me.labStock.Text = "Stock"
        Me.labStock.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labPrice
        '
        Me.labPrice.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPrice.Location = New System.Drawing.Point(0, 72)
        Me.labPrice.Name = "labPrice"
        Me.labPrice.Size = New System.Drawing.Size(80, 24)
        Me.labPrice.TabIndex = 2
        Me.labPrice.Text = "Price"
        Me.labPrice.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labQuantity
        '
        Me.labQuantity.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labQuantity.Location = New System.Drawing.Point(0, 96)
        Me.labQuantity.Name = "labQuantity"
        Me.labQuantity.Size = New System.Drawing.Size(80, 24)
        Me.labQuantity.TabIndex = 3
        Me.labQuantity.Text = "Quantity"
        Me.labQuantity.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labAmount
        '
        Me.labAmount.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAmount.Location = New System.Drawing.Point(0, 120)
        Me.labAmount.Name = "labAmount"
        Me.labAmount.Size = New System.Drawing.Size(80, 24)
        Me.labAmount.TabIndex = 4
        Me.labAmount.Text = "Amount"
        Me.labAmount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labAvailable
        '
        Me.labAvailable.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAvailable.Location = New System.Drawing.Point(0, 144)
        Me.labAvailable.Name = "labAvailable"
        Me.labAvailable.Size = New System.Drawing.Size(80, 24)
        Me.labAvailable.TabIndex = 5
        Me.labAvailable.Text = "Available"
        Me.labAvailable.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labType
        '
        Me.labType.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labType.Location = New System.Drawing.Point(0, 168)
        Me.labType.Name = "labType"
        Me.labType.Size = New System.Drawing.Size(80, 24)
        Me.labType.TabIndex = 6
        Me.labType.Text = "Type"
        Me.labType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labLine
        '
        Me.labLine.BackColor = System.Drawing.Color.Black
        Me.labLine.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labLine.Location = New System.Drawing.Point(8, 192)
        Me.labLine.Name = "labLine"
        Me.labLine.Size = New System.Drawing.Size(184, 2)
        Me.labLine.TabIndex = 7
        Me.labLine.Text = "Label8"
        '
        'labOnHand
        '
        Me.labOnHand.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labOnHand.Location = New System.Drawing.Point(0, 200)
        Me.labOnHand.Name = "labOnHand"
        Me.labOnHand.Size = New System.Drawing.Size(80, 24)
        Me.labOnHand.TabIndex = 8
        Me.labOnHand.Text = "On Hand"
        Me.labOnHand.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labConfirmQty
        '
        Me.labConfirmQty.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labConfirmQty.Location = New System.Drawing.Point(0, 224)
        Me.labConfirmQty.Name = "labConfirmQty"
        Me.labConfirmQty.Size = New System.Drawing.Size(80, 24)
        Me.labConfirmQty.TabIndex = 9
        Me.labConfirmQty.Text = "Confirm Qty"
        Me.labConfirmQty.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.labConfirmQty.Visible = False
        '
        'btnConfirm
        '
        Me.btnConfirm.BackColor = System.Drawing.SystemColors.Control
        Me.btnConfirm.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConfirm.Location = New System.Drawing.Point(8, 272)
        Me.btnConfirm.Name = "btnConfirm"
        Me.btnConfirm.TabIndex = 10
        Me.btnConfirm.Text = "Confirm"
        Me.btnConfirm.Visible = False
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.SystemColors.Control
        Me.btnCancel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(104, 272)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 11
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.Visible = False
        '
        'labName
        '
        Me.labName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labName.Location = New System.Drawing.Point(0, 24)
        Me.labName.Name = "labName"
        Me.labName.Size = New System.Drawing.Size(416, 24)
        Me.labName.TabIndex = 13
        Me.labName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labAccountD
        '
        Me.labAccountD.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAccountD.Location = New System.Drawing.Point(80, 0)
        Me.labAccountD.Name = "labAccountD"
        Me.labAccountD.Size = New System.Drawing.Size(184, 24)
        Me.labAccountD.TabIndex = 14
        Me.labAccountD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labStockD
        '
        Me.labStockD.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labStockD.Location = New System.Drawing.Point(40, 48)
        Me.labStockD.Name = "labStockD"
        Me.labStockD.Size = New System.Drawing.Size(48, 24)
        Me.labStockD.TabIndex = 15
        Me.labStockD.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labPriceD
        '
        Me.labPriceD.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPriceD.Location = New System.Drawing.Point(80, 72)
        Me.labPriceD.Name = "labPriceD"
        Me.labPriceD.Size = New System.Drawing.Size(104, 24)
        Me.labPriceD.TabIndex = 16
        Me.labPriceD.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labQuantityD
        '
        Me.labQuantityD.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labQuantityD.Location = New System.Drawing.Point(80, 96)
        Me.labQuantityD.Name = "labQuantityD"
        Me.labQuantityD.Size = New System.Drawing.Size(104, 24)
        Me.labQuantityD.TabIndex = 17
        Me.labQuantityD.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labAmountD
        '
        Me.labAmountD.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAmountD.Location = New System.Drawing.Point(80, 120)
        Me.labAmountD.Name = "labAmountD"
        Me.labAmountD.Size = New System.Drawing.Size(104, 24)
        Me.labAmountD.TabIndex = 18
        Me.labAmountD.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labAvailableD
        '
        Me.labAvailableD.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAvailableD.Location = New System.Drawing.Point(80, 144)
        Me.labAvailableD.Name = "labAvailableD"
        Me.labAvailableD.Size = New System.Drawing.Size(104, 24)
        Me.labAvailableD.TabIndex = 19
        Me.labAvailableD.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labTypeD
        '
        Me.labTypeD.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTypeD.Location = New System.Drawing.Point(80, 168)
        Me.labTypeD.Name = "labTypeD"
        Me.labTypeD.Size = New System.Drawing.Size(104, 24)
        Me.labTypeD.TabIndex = 20
        Me.labTypeD.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labOnHandD
        '
        Me.labOnHandD.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labOnHandD.Location = New System.Drawing.Point(80, 200)
        Me.labOnHandD.Name = "labOnHandD"
        Me.labOnHandD.Size = New System.Drawing.Size(104, 24)
        Me.labOnHandD.TabIndex = 21
        Me.labOnHandD.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbDSI
        '
        Me.cbDSI.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cbDSI.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbDSI.Location = New System.Drawing.Point(104, 248)
        Me.cbDSI.Name = "cbDSI"
        Me.cbDSI.Size = New System.Drawing.Size(48, 24)
        Me.cbDSI.TabIndex = 22
        Me.cbDSI.Text = "DSI"
        Me.cbDSI.Visible = False
        '
        'labStore
        '
        Me.labStore.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labStore.ForeColor = System.Drawing.Color.OrangeRed
        Me.labStore.Location = New System.Drawing.Point(0, 0)
        Me.labStore.Name = "labStore"
        Me.labStore.Size = New System.Drawing.Size(40, 16)
        Me.labStore.TabIndex = 23
        Me.labStore.Text = "Store"
        Me.labStore.Visible = False
        '
        'txtConfirmQty
        '
        Me.txtConfirmQty.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtConfirmQty.Location = New System.Drawing.Point(80, 224)
        Me.txtConfirmQty.Name = "txtConfirmQty"
        Me.txtConfirmQty.Size = New System.Drawing.Size(104, 22)
        Me.txtConfirmQty.TabIndex = 24
        Me.txtConfirmQty.Text = ""
        '
        'labStockNameD
        '
        Me.labStockNameD.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labStockNameD.Location = New System.Drawing.Point(96, 48)
        Me.labStockNameD.Name = "labStockNameD"
        Me.labStockNameD.Size = New System.Drawing.Size(320, 24)
        Me.labStockNameD.TabIndex = 25
        Me.labStockNameD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbShortSell
        '
        Me.cbShortSell.BackColor = System.Drawing.Color.SandyBrown
        Me.cbShortSell.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbShortSell.Location = New System.Drawing.Point(16, 248)
        Me.cbShortSell.Name = "cbShortSell"
        Me.cbShortSell.Size = New System.Drawing.Size(64, 24)
        Me.cbShortSell.TabIndex = 26
        Me.cbShortSell.Text = "Short Sell"
        Me.cbShortSell.Visible = False
        '
        'frmSimpleOrderSlip
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.ClientSize = New System.Drawing.Size(184, 294)
        Me.Controls.Add(Me.cbShortSell)
        Me.Controls.Add(Me.txtConfirmQty)
        Me.Controls.Add(Me.cbDSI)
        Me.Controls.Add(Me.labOnHandD)
        Me.Controls.Add(Me.labTypeD)
        Me.Controls.Add(Me.labAvailableD)
        Me.Controls.Add(Me.labAmountD)
        Me.Controls.Add(Me.labQuantityD)
        Me.Controls.Add(Me.labPriceD)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnConfirm)
        Me.Controls.Add(Me.labConfirmQty)
        Me.Controls.Add(Me.labOnHand)
        Me.Controls.Add(Me.labLine)
        Me.Controls.Add(Me.labType)
        Me.Controls.Add(Me.labAvailable)
        Me.Controls.Add(Me.labAmount)
        Me.Controls.Add(Me.labQuantity)
        Me.Controls.Add(Me.labPrice)
        Me.Controls.Add(Me.labStock)
        Me.Controls.Add(Me.labStore)
        Me.Controls.Add(Me.labName)
        Me.Controls.Add(Me.labAccountD)
        Me.Controls.Add(Me.labStockD)
        Me.Controls.Add(Me.labStockNameD)
        Me.Controls.Add(Me.labAccount)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable
        Me.Name = "frmSimpleOrderSlip"
        Me.ResumeLayout(False)

    End Sub

End Class
