Option Strict Off
Option Explicit On
Partial Class frmOrderAlert
    Inherits frmTransparentMoveResize
#Region "Windows Form Designer generated code "
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
    Friend WithEvents btnConfirm As System.Windows.Forms.Button
    Friend WithEvents labTitle As System.Windows.Forms.Label
    Friend WithEvents labStock As System.Windows.Forms.Label
    Friend WithEvents labType As System.Windows.Forms.Label
    Friend WithEvents labBasePrice As System.Windows.Forms.Label
    Friend WithEvents labComparator As System.Windows.Forms.Label
    Friend WithEvents labTarget As System.Windows.Forms.Label
    Friend WithEvents labTargetPrice As System.Windows.Forms.Label
    Friend WithEvents labAccount As System.Windows.Forms.Label
    Friend WithEvents labAccountD As System.Windows.Forms.Label
    Friend WithEvents labTelephoneD As System.Windows.Forms.Label
    Friend WithEvents labTelephone As System.Windows.Forms.Label
    Friend WithEvents labAcctNameD As System.Windows.Forms.Label
    Friend WithEvents labAcctName As System.Windows.Forms.Label
    Friend WithEvents labStkName As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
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
        Me.SuspendLayout()
        '
        'btnConfirm
        '
        Me.btnConfirm.BackColor = System.Drawing.SystemColors.Control
        Me.btnConfirm.Location = New System.Drawing.Point(157, 144)
        Me.btnConfirm.Name = "btnConfirm"
        Me.btnConfirm.Size = New System.Drawing.Size(72, 24)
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
        Me.labTitle.Text = "Order Alert"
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
        Me.labType.Location = New System.Drawing.Point(8, 40)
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
        Me.labBasePrice.Location = New System.Drawing.Point(88, 40)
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
        Me.labComparator.Location = New System.Drawing.Point(176, 40)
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
        Me.labTarget.Location = New System.Drawing.Point(216, 40)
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
        Me.labTargetPrice.Location = New System.Drawing.Point(296, 40)
        Me.labTargetPrice.Name = "labTargetPrice"
        Me.labTargetPrice.Size = New System.Drawing.Size(88, 24)
        Me.labTargetPrice.TabIndex = 7
        Me.labTargetPrice.Text = "13.26"
        Me.labTargetPrice.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labAccount
        '
        Me.labAccount.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAccount.ForeColor = System.Drawing.Color.DarkBlue
        Me.labAccount.Location = New System.Drawing.Point(8, 80)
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
        Me.labAccountD.Location = New System.Drawing.Point(88, 80)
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
        Me.labTelephoneD.Location = New System.Drawing.Point(256, 80)
        Me.labTelephoneD.Name = "labTelephoneD"
        Me.labTelephoneD.Size = New System.Drawing.Size(128, 24)
        Me.labTelephoneD.TabIndex = 11
        Me.labTelephoneD.Text = "000 00000"
        Me.labTelephoneD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labTelephone
        '
        Me.labTelephone.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTelephone.ForeColor = System.Drawing.Color.DarkBlue
        Me.labTelephone.Location = New System.Drawing.Point(184, 80)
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
        Me.labAcctNameD.Location = New System.Drawing.Point(88, 112)
        Me.labAcctNameD.Name = "labAcctNameD"
        Me.labAcctNameD.Size = New System.Drawing.Size(296, 24)
        Me.labAcctNameD.TabIndex = 13
        Me.labAcctNameD.Text = "GALAXY"
        Me.labAcctNameD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labAcctName
        '
        Me.labAcctName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAcctName.ForeColor = System.Drawing.Color.DarkBlue
        Me.labAcctName.Location = New System.Drawing.Point(8, 112)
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
        'frmOrderAlert
        '
        Me.AcceptButton = Me.btnConfirm
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(171, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(386, 175)
        Me.Controls.Add(Me.labStkName)
        Me.Controls.Add(Me.labAcctNameD)
        Me.Controls.Add(Me.labAcctName)
        Me.Controls.Add(Me.labTelephoneD)
        Me.Controls.Add(Me.labTelephone)
        Me.Controls.Add(Me.labAccountD)
        Me.Controls.Add(Me.labAccount)
        Me.Controls.Add(Me.labTargetPrice)
        Me.Controls.Add(Me.labTarget)
        Me.Controls.Add(Me.labComparator)
        Me.Controls.Add(Me.labBasePrice)
        Me.Controls.Add(Me.labType)
        Me.Controls.Add(Me.labStock)
        Me.Controls.Add(Me.labTitle)
        Me.Controls.Add(Me.btnConfirm)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOrderAlert"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "PELDEVIO.NET 1.0.0.0"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
