' A form that collects a name, an email address typed twice (once whole, once as local part and
' domain in separate boxes) and a message, then mails the message by SMTP. btn_Send_Click runs
' three checks in order: every field filled, the whole address equal to the two halves joined by
' "@", and fnc_IsValidEmail. fnc_IsValidEmail converts the domain with IdnMapping through
' fnc_DomainMapper before applying a format regex. fnc_DomainMapper reports a failed conversion
' through the shared is_Invalid_Address field, which fnc_IsValidEmail resets before each check.
' Only when all checks pass does the form show a waiting label, send through prc_Send_Mail and
' close.
Imports System.Text.RegularExpressions
Imports System.Globalization
Imports System.Threading

Public Class frm_SendMail
    ''' <summary>
    ''' Set by fnc_DomainMapper when IdnMapping rejects a domain, because a match evaluator can only
    ''' return a string; fnc_IsValidEmail reads it after the replace.
    ''' </summary>
    Dim is_Invalid_Address As Boolean = False
    Public is_Environment_Exit As Boolean

    Private Sub btn_Send_Click(sender As Object, e As EventArgs) Handles btn_Send.Click

        ' On any failed check the form shows an error, focuses the first address box and exits, so
        ' nothing is sent.
        If IsDBNull(txt_UserName.Text) OrElse txt_UserName.Text = "" OrElse
            IsDBNull(txt_address_1.Text) OrElse txt_address_1.Text = "" OrElse
            IsDBNull(txt_Address_2_A.Text) OrElse txt_Address_2_A.Text = "" OrElse
            IsDBNull(txt_Address_2_B.Text) OrElse txt_Address_2_B.Text = "" OrElse
            IsDBNull(txt_Memo.Text) OrElse txt_Memo.Text = "" Then

            cls_MsgBox.disp_Err_Msg("未入力の項目があります。" & vbCr &
                              "すべての項目に入力してください。")
            txt_address_1.Select()
            Exit Sub
        End If

        If txt_address_1.Text <> txt_Address_2_A.Text & "@" & txt_Address_2_B.Text Then
            cls_MsgBox.disp_Err_Msg("メールアドレスが不一致です。" & vbCr &
                              "同じ内容を入力してください。")
            txt_address_1.Select()
            Exit Sub
        End If

        If fnc_IsValidEmail(txt_address_1.Text) = False Then
            cls_MsgBox.disp_Err_Msg("有効なメールアドレスではありません。" & vbCr &
                              "入力された内容を見直してください。")
            txt_address_1.Select()
            Exit Sub
        End If

        lbl_Msg.Text = "メールを送信中です。10秒ほどお待ちください。"
        lbl_Msg.Visible = True

        ' Repaints so the label appears before the blocking Send call holds the UI thread.
        Me.Refresh()

        If IsDBNull(txt_Memo.Text) Then txt_Memo.Text = ""

        prc_Send_Mail()

        ' Closes after success and failure alike, because prc_Send_Mail catches its own
        ' exceptions.
        Me.Close()

    End Sub

    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Both objects are disposed in Finally whatever Send does.
    ''' </summary>
    Public Sub prc_Send_Mail()
        Dim Msg As New System.Net.Mail.MailMessage()
        Dim Mail As New System.Net.Mail.SmtpClient()

        With Msg
            ' The user's own address is both sender and CC, so the user gets a copy.
            .From = New System.Net.Mail.MailAddress(txt_address_1.Text, txt_UserName.Text)
            .To.Add("from_user@bravelor.com")
            .CC.Add(txt_address_1.Text)
            .Priority = System.Net.Mail.MailPriority.High
            .IsBodyHtml = False
            ' The subject joins frm_Main.App_Name, today's date as year-month-day, and the user's
            ' name.
            .Subject = "【 " & frm_Main.App_Name & " 質問・要望】 " & Format(Now(), "yyyy-MM-dd") &
                " ： " & txt_UserName.Text & " 様"
            .Body = "【 " & frm_Main.App_Name & " 連絡】" & vbCr &
                 "----------------------------------------" & vbCr &
                 "お名前　　：" & txt_UserName.Text & " 様" & vbCr &
                 "質問・要望：" & txt_Memo.Text
        End With

        With Mail
            .Host = "mail.bravelor.com"
            .Port = 587
            ' On port 587, SmtpClient with EnableSsl upgrades the connection through STARTTLS; the
            ' timeout is 15 seconds.
            .EnableSsl = True
            .DeliveryMethod = System.Net.Mail.SmtpDeliveryMethod.Network
            .UseDefaultCredentials = False
            .Credentials = New System.Net.NetworkCredential(
                                  "<SMTP_USER>", "<SMTP_PASSWORD>")
            .Timeout = 15000
        End With

        Try
            Mail.Send(Msg)

            cls_MsgBox.disp_Info_Msg("北窓舎にメールを送信しました。" & vbCr &
                                       "ユーザー様にも CC でメールが届きます。" & vbCr & vbCr &
                                       "ご連絡いただき、ありがとうございました。")
        Catch w As Exception
            cls_MsgBox.disp_Err_Msg("メール送信ができませんでした。" & vbCr &
                                       "お手数ですが、次のアドレス宛にご連絡ください。" & vbCr &
                                       "from_user@bravelor.com")
        Finally
            Msg.Dispose()
            Mail.Dispose()
        End Try

    End Sub
    ''' <summary>
    ''' Returns False for null or empty input, on either regex timeout, or when the domain could not
    ''' be mapped.
    ''' </summary>
    Public Function fnc_IsValidEmail(ByVal strIn As String) As Boolean
        is_Invalid_Address = False

        If String.IsNullOrEmpty(strIn) Then
            Return False
        End If

        ' Use IdnMapping class to convert Unicode domain names.
        Try
            strIn = Regex.Replace(strIn,
                  "(@)(.+)$", AddressOf fnc_DomainMapper,
                  RegexOptions.None, TimeSpan.FromMilliseconds(200))
        Catch e As RegexMatchTimeoutException
            Return False
        End Try

        If is_Invalid_Address Then
            Return False
        End If

        ' Return true if strIn is in valid e-mail format.
        Try
            ' Accepts a quoted local part, or one that starts and ends with a letter or digit and
            ' has no consecutive dots. The domain must be a bracketed dotted-number literal or
            ' dotted labels ending in a 2 to 17 character label, with case ignored.
            Return Regex.IsMatch(strIn,
                  "^(?("")(""[^""]+?""@)|(([0-9a-z]((\.(?!\.))|[-!#\$%&'\*\+/=\?\^`\{\}\|~\w])*)(?<=[0-9a-z])@" &
                  "))" & "(?(\[)(\[(\d{1,3}\.){3}\d{1,3}\])|(([0-9a-z][-\w]*[0-9a-z]*\.)+[a-z0-9]" &
                        "{2,17}))$",
                  RegexOptions.IgnoreCase, TimeSpan.FromMilliseconds(250))
        Catch e As RegexMatchTimeoutException
            Return False
        End Try
    End Function
    Private Function fnc_DomainMapper(ByVal match As Match) As String
        ' IdnMapping class with default property values.
        Dim idn As New IdnMapping()
        Dim domainName As String = match.Groups(2).Value

        Try
            domainName = idn.GetAscii(domainName)
        Catch e As ArgumentException
            is_Invalid_Address = True
        End Try

        ' Rebuilds "@" plus the domain; if conversion failed, the original domain is returned
        ' unchanged.
        Return match.Groups(1).Value + domainName
    End Function

    Private Sub frm_SendMail_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lbl_Msg.Visible = False
        ' KeyPreview lets the form's KeyDown see keys before the focused control.
        Me.KeyPreview = True
        AddHandler Me.KeyDown, AddressOf frm_SendMail_KeyDown

        Me.WindowState = FormWindowState.Normal
        Me.ShowInTaskbar = False
        Me.TopMost = True

    End Sub

    Private Sub frm_SendMail_KeyDown(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            ' Enter moves focus forward and Shift+Enter moves it backward; Handled stops the Enter
            ' from reaching the control.
            Me.ProcessTabKey(Not e.Shift)
            e.Handled = True
        End If
    End Sub

    Private Sub txt_address_1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt_address_1.KeyPress
        ' Typed spaces are discarded in all three address boxes.
        If e.KeyChar = " " Then
            e.Handled = True
        End If
    End Sub
    Private Sub txt_Address_2_A_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt_Address_2_A.KeyPress
        If e.KeyChar = " " Then
            e.Handled = True
        End If
    End Sub
    Private Sub txt_Address_2_B_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt_Address_2_B.KeyPress
        If e.KeyChar = " " Then
            e.Handled = True
        End If
    End Sub
    Private Sub btn_Send_MouseEnter(sender As Object, e As EventArgs) Handles btn_Send.MouseEnter
        ' The hover colour is restored to WhiteSmoke on MouseLeave.
        btn_Send.BackColor = Color.Yellow
    End Sub

    Private Sub btn_Send_MouseLeave(sender As Object, e As EventArgs) Handles btn_Send.MouseLeave
        btn_Send.BackColor = Color.WhiteSmoke
    End Sub

    Private Sub btn_Cancel_MouseEnter(sender As Object, e As EventArgs) Handles btn_Cancel.MouseEnter
        btn_Cancel.BackColor = Color.Pink
    End Sub

    Private Sub btn_Cancel_MouseLeave(sender As Object, e As EventArgs) Handles btn_Cancel.MouseLeave
        btn_Cancel.BackColor = Color.WhiteSmoke
    End Sub

End Class
