Partial Class ctlSetting
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents labSettingSTKADVIP As System.Windows.Forms.Label
    Friend WithEvents labSettingHKFEFeedIP As System.Windows.Forms.Label
    Friend WithEvents txtDefaultOrderLot As ctlHighLightTextBox
    Friend WithEvents cbDefaultOrderLot As System.Windows.Forms.CheckBox
    Friend WithEvents panClickWSDL As System.Windows.Forms.Panel
    Friend WithEvents btnSettingCancel As System.Windows.Forms.Button
    Friend WithEvents btnSettingConfirm As System.Windows.Forms.Button
    Friend WithEvents cbbDefaultOrderType As System.Windows.Forms.ComboBox
    Friend WithEvents cbDefaultOrderType As System.Windows.Forms.CheckBox
    Friend WithEvents txtSpreadLimit As ctlHighLightTextBox
    Friend WithEvents cbEnableKM As System.Windows.Forms.CheckBox
    Friend WithEvents cbIncludeDone As System.Windows.Forms.CheckBox
    Friend WithEvents cbDonePopup As System.Windows.Forms.CheckBox
    Friend WithEvents cbKeepAccount As System.Windows.Forms.CheckBox
    Friend WithEvents cbSpreadWarning As System.Windows.Forms.CheckBox
    Friend WithEvents cbReConfirm As System.Windows.Forms.CheckBox
    Friend WithEvents txtAlertAmount As ctlHighLightTextBox
    Friend WithEvents cbAlertAmount As System.Windows.Forms.CheckBox
    Friend WithEvents labSettingSEHKFeedIP As System.Windows.Forms.Label
    Friend WithEvents labSettingWSDL As System.Windows.Forms.Label
    Friend WithEvents gbAcctlist As System.Windows.Forms.GroupBox
    Friend WithEvents gbQuickQty As System.Windows.Forms.GroupBox
    Friend WithEvents c1fgQty As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Public WithEvents rbSimplify As System.Windows.Forms.RadioButton
    Public WithEvents rbTraditional As System.Windows.Forms.RadioButton
    Public WithEvents rbEnglish As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents rbtnTeleNumLower2 As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnTeleNumLower1 As System.Windows.Forms.RadioButton
    Friend WithEvents labTeleNumLower As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents rbtnTeleNumUpper2 As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnTeleNumUpper1 As System.Windows.Forms.RadioButton
    Friend WithEvents labTeleNumUpper As System.Windows.Forms.Label
    Friend WithEvents c1fgAcctList As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents btnRemove As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' Check box for reject popup
    ''' </summary>
    ''' <remarks></remarks>
    Friend WithEvents cbRejectPopup As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Check box for enable sound
    ''' </summary>
    ''' <remarks></remarks>
    Friend WithEvents cbPlaySound As System.Windows.Forms.CheckBox

    Friend WithEvents labBrokerID As System.Windows.Forms.Label
    Friend WithEvents cbMessagePopup As System.Windows.Forms.CheckBox
    Friend WithEvents cbReConfirmMaxLot As System.Windows.Forms.CheckBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cbReConfirmMaxLot = New System.Windows.Forms.CheckBox
        Me.cbMessagePopup = New System.Windows.Forms.CheckBox
        Me.labBrokerID = New System.Windows.Forms.Label
        Me.cbPlaySound = New System.Windows.Forms.CheckBox
        Me.cbRejectPopup = New System.Windows.Forms.CheckBox
        Me.btnSettingCancel = New System.Windows.Forms.Button
        Me.btnSettingConfirm = New System.Windows.Forms.Button
        Me.labSettingSTKADVIP = New System.Windows.Forms.Label
        Me.labSettingHKFEFeedIP = New System.Windows.Forms.Label
        Me.txtDefaultOrderLot = New ctlHighLightTextBox
        Me.cbDefaultOrderLot = New System.Windows.Forms.CheckBox
        Me.panClickWSDL = New System.Windows.Forms.Panel
        Me.cbbDefaultOrderType = New System.Windows.Forms.ComboBox
        Me.cbDefaultOrderType = New System.Windows.Forms.CheckBox
        Me.txtSpreadLimit = New ctlHighLightTextBox
        Me.cbEnableKM = New System.Windows.Forms.CheckBox
        Me.cbIncludeDone = New System.Windows.Forms.CheckBox
        Me.cbDonePopup = New System.Windows.Forms.CheckBox
        Me.cbKeepAccount = New System.Windows.Forms.CheckBox
        Me.cbSpreadWarning = New System.Windows.Forms.CheckBox
        Me.cbReConfirm = New System.Windows.Forms.CheckBox
        Me.txtAlertAmount = New ctlHighLightTextBox
        Me.cbAlertAmount = New System.Windows.Forms.CheckBox
        Me.labSettingSEHKFeedIP = New System.Windows.Forms.Label
        Me.labSettingWSDL = New System.Windows.Forms.Label
        Me.gbAcctlist = New System.Windows.Forms.GroupBox
        Me.btnRemove = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.c1fgAcctList = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.gbQuickQty = New System.Windows.Forms.GroupBox
        Me.c1fgQty = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.rbSimplify = New System.Windows.Forms.RadioButton
        Me.rbTraditional = New System.Windows.Forms.RadioButton
        Me.rbEnglish = New System.Windows.Forms.RadioButton
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.rbtnTeleNumLower2 = New System.Windows.Forms.RadioButton
        Me.rbtnTeleNumLower1 = New System.Windows.Forms.RadioButton
        Me.labTeleNumLower = New System.Windows.Forms.Label
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.rbtnTeleNumUpper2 = New System.Windows.Forms.RadioButton
        Me.rbtnTeleNumUpper1 = New System.Windows.Forms.RadioButton
        Me.labTeleNumUpper = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox1.SuspendLayout()
        Me.gbAcctlist.SuspendLayout()
        CType(Me.c1fgAcctList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbQuickQty.SuspendLayout()
        CType(Me.c1fgQty, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(184, Byte), CType(184, Byte), CType(184, Byte))
        Me.GroupBox1.Controls.Add(Me.cbReConfirmMaxLot)
        Me.GroupBox1.Controls.Add(Me.cbMessagePopup)
        Me.GroupBox1.Controls.Add(Me.labBrokerID)
        Me.GroupBox1.Controls.Add(Me.cbPlaySound)
        Me.GroupBox1.Controls.Add(Me.cbRejectPopup)
        Me.GroupBox1.Controls.Add(Me.btnSettingCancel)
        Me.GroupBox1.Controls.Add(Me.btnSettingConfirm)
        Me.GroupBox1.Controls.Add(Me.labSettingSTKADVIP)
        Me.GroupBox1.Controls.Add(Me.labSettingHKFEFeedIP)
        Me.GroupBox1.Controls.Add(Me.txtDefaultOrderLot)
        Me.GroupBox1.Controls.Add(Me.cbDefaultOrderLot)
        Me.GroupBox1.Controls.Add(Me.panClickWSDL)
        Me.GroupBox1.Controls.Add(Me.cbbDefaultOrderType)
        Me.GroupBox1.Controls.Add(Me.cbDefaultOrderType)
        Me.GroupBox1.Controls.Add(Me.txtSpreadLimit)
        Me.GroupBox1.Controls.Add(Me.cbEnableKM)
        Me.GroupBox1.Controls.Add(Me.cbIncludeDone)
        Me.GroupBox1.Controls.Add(Me.cbDonePopup)
        Me.GroupBox1.Controls.Add(Me.cbKeepAccount)
        Me.GroupBox1.Controls.Add(Me.cbSpreadWarning)
        Me.GroupBox1.Controls.Add(Me.cbReConfirm)
        Me.GroupBox1.Controls.Add(Me.txtAlertAmount)
        Me.GroupBox1.Controls.Add(Me.cbAlertAmount)
        Me.GroupBox1.Controls.Add(Me.labSettingSEHKFeedIP)
        Me.GroupBox1.Controls.Add(Me.labSettingWSDL)
        Me.GroupBox1.Location = New System.Drawing.Point(312, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(328, 368)
        Me.GroupBox1.TabIndex = 18
        Me.GroupBox1.TabStop = False
        '
        'cbReConfirmMaxLot
        '
        Me.cbReConfirmMaxLot.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbReConfirmMaxLot.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbReConfirmMaxLot.Location = New System.Drawing.Point(8, 72)
        Me.cbReConfirmMaxLot.Name = "cbReConfirmMaxLot"
        Me.cbReConfirmMaxLot.Size = New System.Drawing.Size(296, 24)
        Me.cbReConfirmMaxLot.TabIndex = 26
        Me.cbReConfirmMaxLot.Text = "Re-confirm if quantity over max. order lot"
        '
        'cbMessagePopup
        '
        Me.cbMessagePopup.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbMessagePopup.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbMessagePopup.Location = New System.Drawing.Point(160, 272)
        Me.cbMessagePopup.Name = "cbMessagePopup"
        Me.cbMessagePopup.Size = New System.Drawing.Size(152, 24)
        Me.cbMessagePopup.TabIndex = 25
        Me.cbMessagePopup.Text = "Popup Message"
        '
        'labBrokerID
        '
        Me.labBrokerID.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBrokerID.Location = New System.Drawing.Point(288, 344)
        Me.labBrokerID.Name = "labBrokerID"
        Me.labBrokerID.Size = New System.Drawing.Size(32, 16)
        Me.labBrokerID.TabIndex = 24
        Me.labBrokerID.Text = "6825"
        '
        'cbPlaySound
        '
        Me.cbPlaySound.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbPlaySound.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbPlaySound.Location = New System.Drawing.Point(8, 272)
        Me.cbPlaySound.Name = "cbPlaySound"
        Me.cbPlaySound.Size = New System.Drawing.Size(144, 24)
        Me.cbPlaySound.TabIndex = 23
        Me.cbPlaySound.Text = "Enable sound"
        '
        'cbRejectPopup
        '
        Me.cbRejectPopup.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbRejectPopup.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbRejectPopup.Location = New System.Drawing.Point(168, 168)
        Me.cbRejectPopup.Name = "cbRejectPopup"
        Me.cbRejectPopup.Size = New System.Drawing.Size(152, 24)
        Me.cbRejectPopup.TabIndex = 22
        Me.cbRejectPopup.Text = "Popup reject orders"
        '
        'btnSettingCancel
        '
        Me.btnSettingCancel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSettingCancel.Location = New System.Drawing.Point(196, 304)
        Me.btnSettingCancel.Name = "btnSettingCancel"
        Me.btnSettingCancel.Size = New System.Drawing.Size(80, 24)
        Me.btnSettingCancel.TabIndex = 14
        Me.btnSettingCancel.Text = "Cancel"
        '
        'btnSettingConfirm
        '
        Me.btnSettingConfirm.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSettingConfirm.Location = New System.Drawing.Point(52, 304)
        Me.btnSettingConfirm.Name = "btnSettingConfirm"
        Me.btnSettingConfirm.Size = New System.Drawing.Size(80, 24)
        Me.btnSettingConfirm.TabIndex = 13
        Me.btnSettingConfirm.Text = "Confirm"
        '
        'labSettingSTKADVIP
        '
        Me.labSettingSTKADVIP.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSettingSTKADVIP.Location = New System.Drawing.Point(224, 344)
        Me.labSettingSTKADVIP.Name = "labSettingSTKADVIP"
        Me.labSettingSTKADVIP.Size = New System.Drawing.Size(96, 16)
        Me.labSettingSTKADVIP.TabIndex = 21
        Me.labSettingSTKADVIP.Text = "203.0.113.10"
        Me.labSettingSTKADVIP.Visible = False
        '
        'labSettingHKFEFeedIP
        '
        Me.labSettingHKFEFeedIP.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSettingHKFEFeedIP.Location = New System.Drawing.Point(120, 344)
        Me.labSettingHKFEFeedIP.Name = "labSettingHKFEFeedIP"
        Me.labSettingHKFEFeedIP.Size = New System.Drawing.Size(96, 16)
        Me.labSettingHKFEFeedIP.TabIndex = 20
        Me.labSettingHKFEFeedIP.Text = "203.0.113.10"
        Me.labSettingHKFEFeedIP.Visible = False
        '
        'txtDefaultOrderLot
        '
        Me.txtDefaultOrderLot.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDefaultOrderLot.Location = New System.Drawing.Point(168, 248)
        Me.txtDefaultOrderLot.Name = "txtDefaultOrderLot"
        Me.txtDefaultOrderLot.Size = New System.Drawing.Size(96, 25)
        Me.txtDefaultOrderLot.TabIndex = 19
        Me.txtDefaultOrderLot.Text = ""
        '
        'cbDefaultOrderLot
        '
        Me.cbDefaultOrderLot.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbDefaultOrderLot.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbDefaultOrderLot.Location = New System.Drawing.Point(8, 248)
        Me.cbDefaultOrderLot.Name = "cbDefaultOrderLot"
        Me.cbDefaultOrderLot.Size = New System.Drawing.Size(144, 24)
        Me.cbDefaultOrderLot.TabIndex = 18
        Me.cbDefaultOrderLot.Text = "Default Order Lot"
        '
        'panClickWSDL
        '
        Me.panClickWSDL.Location = New System.Drawing.Point(8, 352)
        Me.panClickWSDL.Name = "panClickWSDL"
        Me.panClickWSDL.Size = New System.Drawing.Size(8, 8)
        Me.panClickWSDL.TabIndex = 16
        '
        'cbbDefaultOrderType
        '
        Me.cbbDefaultOrderType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbbDefaultOrderType.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbbDefaultOrderType.Items.AddRange(New Object() {"E", "S", "I", "A"})
        Me.cbbDefaultOrderType.Location = New System.Drawing.Point(168, 304)
        Me.cbbDefaultOrderType.Name = "cbbDefaultOrderType"
        Me.cbbDefaultOrderType.Size = New System.Drawing.Size(96, 25)
        Me.cbbDefaultOrderType.TabIndex = 10
        Me.cbbDefaultOrderType.Visible = False
        '
        'cbDefaultOrderType
        '
        Me.cbDefaultOrderType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbDefaultOrderType.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbDefaultOrderType.Location = New System.Drawing.Point(8, 304)
        Me.cbDefaultOrderType.Name = "cbDefaultOrderType"
        Me.cbDefaultOrderType.Size = New System.Drawing.Size(168, 24)
        Me.cbDefaultOrderType.TabIndex = 12
        Me.cbDefaultOrderType.Text = "Default Order Type"
        Me.cbDefaultOrderType.Visible = False
        '
        'txtSpreadLimit
        '
        Me.txtSpreadLimit.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSpreadLimit.Location = New System.Drawing.Point(200, 104)
        Me.txtSpreadLimit.Name = "txtSpreadLimit"
        Me.txtSpreadLimit.Size = New System.Drawing.Size(120, 25)
        Me.txtSpreadLimit.TabIndex = 11
        Me.txtSpreadLimit.Text = ""
        '
        'cbEnableKM
        '
        Me.cbEnableKM.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbEnableKM.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbEnableKM.Location = New System.Drawing.Point(8, 216)
        Me.cbEnableKM.Name = "cbEnableKM"
        Me.cbEnableKM.Size = New System.Drawing.Size(224, 24)
        Me.cbEnableKM.TabIndex = 8
        Me.cbEnableKM.Text = "Enable ""."" => K/M in quantity"
        '
        'cbIncludeDone
        '
        Me.cbIncludeDone.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbIncludeDone.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbIncludeDone.Location = New System.Drawing.Point(8, 192)
        Me.cbIncludeDone.Name = "cbIncludeDone"
        Me.cbIncludeDone.Size = New System.Drawing.Size(288, 24)
        Me.cbIncludeDone.TabIndex = 7
        Me.cbIncludeDone.Text = "Include done quantity on amend order"
        '
        'cbDonePopup
        '
        Me.cbDonePopup.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbDonePopup.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbDonePopup.Location = New System.Drawing.Point(8, 168)
        Me.cbDonePopup.Name = "cbDonePopup"
        Me.cbDonePopup.Size = New System.Drawing.Size(160, 24)
        Me.cbDonePopup.TabIndex = 6
        Me.cbDonePopup.Text = "Popup done orders"
        '
        'cbKeepAccount
        '
        Me.cbKeepAccount.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbKeepAccount.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbKeepAccount.Location = New System.Drawing.Point(8, 136)
        Me.cbKeepAccount.Name = "cbKeepAccount"
        Me.cbKeepAccount.Size = New System.Drawing.Size(216, 24)
        Me.cbKeepAccount.TabIndex = 5
        Me.cbKeepAccount.Text = "Keep A/C# after submit order"
        '
        'cbSpreadWarning
        '
        Me.cbSpreadWarning.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbSpreadWarning.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbSpreadWarning.Location = New System.Drawing.Point(8, 104)
        Me.cbSpreadWarning.Name = "cbSpreadWarning"
        Me.cbSpreadWarning.Size = New System.Drawing.Size(192, 24)
        Me.cbSpreadWarning.TabIndex = 4
        Me.cbSpreadWarning.Text = "Price waring if spread > "
        '
        'cbReConfirm
        '
        Me.cbReConfirm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbReConfirm.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbReConfirm.Location = New System.Drawing.Point(8, 48)
        Me.cbReConfirm.Name = "cbReConfirm"
        Me.cbReConfirm.Size = New System.Drawing.Size(200, 24)
        Me.cbReConfirm.TabIndex = 3
        Me.cbReConfirm.Text = "Re-confirm before submit"
        '
        'txtAlertAmount
        '
        Me.txtAlertAmount.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAlertAmount.Location = New System.Drawing.Point(160, 16)
        Me.txtAlertAmount.Name = "txtAlertAmount"
        Me.txtAlertAmount.Size = New System.Drawing.Size(160, 25)
        Me.txtAlertAmount.TabIndex = 1
        Me.txtAlertAmount.Text = ""
        '
        'cbAlertAmount
        '
        Me.cbAlertAmount.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbAlertAmount.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbAlertAmount.Location = New System.Drawing.Point(8, 16)
        Me.cbAlertAmount.Name = "cbAlertAmount"
        Me.cbAlertAmount.Size = New System.Drawing.Size(152, 24)
        Me.cbAlertAmount.TabIndex = 0
        Me.cbAlertAmount.Text = "Alert if amount > $"
        '
        'labSettingSEHKFeedIP
        '
        Me.labSettingSEHKFeedIP.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSettingSEHKFeedIP.Location = New System.Drawing.Point(24, 344)
        Me.labSettingSEHKFeedIP.Name = "labSettingSEHKFeedIP"
        Me.labSettingSEHKFeedIP.Size = New System.Drawing.Size(96, 16)
        Me.labSettingSEHKFeedIP.TabIndex = 17
        Me.labSettingSEHKFeedIP.Text = "203.0.113.10"
        Me.labSettingSEHKFeedIP.Visible = False
        '
        'labSettingWSDL
        '
        Me.labSettingWSDL.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSettingWSDL.Location = New System.Drawing.Point(24, 328)
        Me.labSettingWSDL.Name = "labSettingWSDL"
        Me.labSettingWSDL.Size = New System.Drawing.Size(240, 16)
        Me.labSettingWSDL.TabIndex = 15
        Me.labSettingWSDL.Text = "https://server.example/service/stockrm.asmx"
        Me.labSettingWSDL.Visible = False
        '
        'gbAcctlist
        '
        Me.gbAcctlist.BackColor = System.Drawing.Color.FromArgb(CType(184, Byte), CType(184, Byte), CType(184, Byte))
        Me.gbAcctlist.Controls.Add(Me.btnRemove)
        Me.gbAcctlist.Controls.Add(Me.btnAdd)
        Me.gbAcctlist.Controls.Add(Me.c1fgAcctList)
        Me.gbAcctlist.Location = New System.Drawing.Point(8, 152)
        Me.gbAcctlist.Name = "gbAcctlist"
        Me.gbAcctlist.Size = New System.Drawing.Size(304, 216)
        Me.gbAcctlist.TabIndex = 17
        Me.gbAcctlist.TabStop = False
        Me.gbAcctlist.Text = "Account List"
        '
        'btnRemove
        '
        Me.btnRemove.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRemove.Location = New System.Drawing.Point(176, 184)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(80, 24)
        Me.btnRemove.TabIndex = 16
        Me.btnRemove.Text = "Remove"
        '
        'btnAdd
        '
        Me.btnAdd.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAdd.Location = New System.Drawing.Point(32, 184)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(80, 24)
        Me.btnAdd.TabIndex = 15
        Me.btnAdd.Text = "Add"
        '
        'c1fgAcctList
        '
        Me.c1fgAcctList.ColumnInfo = "4,0,0,0,0,85,Columns:0{Width:40;}" & vbTab & "1{Width:72;}" & vbTab & "2{Width:72;}" & vbTab & "3{Width:96;}" & vbTab
        Me.c1fgAcctList.Location = New System.Drawing.Point(3, 16)
        Me.c1fgAcctList.Name = "c1fgAcctList"
        Me.c1fgAcctList.Rows.Count = 1
        Me.c1fgAcctList.Rows.DefaultSize = 17
        Me.c1fgAcctList.Size = New System.Drawing.Size(298, 168)
        Me.c1fgAcctList.StyleInfo = "Normal{Font:Arial, 8.25pt;}" & vbTab & "Alternate{}" & vbTab & _
            "Fixed{BackColor:Control;ForeColor:ControlText;Border:Flat,1,ControlDark,Both;BackgroundImageLayout:Hide;}" & vbTab & _
            "Highlight{BackColor:Highlight;ForeColor:HighlightText;}" & vbTab & "Focus{}" & vbTab & "Editor{}" & vbTab & _
            "Search{BackColor:Highlight;ForeColor:HighlightText;}" & vbTab & "Frozen{BackColor:Beige;}" & vbTab & "NewRow{}" & vbTab & _
            "EmptyArea{BackColor:AppWorkspace;Border:Flat,1,ControlDarkDark,Both;}" & vbTab & "SelectedColumnHeader{}" & vbTab & _
            "SelectedRowHeader{}" & vbTab & "GrandTotal{BackColor:Black;ForeColor:White;}" & vbTab & _
            "Subtotal0{BackColor:ControlDarkDark;ForeColor:White;}" & vbTab & "Subtotal1{BackColor:ControlDarkDark;ForeColor:White;}" & vbTab & _
            "Subtotal2{BackColor:ControlDarkDark;ForeColor:White;}" & vbTab & "Subtotal3{BackColor:ControlDarkDark;ForeColor:White;}" & vbTab & _
            "Subtotal4{BackColor:ControlDarkDark;ForeColor:White;}" & vbTab & "Subtotal5{BackColor:ControlDarkDark;ForeColor:White;}" & vbTab
        Me.c1fgAcctList.TabIndex = 0
        '
        'gbQuickQty
        '
        Me.gbQuickQty.Controls.Add(Me.c1fgQty)
        Me.gbQuickQty.Location = New System.Drawing.Point(8, 80)
        Me.gbQuickQty.Name = "gbQuickQty"
        Me.gbQuickQty.Size = New System.Drawing.Size(304, 72)
        Me.gbQuickQty.TabIndex = 16
        Me.gbQuickQty.TabStop = False
        '
        'c1fgQty
        '
        Me.c1fgQty.ColumnInfo = "5,0,0,0,0,95,Columns:0{Width:56;Style:""TextAlign:RightCenter;"";}" & vbTab & _
            "1{Width:56;Style:""TextAlign:RightCenter;"";}" & vbTab & _
            "2{Width:56;Style:""TextAlign:RightCenter;"";}" & vbTab & _
            "3{Width:56;Style:""TextAlign:RightCenter;"";}" & vbTab & _
            "4{Width:56;Style:""TextAlign:RightCenter;"";}" & vbTab
        Me.c1fgQty.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c1fgQty.Location = New System.Drawing.Point(8, 16)
        Me.c1fgQty.Name = "c1fgQty"
        Me.c1fgQty.Rows.Count = 2
        Me.c1fgQty.Rows.DefaultSize = 19
        Me.c1fgQty.Rows.Fixed = 0
        Me.c1fgQty.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.c1fgQty.Size = New System.Drawing.Size(288, 48)
        Me.c1fgQty.StyleInfo = "Normal{Font:Arial, 9.75pt, style=Bold;}" & vbTab & "Alternate{}" & vbTab & _
            "Fixed{BackColor:Control;ForeColor:ControlText;Border:Flat,1,ControlDark,Both;BackgroundImageLayout:Hide;}" & vbTab & _
            "Highlight{BackColor:Window;ForeColor:WindowText;}" & vbTab & "Focus{}" & vbTab & "Editor{}" & vbTab & _
            "Search{BackColor:Highlight;ForeColor:HighlightText;}" & vbTab & "Frozen{BackColor:Beige;}" & vbTab & "NewRow{}" & vbTab & _
            "EmptyArea{BackColor:AppWorkspace;Border:Flat,1,ControlDarkDark,Both;}" & vbTab & "SelectedColumnHeader{}" & vbTab & _
            "SelectedRowHeader{}" & vbTab & "GrandTotal{BackColor:Black;ForeColor:White;}" & vbTab & _
            "Subtotal0{BackColor:ControlDarkDark;ForeColor:White;}" & vbTab & "Subtotal1{BackColor:ControlDarkDark;ForeColor:White;}" & vbTab & _
            "Subtotal2{BackColor:ControlDarkDark;ForeColor:White;}" & vbTab & "Subtotal3{BackColor:ControlDarkDark;ForeColor:White;}" & vbTab & _
            "Subtotal4{BackColor:ControlDarkDark;ForeColor:White;}" & vbTab & "Subtotal5{BackColor:ControlDarkDark;ForeColor:White;}" & vbTab
        Me.c1fgQty.TabIndex = 0
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.rbSimplify)
        Me.GroupBox4.Controls.Add(Me.rbTraditional)
        Me.GroupBox4.Controls.Add(Me.rbEnglish)
        Me.GroupBox4.Location = New System.Drawing.Point(216, 0)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(96, 80)
        Me.GroupBox4.TabIndex = 15
        Me.GroupBox4.TabStop = False
        '
        'rbSimplify
        '
        Me.rbSimplify.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbSimplify.Location = New System.Drawing.Point(8, 56)
        Me.rbSimplify.Name = "rbSimplify"
        Me.rbSimplify.Size = New System.Drawing.Size(80, 16)
        Me.rbSimplify.TabIndex = 5
        Me.rbSimplify.Text = "rb"
        '
        'rbTraditional
        '
        Me.rbTraditional.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbTraditional.Location = New System.Drawing.Point(8, 32)
        Me.rbTraditional.Name = "rbTraditional"
        Me.rbTraditional.Size = New System.Drawing.Size(80, 16)
        Me.rbTraditional.TabIndex = 4
        Me.rbTraditional.Text = "rb"
        '
        'rbEnglish
        '
        Me.rbEnglish.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbEnglish.Location = New System.Drawing.Point(8, 8)
        Me.rbEnglish.Name = "rbEnglish"
        Me.rbEnglish.Size = New System.Drawing.Size(80, 16)
        Me.rbEnglish.TabIndex = 3
        Me.rbEnglish.Text = "rb"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.rbtnTeleNumLower2)
        Me.GroupBox5.Controls.Add(Me.rbtnTeleNumLower1)
        Me.GroupBox5.Controls.Add(Me.labTeleNumLower)
        Me.GroupBox5.Location = New System.Drawing.Point(8, 40)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(208, 40)
        Me.GroupBox5.TabIndex = 14
        Me.GroupBox5.TabStop = False
        '
        'rbtnTeleNumLower2
        '
        Me.rbtnTeleNumLower2.Location = New System.Drawing.Point(168, 16)
        Me.rbtnTeleNumLower2.Name = "rbtnTeleNumLower2"
        Me.rbtnTeleNumLower2.Size = New System.Drawing.Size(32, 16)
        Me.rbtnTeleNumLower2.TabIndex = 1
        Me.rbtnTeleNumLower2.Text = "2"
        '
        'rbtnTeleNumLower1
        '
        Me.rbtnTeleNumLower1.Location = New System.Drawing.Point(136, 16)
        Me.rbtnTeleNumLower1.Name = "rbtnTeleNumLower1"
        Me.rbtnTeleNumLower1.Size = New System.Drawing.Size(24, 16)
        Me.rbtnTeleNumLower1.TabIndex = 0
        Me.rbtnTeleNumLower1.Text = "1"
        '
        'labTeleNumLower
        '
        Me.labTeleNumLower.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labTeleNumLower.Location = New System.Drawing.Point(8, 16)
        Me.labTeleNumLower.Name = "labTeleNumLower"
        Me.labTeleNumLower.Size = New System.Drawing.Size(128, 16)
        Me.labTeleNumLower.TabIndex = 0
        Me.labTeleNumLower.Text = "Label1"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.rbtnTeleNumUpper2)
        Me.GroupBox6.Controls.Add(Me.rbtnTeleNumUpper1)
        Me.GroupBox6.Controls.Add(Me.labTeleNumUpper)
        Me.GroupBox6.Location = New System.Drawing.Point(8, 0)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(208, 40)
        Me.GroupBox6.TabIndex = 13
        Me.GroupBox6.TabStop = False
        '
        'rbtnTeleNumUpper2
        '
        Me.rbtnTeleNumUpper2.Location = New System.Drawing.Point(168, 16)
        Me.rbtnTeleNumUpper2.Name = "rbtnTeleNumUpper2"
        Me.rbtnTeleNumUpper2.Size = New System.Drawing.Size(32, 16)
        Me.rbtnTeleNumUpper2.TabIndex = 1
        Me.rbtnTeleNumUpper2.Text = "2"
        '
        'rbtnTeleNumUpper1
        '
        Me.rbtnTeleNumUpper1.Location = New System.Drawing.Point(136, 16)
        Me.rbtnTeleNumUpper1.Name = "rbtnTeleNumUpper1"
        Me.rbtnTeleNumUpper1.Size = New System.Drawing.Size(24, 16)
        Me.rbtnTeleNumUpper1.TabIndex = 0
        Me.rbtnTeleNumUpper1.Text = "1"
        '
        'labTeleNumUpper
        '
        Me.labTeleNumUpper.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labTeleNumUpper.Location = New System.Drawing.Point(8, 16)
        Me.labTeleNumUpper.Name = "labTeleNumUpper"
        Me.labTeleNumUpper.Size = New System.Drawing.Size(128, 16)
        Me.labTeleNumUpper.TabIndex = 0
        Me.labTeleNumUpper.Text = "Label1"
        '
        'ctlSetting
        '
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.gbAcctlist)
        Me.Controls.Add(Me.gbQuickQty)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox6)
        Me.Name = "ctlSetting"
        Me.Size = New System.Drawing.Size(648, 376)
        Me.GroupBox1.ResumeLayout(False)
        Me.gbAcctlist.ResumeLayout(False)
        CType(Me.c1fgAcctList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbQuickQty.ResumeLayout(False)
        CType(Me.c1fgQty, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
