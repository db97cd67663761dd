''' <summary>
''' Drives a login window that collects a user ID and password, picks a broker endpoint and a normal
''' or extended session, and then either logs in or changes the password through SATSws. The session
''' radio buttons, broker selection and leaving the user-ID box all repoint SATSws.Url and recompute
''' hasFullVersion, which decides whether the teletext combo can be changed and which displayType is
''' kept. A successful login stores the identity and options in shared variables, starts
''' tmrHeartbeat, hides this form and shows fDisclaimer. Command-line text split on "~:~" fills the
''' fields in extended mode, and tmrAutoLogin then tries one login through CheckLoginAuto. Handlers
''' ignore events while actionLock is set, and setText sets it while it rebuilds the teletext items.
''' </summary>
Public Class frmLogin
    Inherits frmTransparentMoveResize
    Implements iSetText

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Function isValidNewPwds(ByVal newPwd1 As String, ByVal newPwd2 As String) As Boolean
        ' True only when both entries match and have at least six characters: "abc123"/"abc123"
        ' passes, while "abc12"/"abc12" fails on length. Both sides of the plain And are
        ' evaluated.
        Return newPwd1.Equals(newPwd2) And newPwd1.Length >= 6 AndAlso newPwd1.Equals(newPwd2)
    End Function
    Private Sub frmLogin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Setting a language radio button raises its CheckedChanged handler, which sets langCode
        ' and calls setAllText, so the form's captions follow the stored language.
        If langcode = 2 Then 'langcode = 2 = simplified
            rbSimplify.Checked = True
        ElseIf langcode = 1 Then 'langcode = 1 = traditional
            rbTraditional.Checked = True
        ElseIf langcode = 0 Then 'langcode = 0 = english
            rbEnglish.Checked = True
        End If

        CenterScreen(Me.Left, Me.Top, Me.Width, Me.Height)

        ' Checking this button runs rbNormalSession_CheckedChanged, unless actionLock is set. That
        ' handler sets the broker URL and calls CheckAEVersion while the user-ID box is still
        ' empty.
        rbNormalSession.Checked = True

        labNewPassword.Hide()
        txtNewPassword.Hide()
        labNewPasswordConfirm.Hide()
        txtNewPasswordConfirm.Hide()
        labTeletext.Show()
        cbbTeletext.Show()
        ' Math.Max turns any negative stored displayType into the first item. For example, -1
        ' selects index 0 instead of leaving the combo with no selection.
        cbbTeletext.SelectedIndex = Math.Max(displayType, 0)

        rbNormalSession.BackColor = COLOR_NORMAL
        rbExtendedSession.BackColor = COLOR_EXTEND

        txtUserID.Select()

        ' The broker list holds the SOAPAddress keys. The values are the URLs given to SATSws.Url.
        ' If SOAPAddress is empty, the array has zero length, no items are added, and
        ' SelectedIndex = 0 below throws.
        Dim brokers(SOAPAddress.Count - 1) As String
        SOAPAddress.Keys.CopyTo(brokers, 0)
        cbbBroker.SuspendLayout()
        cbbBroker.Items.AddRange(brokers)
        cbbBroker.ResumeLayout()

        ' A stored brokerID that is still in the list is kept. Otherwise the first broker becomes
        ' the current one and brokerID is overwritten with it.
        If cbbBroker.Items.Contains(brokerID) Then
            cbbBroker.Text = brokerID
        Else
            cbbBroker.SelectedIndex = 0
            brokerID = CStr(cbbBroker.SelectedItem)
            ' The broker URL is only applied in live, non-extended mode. Extended sessions use
            ' extendWS instead.
            If Not isTesting AndAlso periodType <> 1 Then SATSws.Url = CStr(SOAPAddress(brokerID))
        End If

        Me.Focus()
        txtUserID.Select()


        ' Command() returns the raw command-line text. For example, "u01~:~pw" gives args(0) =
        ' "u01" and args(1) = "pw". A single token fills only the user ID.
        Dim strCmd As String = Command()
        If strCmd <> "" Then
            Dim args() As Object = Split(strCmd, "~:~")
            ' Repeats what rbExtendedSession_CheckedChanged does, so the extended-mode settings
            ' are in place even if that handler returns early.
            rbExtendedSession.Checked = True
            gbPeriod.BackColor = COLOR_EXTEND
            periodType = 1
            If isTesting Then
                SATSws.Url = "http://192.168.18.56/PELDEVIO/stockRM.asmx"

            Else
                If periodType = 1 Then
                    SATSws.Url = extendWS
                End If
            End If

            hasFullVersion = True
            cbbTeletext.SelectedIndex = 0
            cbbTeletext.Enabled = False
            SEHKFeed = "PFeeder"
            cbbBroker.Enabled = False
            txtUserID.Text = args(0)
            If args.Length > 1 Then txtPassword.Text = args(1)

        End If
        ' Started whether or not arguments were given. The tick only tries a login when both the
        ' user ID and the password are filled.
        tmrAutoLogin.Enabled = True
    End Sub

    ''' <summary>
    ''' Runs after every finished attempt, successful or not, so the hidden form comes back enabled
    ''' and empty for the next login.
    ''' </summary>
    Private Sub resetMe()
        SetEnable(True)

        txtNewPassword.Text = ""
        txtNewPasswordConfirm.Text = ""
        txtPassword.Text = ""
        txtUserID.Text = ""
        txtUserID.Focus()
        txtUserID.Select()
    End Sub

    ''' <summary>
    ''' Turns all input controls on or off together, so that no input can be changed while a service
    ''' call is running.
    ''' </summary>
    Private Sub SetEnable(ByVal enable As Boolean)
        txtUserID.Enabled = enable
        txtPassword.Enabled = enable
        txtNewPassword.Enabled = enable
        txtNewPasswordConfirm.Enabled = enable

        cbbTeletext.Enabled = enable
        cbbBroker.Enabled = enable
        cbChangePassword.Enabled = enable
        btnConfirm.Enabled = enable
        btnCancel.Enabled = enable

        rbNormalSession.Enabled = enable
        rbExtendedSession.Enabled = enable
        rbEnglish.Enabled = enable
        rbSimplify.Enabled = enable
        rbTraditional.Enabled = enable
    End Sub

    Private Sub btnConfirm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConfirm.Click
        Try
            ' Each early exit below returns before SetEnable(False), so a rejected click leaves
            ' the form usable.
            If actionLock Then Exit Sub
            If cbChangePassword.Checked Then
                If txtNewPassword.Text = "" Then Exit Sub
                If txtNewPasswordConfirm.Text = "" Then Exit Sub
            End If

            If txtUserID.Text = "" Then Exit Sub
            If txtPassword.Text = "" Then Exit Sub

            'if user is in blocked user list then exit sub
            Dim i As Integer
            For i = 0 To BlockedUser.Length - 1
                ' Blocking matches by prefix: a "TMP" entry blocks "TMP01". Empty entries are
                ' skipped, because every string starts with "" and would otherwise block everyone.
                If BlockedUser(i) <> "" AndAlso txtUserID.Text.StartsWith(BlockedUser(i)) Then
                    Msgbox(Nothing, luserBlocked(langCode), MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                    Exit Sub
                End If
            Next

            SetEnable(False)

            ' A password change never logs in. It reports the outcome, clears the fields and
            ' returns.
            If cbChangePassword.Checked Then
                If isValidNewPwds(txtNewPassword.Text, txtNewPasswordConfirm.Text) Then
                    If SATSws.ChangePwd(txtUserID.Text, txtPassword.Text, txtNewPassword.Text) Then
                        Msgbox(Me, lpasswordChanged(langCode), MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                    Else
                        Msgbox(Me, lpasswordChangeFailed(langCode), MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                    End If

                Else
                    Msgbox(Me, lnewPwdNotMatch(langCode), MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                End If
                resetMe()
                Exit Sub
            End If

            machineName = Environment.MachineName
            Dim result As String
            Dim checkDaily As String = "F"
            ' The daily check runs only outside extended sessions. In extended mode checkDaily
            ' stays "F" and the login goes ahead.
            If periodType <> 1 Then
                checkDaily = SATSws.CheckF1Login(txtUserID.Text)
            End If
            If checkDaily = "T" Then
                Msgbox(Me, lhaveF1Login(langCode), MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            Else
                ' A numeric result is the user type. The strings "F", "X" and "S" select the
                ' invalid-password, multiple-login and suspended messages. Any other non-numeric
                ' value shows nothing.
                result = SATSws.CheckLogin(txtUserID.Text, txtPassword.Text, machineName)
                If periodType <> 1 Then
                    encryptPassword = SATSws.GetEncryptPwd(txtUserID.Text)
                End If
                Dim userInput As String = Trim(txtUserID.Text)
                ' Because the outer And does not short-circuit, isInternetAE is called on every
                ' attempt. Only a numeric result of 2 combined with "T" changes userLocation to
                ' "Q".
                If (IsNumeric(result) AndAlso result = 2) And SATSws.isInternetAE(userInput) = "T" Then
                    userLocation = "Q"
                End If

                If IsNumeric(result) Then
                    'is AE
                    Select Case userLocation
                        ' Location "H" puts no limit on any user type.
                        Case "H"
                        Case "I"
                            'supervisor and dealer cannot access in internet
                            If result = 0 Then
                                Msgbox(Nothing, "Supervisor is not allowed to access via internet.", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                                resetMe()
                                Exit Sub
                            ElseIf result = 3 Then
                                Msgbox(Nothing, "Dealer is not allowed to access via internet.", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                                resetMe()
                                Exit Sub
                            End If
                        ' Covers "Q" and every other location. Here only result 0 is refused, so
                        ' the "Q" users from above get through.
                        Case Else
                            'supervisor cannot login in branches
                            If result = 0 Then
                                Msgbox(Nothing, "Supervisor is not allowed to access in branch.", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                                resetMe()
                                Exit Sub
                            End If
                    End Select
                    userID = Trim(txtUserID.Text)
                    password = Trim(txtPassword.Text)
                    userType = result 'userType 1 = A/E, 2 = I.T Supervisor, 0 = Supervisor, 3 = Dealer
                    displayType = cbbTeletext.SelectedIndex
                    ' A limited version always gets displayType 1, whatever the combo shows.
                    If Not hasFullVersion Then displayType = 1
                    ' Sent through the Begin form with no callback, so login goes on without
                    ' waiting for the version update.
                    SATSws.BeginUpdateVersion(userID, Application.ProductVersion, Nothing, Nothing)
                    Me.Hide()
                    tmrHeartbeat.Start()
                    fDisclaimer.Show()
                Else
                    If result.Equals("F") Then
                        Msgbox(Me, linvalidPassword(langCode), MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                    ElseIf result.Equals("X") Then
                        Msgbox(Me, lmultipleLogin(langCode), MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                    ElseIf result.Equals("S") Then
                        Msgbox(Me, laccountSuspend(langCode), MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                    End If
                End If

            End If
            ' Also reached after a successful login, which clears the credentials from the now
            ' hidden form. They remain in userID and password.
            resetMe()
        Catch ex As Exception
            writeError("frmLogin:btnConfirm_Click - " & ex.Message, False)
            ' Re-enables the controls but keeps the typed values, so the user can try again after
            ' an error.
            SetEnable(True)
        End Try
    End Sub

    ''' <summary>
    ''' Checked is not tested, so this handler runs when the button is cleared as well as when it is
    ''' set.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbEnglish.CheckedChanged
        langCode = 0
        setAllText()
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbTraditional.CheckedChanged
        langCode = 1
        setAllText()
    End Sub

    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbSimplify.CheckedChanged
        langCode = 2
        setAllText()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Ends the whole application, not just this form.
        Application.Exit()
    End Sub

    Private Sub cbChangePassword_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbChangePassword.CheckedChanged
        If actionLock Then Exit Sub
        If cbChangePassword.Checked Then
            labNewPassword.Show()
            txtNewPassword.Show()
            txtNewPassword.Text = ""
            labNewPasswordConfirm.Show()
            txtNewPasswordConfirm.Show()
            txtNewPasswordConfirm.Text = ""
            labTeletext.Hide()
            ' While changing a password, the teletext choice is hidden because no login follows.
            cbbTeletext.Hide()
        Else
            labNewPassword.Hide()
            txtNewPassword.Hide()
            labNewPasswordConfirm.Hide()
            txtNewPasswordConfirm.Hide()
            labTeletext.Show()
            cbbTeletext.Show()
            ' Resetting to index 0 raises cbbTeletext_SelectedIndexChanged, which puts displayType
            ' back to 0.
            cbbTeletext.SelectedIndex = 0
        End If
    End Sub

    Private Sub rbNormalSession_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbNormalSession.CheckedChanged
        If actionLock Then Exit Sub
        ' CheckedChanged also fires when the button is cleared. Only the check itself should
        ' switch the mode.
        If Not rbNormalSession.Checked Then Exit Sub
        gbPeriod.BackColor = COLOR_NORMAL
        periodType = 0
        If isTesting Then
            SATSws.Url = "http://192.168.18.56/PELDEVIO/stockRM.asmx"

        Else
            SATSws.Url = CStr(SOAPAddress(brokerID))
        End If
        ' "F" from CheckAEVersion means full version with a free teletext choice. Anything else
        ' forces index 1 and locks the combo.
        Dim hasAEVersion As String = SATSws.CheckAEVersion(txtUserID.Text)
        If hasAEVersion.Equals("F") Then
            'full version
            hasFullVersion = True
            cbbTeletext.Enabled = True
        Else
            hasFullVersion = False
            cbbTeletext.SelectedIndex = 1
            cbbTeletext.Enabled = False
        End If

        SEHKFeed = "SEHKFeed"
        cbbBroker.Enabled = True
    End Sub

    ''' <summary>
    ''' Extended mode always counts as full version, pins teletext to index 0, switches the feed
    ''' name and locks the broker, because its URL is extendWS, not a broker entry.
    ''' </summary>
    Private Sub rbExtendedSession_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbExtendedSession.CheckedChanged
        If actionLock Then Exit Sub
        If Not rbExtendedSession.Checked Then Exit Sub
        gbPeriod.BackColor = COLOR_EXTEND
        periodType = 1
        If isTesting Then
            SATSws.Url = "http://192.168.18.56/PELDEVIO/stockRM.asmx"

        Else
            ' periodType was set to 1 just above, so extendWS is always applied outside testing.
            If periodType = 1 Then
                SATSws.Url = extendWS
            End If
        End If
        hasFullVersion = True
        cbbTeletext.SelectedIndex = 0
        cbbTeletext.Enabled = False
        SEHKFeed = "PFeeder"
        cbbBroker.Enabled = False

    End Sub

    Private Sub cbbTeletext_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbbTeletext.SelectedIndexChanged
        If actionLock Then Exit Sub

        ' Index 0 maps to displayType 0. Every other index, including -1 for no selection, maps to
        ' 1.
        If cbbTeletext.SelectedIndex = 0 Then
            displayType = 0
        Else
            displayType = 1
        End If
    End Sub

    ''' <summary>
    ''' Passes langcode to each string table to pick the caption for the current language.
    ''' </summary>
    Public Sub setText(ByVal langcode As Integer) Implements iSetText.setText
        gbPeriod.Text = lperiod(langcode)
        gbLogin.Text = llogin(langcode)
        labUserID.Text = lUserID(langcode)
        labPassword.Text = lpassword(langcode)
        labTeletext.Text = lteletext(langcode)
        labNewPassword.Text = lnewPassword(langcode)
        labNewPasswordConfirm.Text = lnewPasswordConfirm(langcode)
        ' Clearing the items resets the selection and raises SelectedIndexChanged. The lock stops
        ' that handler from overwriting displayType before the old index is put back.
        actionLock = True
        Dim selectedIndex As Integer = cbbTeletext.SelectedIndex
        cbbTeletext.Items.Clear()
        cbbTeletext.Items.Add(lhave(langcode))
        cbbTeletext.Items.Add(lnotHave(langcode))
        cbbTeletext.SelectedIndex = selectedIndex
        actionLock = False
        cbChangePassword.Text = lchangePassword(langcode)
        btnConfirm.Text = lconfirm(langcode)
        btnCancel.Text = lcancel(langcode)
        rbNormalSession.Text = lnormalSession(langcode)
        rbExtendedSession.Text = lextendedSession(langcode)
        ' Each language button keeps a fixed caption, so every language is labelled in its own
        ' name whatever the current language is.
        rbEnglish.Text = llanguage(0)
        rbTraditional.Text = llanguage(1)
        rbSimplify.Text = llanguage(2)
        gbBroker.Text = lbroker(langcode)
        labBroker.Text = lbroker(langcode)
    End Sub


    ''' <summary>
    ''' Re-checks the version once the user ID is known. In an extended session the user stays full
    ''' version and the teletext combo is left unchanged.
    ''' </summary>
    Private Sub txtUserID_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUserID.LostFocus
        Dim hasAEVersion As String = SATSws.CheckAEVersion(txtUserID.Text)
        If hasAEVersion.Equals("F") Then
            'full version
            hasFullVersion = True
            If rbNormalSession.Checked Then
                cbbTeletext.Enabled = True
            End If
        Else
            If rbNormalSession.Checked Then
                cbbTeletext.SelectedIndex = 1
                cbbTeletext.Enabled = False
                hasFullVersion = False
            Else
                hasFullVersion = True
            End If

        End If
    End Sub

    Private Sub txtPassword_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPassword.KeyUp
        If actionLock Then Exit Sub

        ' Enter in the password box submits the form in the same way as clicking Confirm.
        If e.KeyCode = Keys.Enter Then
            btnConfirm.PerformClick()
        End If
    End Sub


    Private Sub frmLogin_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.TextChanged
        ' Keeps focus on the form whenever its caption changes while it is shown.
        If Me.Visible Then
            Me.Focus()
        End If
    End Sub


    Private Sub txtNewPasswordConfirm_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNewPasswordConfirm.KeyUp
        If actionLock Then Exit Sub
        If e.KeyCode = Keys.Enter Then
            btnConfirm.PerformClick()
        End If
    End Sub

    Private Sub txtNewPassword_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNewPassword.KeyUp
        If actionLock Then Exit Sub
        If e.KeyCode = Keys.Enter Then
            txtNewPasswordConfirm.Focus()
        End If
    End Sub

    Private Sub cbbTeletext_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbbTeletext.KeyUp
        If actionLock Then Exit Sub
        If e.KeyCode = Keys.Enter Then
            btnConfirm.PerformClick()
        End If
    End Sub

    Private Sub txtUserID_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUserID.KeyDown
        If actionLock Then Exit Sub
        If e.KeyCode = Keys.Enter Then
            txtPassword.Focus()
        End If
    End Sub

    Private Sub frmLogin_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        Try
            If Me.Visible Then
                ' Errors from moving focus are caught and ignored, so a focus change can never
                ' break showing the form.
                Me.Focus()
                Me.Select()
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub txtUserID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtUserID.KeyPress
        Try
            ' Marks the carriage return as handled so it never reaches the text box. The Enter
            ' action itself is handled by the KeyUp and KeyDown handlers.
            If e.KeyChar = vbCr Then e.Handled = True
        Catch ex As Exception

        End Try
    End Sub
    Private Sub txtPassword_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPassword.KeyPress
        Try
            If e.KeyChar = vbCr Then e.Handled = True
        Catch ex As Exception

        End Try
    End Sub
    Private Sub txtNewPassword_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNewPassword.KeyPress
        Try
            If e.KeyChar = vbCr Then e.Handled = True
        Catch ex As Exception

        End Try
    End Sub
    Private Sub txtNewPasswordConfirm_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNewPasswordConfirm.KeyPress
        Try
            If e.KeyChar = vbCr Then e.Handled = True
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' SelectionChangeCommitted fires only for user choices, so the broker assignments made in Load
    ''' do not run this handler.
    ''' </summary>
    Private Sub cbbBroker_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbbBroker.SelectionChangeCommitted
        Try
            brokerID = CStr(cbbBroker.SelectedItem)
            If isTesting Then
                SATSws.Url = "http://192.168.18.56/PELDEVIO/stockRM.asmx"

            Else
                ' An extended session keeps extendWS even when the broker changes. Only normal
                ' sessions take the broker's URL.
                If periodType = 1 Then
                    SATSws.Url = extendWS
                Else
                    SATSws.Url = CStr(SOAPAddress(brokerID))
                End If
            End If
            Dim hasAEVersion As String = SATSws.CheckAEVersion(txtUserID.Text)
            If hasAEVersion.Equals("F") Then
                'full version
                hasFullVersion = True
                If rbNormalSession.Checked Then
                    cbbTeletext.Enabled = True
                End If
            Else
                If rbNormalSession.Checked Then
                    cbbTeletext.SelectedIndex = 1
                    cbbTeletext.Enabled = False
                    hasFullVersion = False
                Else
                    hasFullVersion = True
                End If

            End If

        Catch ex As Exception
            ' The log line includes the URL that was active when the error occurred.
            writeError("cbbBroker_SelectionChangeCommitted - " & ex.Message & vbCrLf & SATSws.Url, False)
        End Try
    End Sub


    Private Sub tmrAutoLogin_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrAutoLogin.Tick
        Try
            ' Turned off first, so the automatic login runs at most once per Load.
            tmrAutoLogin.Enabled = False
            If actionLock Then Exit Sub
            If cbChangePassword.Checked Then
                If txtNewPassword.Text = "" Then Exit Sub
                If txtNewPasswordConfirm.Text = "" Then Exit Sub
            End If

            If txtUserID.Text = "" Then Exit Sub
            If txtPassword.Text = "" Then Exit Sub

            'if user is in blocked user list then exit sub
            Dim i As Integer
            For i = 0 To BlockedUser.Length - 1
                If BlockedUser(i) <> "" AndAlso txtUserID.Text.StartsWith(BlockedUser(i)) Then
                    Msgbox(Nothing, luserBlocked(langCode), MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                    Exit Sub
                End If
            Next

            SetEnable(False)

            If cbChangePassword.Checked Then
                If isValidNewPwds(txtNewPassword.Text, txtNewPasswordConfirm.Text) Then
                    If SATSws.ChangePwd(txtUserID.Text, txtPassword.Text, txtNewPassword.Text) Then
                        Msgbox(Me, lpasswordChanged(langCode), MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                    Else
                        Msgbox(Me, lpasswordChangeFailed(langCode), MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                    End If

                Else
                    Msgbox(Me, lnewPwdNotMatch(langCode), MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                End If
                resetMe()
                Exit Sub
            End If

            machineName = Environment.MachineName
            ' Same flow as btnConfirm_Click, but it calls CheckLoginAuto and skips the
            ' CheckF1Login daily check.
            Dim result As String = SATSws.CheckLoginAuto(txtUserID.Text, txtPassword.Text, machineName)
            If periodType <> 1 Then
                encryptPassword = SATSws.GetEncryptPwd(txtUserID.Text)
            End If
            Dim userInput As String = Trim(txtUserID.Text)
            If (IsNumeric(result) AndAlso result = 2) And SATSws.isInternetAE(userInput) = "T" Then
                userLocation = "Q"
            End If
            If IsNumeric(result) Then
                'is AE
                Select Case userLocation
                    Case "H"
                    Case "I"
                        'supervisor and dealer cannot access in internet
                        If result = 0 Then
                            Msgbox(Nothing, "Supervisor is not allowed to access via internet.", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                            resetMe()
                            Exit Sub
                        ElseIf result = 3 Then
                            Msgbox(Nothing, "Dealer is not allowed to access via internet.", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                            resetMe()
                            Exit Sub
                        End If
                    Case Else
                        'supervisor cannot login in branches
                        If result = 0 Then
                            Msgbox(Nothing, "Supervisor is not allowed to access in branch.", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                            resetMe()
                            Exit Sub
                        End If
                End Select
                ' Extended sessions here have one more gate: "F" from GetPermissionForGreyMarket
                ' refuses the login before any state is stored.
                If periodType = 1 Then
                    Dim regionCodeMartAllow As String = SATSws.GetPermissionForGreyMarket(txtUserID.Text)
                    If regionCodeMartAllow.Equals("F") Then
                        Msgbox(Nothing, "No Permission To Trade Cyrirel Mart", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                        resetMe()
                        Exit Sub
                    End If
                End If

                userID = Trim(txtUserID.Text)
                password = Trim(txtPassword.Text)
                userType = result 'userType 1 = A/E, 2 = I.T Supervisor, 0 = Supervisor, 3 = Dealer
                displayType = cbbTeletext.SelectedIndex
                If Not hasFullVersion Then displayType = 1
                SATSws.BeginUpdateVersion(userID, Application.ProductVersion, Nothing, Nothing)
                Me.Hide()
                tmrHeartbeat.Start()
                fDisclaimer.Show()
            Else
                If result.Equals("F") Then
                    Msgbox(Me, linvalidPassword(langCode), MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                ElseIf result.Equals("X") Then
                    Msgbox(Me, lmultipleLogin(langCode), MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                ElseIf result.Equals("S") Then
                    Msgbox(Me, laccountSuspend(langCode), MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                End If
            End If
            resetMe()
        Catch ex As Exception
            ' The "frmLoginAuto" prefix separates errors from this path from those raised by the
            ' Confirm button.
            writeError("frmLoginAuto:btnConfirm_Click - " & ex.Message, False)
            SetEnable(True)
        End Try
    End Sub


End Class
