<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmIPOResubmit
    Inherits PELDEVIO.Net.frmTransparentMoveResize

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents labReason As System.Windows.Forms.Label
    Friend WithEvents btnConfirm As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents txtQuantity As System.Windows.Forms.TextBox
    Friend WithEvents rbtn100 As System.Windows.Forms.RadioButton
    Friend WithEvents cbbQuantity As System.Windows.Forms.ComboBox
    Friend WithEvents labAmountD As System.Windows.Forms.Label
    Friend WithEvents labPriceD As System.Windows.Forms.Label
    Friend WithEvents labStockChiNameD As System.Windows.Forms.Label
    Friend WithEvents labStockNameD As System.Windows.Forms.Label
    Friend WithEvents labStockD As System.Windows.Forms.Label
    Friend WithEvents labACCodeD As System.Windows.Forms.Label
    Friend WithEvents rbtn95 As System.Windows.Forms.RadioButton
    Friend WithEvents rbtn90 As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnFull As System.Windows.Forms.RadioButton
    Friend WithEvents labType As System.Windows.Forms.Label
    Friend WithEvents labAmount As System.Windows.Forms.Label
    Friend WithEvents labQuantity As System.Windows.Forms.Label
    Friend WithEvents labPrice As System.Windows.Forms.Label
    Friend WithEvents labStockChiName As System.Windows.Forms.Label
    Friend WithEvents labStockName As System.Windows.Forms.Label
    Friend WithEvents labStock As System.Windows.Forms.Label
    Friend WithEvents labACCode As System.Windows.Forms.Label
    Friend WithEvents labTypeD As System.Windows.Forms.Label
    Friend WithEvents labQuantityD As System.Windows.Forms.Label
    Friend WithEvents rbtn50 As System.Windows.Forms.RadioButton
    Friend WithEvents rbtn70 As System.Windows.Forms.RadioButton

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.labReason = New System.Windows.Forms.Label
        Me.btnConfirm = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.txtQuantity = New System.Windows.Forms.TextBox
        Me.rbtn100 = New System.Windows.Forms.RadioButton
        Me.cbbQuantity = New System.Windows.Forms.ComboBox
        Me.labAmountD = New System.Windows.Forms.Label
        Me.labPriceD = New System.Windows.Forms.Label
        Me.labStockChiNameD = New System.Windows.Forms.Label
        Me.labStockNameD = New System.Windows.Forms.Label
        Me.labStockD = New System.Windows.Forms.Label
        Me.labACCodeD = New System.Windows.Forms.Label
        Me.rbtn95 = New System.Windows.Forms.RadioButton
        Me.rbtn90 = New System.Windows.Forms.RadioButton
        Me.rbtnFull = New System.Windows.Forms.RadioButton
        Me.labType = New System.Windows.Forms.Label
        Me.labAmount = New System.Windows.Forms.Label
        Me.labQuantity = New System.Windows.Forms.Label
        Me.labPrice = New System.Windows.Forms.Label
        Me.labStockChiName = New System.Windows.Forms.Label
        Me.labStockName = New System.Windows.Forms.Label
        Me.labStock = New System.Windows.Forms.Label
        Me.labACCode = New System.Windows.Forms.Label
        Me.labTypeD = New System.Windows.Forms.Label
        Me.labQuantityD = New System.Windows.Forms.Label
        Me.rbtn50 = New System.Windows.Forms.RadioButton
        Me.rbtn70 = New System.Windows.Forms.RadioButton
        Me.SuspendLayout()
        '
        'labReason
        '
        Me.labReason.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labReason.Location = New System.Drawing.Point(25, 0)
        Me.labReason.Name = "labReason"
        Me.labReason.Size = New System.Drawing.Size(320, 55)
        Me.labReason.TabIndex = 0
        Me.labReason.Text = "Reason"
        Me.labReason.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnConfirm
        '
        Me.btnConfirm.BackColor = System.Drawing.SystemColors.Control
        Me.btnConfirm.Location = New System.Drawing.Point(64, 320)
        Me.btnConfirm.Name = "btnConfirm"
        Me.btnConfirm.Size = New System.Drawing.Size(96, 28)
        Me.btnConfirm.TabIndex = 13
        Me.btnConfirm.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.SystemColors.Control
        Me.btnCancel.Location = New System.Drawing.Point(208, 320)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(96, 28)
        Me.btnCancel.TabIndex = 14
        Me.btnCancel.Text = "Cancel"
        '
        'txtQuantity
        '
        Me.txtQuantity.Location = New System.Drawing.Point(208, 176)
        Me.txtQuantity.Name = "txtQuantity"
        Me.txtQuantity.Size = New System.Drawing.Size(144, 22)
        Me.txtQuantity.TabIndex = 45
        Me.txtQuantity.Text = ""
        '
        'rbtn100
        '
        Me.rbtn100.Location = New System.Drawing.Point(240, 280)
        Me.rbtn100.Name = "rbtn100"
        Me.rbtn100.TabIndex = 44
        Me.rbtn100.Text = "100%Margin"
        '
        'cbbQuantity
        '
        Me.cbbQuantity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbbQuantity.Location = New System.Drawing.Point(208, 176)
        Me.cbbQuantity.Name = "cbbQuantity"
        Me.cbbQuantity.Size = New System.Drawing.Size(144, 24)
        Me.cbbQuantity.TabIndex = 43
        '
        'labAmountD
        '
        Me.labAmountD.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labAmountD.Location = New System.Drawing.Point(88, 200)
        Me.labAmountD.Name = "labAmountD"
        Me.labAmountD.Size = New System.Drawing.Size(264, 24)
        Me.labAmountD.TabIndex = 42
        Me.labAmountD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labPriceD
        '
        Me.labPriceD.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labPriceD.Location = New System.Drawing.Point(88, 152)
        Me.labPriceD.Name = "labPriceD"
        Me.labPriceD.Size = New System.Drawing.Size(264, 24)
        Me.labPriceD.TabIndex = 41
        Me.labPriceD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labStockChiNameD
        '
        Me.labStockChiNameD.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labStockChiNameD.Location = New System.Drawing.Point(88, 128)
        Me.labStockChiNameD.Name = "labStockChiNameD"
        Me.labStockChiNameD.Size = New System.Drawing.Size(264, 24)
        Me.labStockChiNameD.TabIndex = 40
        Me.labStockChiNameD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labStockNameD
        '
        Me.labStockNameD.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labStockNameD.Location = New System.Drawing.Point(88, 104)
        Me.labStockNameD.Name = "labStockNameD"
        Me.labStockNameD.Size = New System.Drawing.Size(264, 24)
        Me.labStockNameD.TabIndex = 39
        Me.labStockNameD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labStockD
        '
        Me.labStockD.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labStockD.Location = New System.Drawing.Point(88, 80)
        Me.labStockD.Name = "labStockD"
        Me.labStockD.Size = New System.Drawing.Size(264, 24)
        Me.labStockD.TabIndex = 38
        Me.labStockD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labACCodeD
        '
        Me.labACCodeD.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labACCodeD.Location = New System.Drawing.Point(88, 56)
        Me.labACCodeD.Name = "labACCodeD"
        Me.labACCodeD.Size = New System.Drawing.Size(264, 24)
        Me.labACCodeD.TabIndex = 37
        Me.labACCodeD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'rbtn95
        '
        Me.rbtn95.Location = New System.Drawing.Point(136, 256)
        Me.rbtn95.Name = "rbtn95"
        Me.rbtn95.Size = New System.Drawing.Size(96, 24)
        Me.rbtn95.TabIndex = 33
        Me.rbtn95.Text = "95%Margin"
        '
        'rbtn90
        '
        Me.rbtn90.Location = New System.Drawing.Point(240, 256)
        Me.rbtn90.Name = "rbtn90"
        Me.rbtn90.Size = New System.Drawing.Size(96, 24)
        Me.rbtn90.TabIndex = 32
        Me.rbtn90.Text = "90%Margin"
        '
        'rbtnFull
        '
        Me.rbtnFull.Location = New System.Drawing.Point(32, 256)
        Me.rbtnFull.Name = "rbtnFull"
        Me.rbtnFull.Size = New System.Drawing.Size(48, 24)
        Me.rbtnFull.TabIndex = 31
        Me.rbtnFull.Text = "Full"
        '
        'labType
        '
        Me.labType.Location = New System.Drawing.Point(8, 224)
        Me.labType.Name = "labType"
        Me.labType.Size = New System.Drawing.Size(80, 24)
        Me.labType.TabIndex = 30
        Me.labType.Text = "Pay Type"
        Me.labType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labAmount
        '
        Me.labAmount.Location = New System.Drawing.Point(8, 200)
        Me.labAmount.Name = "labAmount"
        Me.labAmount.Size = New System.Drawing.Size(80, 24)
        Me.labAmount.TabIndex = 29
        Me.labAmount.Text = "Amount"
        Me.labAmount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labQuantity
        '
        Me.labQuantity.Location = New System.Drawing.Point(8, 176)
        Me.labQuantity.Name = "labQuantity"
        Me.labQuantity.Size = New System.Drawing.Size(80, 24)
        Me.labQuantity.TabIndex = 28
        Me.labQuantity.Text = "Quantity"
        Me.labQuantity.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labPrice
        '
        Me.labPrice.Location = New System.Drawing.Point(8, 152)
        Me.labPrice.Name = "labPrice"
        Me.labPrice.Size = New System.Drawing.Size(80, 24)
        Me.labPrice.TabIndex = 27
        Me.labPrice.Text = "Price"
        Me.labPrice.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labStockChiName
        '
        Me.labStockChiName.Location = New System.Drawing.Point(8, 128)
        Me.labStockChiName.Name = "labStockChiName"
        Me.labStockChiName.Size = New System.Drawing.Size(80, 24)
        Me.labStockChiName.TabIndex = 26
        Me.labStockChiName.Text = "Chi. Name"
        Me.labStockChiName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labStockName
        '
        Me.labStockName.Location = New System.Drawing.Point(8, 104)
        Me.labStockName.Name = "labStockName"
        Me.labStockName.Size = New System.Drawing.Size(80, 24)
        Me.labStockName.TabIndex = 25
        Me.labStockName.Text = "Stock Name"
        Me.labStockName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labStock
        '
        Me.labStock.Location = New System.Drawing.Point(8, 80)
        Me.labStock.Name = "labStock"
        Me.labStock.Size = New System.Drawing.Size(80, 24)
        Me.labStock.TabIndex = 24
        Me.labStock.Text = "Stock"
        Me.labStock.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labACCode
        '
        Me.labACCode.Location = New System.Drawing.Point(8, 56)
        Me.labACCode.Name = "labACCode"
        Me.labACCode.Size = New System.Drawing.Size(80, 24)
        Me.labACCode.TabIndex = 23
        Me.labACCode.Text = "ACCode"
        Me.labACCode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labTypeD
        '
        Me.labTypeD.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labTypeD.Location = New System.Drawing.Point(88, 224)
        Me.labTypeD.Name = "labTypeD"
        Me.labTypeD.Size = New System.Drawing.Size(264, 24)
        Me.labTypeD.TabIndex = 47
        Me.labTypeD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labQuantityD
        '
        Me.labQuantityD.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labQuantityD.Location = New System.Drawing.Point(88, 176)
        Me.labQuantityD.Name = "labQuantityD"
        Me.labQuantityD.Size = New System.Drawing.Size(120, 24)
        Me.labQuantityD.TabIndex = 48
        Me.labQuantityD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'rbtn50
        '
        Me.rbtn50.Location = New System.Drawing.Point(136, 280)
        Me.rbtn50.Name = "rbtn50"
        Me.rbtn50.Size = New System.Drawing.Size(96, 24)
        Me.rbtn50.TabIndex = 50
        Me.rbtn50.Text = "50%Margin"
        '
        'rbtn70
        '
        Me.rbtn70.Location = New System.Drawing.Point(32, 280)
        Me.rbtn70.Name = "rbtn70"
        Me.rbtn70.Size = New System.Drawing.Size(96, 24)
        Me.rbtn70.TabIndex = 49
        Me.rbtn70.Text = "70%Margin"
        '
        'frmIPOResubmit
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(370, 360)
        Me.Controls.Add(Me.rbtn50)
        Me.Controls.Add(Me.rbtn70)
        Me.Controls.Add(Me.labQuantityD)
        Me.Controls.Add(Me.labTypeD)
        Me.Controls.Add(Me.txtQuantity)
        Me.Controls.Add(Me.rbtn100)
        Me.Controls.Add(Me.cbbQuantity)
        Me.Controls.Add(Me.labAmountD)
        Me.Controls.Add(Me.labPriceD)
        Me.Controls.Add(Me.labStockChiNameD)
        Me.Controls.Add(Me.labStockNameD)
        Me.Controls.Add(Me.labStockD)
        Me.Controls.Add(Me.labACCodeD)
        Me.Controls.Add(Me.rbtn95)
        Me.Controls.Add(Me.rbtn90)
        Me.Controls.Add(Me.rbtnFull)
        Me.Controls.Add(Me.labType)
        Me.Controls.Add(Me.labAmount)
        Me.Controls.Add(Me.labQuantity)
        Me.Controls.Add(Me.labPrice)
        Me.Controls.Add(Me.labStockChiName)
        Me.Controls.Add(Me.labStockName)
        Me.Controls.Add(Me.labStock)
        Me.Controls.Add(Me.labACCode)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnConfirm)
        Me.Controls.Add(Me.labReason)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmIPOResubmit"
        Me.ShowInTaskbar = False
        Me.Text = "PELDEVIO.NET 1.0.0.0"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

End Class
