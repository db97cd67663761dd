Partial Class frmOrderNotification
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents labSide As System.Windows.Forms.Label
    Friend WithEvents labStock As System.Windows.Forms.Label
    Friend WithEvents labPrice As System.Windows.Forms.Label
    Friend WithEvents labQuantity As System.Windows.Forms.Label
    Friend WithEvents labAccount As System.Windows.Forms.Label
    Friend WithEvents labTelephone As System.Windows.Forms.Label
    Friend WithEvents labInputer As System.Windows.Forms.Label
    Friend WithEvents labInputerD As System.Windows.Forms.Label
    Friend WithEvents labTelephoneD As System.Windows.Forms.Label
    Friend WithEvents labAccountD As System.Windows.Forms.Label
    Friend WithEvents labQuantityD As System.Windows.Forms.Label
    Friend WithEvents labPriceD As System.Windows.Forms.Label
    Friend WithEvents labStockD As System.Windows.Forms.Label
    Friend WithEvents labSMS As System.Windows.Forms.Label
    Friend WithEvents txtSMSD As System.Windows.Forms.TextBox
    Friend WithEvents labName As System.Windows.Forms.Label
    Friend WithEvents btnSendSMS As System.Windows.Forms.Button
    Friend WithEvents labNameD As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.labSide = New System.Windows.Forms.Label
        Me.labStock = New System.Windows.Forms.Label
        Me.labPrice = New System.Windows.Forms.Label
        Me.labQuantity = New System.Windows.Forms.Label
        Me.labAccount = New System.Windows.Forms.Label
        Me.labTelephone = New System.Windows.Forms.Label
        Me.labInputer = New System.Windows.Forms.Label
        Me.labInputerD = New System.Windows.Forms.Label
        Me.labTelephoneD = New System.Windows.Forms.Label
        Me.labAccountD = New System.Windows.Forms.Label
        Me.labQuantityD = New System.Windows.Forms.Label
        Me.labPriceD = New System.Windows.Forms.Label
        Me.labStockD = New System.Windows.Forms.Label
        Me.labSMS = New System.Windows.Forms.Label
        Me.txtSMSD = New System.Windows.Forms.TextBox
        Me.btnSendSMS = New System.Windows.Forms.Button
        Me.labName = New System.Windows.Forms.Label
        Me.labNameD = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'labSide
        '
        Me.labSide.Font = New System.Drawing.Font("Arial", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSide.ForeColor = System.Drawing.Color.DarkOrange
        Me.labSide.Location = New System.Drawing.Point(0, 24)
        Me.labSide.Name = "labSide"
        Me.labSide.Size = New System.Drawing.Size(80, 74)
        Me.labSide.TabIndex = 0
        Me.labSide.Text = "Buy"
        Me.labSide.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labStock
        '
        Me.labStock.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labStock.Location = New System.Drawing.Point(80, 0)
        Me.labStock.Name = "labStock"
        Me.labStock.Size = New System.Drawing.Size(106, 16)
        Me.labStock.TabIndex = 1
        Me.labStock.Text = "Stock"
        Me.labStock.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labPrice
        '
        Me.labPrice.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPrice.Location = New System.Drawing.Point(80, 16)
        Me.labPrice.Name = "labPrice"
        Me.labPrice.Size = New System.Drawing.Size(106, 20)
        Me.labPrice.TabIndex = 2
        Me.labPrice.Text = "Price"
        Me.labPrice.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labQuantity
        '
        Me.labQuantity.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labQuantity.Location = New System.Drawing.Point(80, 40)
        Me.labQuantity.Name = "labQuantity"
        Me.labQuantity.Size = New System.Drawing.Size(106, 17)
        Me.labQuantity.TabIndex = 3
        Me.labQuantity.Text = "Quantity"
        Me.labQuantity.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labAccount
        '
        Me.labAccount.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAccount.Location = New System.Drawing.Point(80, 64)
        Me.labAccount.Name = "labAccount"
        Me.labAccount.Size = New System.Drawing.Size(106, 21)
        Me.labAccount.TabIndex = 4
        Me.labAccount.Text = "Account"
        Me.labAccount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labTelephone
        '
        Me.labTelephone.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTelephone.Location = New System.Drawing.Point(80, 88)
        Me.labTelephone.Name = "labTelephone"
        Me.labTelephone.Size = New System.Drawing.Size(106, 17)
        Me.labTelephone.TabIndex = 5
        Me.labTelephone.Text = "Telephone"
        Me.labTelephone.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labInputer
        '
        Me.labInputer.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labInputer.Location = New System.Drawing.Point(80, 136)
        Me.labInputer.Name = "labInputer"
        Me.labInputer.Size = New System.Drawing.Size(106, 22)
        Me.labInputer.TabIndex = 6
        Me.labInputer.Text = "Inputer"
        Me.labInputer.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labInputerD
        '
        Me.labInputerD.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labInputerD.Location = New System.Drawing.Point(184, 136)
        Me.labInputerD.Name = "labInputerD"
        Me.labInputerD.Size = New System.Drawing.Size(124, 22)
        Me.labInputerD.TabIndex = 12
        Me.labInputerD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labTelephoneD
        '
        Me.labTelephoneD.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTelephoneD.Location = New System.Drawing.Point(184, 88)
        Me.labTelephoneD.Name = "labTelephoneD"
        Me.labTelephoneD.Size = New System.Drawing.Size(124, 17)
        Me.labTelephoneD.TabIndex = 11
        Me.labTelephoneD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labAccountD
        '
        Me.labAccountD.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAccountD.Location = New System.Drawing.Point(184, 64)
        Me.labAccountD.Name = "labAccountD"
        Me.labAccountD.Size = New System.Drawing.Size(124, 21)
        Me.labAccountD.TabIndex = 10
        Me.labAccountD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labQuantityD
        '
        Me.labQuantityD.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labQuantityD.Location = New System.Drawing.Point(184, 40)
        Me.labQuantityD.Name = "labQuantityD"
        Me.labQuantityD.Size = New System.Drawing.Size(124, 17)
        Me.labQuantityD.TabIndex = 9
        Me.labQuantityD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labPriceD
        '
        Me.labPriceD.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPriceD.Location = New System.Drawing.Point(184, 16)
        Me.labPriceD.Name = "labPriceD"
        Me.labPriceD.Size = New System.Drawing.Size(124, 20)
        Me.labPriceD.TabIndex = 8
        Me.labPriceD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labStockD
        '
        Me.labStockD.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labStockD.Location = New System.Drawing.Point(184, 0)
        Me.labStockD.Name = "labStockD"
        Me.labStockD.Size = New System.Drawing.Size(124, 16)
        Me.labStockD.TabIndex = 7
        Me.labStockD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labSMS
        '
        Me.labSMS.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSMS.Location = New System.Drawing.Point(80, 160)
        Me.labSMS.Name = "labSMS"
        Me.labSMS.Size = New System.Drawing.Size(106, 17)
        Me.labSMS.TabIndex = 13
        Me.labSMS.Text = "SMS"
        Me.labSMS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSMSD
        '
        Me.txtSMSD.Location = New System.Drawing.Point(184, 160)
        Me.txtSMSD.Name = "txtSMSD"
        Me.txtSMSD.Size = New System.Drawing.Size(120, 22)
        Me.txtSMSD.TabIndex = 14
        Me.txtSMSD.Text = ""
        '
        'btnSendSMS
        '
        Me.btnSendSMS.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(192, Byte), CType(128, Byte))
        Me.btnSendSMS.Location = New System.Drawing.Point(8, 160)
        Me.btnSendSMS.Name = "btnSendSMS"
        Me.btnSendSMS.Size = New System.Drawing.Size(64, 24)
        Me.btnSendSMS.TabIndex = 15
        Me.btnSendSMS.Text = "Send"
        '
        'labName
        '
        Me.labName.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labName.Location = New System.Drawing.Point(80, 112)
        Me.labName.Name = "labName"
        Me.labName.Size = New System.Drawing.Size(96, 17)
        Me.labName.TabIndex = 16
        Me.labName.Text = "Name"
        Me.labName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labNameD
        '
        Me.labNameD.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labNameD.Location = New System.Drawing.Point(176, 112)
        Me.labNameD.Name = "labNameD"
        Me.labNameD.Size = New System.Drawing.Size(124, 17)
        Me.labNameD.TabIndex = 17
        Me.labNameD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmOrderNotification
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.ClientSize = New System.Drawing.Size(306, 160)
        Me.Controls.Add(Me.labNameD)
        Me.Controls.Add(Me.labName)
        Me.Controls.Add(Me.btnSendSMS)
        Me.Controls.Add(Me.txtSMSD)
        Me.Controls.Add(Me.labSMS)
        Me.Controls.Add(Me.labInputerD)
        Me.Controls.Add(Me.labTelephoneD)
        Me.Controls.Add(Me.labAccountD)
        Me.Controls.Add(Me.labQuantityD)
        Me.Controls.Add(Me.labPriceD)
        Me.Controls.Add(Me.labStockD)
        Me.Controls.Add(Me.labInputer)
        Me.Controls.Add(Me.labTelephone)
        Me.Controls.Add(Me.labAccount)
        Me.Controls.Add(Me.labQuantity)
        Me.Controls.Add(Me.labPrice)
        Me.Controls.Add(Me.labStock)
        Me.Controls.Add(Me.labSide)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOrderNotification"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Order Done"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

End Class
