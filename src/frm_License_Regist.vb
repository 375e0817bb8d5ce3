''' <summary>
''' Collects a user's name, e-mail address, birth month and day, the computer name and a
''' 12-character license key typed into three 4-character boxes, and registers the license when that
''' key matches one derived from the other inputs. btn_Regist_Click drives the flow. prc_Check_Input
''' sets the shared Is_Input_OK flag, prc_Convert_LicenseKey builds Converted_LicenseKey through the
''' arySource and aryConverted arrays, and fnc_IsVerifyOK compares that key and the host name with
''' what was typed. Only on a match are the registry written, a notification mail sent by
''' prc_SendMail and the main forms unlocked. The combo-box and text-box handlers filter keystrokes,
''' fill the day list for the chosen month and upper-case the key boxes.
''' </summary>
Public Class frm_License_Regist


    ''' <summary>
    ''' Is_Input_OK is set to True by btn_Regist_Click and by prc_Check_Input, cleared on the first
    ''' invalid field, and read by btn_Regist_Click right after the check.
    ''' </summary>
    Private Is_Input_OK, Is_Ignore_Event As Boolean
    Private stringCnt As Integer
    ''' <summary>
    ''' Built by prc_Convert_LicenseKey and read by fnc_IsVerifyOK, the success message and
    ''' prc_SendMail, which splits it into three 4-character groups.
    ''' </summary>
    Private Converted_LicenseKey As String = ""
    ''' <summary>
    ''' Filled by fnc_IsVerifyOK from Dns.GetHostName and later written into the registration mail.
    ''' </summary>
    Private SystemHostName As String
    Private Regist_Date As String = ""

    ''' <summary>
    ''' Twelve slots, 0 to 11: arySource holds the raw key characters in input order and
    ''' aryConverted holds their converted form; both are fields, so they keep their values between
    ''' calls.
    ''' </summary>
    Private arySource(11) As String
    Private aryConverted(11) As String

    ''' <summary>
    ''' Indexed by month minus one, so month 3 gives index 2; each entry supplies three key
    ''' characters.
    ''' </summary>
    Dim ConvTbl_MonthName() As String = {"JAN", "FEB", "MAR", "APR", "MAY", "JUN", "JUL", "AUG", "SEP", "OCT", "NOV", "DES"}

    ''' <summary>
    ''' The greeting depends on whether a license is already held, while the status label and check
    ''' mark always start in the unregistered state.
    ''' </summary>
    Public Sub frm_License_Regist_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' ***** ライセンス登録状態のチェック *****
        If cls_Registry.fnc_IsLicenseHold Then
            lbl_msg.Text = "ライセンス 登録済み"
        Else
            lbl_msg.Text = "ライセンス購入時に入力した氏名・メールアドレス等を入力して下さい。"
        End If

        lbl_License_Status.Text = "未登録"
        pct_Check.Visible = False

        Me.WindowState = FormWindowState.Normal  '前に呼び出す処理 （アイコニファイ中だと Updateメソッドの復帰に時間がかかるのに対応）
        Me.ShowInTaskbar = False
        Me.TopMost = True       '最前面

    End Sub

    Private Sub btn_Regist_Click(sender As Object, e As EventArgs) Handles btn_Regist.Click

        Is_Input_OK = True

        ' Input must pass first because prc_Convert_LicenseKey calls CInt on the month and day
        ' boxes, which throws on empty text; prc_Check_Input rejects that case.
        prc_Check_Input()   ' 入力チェック

        If Is_Input_OK = False Then     '入力に誤りがあればスキップ
            Exit Sub
        End If

        ' 入力に問題が無ければ、ライセンスコードを正規化（変換）
        prc_Convert_LicenseKey()

        ' fnc_IsVerifyOK rebuilds the key itself, so the conversion above only refreshes the same
        ' fields; on a mismatch it has already updated the labels, and the form stays open.
        If fnc_IsVerifyOK() Then      ' 登録時の入力チェック
            ' The registry is written before the mail is sent, so a failed send in prc_SendMail
            ' does not undo the registration.
            cls_Registry.prc_Regist_License()  ' 入力内容に問題が無ければ レジストリに書き込み
            prc_SendMail()                      ' 新規ライセンス登録メールを送信
            frm_FileList.pnl_CheckBox_OnOff.Enabled = True

            With frm_Main
                .Text = "  " & frm_Main.App_Name & "   ver. " & frm_Main.App_Version & "   [ Licensed ]"
                .lbl_Msg_Bottom.Text = ""
                .grp_FolderLevel.Enabled = True
            End With
            MessageBox.Show("ライセンス情報が登録されました。" & vbCr & vbCr & "ユーザー名：     " & txt_Input_UserName_JP.Text & "  様" & vbCr & vbCr & "ライセンスキー： " & Converted_LicenseKey, frm_Main.App_Name & vbCr & vbCr & "どうもありがとうございました。（販売元）")

            lbl_License_Status.Text = "登録済み"        ' 登録終了情報を表示
            Me.Close()

            Exit Sub

        End If


    End Sub

    ' ***** ユーザー情報（氏名・メールアドレス等の入力情報）の入力チェック *****
    Private Sub prc_Check_Input()

        Is_Input_OK = True

        '***** ユーザー名（漢字・ひらがな・カタカナのレベルでチェック）
        Dim strTarget As String = Replace(txt_Input_UserName_JP.Text, " ", "")
        strTarget = Replace(strTarget, "　", "")

        ' Half-width and full-width spaces are removed before the length check, so a name must
        ' still have two characters without them; for example, "山 田" counts as 2.
        If Len(strTarget) <= 1 Then
            cls_MsgBox.disp_Err_Msg("ユーザー名が未入力、または１文字です。" & vbCr & vbCr & "姓名・２文字以上を入力して下さい。")
            Is_Input_OK = False
            Exit Sub
        Else            '漢字・ひらがな・カタカナ以外があればエラーメッセージ
            ' Each remaining character must satisfy cls_Functions.fnc_IsKanji; the first failure
            ' shows one message and stops the check.
            For ii = 0 To Len(strTarget) - 1
                If cls_Functions.fnc_IsKanji(strTarget.Substring(ii, 1)) = False Then
                    cls_MsgBox.disp_Err_Msg("ユーザー名に漢字・ひらがな・カタカナ以外が含まれています。" & vbCr & vbCr & "ユーザー名には漢字・ひらがな・カタカナを使って下さい。")
                    Is_Input_OK = False
                    Exit Sub
                End If
            Next
        End If

        ' ***** メールアドレスの形式を調査
        If txt_Input_MailAddress.Text.Contains("@") = False Then
            cls_MsgBox.disp_Err_Msg("メールアドレス（１行目）が正しくありません。" & vbCr & "見直して下さい。")
            Is_Input_OK = False
            Exit Sub

        ElseIf cls_Functions.fnc_IsValidEmail(txt_Input_MailAddress.Text) = False Then
            cls_MsgBox.disp_Err_Msg("メールアドレスが正しい形式ではありません。")
            Is_Input_OK = False
            Exit Sub

        Else
            ' Only emptiness is checked here, which is what keeps the later CInt calls on the
            ' month and day from seeing empty text.
            If cmb_Input_Birth_MM.Text = "" OrElse cmb_Input_Birth_DD.Text = "" Then
                cls_MsgBox.disp_Err_Msg("誕生の月・日が未入力です。" & vbCr & "ユーザー登録に必要なので必ず入力して下さい。")
                Is_Input_OK = False
                Exit Sub
            End If
        End If


    End Sub


    ' ***** 英数字に変換（４桁単位）したキー文字列を取得
    Private Sub prc_Convert_LicenseKey()

        Dim strWork, strConvKanji, strCode As String
        Dim tOffset, sourceCnt, ii, kk As Integer

        'プロジェクト名を使ったライセンス合わせ
        Select Case frm_Main.App_Name
            ' Each known application name picks a start offset of 0 to 3 into the e-mail address,
            ' so the same user inputs give a different key for each offset; names that share an
            ' offset share that start position.
            Case "CanChart Pro"
                tOffset = 0
            Case "DCP2 (DigiCamPartner2)"
                tOffset = 1
            Case "ALiS"
                tOffset = 2
            Case "GUI_VBoxManage"
                tOffset = 3
            Case "MultiWatch"
                tOffset = 0
            Case "DontSleep"
                tOffset = 1
            Case "ConvText"
                tOffset = 2
            ' An unknown name shows an error, opens frm_SendMail with the name in its memo and
            ' returns, leaving Converted_LicenseKey as it was.
            Case Else
                MessageBox.Show("システムエラーです。" & vbCr & "販売元までご連絡ください。")
                frm_SendMail.txt_Memo.Text = "【システムエラー】ConvText" & vbCr & vbLf & " --- prc_Convert_LicenseKey ---" & vbCr & vbLf & "frm_Main.AppName = " & frm_Main.App_Name
                frm_SendMail.ShowDialog()
                Exit Sub
        End Select


        ' ソース（入力文字列）から英数値を抜き出し、 "A" ～ "Z", "0" ～ "9" のパターンを探す
        sourceCnt = 0
        For ii = tOffset To txt_Input_MailAddress.Text.Length - 1
            If sourceCnt = 4 Then
                Exit For
            End If
            strCode = txt_Input_MailAddress.Text.Substring(ii, 1).ToUpper
            If strCode >= "A" AndAlso strCode <= "Z" OrElse
                strCode >= "0" AndAlso strCode <= "9" Then
                arySource(sourceCnt) = cls_Functions.fnc_Conv_AlphaNumeric(strCode)    ' 英数１文字に変換
                sourceCnt += 1
            End If

        Next

        ' 漢字文字を16進文字列 に変換
        strWork = cls_Functions.fnc_Conv_Hex(txt_Input_UserName_JP.Text)

        ' The first four characters of the hex form of the name fill the next slots; Substring
        ' throws if fnc_Conv_Hex returns fewer than four.
        For ii = 0 To 3
            arySource(sourceCnt) = strWork.Substring(ii, 1)
            sourceCnt += 1
        Next

        '' 誕生の月を取得。 1月なら "JAN"、2月なら"FEB"というように、12種類の変換テーブルを参照
        strConvKanji = ConvTbl_MonthName(CInt(cmb_Input_Birth_MM.Text) - 1)
        ' Month 3 selects "MAR" and adds M, A and R, so with four e-mail characters the slots
        ' reach index 10.
        For ii = 0 To 2
            arySource(sourceCnt) = strConvKanji.Substring(ii, 1)       '変換した値を３セクションに分けて、配列sourceに追加
            sourceCnt += 1
        Next

        ' aryConv　すべてのソースを再変換
        For kk = 0 To 10
            ' Slots 0 to 10 go through fnc_Conv_AlphaNumeric once more; the e-mail characters were
            ' already converted once when they were stored.
            aryConverted(kk) = cls_Functions.fnc_Conv_AlphaNumeric(arySource(kk))
        Next

        ' aryConv()の 最後に生年月日の項目を追加 .. 数値 1～31 と、出力テーブルの組み合わせが変換リスト
        aryConverted(11) = cls_Functions.ConvTbl_AlphaNumeric(CInt(cmb_Input_Birth_DD.Text) - 1, 1)

        ' 変換キーの文字列を生成
        Converted_LicenseKey = ""
        ' Concatenates the twelve slots in order; the last one comes from the day, so day 15 reads
        ' row 14, column 1 of ConvTbl_AlphaNumeric.
        For kk = 0 To 11
            Converted_LicenseKey &= aryConverted(kk)
        Next

    End Sub

    ' ***** 変換済みキーと入力されたライセンスキーが同じなら、間違いないと判定
    Private Function fnc_IsVerifyOK() As Boolean

        Dim strInput As String


        ' The three boxes are joined without separators; the handlers at the end of the form
        ' upper-case them before this comparison.
        strInput = txt_Input_Key1.Text & txt_Input_Key2.Text & txt_Input_Key3.Text

        ' Rebuilds the expected key so this function does not depend on an earlier call.
        prc_Convert_LicenseKey()

        ' コンピュータ名を取得
        SystemHostName = System.Net.Dns.GetHostName()

        ' 入力されたデータが一致するか？
        If strInput = Converted_LicenseKey And txt_Input_HostName.Text.ToUpper = SystemHostName.ToUpper Then
            ' Both the key and the host name must match; the host name comparison ignores case
            ' because both sides are upper-cased.
            pct_Check.Visible = True

            lbl_msg.Text = "ライセンスキーが正しく入力されました！"
            lbl_msg.ForeColor = Color.Blue
            Return True
        Else
            pct_Check.Visible = False
            lbl_msg.Text = "入力された値が正しくありません。ご確認下さい。"
            lbl_msg.ForeColor = Color.Red

            ' On failure, focus returns to the first key box so the user can retype.
            lbl_License_Status.Text = "未登録"
            txt_Input_Key1.Select()
            Return False
        End If

    End Function

    ''' <summary>
    ''' Sends one plain-text, high-priority registration notice over an authenticated SMTP
    ''' connection with SSL on port 587; the message and client are disposed in Finally whether or
    ''' not the send succeeds.
    ''' </summary>
    Private Sub prc_SendMail()

        Dim cMailMsg As New System.Net.Mail.MailMessage
        Dim cSmtp As New System.Net.Mail.SmtpClient
        Dim asm As System.Reflection.Assembly = System.Reflection.Assembly.GetExecutingAssembly()
        Dim vrs As Version = asm.GetName().Version
        Dim key1, key2, key3 As String


        ' Regist_Date is stored in a field and used in both the subject and the body.
        Regist_Date = Format(Date.Now, "yyyy-MM-dd hh:mm")

        ' Substring throws unless the key has at least 12 characters; for example, ABCD1234WXYZ
        ' becomes ABCD, 1234 and WXYZ, which are joined with hyphens in the body.
        key1 = Converted_LicenseKey.Substring(0, 4)
        key2 = Converted_LicenseKey.Substring(4, 4)
        key3 = Converted_LicenseKey.Substring(8, 4)

        With cMailMsg
            ' 送信元メールアドレスの設定
            .From = New System.Net.Mail.MailAddress("sender@vendor.example", frm_Main.App_Name & " ライセンス登録者")
            ' 送信先のメールアドレスの設定
            .To.Add("support@vendor.example")

            ' メールの優先度
            .Priority = System.Net.Mail.MailPriority.High

            ' 件名
            .Subject = "【★ " & frm_Main.App_Name & " ライセンス登録 ★】 " & Regist_Date & " ： " & txt_Input_UserName_JP.Text & " 様"

            ' メールの本文
            .IsBodyHtml = False

            .Body = "【★ " & frm_Main.App_Name & " ライセンス登録 ★】" & vbCr &
                    "----------------------------------------" & vbCr &
                    "ユーザー名      : " & txt_Input_UserName_JP.Text & vbCr &
                    "メールアドレス  : " & txt_Input_MailAddress.Text & vbCr &
                    "誕生日（月日）  : " & cmb_Input_Birth_MM.Text & "月 " & cmb_Input_Birth_DD.Text & "日" & vbCr &
                   "コンピュータ名  : " & SystemHostName & vbCr &
                   "ライセンスキー  : " & key1 & "-" & key2 & "-" & key3 & vbCr &
                   "ライセンス登録日: " & Regist_Date & vbCr &
                   "----------------------------------------" & vbCr &
                   "■ 上の情報をＤＢに登録して下さい。"

        End With


        ' Timeout is in milliseconds, so Send gives up after 15 seconds.
        With cSmtp
            ' 送信に使うSMTPメールサーバーの設定 & サーバーへのログイン設定
            .Host = "mail.vendor.example"      ' SMTPメールサーバー
            ' サーバーのポート番号
            .Port = 587

            '　暗号化
            .EnableSsl = True

            ' サーバーへのアクセス方法(ネットワーク上のSMTPサーバーを利用)
            .DeliveryMethod = System.Net.Mail.SmtpDeliveryMethod.Network

            ' 既定の資格情報は使用しない
            .UseDefaultCredentials = False

            ' サーバーの認証を受ける
            .Credentials = New System.Net.NetworkCredential("sender@vendor.example", "YOUR_SMTP_PASSWORD")

            ' タイムアウトの時間
            .Timeout = 15000

        End With


        Try
            ' メール送信(SmtpClient.Send 実行､メール送信)
            cSmtp.Send(cMailMsg)

        Catch ex As Exception
            ' A failed send only sets error flags on the other forms and shows a message; the
            ' exception is not rethrown, so btn_Regist_Click carries on after this call.
            frm_Main.IsErrorExist = True
            frm_SendMail.is_Environment_Exit = False
            cls_MsgBox.disp_Err_Msg("メール送信ができませんでした。" & vbCr & "お手数ですが、次のアドレス宛にご連絡下さい。" & vbCr & vbCr & "support@vendor.example")

        Finally
            ' リソースの解放
            cMailMsg.Dispose()
            cSmtp.Dispose()
        End Try

    End Sub

    ' ***** 月を選択した後に、日を選択
    Private Sub ComboBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmb_Input_Birth_MM.KeyPress, cmb_Input_Birth_DD.KeyPress

        ' Lets through only digit characters and backspace; every other character is swallowed by
        ' setting Handled.
        If (e.KeyChar < ChrW(Keys.D0) OrElse ChrW(Keys.D9) < e.KeyChar) AndAlso e.KeyChar <> ChrW(Keys.Back) Then
            '0～9と、バックスペースキー以外の時は、イベントをキャンセルする()
            e.Handled = True
        End If
    End Sub


    ' ***** 月が入力されたら、該当月の日数を取得
    Private Sub cmb_Birth_MM_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb_Input_Birth_MM.SelectedIndexChanged
        ' Rebuilds the day list whenever a month is picked from the list.
        prc_Store_cmb_Birth_DD()

    End Sub

    ' ***** キー入力されたら逐次チェック
    Private Sub cmb_Birth_MM_TextUpdate(sender As Object, e As EventArgs) Handles cmb_Input_Birth_MM.TextUpdate

        ' The empty case is skipped so deleting the text raises no error; an out-of-range month
        ' only warns and leaves the text as typed.
        If cmb_Input_Birth_MM.Text.Length > 0 Then
            If CInt(cmb_Input_Birth_MM.Text) >= 1 And CInt(cmb_Input_Birth_MM.Text) <= 12 Then
                prc_Store_cmb_Birth_DD()
            Else
                cls_MsgBox.disp_Err_Msg("月は１～１２の範囲でなければなりません。")
            End If

        End If

    End Sub


    ''' <summary>
    ''' Refills the day list with 29, 30 or 31 entries for the month in the month box; February
    ''' always gets 29 because no year is entered.
    ''' </summary>
    Private Sub prc_Store_cmb_Birth_DD()

        Is_Ignore_Event = True

        ' Clearing first keeps the list from growing on each month change.
        cmb_Input_Birth_DD.Items.Clear()   '配列クリア

        Select Case CInt(cmb_Input_Birth_MM.Text)
            Case 2  ' February
                For di As Integer = 1 To 29    'ひとまず閏年で配列作成
                    cmb_Input_Birth_DD.Items.Add(di.ToString)
                Next
            Case 4, 6, 9, 11 ' April, June, September, November
                For di As Integer = 1 To 30
                    cmb_Input_Birth_DD.Items.Add(di.ToString)
                Next
            Case Else
                For di As Integer = 1 To 31
                    cmb_Input_Birth_DD.Items.Add(di.ToString)
                Next

        End Select
        Is_Ignore_Event = False

    End Sub
    ' ***** キー入力されたら逐次チェック
    Private Sub cmb_Birth_DD_TextUpdate(sender As Object, e As EventArgs) Handles cmb_Input_Birth_DD.TextUpdate

        ' The test compares strings, not numbers, against "1" and "31", and it only warns without
        ' clearing the text.
        If cmb_Input_Birth_DD.Text >= "1" And cmb_Input_Birth_DD.Text <= "31" Then
            ' OKだから何もしない
        Else
            cls_MsgBox.disp_Err_Msg("日は１～３１の範囲でなければなりません。")
        End If
    End Sub

    Private Sub TextBox_Key_KeyDown(sender As Object, e As KeyEventArgs) Handles txt_Input_Key1.KeyDown, txt_Input_Key2.KeyDown, txt_Input_Key3.KeyDown

        ' スペースキーだけは、どうしても入力されてしまうのでイベントをキャンセルする
        If e.KeyCode = System.Windows.Forms.Keys.Space Then
            ' Setting Handled cancels the space key in all three key boxes.
            e.Handled = True
        End If

    End Sub


    ' ***** キーを入力されるたびに、すべてのボックスに値が入っているか確認（そのときはすべて大文字に変換も実行）
    Private Sub txt_Input_Key_TextChanged(sender As Object, e As EventArgs) Handles txt_Input_Key1.TextChanged, txt_Input_Key2.TextChanged, txt_Input_Key3.TextChanged

        ' ライセンスキーのボックスに値が入っており（4桁x3ボックス＝１２桁ならば）
        If txt_Input_Key1.Text.Length = 4 And txt_Input_Key2.Text.Length = 4 And txt_Input_Key3.Text.Length = 4 Then
            ' Upper-casing runs only when all three boxes hold four characters; each assignment
            ' raises TextChanged again, and the nested call finds the text already upper-case.
            txt_Input_Key1.Text = txt_Input_Key1.Text.ToUpper
            txt_Input_Key2.Text = txt_Input_Key2.Text.ToUpper
            txt_Input_Key3.Text = txt_Input_Key3.Text.ToUpper
        Else
            ' Any box not yet at four characters hides the check mark and resets the status to
            ' unregistered.
            pct_Check.Visible = False
            lbl_License_Status.Text = "未登録"
        End If
    End Sub

    ''' <summary>
    ''' Leaving a key box upper-cases it even when the boxes are not all full, so partial entries
    ''' are normalised too.
    ''' </summary>
    Private Sub txt_Input_Key1_Leave(sender As Object, e As EventArgs) Handles txt_Input_Key1.Leave
        txt_Input_Key1.Text = txt_Input_Key1.Text.ToUpper
    End Sub

    Private Sub txt_Input_Key2_Leave(sender As Object, e As EventArgs) Handles txt_Input_Key2.Leave
        txt_Input_Key2.Text = txt_Input_Key2.Text.ToUpper

    End Sub

    Private Sub txt_Input_Key3_Leave(sender As Object, e As EventArgs) Handles txt_Input_Key3.Leave
        txt_Input_Key3.Text = txt_Input_Key3.Text.ToUpper
    End Sub
End Class
