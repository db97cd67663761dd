<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmIPOChange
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents labACCode As System.Windows.Forms.Label
    Friend WithEvents labStock As System.Windows.Forms.Label
    Friend WithEvents labStockName As System.Windows.Forms.Label
    Friend WithEvents labStockChiName As System.Windows.Forms.Label
    Friend WithEvents labPrice As System.Windows.Forms.Label
    Friend WithEvents labQuantity As System.Windows.Forms.Label
    Friend WithEvents labAmount As System.Windows.Forms.Label
    Friend WithEvents labType As System.Windows.Forms.Label
    Friend WithEvents rbtnFull As System.Windows.Forms.RadioButton
    Friend WithEvents rbtn90 As System.Windows.Forms.RadioButton
    Friend WithEvents rbtn95 As System.Windows.Forms.RadioButton
    Friend WithEvents btnModify As System.Windows.Forms.Button
    Friend WithEvents btnWithdraw As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents labAmountD As System.Windows.Forms.Label
    Friend WithEvents labPriceD As System.Windows.Forms.Label
    Friend WithEvents labStockChiNameD As System.Windows.Forms.Label
    Friend WithEvents labStockNameD As System.Windows.Forms.Label
    Friend WithEvents labStockD As System.Windows.Forms.Label
    Friend WithEvents labACCodeD As System.Windows.Forms.Label
    Friend WithEvents cbbQuantity As System.Windows.Forms.ComboBox
    Friend WithEvents rbtn100 As System.Windows.Forms.RadioButton
    Friend WithEvents txtQuantity As System.Windows.Forms.TextBox
    Friend WithEvents rbtn50 As System.Windows.Forms.RadioButton
    Friend WithEvents rbtn70 As System.Windows.Forms.RadioButton

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.labACCode = New System.Windows.Forms.Label
        Me.labStock = New System.Windows.Forms.Label
        Me.labStockName = New System.Windows.Forms.Label
        Me.labStockChiName = New System.Windows.Forms.Label
        Me.labPrice = New System.Windows.Forms.Label
        Me.labQuantity = New System.Windows.Forms.Label
        Me.labAmount = New System.Windows.Forms.Label
        Me.labType = New System.Windows.Forms.Label
        Me.rbtnFull = New System.Windows.Forms.RadioButton
        Me.rbtn90 = New System.Windows.Forms.RadioButton
        Me.rbtn95 = New System.Windows.Forms.RadioButton
        Me.btnModify = New System.Windows.Forms.Button
        Me.btnWithdraw = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.labAmountD = New System.Windows.Forms.Label
        Me.labPriceD = New System.Windows.Forms.Label
        Me.labStockChiNameD = New System.Windows.Forms.Label
        Me.labStockNameD = New System.Windows.Forms.Label
        Me.labStockD = New System.Windows.Forms.Label
        Me.labACCodeD = New System.Windows.Forms.Label
        Me.cbbQuantity = New System.Windows.Forms.ComboBox
        Me.rbtn100 = New System.Windows.Forms.RadioButton
        Me.txtQuantity = New System.Windows.Forms.TextBox
        Me.rbtn50 = New System.Windows.Forms.RadioButton
        Me.rbtn70 = New System.Windows.Forms.RadioButton
        Me.SuspendLayout()
        '
        'labACCode
        '
        Me.labACCode.Location = New System.Drawing.Point(8, 0)
        Me.labACCode.Name = "labACCode"
        Me.labACCode.Size = New System.Drawing.Size(80, 24)
        Me.labACCode.TabIndex = 0
        Me.labACCode.Text = "ACCode"
        Me.labACCode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labStock
        '
        Me.labStock.Location = New System.Drawing.Point(8, 24)
        Me.labStock.Name = "labStock"
        Me.labStock.Size = New System.Drawing.Size(80, 24)
        Me.labStock.TabIndex = 1
        Me.labStock.Text = "Stock"
        Me.labStock.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labStockName
        '
        Me.labStockName.Location = New System.Drawing.Point(8, 48)
        Me.labStockName.Name = "labStockName"
        Me.labStockName.Size = New System.Drawing.Size(80, 24)
        Me.labStockName.TabIndex = 2
        Me.labStockName.Text = "Stock Name"
        Me.labStockName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labStockChiName
        '
        Me.labStockChiName.Location = New System.Drawing.Point(8, 72)
        Me.labStockChiName.Name = "labStockChiName"
        Me.labStockChiName.Size = New System.Drawing.Size(80, 24)
        Me.labStockChiName.TabIndex = 3
        Me.labStockChiName.Text = "Chi. Name"
        Me.labStockChiName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labPrice
        '
        Me.labPrice.Location = New System.Drawing.Point(8, 96)
        Me.labPrice.Name = "labPrice"
        Me.labPrice.Size = New System.Drawing.Size(80, 24)
        Me.labPrice.TabIndex = 4
        Me.labPrice.Text = "Price"
        Me.labPrice.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labQuantity
        '
        Me.labQuantity.Location = New System.Drawing.Point(8, 120)
        Me.labQuantity.Name = "labQuantity"
        Me.labQuantity.Size = New System.Drawing.Size(80, 24)
        Me.labQuantity.TabIndex = 5
        Me.labQuantity.Text = "Quantity"
        Me.labQuantity.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labAmount
        '
        Me.labAmount.Location = New System.Drawing.Point(8, 144)
        Me.labAmount.Name = "labAmount"
        Me.labAmount.Size = New System.Drawing.Size(80, 24)
        Me.labAmount.TabIndex = 6
        Me.labAmount.Text = "Amount"
        Me.labAmount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labType
        '
        Me.labType.Location = New System.Drawing.Point(0, 176)
        Me.labType.Name = "labType"
        Me.labType.Size = New System.Drawing.Size(64, 24)
        Me.labType.TabIndex = 7
        Me.labType.Text = "Pay Type"
        Me.labType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'rbtnFull
        '
        Me.rbtnFull.Location = New System.Drawing.Point(64, 176)
        Me.rbtnFull.Name = "rbtnFull"
        Me.rbtnFull.Size = New System.Drawing.Size(48, 24)
        Me.rbtnFull.TabIndex = 8
        Me.rbtnFull.Text = "Full"
        '
        'rbtn90
        '
        Me.rbtn90.Location = New System.Drawing.Point(232, 176)
        Me.rbtn90.Name = "rbtn90"
        Me.rbtn90.Size = New System.Drawing.Size(96, 24)
        Me.rbtn90.TabIndex = 9
        Me.rbtn90.Text = "90%Margin"
        '
        'rbtn95
        '
        Me.rbtn95.Location = New System.Drawing.Point(128, 176)
        Me.rbtn95.Name = "rbtn95"
        Me.rbtn95.Size = New System.Drawing.Size(96, 24)
        Me.rbtn95.TabIndex = 10
        Me.rbtn95.Text = "95%Margin"
        '
        'btnModify
        '
        Me.btnModify.Location = New System.Drawing.Point(16, 232)
        Me.btnModify.Name = "btnModify"
        Me.btnModify.Size = New System.Drawing.Size(91, 24)
        Me.btnModify.TabIndex = 11
        Me.btnModify.Text = "Modify"
        '
        'btnWithdraw
        '
        Me.btnWithdraw.Location = New System.Drawing.Point(128, 232)
        Me.btnWithdraw.Name = "btnWithdraw"
        Me.btnWithdraw.Size = New System.Drawing.Size(95, 24)
        Me.btnWithdraw.TabIndex = 12
        Me.btnWithdraw.Text = "Withdraw"
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(248, 232)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(91, 24)
        Me.btnClose.TabIndex = 13
        Me.btnClose.Text = "Close"
        '
        'labAmountD
        '
        Me.labAmountD.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labAmountD.Location = New System.Drawing.Point(88, 144)
        Me.labAmountD.Name = "labAmountD"
        Me.labAmountD.Size = New System.Drawing.Size(264, 24)
        Me.labAmountD.TabIndex = 19
        Me.labAmountD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labPriceD
        '
        Me.labPriceD.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labPriceD.Location = New System.Drawing.Point(88, 96)
        Me.labPriceD.Name = "labPriceD"
        Me.labPriceD.Size = New System.Drawing.Size(264, 24)
        Me.labPriceD.TabIndex = 18
        Me.labPriceD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labStockChiNameD
        '
        Me.labStockChiNameD.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labStockChiNameD.Location = New System.Drawing.Point(88, 72)
        Me.labStockChiNameD.Name = "labStockChiNameD"
        Me.labStockChiNameD.Size = New System.Drawing.Size(264, 24)
        Me.labStockChiNameD.TabIndex = 17
        Me.labStockChiNameD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labStockNameD
        '
        Me.labStockNameD.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labStockNameD.Location = New System.Drawing.Point(88, 48)
        Me.labStockNameD.Name = "labStockNameD"
        Me.labStockNameD.Size = New System.Drawing.Size(264, 24)
        Me.labStockNameD.TabIndex = 16
        Me.labStockNameD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labStockD
        '
        Me.labStockD.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labStockD.Location = New System.Drawing.Point(88, 24)
        Me.labStockD.Name = "labStockD"
        Me.labStockD.Size = New System.Drawing.Size(264, 24)
        Me.labStockD.TabIndex = 15
        Me.labStockD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labACCodeD
        '
        Me.labACCodeD.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labACCodeD.Location = New System.Drawing.Point(88, 0)
        Me.labACCodeD.Name = "labACCodeD"
        Me.labACCodeD.Size = New System.Drawing.Size(264, 24)
        Me.labACCodeD.TabIndex = 14
        Me.labACCodeD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbbQuantity
        '
        Me.cbbQuantity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbbQuantity.Location = New System.Drawing.Point(88, 120)
        Me.cbbQuantity.Name = "cbbQuantity"
        Me.cbbQuantity.Size = New System.Drawing.Size(264, 24)
        Me.cbbQuantity.TabIndex = 20
        '
        'rbtn100
        '
        Me.rbtn100.Location = New System.Drawing.Point(264, 200)
        Me.rbtn100.Name = "rbtn100"
        Me.rbtn100.TabIndex = 21
        Me.rbtn100.Text = "100%Margin"
        '
        'txtQuantity
        '
        Me.txtQuantity.Location = New System.Drawing.Point(88, 120)
        Me.txtQuantity.Name = "txtQuantity"
        Me.txtQuantity.Size = New System.Drawing.Size(264, 22)
        Me.txtQuantity.TabIndex = 22
        Me.txtQuantity.Text = ""
        '
        'rbtn50
        '
        Me.rbtn50.Location = New System.Drawing.Point(160, 200)
        Me.rbtn50.Name = "rbtn50"
        Me.rbtn50.Size = New System.Drawing.Size(96, 24)
        Me.rbtn50.TabIndex = 24
        Me.rbtn50.Text = "50%Margin"
        '
        'rbtn70
        '
        Me.rbtn70.Location = New System.Drawing.Point(64, 200)
        Me.rbtn70.Name = "rbtn70"
        Me.rbtn70.Size = New System.Drawing.Size(96, 24)
        Me.rbtn70.TabIndex = 23
        Me.rbtn70.Text = "70%Margin"
        '
        'frmIPOChange
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.ClientSize = New System.Drawing.Size(370, 264)
        Me.Controls.Add(Me.rbtn90)
        Me.Controls.Add(Me.rbtn50)
        Me.Controls.Add(Me.rbtn70)
        Me.Controls.Add(Me.txtQuantity)
        Me.Controls.Add(Me.rbtn100)
        Me.Controls.Add(Me.cbbQuantity)
        Me.Controls.Add(Me.labAmountD)
        Me.Controls.Add(Me.labPriceD)
        Me.Controls.Add(Me.labStockChiNameD)
        Me.Controls.Add(Me.labStockNameD)
        Me.Controls.Add(Me.labStockD)
        Me.Controls.Add(Me.labACCodeD)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnWithdraw)
        Me.Controls.Add(Me.btnModify)
        Me.Controls.Add(Me.rbtn95)
        Me.Controls.Add(Me.rbtnFull)
        Me.Controls.Add(Me.labType)
        Me.Controls.Add(Me.labAmount)
        Me.Controls.Add(Me.labQuantity)
        Me.Controls.Add(Me.labPrice)
        Me.Controls.Add(Me.labStockChiName)
        Me.Controls.Add(Me.labStockName)
        Me.Controls.Add(Me.labStock)
        Me.Controls.Add(Me.labACCode)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmIPOChange"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "PELDEVIO.NET 1.0.0.0"
        Me.ResumeLayout(False)

    End Sub
End Class
