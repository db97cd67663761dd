''' <summary>
''' Displays a compliance notice about illegal short selling in the user's chosen language, with the
''' button captions in the same language. On load it centres itself and builds one string holding
''' the notice as several language blocks separated by a marker. It splits that string into the
''' shared lagreement array and shows the block indexed by langCode. Accept and Cancel both only
''' hide the form, so no choice is recorded here.
''' </summary>
Public Class frmAgreement
    Inherits PELDEVIO.Net.frmTransparentMoveResize
    Implements iSetText

    Public Sub New()
        MyBase.New()

        InitializeComponent()
    End Sub

    ''' <summary>
    ''' langcode must be a valid index into both laccept and lreject, or the lookup throws.
    ''' </summary>
    Public Sub setText(ByVal langcode As Integer) Implements iSetText.setText
        btnAccept.Text = laccept(langcode)
        btnCancel.Text = lreject(langcode)
    End Sub

    Private Sub frmAgreement_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The current position is copied into x and y and passed to CenterScreen with the form
        ' size. Both are read back afterwards, so the form's new location comes from whatever
        ' CenterScreen leaves in them.
        Dim x As Integer = Me.Left
        Dim y As Integer = Me.Top

        CenterScreen(x, y, Me.Width, Me.Height)

        Me.Top = y
        Me.Left = x

        Dim s As String, i As Integer
        Try
            s = ""
            ' The traditional-script notice is appended twice, and each copy ends with the ~:~
            ' marker, so the split puts it in slots 0 and 1.
            For i = 0 To 1
                s = s + "2009年11月26日 - 致：各經紀/理財顧問/職員同事" + vbNewLine
                s = s + "" + vbNewLine
                s = s + "有關非法沽空事宜" + vbNewLine
                s = s + "" + vbNewLine
                s = s + "由於本公司近日發現多宗由持牌同事構成的非法沽空指示，經詳細調查後發現違例者大都誤解沽空的定義及低估其嚴重性，有見及此現重新闡述證券及期貨條例有關非法沽空事宜的要點及其刑罰。" + vbNewLine
                s = s + "" + vbNewLine
                s = s + "證券及期貨條例(第170條, 第171條及第172條)" + vbNewLine
                s = s + "任何持牌同事發出沽盤指示時，須附合以下任何一項條, 否則即被視為非法沽空:" + vbNewLine
                s = s + "I.	必須確定自己是否擁有足夠數量被沽售的證券去完成交易；" + vbNewLine
                s = s + "II.	必須確定自己有可轉換取有關證券的其他證券的所有權；" + vbNewLine
                s = s + "III.	必須確定自己有可取得有關證券的期權；或" + vbNewLine
                s = s + "IV.	必須確定自己擁有可認購及可收取有關證券的權利或認購證；" + vbNewLine
                s = s + "" + vbNewLine
                s = s + "如果客戶要求持牌同事發出沽盤指示時，持牌同事必須在作出沽盤指示收到以下任何一項以文件或口頭形式提供的保證:" + vbNewLine
                s = s + "I.	必須確定客戶是否擁有足夠數量被沽售的證券去完成交易；" + vbNewLine
                s = s + "II.	必須確定客戶是否擁有足夠數量被沽售的證券去完成交易；" + vbNewLine
                s = s + "III.	必須確定客戶有可取得有關證券的期權；或" + vbNewLine
                s = s + "IV.	必須確定客戶擁有可認購及可收取有關證券的權利或認購證；" + vbNewLine
                s = s + "" + vbNewLine
                s = s + "刑罰" + vbNewLine
                s = s + "任何客戶或持牌同事作出沽盤指示時(尤其是使用多工作站系統或DSI工能)，如未能確保以上的保證，可能已觸犯《證券及期貨條例》第170條禁止非法賣空的規定。 即使在同一日內在市場購回，亦視為非法沽空。 根據《證券及期貨條例》第170條，非法賣空一經定罪，最高懲罰為罰款HK$100,000及監禁兩年。" + vbNewLine
                s = s + "" + vbNewLine
                s = s + "本公司如發現任何持牌同事違反非法賣空的規定，本公司將會對該持牌人作出書面警告，並禁止使用""多工作站系統""和DSI功能。 若繼續違反有本司會就其沽空事件上報證監會，並終止與其所訂立之服務/僱傭合約。" + vbNewLine
                s = s + "" + vbNewLine
                s = s + "敬希垂注" + vbNewLine
                s = s + "此致" + vbNewLine
                s = s + "" + vbNewLine
                s = s + "監察部"
                s = s + "~:~"
            Next

            ' The simplified-script copy comes last with no trailing marker, so Split yields
            ' exactly three entries and this one lands at index 2.
            s = s + "2009年11月26日 - 致：各经纪/理财顾问/职员同事" + vbNewLine
            s = s + "" + vbNewLine
            s = s + "有关非法沽空事宜" + vbNewLine
            s = s + "" + vbNewLine
            s = s + "由於本公司近日发现多宗由持牌同事构成的非法沽空指示，经详细调查后发现违例者大都误解沽空的定义及低估其严重性，有见及此现重新阐述证券及期货条例有关非法沽空事宜的要点及其刑罰。" + vbNewLine
            s = s + "" + vbNewLine
            s = s + "证券及期货条例(第170条, 第171条及第172条)" + vbNewLine
            s = s + "任何持牌同事发出沽盘指示时，须附合以下任何一项条, 否则即被视为非法沽空:" + vbNewLine
            s = s + "I.	必须确定自己是否拥有足夠数量被沽售的证券去完成交易；" + vbNewLine
            s = s + "II.	必须确定自己有可转換取有关证券的其他证券的所有权；" + vbNewLine
            s = s + "III.	必须确定自己有可取得有关证券的期权；或" + vbNewLine
            s = s + "IV.	必须确定自己拥有可认购及可收取有关证券的权利或认购证；" + vbNewLine
            s = s + "" + vbNewLine
            s = s + "如果客戶要求持牌同事发出沽盘指示时，持牌同事必须在作出沽盘指示收到以下任何一项以文件或口头形式提供的保证:" + vbNewLine
            s = s + "I.	必须确定客戶是否拥有足夠数量被沽售的证券去完成交易；" + vbNewLine
            s = s + "II.	必须确定客戶是否拥有足夠数量被沽售的证券去完成交易；" + vbNewLine
            s = s + "III.	必须确定客戶有可取得有关证券的期权；或" + vbNewLine
            s = s + "IV.	必须确定客戶拥有可认购及可收取有关证券的权利或认购证；" + vbNewLine
            s = s + "" + vbNewLine
            s = s + "刑罰" + vbNewLine
            s = s + "任何客戶或持牌同事作出沽盘指示时(尤其是使用多工作站系统或DSI工能)，如未能确保以上的保证，可能已触犯《证券及期货条例》第170条禁止非法卖空的规定。 即使在同一日內在市场购回，亦视为非法沽空。 根据《证券及期货条例》第170条，非法卖空一经定罪，最高惩罰为罰款HK$100,000及监禁两年。" + vbNewLine
            s = s + "" + vbNewLine
            s = s + "本公司如发现任何持牌同事违反非法卖空的规定，本公司将会对该持牌人作出书面警告，並禁止使用""多工作站系统""和DSI功能。 若继续违反有本司会就其沽空事件上报证监会，並终止与其所订立之服务/僱佣合約。" + vbNewLine
            s = s + "" + vbNewLine
            s = s + "敬希垂注" + vbNewLine
            s = s + "此致" + vbNewLine
            s = s + "" + vbNewLine
            s = s + "监察部"

            ' For example, langCode 0 or 1 picks the traditional text and 2 picks the simplified
            ' text. Any other value raises an index error, which the Catch below logs.
            lagreement = Split(s, "~:~")

            labAgreement.Text = lagreement(langCode).Replace(vbLf, vbNewLine)

        Catch ex As Exception
            ' The whole assembled string is added to the log message so the raw text can be
            ' checked when the lookup fails. The label then keeps whatever text it had before.
            writeError("frmAgreement_Load - " & ex.Message & vbNewLine & s, False)
        End Try
    End Sub

    ''' <summary>
    ''' Cancel and Accept behave the same way: each only hides the form and leaves it alive for
    ''' reuse, so callers cannot tell from this class which button was pressed.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        MyBase.Hide()
    End Sub

    Private Sub btnAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAccept.Click
        MyBase.Hide()
    End Sub
End Class
