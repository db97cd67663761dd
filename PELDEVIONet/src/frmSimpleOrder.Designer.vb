<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSimpleOrder
    Inherits PELDEVIO.Net.frmSimpleSlaveBase

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents rbtnF8 As System.Windows.Forms.RadioButton

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents rbtnF9 As System.Windows.Forms.RadioButton
    Friend WithEvents gbO1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtO1Price As PELDEVIO.Net.ctlHighLightTextBox
    Friend WithEvents txtO1Side As PELDEVIO.Net.ctlHighLightTextBox
    Friend WithEvents txtO1Stock As PELDEVIO.Net.ctlHighLightTextBox
    Friend WithEvents btnO1Search As System.Windows.Forms.Button
    Friend WithEvents cbbO1Type As System.Windows.Forms.ComboBox
    Friend WithEvents cbO1Store As System.Windows.Forms.CheckBox
    Friend WithEvents btnO1OrderBook As System.Windows.Forms.Button
    Friend WithEvents btnO1OrderSlip As System.Windows.Forms.Button
    Friend WithEvents labO1Type As System.Windows.Forms.Label
    Friend WithEvents labO1Quantity As System.Windows.Forms.Label
    Friend WithEvents labO1Price As System.Windows.Forms.Label
    Friend WithEvents labO1Side As System.Windows.Forms.Label
    Friend WithEvents labO1Stock As System.Windows.Forms.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents cbLockType As System.Windows.Forms.CheckBox
    Friend WithEvents cbLockQuantity As System.Windows.Forms.CheckBox
    Friend WithEvents cbLockPrice As System.Windows.Forms.CheckBox
    Friend WithEvents cbLockSide As System.Windows.Forms.CheckBox
    Friend WithEvents cbLockStock As System.Windows.Forms.CheckBox
    Friend WithEvents cbLockAccount As System.Windows.Forms.CheckBox
    Friend WithEvents labSingleTradeLimit As System.Windows.Forms.Label
    Friend WithEvents cbbO1Account As PELDEVIO.Net.ctlComboBoxAccount
    Friend WithEvents txtO1Quantity As PELDEVIO.Net.ctlTextboxQuantity
    Friend WithEvents labO1Account As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmSimpleOrder))
        Me.rbtnF8 = New System.Windows.Forms.RadioButton
        Me.rbtnF9 = New System.Windows.Forms.RadioButton
        Me.gbO1 = New System.Windows.Forms.GroupBox
        Me.txtO1Quantity = New PELDEVIO.Net.ctlTextboxQuantity
        Me.cbbO1Account = New PELDEVIO.Net.ctlComboBoxAccount
        Me.cbLockType = New System.Windows.Forms.CheckBox
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.cbLockQuantity = New System.Windows.Forms.CheckBox
        Me.cbLockPrice = New System.Windows.Forms.CheckBox
        Me.cbLockSide = New System.Windows.Forms.CheckBox
        Me.cbLockStock = New System.Windows.Forms.CheckBox
        Me.cbLockAccount = New System.Windows.Forms.CheckBox
        Me.txtO1Price = New PELDEVIO.Net.ctlHighLightTextBox
        Me.txtO1Side = New PELDEVIO.Net.ctlHighLightTextBox
        Me.txtO1Stock = New PELDEVIO.Net.ctlHighLightTextBox
        Me.btnO1Search = New System.Windows.Forms.Button
        Me.cbbO1Type = New System.Windows.Forms.ComboBox
        Me.cbO1Store = New System.Windows.Forms.CheckBox
        Me.btnO1OrderBook = New System.Windows.Forms.Button
        Me.btnO1OrderSlip = New System.Windows.Forms.Button
        Me.labO1Type = New System.Windows.Forms.Label
        Me.labO1Quantity = New System.Windows.Forms.Label
        Me.labO1Price = New System.Windows.Forms.Label
        Me.labO1Side = New System.Windows.Forms.Label
        Me.labO1Stock = New System.Windows.Forms.Label
        Me.labO1Account = New System.Windows.Forms.Button
        Me.labSingleTradeLimit = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.gbO1.SuspendLayout()
        Me.SuspendLayout()
        '
        'rbtnF8
        '
        Me.rbtnF8.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbtnF8.Checked = True
        Me.rbtnF8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtnF8.Location = New System.Drawing.Point(0, 24)
        Me.rbtnF8.Name = "rbtnF8"
        Me.rbtnF8.Size = New System.Drawing.Size(88, 24)
        Me.rbtnF8.TabIndex = 1
        Me.rbtnF8.TabStop = True
        Me.rbtnF8.Text = "F8"
        Me.rbtnF8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'rbtnF9
        '
        Me.rbtnF9.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbtnF9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtnF9.Location = New System.Drawing.Point(88, 24)
        Me.rbtnF9.Name = "rbtnF9"
        Me.rbtnF9.Size = New System.Drawing.Size(88, 24)
        Me.rbtnF9.TabIndex = 2
        Me.rbtnF9.Text = "F9"
        Me.rbtnF9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'gbO1
        '
        Me.gbO1.Controls.Add(Me.txtO1Quantity)
        Me.gbO1.Controls.Add(Me.cbbO1Account)
        Me.gbO1.Controls.Add(Me.cbLockType)
        Me.gbO1.Controls.Add(Me.cbLockQuantity)
        Me.gbO1.Controls.Add(Me.cbLockPrice)
        Me.gbO1.Controls.Add(Me.cbLockSide)
        Me.gbO1.Controls.Add(Me.cbLockStock)
        Me.gbO1.Controls.Add(Me.cbLockAccount)
        Me.gbO1.Controls.Add(Me.txtO1Price)
        Me.gbO1.Controls.Add(Me.txtO1Side)
        Me.gbO1.Controls.Add(Me.txtO1Stock)
        Me.gbO1.Controls.Add(Me.btnO1Search)
        Me.gbO1.Controls.Add(Me.cbbO1Type)
        Me.gbO1.Controls.Add(Me.cbO1Store)
        Me.gbO1.Controls.Add(Me.btnO1OrderBook)
        Me.gbO1.Controls.Add(Me.btnO1OrderSlip)
        Me.gbO1.Controls.Add(Me.labO1Type)
        Me.gbO1.Controls.Add(Me.labO1Quantity)
        Me.gbO1.Controls.Add(Me.labO1Price)
        Me.gbO1.Controls.Add(Me.labO1Side)
        Me.gbO1.Controls.Add(Me.labO1Stock)
        Me.gbO1.Controls.Add(Me.labO1Account)
        Me.gbO1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.gbO1.Location = New System.Drawing.Point(0, 47)
        Me.gbO1.Name = "gbO1"
        Me.gbO1.Size = New System.Drawing.Size(170, 184)
        Me.gbO1.TabIndex = 3
        Me.gbO1.TabStop = False
        '
        'txtO1Quantity
        '
        Me.txtO1Quantity.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtO1Quantity.Location = New System.Drawing.Point(64, 104)
        Me.txtO1Quantity.Name = "txtO1Quantity"
        Me.txtO1Quantity.Size = New System.Drawing.Size(96, 22)
        Me.txtO1Quantity.TabIndex = 5
        Me.txtO1Quantity.Text = ""
        '
        'cbbO1Account
        '
        Me.cbbO1Account.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbbO1Account.Location = New System.Drawing.Point(64, 8)
        Me.cbbO1Account.Name = "cbbO1Account"
        Me.cbbO1Account.Size = New System.Drawing.Size(80, 24)
        Me.cbbO1Account.TabIndex = 1
        '
        'cbLockType
        '
        Me.cbLockType.Appearance = System.Windows.Forms.Appearance.Button
        Me.cbLockType.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cbLockType.ImageIndex = 0
        Me.cbLockType.ImageList = Me.ImageList1
        Me.cbLockType.Location = New System.Drawing.Point(8, 128)
        Me.cbLockType.Name = "cbLockType"
        Me.cbLockType.Size = New System.Drawing.Size(16, 24)
        Me.cbLockType.TabIndex = 15
        '
        'ImageList1
        '
        Me.ImageList1.ImageSize = New System.Drawing.Size(12, 16)
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.White
        '
        'cbLockQuantity
        '
        Me.cbLockQuantity.Appearance = System.Windows.Forms.Appearance.Button
        Me.cbLockQuantity.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cbLockQuantity.ImageIndex = 0
        Me.cbLockQuantity.ImageList = Me.ImageList1
        Me.cbLockQuantity.Location = New System.Drawing.Point(8, 104)
        Me.cbLockQuantity.Name = "cbLockQuantity"
        Me.cbLockQuantity.Size = New System.Drawing.Size(16, 24)
        Me.cbLockQuantity.TabIndex = 14
        '
        'cbLockPrice
        '
        Me.cbLockPrice.Appearance = System.Windows.Forms.Appearance.Button
        Me.cbLockPrice.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cbLockPrice.ImageIndex = 0
        Me.cbLockPrice.ImageList = Me.ImageList1
        Me.cbLockPrice.Location = New System.Drawing.Point(8, 80)
        Me.cbLockPrice.Name = "cbLockPrice"
        Me.cbLockPrice.Size = New System.Drawing.Size(16, 24)
        Me.cbLockPrice.TabIndex = 13
        '
        'cbLockSide
        '
        Me.cbLockSide.Appearance = System.Windows.Forms.Appearance.Button
        Me.cbLockSide.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cbLockSide.ImageIndex = 0
        Me.cbLockSide.ImageList = Me.ImageList1
        Me.cbLockSide.Location = New System.Drawing.Point(8, 56)
        Me.cbLockSide.Name = "cbLockSide"
        Me.cbLockSide.Size = New System.Drawing.Size(16, 24)
        Me.cbLockSide.TabIndex = 12
        '
        'cbLockStock
        '
        Me.cbLockStock.Appearance = System.Windows.Forms.Appearance.Button
        Me.cbLockStock.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cbLockStock.ImageIndex = 0
        Me.cbLockStock.ImageList = Me.ImageList1
        Me.cbLockStock.Location = New System.Drawing.Point(8, 32)
        Me.cbLockStock.Name = "cbLockStock"
        Me.cbLockStock.Size = New System.Drawing.Size(16, 24)
        Me.cbLockStock.TabIndex = 11
        '
        'cbLockAccount
        '
        Me.cbLockAccount.Appearance = System.Windows.Forms.Appearance.Button
        Me.cbLockAccount.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cbLockAccount.ImageIndex = 0
        Me.cbLockAccount.ImageList = Me.ImageList1
        Me.cbLockAccount.Location = New System.Drawing.Point(8, 8)
        Me.cbLockAccount.Name = "cbLockAccount"
        Me.cbLockAccount.Size = New System.Drawing.Size(16, 24)
        Me.cbLockAccount.TabIndex = 10
        '
        'txtO1Price
        '
        Me.txtO1Price.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtO1Price.Location = New System.Drawing.Point(64, 80)
        Me.txtO1Price.Name = "txtO1Price"
        Me.txtO1Price.Size = New System.Drawing.Size(96, 22)
        Me.txtO1Price.TabIndex = 4
        Me.txtO1Price.Text = ""
        '
        'txtO1Side
        '
        Me.txtO1Side.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtO1Side.Location = New System.Drawing.Point(64, 56)
        Me.txtO1Side.Name = "txtO1Side"
        Me.txtO1Side.Size = New System.Drawing.Size(96, 22)
        Me.txtO1Side.TabIndex = 3
        Me.txtO1Side.Text = ""
        '
        'txtO1Stock
        '
        Me.txtO1Stock.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtO1Stock.Location = New System.Drawing.Point(64, 32)
        Me.txtO1Stock.Name = "txtO1Stock"
        Me.txtO1Stock.Size = New System.Drawing.Size(96, 22)
        Me.txtO1Stock.TabIndex = 2
        Me.txtO1Stock.Text = ""
        '
        'btnO1Search
        '
        Me.btnO1Search.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnO1Search.Location = New System.Drawing.Point(144, 8)
        Me.btnO1Search.Name = "btnO1Search"
        Me.btnO1Search.Size = New System.Drawing.Size(24, 24)
        Me.btnO1Search.TabIndex = 0
        Me.btnO1Search.Text = "P"
        '
        'cbbO1Type
        '
        Me.cbbO1Type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbbO1Type.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbbO1Type.Items.AddRange(New Object() {"E", "S", "I", "A"})
        Me.cbbO1Type.Location = New System.Drawing.Point(64, 128)
        Me.cbbO1Type.Name = "cbbO1Type"
        Me.cbbO1Type.Size = New System.Drawing.Size(40, 24)
        Me.cbbO1Type.TabIndex = 6
        '
        'cbO1Store
        '
        Me.cbO1Store.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbO1Store.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbO1Store.Location = New System.Drawing.Point(112, 128)
        Me.cbO1Store.Name = "cbO1Store"
        Me.cbO1Store.Size = New System.Drawing.Size(56, 24)
        Me.cbO1Store.TabIndex = 7
        Me.cbO1Store.Text = "Store"
        '
        'btnO1OrderBook
        '
        Me.btnO1OrderBook.Location = New System.Drawing.Point(88, 156)
        Me.btnO1OrderBook.Name = "btnO1OrderBook"
        Me.btnO1OrderBook.Size = New System.Drawing.Size(72, 24)
        Me.btnO1OrderBook.TabIndex = 9
        Me.btnO1OrderBook.Text = "Order Book"
        '
        'btnO1OrderSlip
        '
        Me.btnO1OrderSlip.Location = New System.Drawing.Point(8, 156)
        Me.btnO1OrderSlip.Name = "btnO1OrderSlip"
        Me.btnO1OrderSlip.Size = New System.Drawing.Size(72, 24)
        Me.btnO1OrderSlip.TabIndex = 8
        Me.btnO1OrderSlip.Text = "Order Slip"
        '
        'labO1Type
        '
        Me.labO1Type.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labO1Type.Location = New System.Drawing.Point(24, 134)
        Me.labO1Type.Name = "labO1Type"
        Me.labO1Type.Size = New System.Drawing.Size(32, 16)
        Me.labO1Type.TabIndex = 5
        Me.labO1Type.Text = "Type"
        Me.labO1Type.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labO1Quantity
        '
        Me.labO1Quantity.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labO1Quantity.Location = New System.Drawing.Point(24, 110)
        Me.labO1Quantity.Name = "labO1Quantity"
        Me.labO1Quantity.Size = New System.Drawing.Size(32, 16)
        Me.labO1Quantity.TabIndex = 4
        Me.labO1Quantity.Text = "Qty"
        Me.labO1Quantity.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labO1Price
        '
        Me.labO1Price.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labO1Price.Location = New System.Drawing.Point(24, 86)
        Me.labO1Price.Name = "labO1Price"
        Me.labO1Price.Size = New System.Drawing.Size(32, 16)
        Me.labO1Price.TabIndex = 3
        Me.labO1Price.Text = "Price"
        Me.labO1Price.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labO1Side
        '
        Me.labO1Side.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labO1Side.Location = New System.Drawing.Point(24, 62)
        Me.labO1Side.Name = "labO1Side"
        Me.labO1Side.Size = New System.Drawing.Size(32, 16)
        Me.labO1Side.TabIndex = 2
        Me.labO1Side.Text = "B/S"
        Me.labO1Side.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labO1Stock
        '
        Me.labO1Stock.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labO1Stock.Location = New System.Drawing.Point(24, 38)
        Me.labO1Stock.Name = "labO1Stock"
        Me.labO1Stock.Size = New System.Drawing.Size(32, 16)
        Me.labO1Stock.TabIndex = 1
        Me.labO1Stock.Text = "Stock"
        Me.labO1Stock.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labO1Account
        '
        Me.labO1Account.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labO1Account.Location = New System.Drawing.Point(24, 8)
        Me.labO1Account.Name = "labO1Account"
        Me.labO1Account.Size = New System.Drawing.Size(40, 24)
        Me.labO1Account.TabIndex = 16
        Me.labO1Account.Text = "A/C"
        '
        'labSingleTradeLimit
        '
        Me.labSingleTradeLimit.Dock = System.Windows.Forms.DockStyle.Top
        Me.labSingleTradeLimit.Location = New System.Drawing.Point(0, 0)
        Me.labSingleTradeLimit.Name = "labSingleTradeLimit"
        Me.labSingleTradeLimit.Size = New System.Drawing.Size(170, 24)
        Me.labSingleTradeLimit.TabIndex = 4
        Me.labSingleTradeLimit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.InitialDelay = 1000
        Me.ToolTip1.ReshowDelay = 1000
        '
        'frmSimpleOrder
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(170, 231)
        Me.Controls.Add(Me.labSingleTradeLimit)
        Me.Controls.Add(Me.gbO1)
        Me.Controls.Add(Me.rbtnF9)
        Me.Controls.Add(Me.rbtnF8)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmSimpleOrder"
        Me.gbO1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
