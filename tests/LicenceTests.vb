''' <summary>Licence ordering and registration, tried from the refusing side: no test makes a key or holds a licence.</summary>
Public Class LicenceTests

    ''' <summary>
    ''' frm_License_Regist puts this text in lbl_msg when the key check fails; one test expects it
    ''' and another expects that it is absent.
    ''' </summary>
    Private Const Wrong_Key_Message As String = "入力された値が正しくありません。ご確認下さい。"

    <Fact>
    Public Sub Order_hands_the_mail_form_a_memo_with_the_fee_computer_and_birthday()
        ' The values are copied into locals because the answers run inside the dialogs, while the
        ' assertions run after Ui.Run returns.
        Dim fee As String = Nothing, host As String = Nothing, memo As String = Nothing
        Ui.Run(Sub()
                   Show_Main()
                   Ui.Answer(Sub(order)
                                 With Forms.frm_License_Order
                                     fee = .lbl_Fee.Text
                                     host = .lbl_HostName.Text
                                     ' With only the month chosen, 注文 must raise the
                                     ' missing-birthday box and keep the form open; the second
                                     ' press, with the day set, hands the memo on to frm_SendMail.
                                     .cmb_Input_Birth_MM.SelectedItem = "4"
                                     .btn_Order.PerformClick()
                                     .cmb_Input_Birth_DD.SelectedItem = "15"
                                     .btn_Order.PerformClick()
                                 End With
                             End Sub)
                   ' This second answer goes to frm_SendMail, which btn_Order opens with
                   ' ShowDialog, and it reads the memo before the form closes.
                   Ui.Answer(Sub(mail) memo = Forms.frm_SendMail.txt_Memo.Text)
                   Forms.frm_Main.btn_Order.PerformClick()
               End Sub)
        ' Ui records dialog titles as well as message texts, so the order is the order form's
        ' title, the refusal, then the mail form's title.
        Assert.Equal({"　ライセンス注文", "誕生の月・日が未入力です。" & vbCr & "ライセンスキーの作成に必要なので必ず入力して下さい。", "　北窓舎への連絡"}, Ui.Messages)
        Assert.Equal("1,000 円", fee)
        Assert.Equal(Net.Dns.GetHostName(), host)
        Assert.Contains("1,000 円", memo)
        Assert.Contains(host, memo)
        Assert.Contains("4月 15日", memo)
    End Sub

    ''' <summary>Opens the registration form from the main window and fills it in.</summary>
    Private Shared Sub Register(name As String, address As String, month As String, day As String, ParamArray then_ As Action())
        Show_Main()
        ' The answer is queued before btn_Regist opens the form modally. It fills every field and
        ' presses 登録, then each step changes something and presses again, so each step sees the
        ' form as the earlier steps left it.
        Ui.Answer(Sub(dialog)
                      With Forms.frm_License_Regist
                          .txt_Input_UserName_JP.Text = name
                          .txt_Input_MailAddress.Text = address
                          .cmb_Input_Birth_MM.SelectedItem = month
                          .cmb_Input_Birth_DD.SelectedItem = day
                          .txt_Input_HostName.Text = Net.Dns.GetHostName()
                          ' The three key parts are fixed letters; with the host name filled
                          ' correctly, the key is what is refused.
                          .txt_Input_Key1.Text = "AAAA"
                          .txt_Input_Key2.Text = "BBBB"
                          .txt_Input_Key3.Text = "CCCC"
                          .btn_Regist.PerformClick()
                          For Each step_ In then_
                              step_()
                              .btn_Regist.PerformClick()
                          Next
                      End With
                  End Sub)
        Forms.frm_Main.btn_Regist.PerformClick()
    End Sub

    <Fact>
    Public Sub Registration_with_a_wrong_key_is_refused_and_no_licence_is_held()
        Dim shown As String = Nothing
        Ui.Run(Sub()
                   Register("山田太郎", "taro@example.com", "4", "15")
                   shown = Forms.frm_License_Regist.lbl_msg.Text
               End Sub)
        Assert.Equal(Wrong_Key_Message, shown)
        ' Only the title is recorded, so a wrong key goes to lbl_msg and not to a message box.
        Assert.Equal({"　ライセンス登録"}, Ui.Messages)
        Assert.False(Forms.cls_Registry.fnc_IsLicenseHold())
    End Sub

    <Fact>
    Public Sub Registration_refuses_bad_names_addresses_and_a_missing_birthday()
        Dim shown As String = Nothing
        Ui.Run(Sub()
                   With Forms.frm_License_Regist
                       ' The steps are: a one-character name, a name with Latin letters, an
                       ' address without @, one with a doubled @, and finally a changed month,
                       ' after which the birthday is expected to be reported missing.
                       Register("山", "taro@example.com", "4", "15",
                                Sub() .txt_Input_UserName_JP.Text = "山田Taro",
                                Sub()
                                    .txt_Input_UserName_JP.Text = "山田太郎"
                                    .txt_Input_MailAddress.Text = "taro.example.com"
                                End Sub,
                                Sub() .txt_Input_MailAddress.Text = "taro@@example.com",
                                Sub()
                                    .txt_Input_MailAddress.Text = "taro@example.com"
                                    .cmb_Input_Birth_MM.SelectedItem = "5"
                                End Sub)
                       shown = .lbl_msg.Text
                   End With
               End Sub)
        Assert.Equal({"　ライセンス登録",
                      "ユーザー名が未入力、または１文字です。" & vbCr & vbCr & "姓名・２文字以上を入力して下さい。",
                      "ユーザー名に漢字・ひらがな・カタカナ以外が含まれています。" & vbCr & vbCr & "ユーザー名には漢字・ひらがな・カタカナを使って下さい。",
                      "メールアドレス（１行目）が正しくありません。" & vbCr & "見直して下さい。",
                      "メールアドレスが正しい形式ではありません。",
                      "誕生の月・日が未入力です。" & vbCr & "ユーザー登録に必要なので必ず入力して下さい。"},
                     Ui.Messages)
        ' Each of these refusals is expected before the key is judged, so lbl_msg never gets the
        ' wrong-key text.
        Assert.NotEqual(Wrong_Key_Message, shown)
    End Sub

    ''' <summary>
    ''' Cases accepted are a plus tag with subdomains, a bracketed IP literal and a non-ASCII
    ''' domain; cases refused are empty, a doubled dot in the local part, a domain without a dot,
    ''' and an overlong domain label.
    ''' </summary>
    <Theory>
    <InlineData("taro@example.com", True)>
    <InlineData("taro.yamada+order@mail.example.co.jp", True)>
    <InlineData("taro@[192.0.2.1]", True)>
    <InlineData("taro@例え.jp", True)>
    <InlineData("", False)>
    <InlineData("taro..yamada@example.com", False)>
    <InlineData("taro@example", False)>
    <InlineData("taro@aaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaa.com", False)>
    Public Sub Mail_address_rule(address As String, valid As Boolean)
        Dim result As Boolean
        Ui.Run(Sub() result = Forms.cls_Functions.fnc_IsValidEmail(address))
        Assert.Equal(valid, result)
    End Sub

End Class
