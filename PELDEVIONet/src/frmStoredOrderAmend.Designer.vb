Partial Class frmStoredOrderAmend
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents labStock As System.Windows.Forms.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents txtStock As PELDEVIO.Net.ctlHighLightTextBox
    Friend WithEvents btnAmend As System.Windows.Forms.Button
    Friend WithEvents btnWithdraw As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents labPrc As System.Windows.Forms.Label
    Friend WithEvents txtPrc As PELDEVIO.Net.ctlHighLightTextBox
    Friend WithEvents btnPrcUp As System.Windows.Forms.Button
    Friend WithEvents btnQtyDn As System.Windows.Forms.Button
    Friend WithEvents btnQtyUp As System.Windows.Forms.Button
    Friend WithEvents btnPrcDn As System.Windows.Forms.Button
    Friend WithEvents labQty As System.Windows.Forms.Label
    Friend WithEvents txtAcct As PELDEVIO.Net.ctlHighLightTextBox
    Friend WithEvents labAcct As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rbtnBid As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnAsk As System.Windows.Forms.RadioButton
    Friend WithEvents cbOrderType As System.Windows.Forms.ComboBox
    Friend WithEvents labOrderType As System.Windows.Forms.Label
    Friend WithEvents txtQty As PELDEVIO.Net.ctlTextboxQuantity
    Friend WithEvents cbDSI As System.Windows.Forms.CheckBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmStoredOrderAmend))
        Me.labStock = New System.Windows.Forms.Label
        Me.labPrc = New System.Windows.Forms.Label
        Me.labQty = New System.Windows.Forms.Label
        Me.txtStock = New PELDEVIO.Net.ctlHighLightTextBox
        Me.txtPrc = New PELDEVIO.Net.ctlHighLightTextBox
        Me.btnAmend = New System.Windows.Forms.Button
        Me.btnWithdraw = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnPrcUp = New System.Windows.Forms.Button
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnQtyDn = New System.Windows.Forms.Button
        Me.btnQtyUp = New System.Windows.Forms.Button
        Me.btnPrcDn = New System.Windows.Forms.Button
        Me.txtAcct = New PELDEVIO.Net.ctlHighLightTextBox
        Me.labAcct = New System.Windows.Forms.Label
        Me.rbtnBid = New System.Windows.Forms.RadioButton
        Me.rbtnAsk = New System.Windows.Forms.RadioButton
        Me.cbOrderType = New System.Windows.Forms.ComboBox
        Me.labOrderType = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cbDSI = New System.Windows.Forms.CheckBox
        Me.txtQty = New PELDEVIO.Net.ctlTextboxQuantity
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'labStock
        '
        Me.labStock.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labStock.Location = New System.Drawing.Point(0, 32)
        Me.labStock.Name = "labStock"
        Me.labStock.Size = New System.Drawing.Size(96, 19)
        Me.labStock.TabIndex = 0
        Me.labStock.Text = "Stock"
        '
        'labPrc
        '
        Me.labPrc.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPrc.Location = New System.Drawing.Point(0, 112)
        Me.labPrc.Name = "labPrc"
        Me.labPrc.Size = New System.Drawing.Size(96, 22)
        Me.labPrc.TabIndex = 1
        Me.labPrc.Text = "Price"
        '
        'labQty
        '
        Me.labQty.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labQty.Location = New System.Drawing.Point(0, 144)
        Me.labQty.Name = "labQty"
        Me.labQty.Size = New System.Drawing.Size(96, 25)
        Me.labQty.TabIndex = 4
        Me.labQty.Text = "Quantity"
        '
        'txtStock
        '
        Me.txtStock.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStock.Location = New System.Drawing.Point(96, 32)
        Me.txtStock.Name = "txtStock"
        Me.txtStock.ReadOnly = True
        Me.txtStock.Size = New System.Drawing.Size(152, 26)
        Me.txtStock.TabIndex = 7
        Me.txtStock.Text = ""
        '
        'txtPrc
        '
        Me.txtPrc.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrc.Location = New System.Drawing.Point(96, 104)
        Me.txtPrc.Name = "txtPrc"
        Me.txtPrc.Size = New System.Drawing.Size(128, 26)
        Me.txtPrc.TabIndex = 12
        Me.txtPrc.Text = ""
        '
        'btnAmend
        '
        Me.btnAmend.BackColor = System.Drawing.SystemColors.Control
        Me.btnAmend.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAmend.Location = New System.Drawing.Point(256, 104)
        Me.btnAmend.Name = "btnAmend"
        Me.btnAmend.Size = New System.Drawing.Size(88, 28)
        Me.btnAmend.TabIndex = 15
        Me.btnAmend.Text = "Amend"
        '
        'btnWithdraw
        '
        Me.btnWithdraw.BackColor = System.Drawing.SystemColors.Control
        Me.btnWithdraw.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnWithdraw.Location = New System.Drawing.Point(256, 144)
        Me.btnWithdraw.Name = "btnWithdraw"
        Me.btnWithdraw.Size = New System.Drawing.Size(88, 27)
        Me.btnWithdraw.TabIndex = 16
        Me.btnWithdraw.Text = "Remove"
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.SystemColors.Control
        Me.btnClose.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(256, 184)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(88, 27)
        Me.btnClose.TabIndex = 17
        Me.btnClose.Text = "Close"
        '
        'btnPrcUp
        '
        Me.btnPrcUp.BackColor = System.Drawing.SystemColors.Control
        Me.btnPrcUp.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPrcUp.ImageIndex = 0
        Me.btnPrcUp.ImageList = Me.ImageList1
        Me.btnPrcUp.Location = New System.Drawing.Point(224, 104)
        Me.btnPrcUp.Name = "btnPrcUp"
        Me.btnPrcUp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnPrcUp.Size = New System.Drawing.Size(24, 16)
        Me.btnPrcUp.TabIndex = 18
        '
        'ImageList1
        '
        Me.ImageList1.ImageSize = New System.Drawing.Size(18, 16)
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'btnQtyDn
        '
        Me.btnQtyDn.BackColor = System.Drawing.SystemColors.Control
        Me.btnQtyDn.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnQtyDn.ImageIndex = 1
        Me.btnQtyDn.ImageList = Me.ImageList1
        Me.btnQtyDn.Location = New System.Drawing.Point(224, 160)
        Me.btnQtyDn.Name = "btnQtyDn"
        Me.btnQtyDn.Size = New System.Drawing.Size(24, 16)
        Me.btnQtyDn.TabIndex = 21
        '
        'btnQtyUp
        '
        Me.btnQtyUp.BackColor = System.Drawing.SystemColors.Control
        Me.btnQtyUp.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnQtyUp.ImageIndex = 0
        Me.btnQtyUp.ImageList = Me.ImageList1
        Me.btnQtyUp.Location = New System.Drawing.Point(224, 144)
        Me.btnQtyUp.Name = "btnQtyUp"
        Me.btnQtyUp.Size = New System.Drawing.Size(24, 16)
        Me.btnQtyUp.TabIndex = 20
        '
        'btnPrcDn
        '
        Me.btnPrcDn.BackColor = System.Drawing.SystemColors.Control
        Me.btnPrcDn.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPrcDn.ImageIndex = 1
        Me.btnPrcDn.ImageList = Me.ImageList1
        Me.btnPrcDn.Location = New System.Drawing.Point(224, 120)
        Me.btnPrcDn.Name = "btnPrcDn"
        Me.btnPrcDn.Size = New System.Drawing.Size(24, 16)
        Me.btnPrcDn.TabIndex = 19
        '
        'txtAcct
        '
        Me.txtAcct.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAcct.Location = New System.Drawing.Point(96, 0)
        Me.txtAcct.Name = "txtAcct"
        Me.txtAcct.ReadOnly = True
        Me.txtAcct.Size = New System.Drawing.Size(152, 26)
        Me.txtAcct.TabIndex = 25
        Me.txtAcct.Text = ""
        '
        'labAcct
        '
        Me.labAcct.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAcct.Location = New System.Drawing.Point(0, 0)
        Me.labAcct.Name = "labAcct"
        Me.labAcct.Size = New System.Drawing.Size(96, 24)
        Me.labAcct.TabIndex = 24
        Me.labAcct.Text = "Account"
        '
        'rbtnBid
        '
        Me.rbtnBid.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtnBid.Location = New System.Drawing.Point(10, 24)
        Me.rbtnBid.Name = "rbtnBid"
        Me.rbtnBid.Size = New System.Drawing.Size(62, 16)
        Me.rbtnBid.TabIndex = 26
        Me.rbtnBid.Text = "Buy"
        '
        'rbtnAsk
        '
        Me.rbtnAsk.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtnAsk.Location = New System.Drawing.Point(154, 24)
        Me.rbtnAsk.Name = "rbtnAsk"
        Me.rbtnAsk.Size = New System.Drawing.Size(62, 16)
        Me.rbtnAsk.TabIndex = 27
        Me.rbtnAsk.Text = "Sell"
        '
        'cbOrderType
        '
        Me.cbOrderType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbOrderType.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbOrderType.Items.AddRange(New Object() {"E", "S", "I", "A"})
        Me.cbOrderType.Location = New System.Drawing.Point(96, 184)
        Me.cbOrderType.Name = "cbOrderType"
        Me.cbOrderType.Size = New System.Drawing.Size(152, 26)
        Me.cbOrderType.TabIndex = 28
        '
        'labOrderType
        '
        Me.labOrderType.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labOrderType.Location = New System.Drawing.Point(0, 184)
        Me.labOrderType.Name = "labOrderType"
        Me.labOrderType.Size = New System.Drawing.Size(96, 18)
        Me.labOrderType.TabIndex = 29
        Me.labOrderType.Text = "Order Type"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rbtnBid)
        Me.GroupBox1.Controls.Add(Me.rbtnAsk)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(0, 56)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(248, 48)
        Me.GroupBox1.TabIndex = 30
        Me.GroupBox1.TabStop = False
        '
        'cbDSI
        '
        Me.cbDSI.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cbDSI.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbDSI.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbDSI.Location = New System.Drawing.Point(256, 64)
        Me.cbDSI.Name = "cbDSI"
        Me.cbDSI.Size = New System.Drawing.Size(68, 28)
        Me.cbDSI.TabIndex = 31
        Me.cbDSI.Text = "DSI"
        '
        'txtQty
        '
        Me.txtQty.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQty.Location = New System.Drawing.Point(96, 144)
        Me.txtQty.Name = "txtQty"
        Me.txtQty.Size = New System.Drawing.Size(128, 26)
        Me.txtQty.TabIndex = 32
        Me.txtQty.Text = ""
        '
        'frmStoredOrderAmend
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(346, 181)
        Me.Controls.Add(Me.txtQty)
        Me.Controls.Add(Me.txtStock)
        Me.Controls.Add(Me.txtAcct)
        Me.Controls.Add(Me.txtPrc)
        Me.Controls.Add(Me.labStock)
        Me.Controls.Add(Me.cbDSI)
        Me.Controls.Add(Me.cbOrderType)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.labOrderType)
        Me.Controls.Add(Me.labAcct)
        Me.Controls.Add(Me.btnQtyDn)
        Me.Controls.Add(Me.btnQtyUp)
        Me.Controls.Add(Me.btnPrcDn)
        Me.Controls.Add(Me.btnPrcUp)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnWithdraw)
        Me.Controls.Add(Me.btnAmend)
        Me.Controls.Add(Me.labQty)
        Me.Controls.Add(Me.labPrc)
        Me.Name = "frmStoredOrderAmend"
        Me.TopMost = True
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
