Partial Class frmStopLimit
    Inherits frmTransparentMoveResize

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

#Region "Controls"
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents labAccountD As System.Windows.Forms.Label
    Friend WithEvents labStock As System.Windows.Forms.Label
    Friend WithEvents btnConfirm As System.Windows.Forms.Button
    Friend WithEvents labTargetPrice As System.Windows.Forms.Label
    Friend WithEvents labInStockD As System.Windows.Forms.Label
    Friend WithEvents gbOrder As System.Windows.Forms.GroupBox
    Friend WithEvents labTelephoneD As System.Windows.Forms.Label
    Friend WithEvents labInPriceD As System.Windows.Forms.Label
    Friend WithEvents labTelephone As System.Windows.Forms.Label
    Friend WithEvents labInQuantityD As System.Windows.Forms.Label
    Friend WithEvents labAcctNameD As System.Windows.Forms.Label
    Friend WithEvents labAcctName As System.Windows.Forms.Label
    Friend WithEvents gbCriteria As System.Windows.Forms.GroupBox
    Friend WithEvents labStkName As System.Windows.Forms.Label
    Friend WithEvents labInStock As System.Windows.Forms.Label
    Friend WithEvents labInPrice As System.Windows.Forms.Label
    Friend WithEvents labType As System.Windows.Forms.Label
    Friend WithEvents labComparator As System.Windows.Forms.Label
    Friend WithEvents labTarget As System.Windows.Forms.Label
    Friend WithEvents labAccount As System.Windows.Forms.Label
    Friend WithEvents labInQuantity As System.Windows.Forms.Label
    Friend WithEvents labInSide As System.Windows.Forms.Label
    Friend WithEvents labTitle As System.Windows.Forms.Label
    Friend WithEvents labBasePrice As System.Windows.Forms.Label
#End Region
#Region "Windows Form Designer generated code"
    Private components As System.ComponentModel.IContainer
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.btnConfirm = New System.Windows.Forms.Button
        Me.labTitle = New System.Windows.Forms.Label
        Me.labStock = New System.Windows.Forms.Label
        Me.labType = New System.Windows.Forms.Label
        Me.labBasePrice = New System.Windows.Forms.Label
        Me.labComparator = New System.Windows.Forms.Label
        Me.labTarget = New System.Windows.Forms.Label
        Me.labTargetPrice = New System.Windows.Forms.Label
        Me.labAccount = New System.Windows.Forms.Label
        Me.labAccountD = New System.Windows.Forms.Label
        Me.labTelephoneD = New System.Windows.Forms.Label
        Me.labTelephone = New System.Windows.Forms.Label
        Me.labAcctNameD = New System.Windows.Forms.Label
        Me.labAcctName = New System.Windows.Forms.Label
        Me.labStkName = New System.Windows.Forms.Label
        Me.labInSide = New System.Windows.Forms.Label
        Me.labInStock = New System.Windows.Forms.Label
        Me.labInStockD = New System.Windows.Forms.Label
        Me.labInPrice = New System.Windows.Forms.Label
        Me.labInPriceD = New System.Windows.Forms.Label
        Me.labInQuantity = New System.Windows.Forms.Label
        Me.labInQuantityD = New System.Windows.Forms.Label
        Me.gbCriteria = New System.Windows.Forms.GroupBox
        Me.gbOrder = New System.Windows.Forms.GroupBox
        Me.btnCancel = New System.Windows.Forms.Button
        Me.gbCriteria.SuspendLayout()
        Me.gbOrder.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnConfirm
        '
        Me.btnConfirm.BackColor = System.Drawing.SystemColors.Control
        Me.btnConfirm.Location = New System.Drawing.Point(53, 272)
        Me.btnConfirm.Name = "btnConfirm"
        Me.btnConfirm.Size = New System.Drawing.Size(104, 24)
        Me.btnConfirm.TabIndex = 0
        Me.btnConfirm.Text = "OK"
        '
        'labTitle
        '
        Me.labTitle.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTitle.ForeColor = System.Drawing.Color.Red
        Me.labTitle.Location = New System.Drawing.Point(0, 0)
        Me.labTitle.Name = "labTitle"
        Me.labTitle.Size = New System.Drawing.Size(160, 24)
        Me.labTitle.TabIndex = 1
        Me.labTitle.Text = "Stop Limit"
        Me.labTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labStock
        '
        Me.labStock.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labStock.ForeColor = System.Drawing.Color.MidnightBlue
        Me.labStock.Location = New System.Drawing.Point(168, 0)
        Me.labStock.Name = "labStock"
        Me.labStock.Size = New System.Drawing.Size(48, 24)
        Me.labStock.TabIndex = 2
        Me.labStock.Text = "5"
        Me.labStock.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labType
        '
        Me.labType.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labType.ForeColor = System.Drawing.Color.DarkOliveGreen
        Me.labType.Location = New System.Drawing.Point(8, 16)
        Me.labType.Name = "labType"
        Me.labType.Size = New System.Drawing.Size(72, 24)
        Me.labType.TabIndex = 3
        Me.labType.Text = "Last"
        Me.labType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labBasePrice
        '
        Me.labBasePrice.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBasePrice.ForeColor = System.Drawing.Color.DarkGreen
        Me.labBasePrice.Location = New System.Drawing.Point(88, 16)
        Me.labBasePrice.Name = "labBasePrice"
        Me.labBasePrice.Size = New System.Drawing.Size(88, 24)
        Me.labBasePrice.TabIndex = 4
        Me.labBasePrice.Text = "13.52"
        Me.labBasePrice.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labComparator
        '
        Me.labComparator.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labComparator.ForeColor = System.Drawing.Color.DarkOliveGreen
        Me.labComparator.Location = New System.Drawing.Point(176, 16)
        Me.labComparator.Name = "labComparator"
        Me.labComparator.Size = New System.Drawing.Size(32, 24)
        Me.labComparator.TabIndex = 5
        Me.labComparator.Text = ">="
        Me.labComparator.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labTarget
        '
        Me.labTarget.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTarget.ForeColor = System.Drawing.Color.DarkOliveGreen
        Me.labTarget.Location = New System.Drawing.Point(216, 16)
        Me.labTarget.Name = "labTarget"
        Me.labTarget.Size = New System.Drawing.Size(72, 24)
        Me.labTarget.TabIndex = 6
        Me.labTarget.Text = "Target"
        Me.labTarget.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labTargetPrice
        '
        Me.labTargetPrice.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTargetPrice.ForeColor = System.Drawing.Color.DarkGreen
        Me.labTargetPrice.Location = New System.Drawing.Point(296, 16)
        Me.labTargetPrice.Name = "labTargetPrice"
        Me.labTargetPrice.Size = New System.Drawing.Size(80, 24)
        Me.labTargetPrice.TabIndex = 7
        Me.labTargetPrice.Text = "13.26"
        Me.labTargetPrice.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labAccount
        '
        Me.labAccount.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAccount.ForeColor = System.Drawing.Color.DarkBlue
        Me.labAccount.Location = New System.Drawing.Point(8, 56)
        Me.labAccount.Name = "labAccount"
        Me.labAccount.Size = New System.Drawing.Size(72, 24)
        Me.labAccount.TabIndex = 8
        Me.labAccount.Text = "A/C"
        Me.labAccount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labAccountD
        '
        Me.labAccountD.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAccountD.ForeColor = System.Drawing.Color.DarkBlue
        Me.labAccountD.Location = New System.Drawing.Point(88, 56)
        Me.labAccountD.Name = "labAccountD"
        Me.labAccountD.Size = New System.Drawing.Size(96, 24)
        Me.labAccountD.TabIndex = 9
        Me.labAccountD.Text = "M1234"
        Me.labAccountD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labTelephoneD
        '
        Me.labTelephoneD.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTelephoneD.ForeColor = System.Drawing.Color.DarkBlue
        Me.labTelephoneD.Location = New System.Drawing.Point(256, 56)
        Me.labTelephoneD.Name = "labTelephoneD"
        Me.labTelephoneD.Size = New System.Drawing.Size(120, 24)
        Me.labTelephoneD.TabIndex = 11
        Me.labTelephoneD.Text = "000 00000"
        Me.labTelephoneD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labTelephone
        '
        Me.labTelephone.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTelephone.ForeColor = System.Drawing.Color.DarkBlue
        Me.labTelephone.Location = New System.Drawing.Point(184, 56)
        Me.labTelephone.Name = "labTelephone"
        Me.labTelephone.Size = New System.Drawing.Size(88, 24)
        Me.labTelephone.TabIndex = 10
        Me.labTelephone.Text = "Telephone"
        Me.labTelephone.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labAcctNameD
        '
        Me.labAcctNameD.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAcctNameD.ForeColor = System.Drawing.Color.DarkBlue
        Me.labAcctNameD.Location = New System.Drawing.Point(88, 88)
        Me.labAcctNameD.Name = "labAcctNameD"
        Me.labAcctNameD.Size = New System.Drawing.Size(288, 24)
        Me.labAcctNameD.TabIndex = 13
        Me.labAcctNameD.Text = "GALAXY"
        Me.labAcctNameD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labAcctName
        '
        Me.labAcctName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAcctName.ForeColor = System.Drawing.Color.DarkBlue
        Me.labAcctName.Location = New System.Drawing.Point(8, 88)
        Me.labAcctName.Name = "labAcctName"
        Me.labAcctName.Size = New System.Drawing.Size(72, 24)
        Me.labAcctName.TabIndex = 12
        Me.labAcctName.Text = "Name"
        Me.labAcctName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labStkName
        '
        Me.labStkName.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labStkName.ForeColor = System.Drawing.Color.MidnightBlue
        Me.labStkName.Location = New System.Drawing.Point(224, 0)
        Me.labStkName.Name = "labStkName"
        Me.labStkName.Size = New System.Drawing.Size(552, 24)
        Me.labStkName.TabIndex = 14
        Me.labStkName.Text = "HSBC"
        Me.labStkName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labInSide
        '
        Me.labInSide.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labInSide.Location = New System.Drawing.Point(24, 24)
        Me.labInSide.Name = "labInSide"
        Me.labInSide.Size = New System.Drawing.Size(88, 88)
        Me.labInSide.TabIndex = 15
        Me.labInSide.Text = "Sell"
        Me.labInSide.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labInStock
        '
        Me.labInStock.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labInStock.Location = New System.Drawing.Point(136, 24)
        Me.labInStock.Name = "labInStock"
        Me.labInStock.Size = New System.Drawing.Size(96, 24)
        Me.labInStock.TabIndex = 16
        Me.labInStock.Text = "Stock"
        '
        'labInStockD
        '
        Me.labInStockD.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labInStockD.Location = New System.Drawing.Point(248, 24)
        Me.labInStockD.Name = "labInStockD"
        Me.labInStockD.Size = New System.Drawing.Size(112, 24)
        Me.labInStockD.TabIndex = 17
        '
        'labInPrice
        '
        Me.labInPrice.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labInPrice.Location = New System.Drawing.Point(136, 56)
        Me.labInPrice.Name = "labInPrice"
        Me.labInPrice.Size = New System.Drawing.Size(96, 24)
        Me.labInPrice.TabIndex = 18
        Me.labInPrice.Text = "Price"
        '
        'labInPriceD
        '
        Me.labInPriceD.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labInPriceD.Location = New System.Drawing.Point(248, 56)
        Me.labInPriceD.Name = "labInPriceD"
        Me.labInPriceD.Size = New System.Drawing.Size(112, 24)
        Me.labInPriceD.TabIndex = 19
        '
        'labInQuantity
        '
        Me.labInQuantity.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labInQuantity.Location = New System.Drawing.Point(136, 88)
        Me.labInQuantity.Name = "labInQuantity"
        Me.labInQuantity.Size = New System.Drawing.Size(96, 24)
        Me.labInQuantity.TabIndex = 20
        Me.labInQuantity.Text = "Quantity"
        '
        'labInQuantityD
        '
        Me.labInQuantityD.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labInQuantityD.Location = New System.Drawing.Point(248, 88)
        Me.labInQuantityD.Name = "labInQuantityD"
        Me.labInQuantityD.Size = New System.Drawing.Size(112, 24)
        Me.labInQuantityD.TabIndex = 21
        '
        'gbCriteria
        '
        Me.gbCriteria.Controls.Add(Me.labComparator)
        Me.gbCriteria.Controls.Add(Me.labTarget)
        Me.gbCriteria.Controls.Add(Me.labTargetPrice)
        Me.gbCriteria.Controls.Add(Me.labAccount)
        Me.gbCriteria.Controls.Add(Me.labAccountD)
        Me.gbCriteria.Controls.Add(Me.labTelephoneD)
        Me.gbCriteria.Controls.Add(Me.labTelephone)
        Me.gbCriteria.Controls.Add(Me.labAcctNameD)
        Me.gbCriteria.Controls.Add(Me.labAcctName)
        Me.gbCriteria.Controls.Add(Me.labType)
        Me.gbCriteria.Controls.Add(Me.labBasePrice)
        Me.gbCriteria.Location = New System.Drawing.Point(0, 24)
        Me.gbCriteria.Name = "gbCriteria"
        Me.gbCriteria.Size = New System.Drawing.Size(384, 120)
        Me.gbCriteria.TabIndex = 22
        Me.gbCriteria.TabStop = False
        Me.gbCriteria.Text = "Criteria"
        '
        'gbOrder
        '
        Me.gbOrder.Controls.Add(Me.labInSide)
        Me.gbOrder.Controls.Add(Me.labInStock)
        Me.gbOrder.Controls.Add(Me.labInStockD)
        Me.gbOrder.Controls.Add(Me.labInPrice)
        Me.gbOrder.Controls.Add(Me.labInPriceD)
        Me.gbOrder.Controls.Add(Me.labInQuantity)
        Me.gbOrder.Controls.Add(Me.labInQuantityD)
        Me.gbOrder.Location = New System.Drawing.Point(0, 144)
        Me.gbOrder.Name = "gbOrder"
        Me.gbOrder.Size = New System.Drawing.Size(384, 120)
        Me.gbOrder.TabIndex = 23
        Me.gbOrder.TabStop = False
        Me.gbOrder.Text = "Order"
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.SystemColors.Control
        Me.btnCancel.Location = New System.Drawing.Point(221, 272)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(112, 24)
        Me.btnCancel.TabIndex = 24
        Me.btnCancel.Text = "Button1"
        '
        'frmStopLimit
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(386, 303)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.gbOrder)
        Me.Controls.Add(Me.gbCriteria)
        Me.Controls.Add(Me.labStkName)
        Me.Controls.Add(Me.labStock)
        Me.Controls.Add(Me.labTitle)
        Me.Controls.Add(Me.btnConfirm)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmStopLimit"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "PELDEVIO.NET 1.0.0.0"
        Me.TopMost = True
        Me.gbCriteria.ResumeLayout(False)
        Me.gbOrder.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region

End Class
