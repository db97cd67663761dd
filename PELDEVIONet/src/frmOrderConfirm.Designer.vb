<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOrderConfirm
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
    Friend WithEvents labStock As System.Windows.Forms.Label
    Friend WithEvents labPrice As System.Windows.Forms.Label
    Friend WithEvents labQty As System.Windows.Forms.Label
    Friend WithEvents labType As System.Windows.Forms.Label
    Friend WithEvents labQtyConfirm As System.Windows.Forms.Label
    Friend WithEvents labDType As System.Windows.Forms.Label
    Friend WithEvents labAcct As System.Windows.Forms.Label
    Friend WithEvents labAmount As System.Windows.Forms.Label
    Friend WithEvents labDAmount As System.Windows.Forms.Label
    Friend WithEvents labDQty As System.Windows.Forms.Label
    Friend WithEvents labDPrice As System.Windows.Forms.Label
    Friend WithEvents labDStock As System.Windows.Forms.Label
    Friend WithEvents labDAcct As System.Windows.Forms.Label
    Friend WithEvents cbDSI As System.Windows.Forms.CheckBox
    Friend WithEvents btnConfirm As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents labSide As System.Windows.Forms.Label
    Friend WithEvents labAcctName As System.Windows.Forms.Label
    Friend WithEvents labAvaiQty As System.Windows.Forms.Label
    Friend WithEvents labAvaiAmount As System.Windows.Forms.Label
    Friend WithEvents gbOnHand As System.Windows.Forms.Label
    Friend WithEvents txtQtyConfirm As PELDEVIO.Net.ctlTextboxQuantity
    Friend WithEvents cbShortSell As System.Windows.Forms.CheckBox
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.labAcct = New System.Windows.Forms.Label
        Me.labStock = New System.Windows.Forms.Label
        Me.labPrice = New System.Windows.Forms.Label
        Me.labQty = New System.Windows.Forms.Label
        Me.labAmount = New System.Windows.Forms.Label
        Me.labType = New System.Windows.Forms.Label
        Me.labQtyConfirm = New System.Windows.Forms.Label
        Me.labDType = New System.Windows.Forms.Label
        Me.labDAmount = New System.Windows.Forms.Label
        Me.labDQty = New System.Windows.Forms.Label
        Me.labDPrice = New System.Windows.Forms.Label
        Me.labDStock = New System.Windows.Forms.Label
        Me.labDAcct = New System.Windows.Forms.Label
        Me.cbDSI = New System.Windows.Forms.CheckBox
        Me.btnConfirm = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.labSide = New System.Windows.Forms.Label
        Me.labAcctName = New System.Windows.Forms.Label
        Me.labAvaiQty = New System.Windows.Forms.Label
        Me.labAvaiAmount = New System.Windows.Forms.Label
        Me.gbOnHand = New System.Windows.Forms.Label
        Me.txtQtyConfirm = New PELDEVIO.Net.ctlTextboxQuantity
        Me.cbShortSell = New System.Windows.Forms.CheckBox
        Me.SuspendLayout()
        '
        'labAcct
        '
        Me.labAcct.Location = New System.Drawing.Point(0, 0)
        Me.labAcct.Name = "labAcct"
        Me.labAcct.Size = New System.Drawing.Size(58, 37)
        Me.labAcct.TabIndex = 0
        Me.labAcct.Text = "A/C"
        Me.labAcct.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labStock
        '
        Me.labStock.Location = New System.Drawing.Point(0, 32)
        Me.labStock.Name = "labStock"
        Me.labStock.Size = New System.Drawing.Size(86, 37)
        Me.labStock.TabIndex = 1
        Me.labStock.Text = "Stock"
        Me.labStock.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labPrice
        '
        Me.labPrice.Location = New System.Drawing.Point(0, 64)
        Me.labPrice.Name = "labPrice"
        Me.labPrice.Size = New System.Drawing.Size(86, 28)
        Me.labPrice.TabIndex = 2
        Me.labPrice.Text = "Price"
        Me.labPrice.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labQty
        '
        Me.labQty.Location = New System.Drawing.Point(0, 88)
        Me.labQty.Name = "labQty"
        Me.labQty.Size = New System.Drawing.Size(86, 27)
        Me.labQty.TabIndex = 3
        Me.labQty.Text = "Qty"
        Me.labQty.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labAmount
        '
        Me.labAmount.Location = New System.Drawing.Point(0, 112)
        Me.labAmount.Name = "labAmount"
        Me.labAmount.Size = New System.Drawing.Size(86, 28)
        Me.labAmount.TabIndex = 4
        Me.labAmount.Text = "Amount"
        Me.labAmount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labType
        '
        Me.labType.Location = New System.Drawing.Point(0, 136)
        Me.labType.Name = "labType"
        Me.labType.Size = New System.Drawing.Size(86, 28)
        Me.labType.TabIndex = 5
        Me.labType.Text = "Type"
        Me.labType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labQtyConfirm
        '
        Me.labQtyConfirm.Location = New System.Drawing.Point(0, 168)
        Me.labQtyConfirm.Name = "labQtyConfirm"
        Me.labQtyConfirm.Size = New System.Drawing.Size(115, 27)
        Me.labQtyConfirm.TabIndex = 6
        Me.labQtyConfirm.Text = "Confirm Qty"
        Me.labQtyConfirm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labDType
        '
        Me.labDType.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labDType.Location = New System.Drawing.Point(86, 136)
        Me.labDType.Name = "labDType"
        Me.labDType.Size = New System.Drawing.Size(132, 28)
        Me.labDType.TabIndex = 12
        Me.labDType.Text = "E"
        Me.labDType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labDAmount
        '
        Me.labDAmount.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labDAmount.Location = New System.Drawing.Point(86, 112)
        Me.labDAmount.Name = "labDAmount"
        Me.labDAmount.Size = New System.Drawing.Size(154, 28)
        Me.labDAmount.TabIndex = 11
        Me.labDAmount.Text = "$49,500"
        Me.labDAmount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labDQty
        '
        Me.labDQty.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labDQty.ForeColor = System.Drawing.Color.Blue
        Me.labDQty.Location = New System.Drawing.Point(86, 88)
        Me.labDQty.Name = "labDQty"
        Me.labDQty.Size = New System.Drawing.Size(154, 27)
        Me.labDQty.TabIndex = 10
        Me.labDQty.Text = "1,000"
        Me.labDQty.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labDPrice
        '
        Me.labDPrice.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labDPrice.Location = New System.Drawing.Point(86, 64)
        Me.labDPrice.Name = "labDPrice"
        Me.labDPrice.Size = New System.Drawing.Size(132, 28)
        Me.labDPrice.TabIndex = 9
        Me.labDPrice.Text = "4.21"
        Me.labDPrice.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labDStock
        '
        Me.labDStock.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labDStock.Location = New System.Drawing.Point(80, 32)
        Me.labDStock.Name = "labDStock"
        Me.labDStock.Size = New System.Drawing.Size(132, 37)
        Me.labDStock.TabIndex = 8
        Me.labDStock.Text = "2626"
        Me.labDStock.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labDAcct
        '
        Me.labDAcct.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labDAcct.Location = New System.Drawing.Point(40, 0)
        Me.labDAcct.Name = "labDAcct"
        Me.labDAcct.Size = New System.Drawing.Size(136, 37)
        Me.labDAcct.TabIndex = 7
        Me.labDAcct.Text = "TESTING1"
        Me.labDAcct.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cbDSI
        '
        Me.cbDSI.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cbDSI.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbDSI.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbDSI.Location = New System.Drawing.Point(296, 144)
        Me.cbDSI.Name = "cbDSI"
        Me.cbDSI.Size = New System.Drawing.Size(48, 27)
        Me.cbDSI.TabIndex = 15
        Me.cbDSI.Text = "DSI"
        '
        'btnConfirm
        '
        Me.btnConfirm.BackColor = System.Drawing.SystemColors.Control
        Me.btnConfirm.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnConfirm.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConfirm.Location = New System.Drawing.Point(33, 200)
        Me.btnConfirm.Name = "btnConfirm"
        Me.btnConfirm.Size = New System.Drawing.Size(128, 32)
        Me.btnConfirm.TabIndex = 16
        Me.btnConfirm.Text = "Confirm"
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.SystemColors.Control
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(193, 200)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(128, 32)
        Me.btnCancel.TabIndex = 17
        Me.btnCancel.Text = "Cancel"
        '
        'labSide
        '
        Me.labSide.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSide.ForeColor = System.Drawing.SystemColors.ControlText
        Me.labSide.Location = New System.Drawing.Point(176, 32)
        Me.labSide.Name = "labSide"
        Me.labSide.Size = New System.Drawing.Size(176, 55)
        Me.labSide.TabIndex = 19
        Me.labSide.Text = "Buy"
        Me.labSide.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labAcctName
        '
        Me.labAcctName.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAcctName.Location = New System.Drawing.Point(176, 0)
        Me.labAcctName.Name = "labAcctName"
        Me.labAcctName.Size = New System.Drawing.Size(184, 46)
        Me.labAcctName.TabIndex = 22
        Me.labAcctName.Text = "SAMPLE CLIENT NAME ** (O)(C005)"
        Me.labAcctName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labAvaiQty
        '
        Me.labAvaiQty.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAvaiQty.Location = New System.Drawing.Point(208, 88)
        Me.labAvaiQty.Name = "labAvaiQty"
        Me.labAvaiQty.Size = New System.Drawing.Size(182, 27)
        Me.labAvaiQty.TabIndex = 23
        Me.labAvaiQty.Text = "2,000"
        Me.labAvaiQty.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labAvaiAmount
        '
        Me.labAvaiAmount.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAvaiAmount.Location = New System.Drawing.Point(208, 112)
        Me.labAvaiAmount.Name = "labAvaiAmount"
        Me.labAvaiAmount.Size = New System.Drawing.Size(182, 28)
        Me.labAvaiAmount.TabIndex = 24
        Me.labAvaiAmount.Text = "$1,000,000.00"
        Me.labAvaiAmount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gbOnHand
        '
        Me.gbOnHand.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbOnHand.Location = New System.Drawing.Point(208, 72)
        Me.gbOnHand.Name = "gbOnHand"
        Me.gbOnHand.Size = New System.Drawing.Size(182, 19)
        Me.gbOnHand.TabIndex = 25
        Me.gbOnHand.Text = "OnHand"
        '
        'txtQtyConfirm
        '
        Me.txtQtyConfirm.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQtyConfirm.Location = New System.Drawing.Point(88, 168)
        Me.txtQtyConfirm.Name = "txtQtyConfirm"
        Me.txtQtyConfirm.Size = New System.Drawing.Size(200, 26)
        Me.txtQtyConfirm.TabIndex = 26
        Me.txtQtyConfirm.Text = ""
        '
        'cbShortSell
        '
        Me.cbShortSell.BackColor = System.Drawing.Color.SandyBrown
        Me.cbShortSell.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbShortSell.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbShortSell.Location = New System.Drawing.Point(296, 168)
        Me.cbShortSell.Name = "cbShortSell"
        Me.cbShortSell.Size = New System.Drawing.Size(56, 32)
        Me.cbShortSell.TabIndex = 27
        Me.cbShortSell.Text = "ShortSell"
        '
        'frmOrderConfirm
        '
        Me.AcceptButton = Me.btnConfirm
        Me.AutoScaleBaseSize = New System.Drawing.Size(7, 18)
        Me.ClientSize = New System.Drawing.Size(354, 239)
        Me.Controls.Add(Me.cbShortSell)
        Me.Controls.Add(Me.txtQtyConfirm)
        Me.Controls.Add(Me.labAvaiAmount)
        Me.Controls.Add(Me.labAvaiQty)
        Me.Controls.Add(Me.gbOnHand)
        Me.Controls.Add(Me.labAcctName)
        Me.Controls.Add(Me.labDStock)
        Me.Controls.Add(Me.labSide)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnConfirm)
        Me.Controls.Add(Me.cbDSI)
        Me.Controls.Add(Me.labDType)
        Me.Controls.Add(Me.labDAmount)
        Me.Controls.Add(Me.labDQty)
        Me.Controls.Add(Me.labDPrice)
        Me.Controls.Add(Me.labDAcct)
        Me.Controls.Add(Me.labQtyConfirm)
        Me.Controls.Add(Me.labType)
        Me.Controls.Add(Me.labAmount)
        Me.Controls.Add(Me.labQty)
        Me.Controls.Add(Me.labPrice)
        Me.Controls.Add(Me.labStock)
        Me.Controls.Add(Me.labAcct)
        Me.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOrderConfirm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frmOrderConfirm"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

End Class
