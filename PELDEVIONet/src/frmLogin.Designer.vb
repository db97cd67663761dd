Partial Class frmLogin
#Region "Windows Form Designer generated code "
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.btnConfirm = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.labUserID = New System.Windows.Forms.Label
        Me.labPassword = New System.Windows.Forms.Label
        Me.labTeletext = New System.Windows.Forms.Label
        Me.gbLogin = New System.Windows.Forms.GroupBox
        Me.cbChangePassword = New System.Windows.Forms.CheckBox
        Me.txtPassword = New PELDEVIO.Net.ctlHighLightTextBox
        Me.txtUserID = New PELDEVIO.Net.ctlHighLightTextBox
        Me.cbbTeletext = New System.Windows.Forms.ComboBox
        Me.txtNewPasswordConfirm = New PELDEVIO.Net.ctlHighLightTextBox
        Me.labNewPasswordConfirm = New System.Windows.Forms.Label
        Me.txtNewPassword = New PELDEVIO.Net.ctlHighLightTextBox
        Me.labNewPassword = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.rbSimplify = New System.Windows.Forms.RadioButton
        Me.rbTraditional = New System.Windows.Forms.RadioButton
        Me.rbEnglish = New System.Windows.Forms.RadioButton
        Me.gbPeriod = New System.Windows.Forms.GroupBox
        Me.rbExtendedSession = New System.Windows.Forms.RadioButton
        Me.rbNormalSession = New System.Windows.Forms.RadioButton
        Me.gbBroker = New System.Windows.Forms.GroupBox
        Me.cbbBroker = New System.Windows.Forms.ComboBox
        Me.labBroker = New System.Windows.Forms.Label
        Me.tmrAutoLogin = New System.Windows.Forms.Timer(Me.components)
        Me.gbLogin.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.gbPeriod.SuspendLayout()
        Me.gbBroker.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnConfirm
        '
        Me.btnConfirm.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConfirm.Location = New System.Drawing.Point(16, 168)
        Me.btnConfirm.Name = "btnConfirm"
        Me.btnConfirm.Size = New System.Drawing.Size(96, 32)
        Me.btnConfirm.TabIndex = 6
        Me.btnConfirm.Text = "Button1"
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(160, 168)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(96, 32)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "Button2"
        '
        'labUserID
        '
        Me.labUserID.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labUserID.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labUserID.Location = New System.Drawing.Point(16, 16)
        Me.labUserID.Name = "labUserID"
        Me.labUserID.Size = New System.Drawing.Size(104, 24)
        Me.labUserID.TabIndex = 100
        Me.labUserID.Text = "Label1"
        '
        'labPassword
        '
        Me.labPassword.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labPassword.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPassword.Location = New System.Drawing.Point(16, 48)
        Me.labPassword.Name = "labPassword"
        Me.labPassword.Size = New System.Drawing.Size(104, 24)
        Me.labPassword.TabIndex = 100
        Me.labPassword.Text = "Label2"
        '
        'labTeletext
        '
        Me.labTeletext.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labTeletext.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTeletext.Location = New System.Drawing.Point(16, 80)
        Me.labTeletext.Name = "labTeletext"
        Me.labTeletext.Size = New System.Drawing.Size(104, 24)
        Me.labTeletext.TabIndex = 100
        Me.labTeletext.Text = "Label3"
        '
        'gbLogin
        '
        Me.gbLogin.Controls.Add(Me.cbChangePassword)
        Me.gbLogin.Controls.Add(Me.txtPassword)
        Me.gbLogin.Controls.Add(Me.txtUserID)
        Me.gbLogin.Controls.Add(Me.labPassword)
        Me.gbLogin.Controls.Add(Me.labUserID)
        Me.gbLogin.Controls.Add(Me.btnCancel)
        Me.gbLogin.Controls.Add(Me.btnConfirm)
        Me.gbLogin.Controls.Add(Me.cbbTeletext)
        Me.gbLogin.Controls.Add(Me.labTeletext)
        Me.gbLogin.Controls.Add(Me.txtNewPasswordConfirm)
        Me.gbLogin.Controls.Add(Me.labNewPasswordConfirm)
        Me.gbLogin.Controls.Add(Me.txtNewPassword)
        Me.gbLogin.Controls.Add(Me.labNewPassword)
        Me.gbLogin.Location = New System.Drawing.Point(0, 0)
        Me.gbLogin.Name = "gbLogin"
        Me.gbLogin.Size = New System.Drawing.Size(272, 208)
        Me.gbLogin.TabIndex = 100
        Me.gbLogin.TabStop = False
        Me.gbLogin.Text = "GroupBox1"
        '
        'cbChangePassword
        '
        Me.cbChangePassword.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbChangePassword.Location = New System.Drawing.Point(16, 144)
        Me.cbChangePassword.Name = "cbChangePassword"
        Me.cbChangePassword.Size = New System.Drawing.Size(248, 16)
        Me.cbChangePassword.TabIndex = 3
        Me.cbChangePassword.Text = "CheckBox1"
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(128, 48)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(136, 20)
        Me.txtPassword.TabIndex = 1
        Me.txtPassword.Text = ""
        '
        'txtUserID
        '
        Me.txtUserID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtUserID.Location = New System.Drawing.Point(128, 16)
        Me.txtUserID.Name = "txtUserID"
        Me.txtUserID.Size = New System.Drawing.Size(136, 20)
        Me.txtUserID.TabIndex = 0
        Me.txtUserID.Text = ""
        '
        'cbbTeletext
        '
        Me.cbbTeletext.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbbTeletext.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbbTeletext.Location = New System.Drawing.Point(128, 80)
        Me.cbbTeletext.Name = "cbbTeletext"
        Me.cbbTeletext.Size = New System.Drawing.Size(136, 24)
        Me.cbbTeletext.TabIndex = 2
        '
        'txtNewPasswordConfirm
        '
        Me.txtNewPasswordConfirm.Location = New System.Drawing.Point(128, 112)
        Me.txtNewPasswordConfirm.Name = "txtNewPasswordConfirm"
        Me.txtNewPasswordConfirm.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtNewPasswordConfirm.Size = New System.Drawing.Size(136, 20)
        Me.txtNewPasswordConfirm.TabIndex = 5
        Me.txtNewPasswordConfirm.Text = ""
        '
        'labNewPasswordConfirm
        '
        Me.labNewPasswordConfirm.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labNewPasswordConfirm.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labNewPasswordConfirm.Location = New System.Drawing.Point(16, 112)
        Me.labNewPasswordConfirm.Name = "labNewPasswordConfirm"
        Me.labNewPasswordConfirm.Size = New System.Drawing.Size(104, 24)
        Me.labNewPasswordConfirm.TabIndex = 100
        Me.labNewPasswordConfirm.Text = "Label2"
        '
        'txtNewPassword
        '
        Me.txtNewPassword.Location = New System.Drawing.Point(128, 80)
        Me.txtNewPassword.Name = "txtNewPassword"
        Me.txtNewPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtNewPassword.Size = New System.Drawing.Size(136, 20)
        Me.txtNewPassword.TabIndex = 4
        Me.txtNewPassword.Text = ""
        '
        'labNewPassword
        '
        Me.labNewPassword.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labNewPassword.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labNewPassword.Location = New System.Drawing.Point(16, 80)
        Me.labNewPassword.Name = "labNewPassword"
        Me.labNewPassword.Size = New System.Drawing.Size(104, 24)
        Me.labNewPassword.TabIndex = 9
        Me.labNewPassword.Text = "Label2"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rbSimplify)
        Me.GroupBox2.Controls.Add(Me.rbTraditional)
        Me.GroupBox2.Controls.Add(Me.rbEnglish)
        Me.GroupBox2.Location = New System.Drawing.Point(0, 248)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(272, 112)
        Me.GroupBox2.TabIndex = 100
        Me.GroupBox2.TabStop = False
        '
        'rbSimplify
        '
        Me.rbSimplify.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbSimplify.Location = New System.Drawing.Point(24, 80)
        Me.rbSimplify.Name = "rbSimplify"
        Me.rbSimplify.Size = New System.Drawing.Size(224, 24)
        Me.rbSimplify.TabIndex = 11
        Me.rbSimplify.Text = "RadioButton3"
        '
        'rbTraditional
        '
        Me.rbTraditional.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbTraditional.Location = New System.Drawing.Point(24, 48)
        Me.rbTraditional.Name = "rbTraditional"
        Me.rbTraditional.Size = New System.Drawing.Size(232, 24)
        Me.rbTraditional.TabIndex = 10
        Me.rbTraditional.Text = "RadioButton2"
        '
        'rbEnglish
        '
        Me.rbEnglish.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbEnglish.Location = New System.Drawing.Point(24, 16)
        Me.rbEnglish.Name = "rbEnglish"
        Me.rbEnglish.Size = New System.Drawing.Size(232, 24)
        Me.rbEnglish.TabIndex = 9
        Me.rbEnglish.Text = "RadioButton1"
        '
        'gbPeriod
        '
        Me.gbPeriod.Controls.Add(Me.rbExtendedSession)
        Me.gbPeriod.Controls.Add(Me.rbNormalSession)
        Me.gbPeriod.Location = New System.Drawing.Point(0, 208)
        Me.gbPeriod.Name = "gbPeriod"
        Me.gbPeriod.Size = New System.Drawing.Size(272, 40)
        Me.gbPeriod.TabIndex = 100
        Me.gbPeriod.TabStop = False
        Me.gbPeriod.Text = "GroupBox3"
        '
        'rbExtendedSession
        '
        Me.rbExtendedSession.BackColor = System.Drawing.SystemColors.Control
        Me.rbExtendedSession.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbExtendedSession.Location = New System.Drawing.Point(144, 16)
        Me.rbExtendedSession.Name = "rbExtendedSession"
        Me.rbExtendedSession.Size = New System.Drawing.Size(120, 16)
        Me.rbExtendedSession.TabIndex = 8
        Me.rbExtendedSession.Text = "RadioButton5"
        '
        'rbNormalSession
        '
        Me.rbNormalSession.BackColor = System.Drawing.SystemColors.Control
        Me.rbNormalSession.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbNormalSession.Location = New System.Drawing.Point(16, 16)
        Me.rbNormalSession.Name = "rbNormalSession"
        Me.rbNormalSession.Size = New System.Drawing.Size(112, 16)
        Me.rbNormalSession.TabIndex = 7
        Me.rbNormalSession.Text = "RadioButton4"
        '
        'gbBroker
        '
        Me.gbBroker.Controls.Add(Me.cbbBroker)
        Me.gbBroker.Controls.Add(Me.labBroker)
        Me.gbBroker.Location = New System.Drawing.Point(0, 360)
        Me.gbBroker.Name = "gbBroker"
        Me.gbBroker.Size = New System.Drawing.Size(272, 48)
        Me.gbBroker.TabIndex = 101
        Me.gbBroker.TabStop = False
        Me.gbBroker.Text = "GroupBox1"
        '
        'cbbBroker
        '
        Me.cbbBroker.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbbBroker.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbbBroker.Location = New System.Drawing.Point(124, 16)
        Me.cbbBroker.Name = "cbbBroker"
        Me.cbbBroker.Size = New System.Drawing.Size(136, 24)
        Me.cbbBroker.Sorted = True
        Me.cbbBroker.TabIndex = 101
        '
        'labBroker
        '
        Me.labBroker.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labBroker.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBroker.Location = New System.Drawing.Point(12, 16)
        Me.labBroker.Name = "labBroker"
        Me.labBroker.Size = New System.Drawing.Size(104, 24)
        Me.labBroker.TabIndex = 102
        Me.labBroker.Text = "Label3"
        '
        'tmrAutoLogin
        '
        Me.tmrAutoLogin.Interval = 1000
        '
        'frmLogin
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(272, 407)
        Me.Controls.Add(Me.gbBroker)
        Me.Controls.Add(Me.gbPeriod)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.gbLogin)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmLogin"
        Me.Text = "frmLogin"
        Me.TopMost = True
        Me.gbLogin.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.gbPeriod.ResumeLayout(False)
        Me.gbBroker.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Public WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Public WithEvents labUserID As System.Windows.Forms.Label
    Public WithEvents labPassword As System.Windows.Forms.Label
    Public WithEvents labTeletext As System.Windows.Forms.Label
    Public WithEvents btnConfirm As System.Windows.Forms.Button
    Public WithEvents btnCancel As System.Windows.Forms.Button
    Public WithEvents cbChangePassword As System.Windows.Forms.CheckBox
    Public WithEvents cbbTeletext As System.Windows.Forms.ComboBox
    Public WithEvents rbSimplify As System.Windows.Forms.RadioButton
    Public WithEvents rbTraditional As System.Windows.Forms.RadioButton
    Public WithEvents rbEnglish As System.Windows.Forms.RadioButton
    Public WithEvents rbExtendedSession As System.Windows.Forms.RadioButton
    Public WithEvents rbNormalSession As System.Windows.Forms.RadioButton
    Public WithEvents gbLogin As System.Windows.Forms.GroupBox
    Public WithEvents gbPeriod As System.Windows.Forms.GroupBox
    Public WithEvents txtPassword As PELDEVIO.Net.ctlHighLightTextBox
    Public WithEvents txtUserID As PELDEVIO.Net.ctlHighLightTextBox
    Public WithEvents txtNewPassword As PELDEVIO.Net.ctlHighLightTextBox
    Public WithEvents labNewPassword As System.Windows.Forms.Label
    Public WithEvents txtNewPasswordConfirm As PELDEVIO.Net.ctlHighLightTextBox
    Public WithEvents labNewPasswordConfirm As System.Windows.Forms.Label
    Friend WithEvents gbBroker As System.Windows.Forms.GroupBox
    Public WithEvents cbbBroker As System.Windows.Forms.ComboBox
    Public WithEvents labBroker As System.Windows.Forms.Label
    Friend WithEvents tmrAutoLogin As System.Windows.Forms.Timer
#End Region
End Class
