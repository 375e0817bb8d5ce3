Imports System.Text

''' <summary>
''' The mail form sends to the stand-in for the vendor's mail server, which the README's command
''' starts before the tests (stubs/start_mail_server.sh) and which keeps each message in Kept_In.
''' </summary>
Public Class MailTests

    ''' <summary>
    ''' The mail server writes each received message here as an .eml file, and the tests find their
    ''' own messages by a unique mark in the memo.
    ''' </summary>
    Private Const Kept_In As String = "/tmp/convtext-mail"

    ''' <summary>Shows the mail form as its callers do, fills it in, presses 送信 and lets further steps run.</summary>
    Private Shared Sub Send(name As String, address As String, local As String, domain As String, memo As String, ParamArray then_ As Action())
        Ui.Messages.Clear()
        ' The answer is queued before ShowDialog, which blocks until the Ui timer finds the modal
        ' form and posts this answer to it; each later step changes fields and presses 送信 again.
        Ui.Answer(Sub(dialog)
                      With Forms.frm_SendMail
                          .txt_UserName.Text = name
                          .txt_address_1.Text = address
                          .txt_Address_2_A.Text = local
                          .txt_Address_2_B.Text = domain
                          .txt_Memo.Text = memo
                          .btn_Send.PerformClick()
                          For Each step_ In then_
                              step_()
                              .btn_Send.PerformClick()
                          Next
                      End With
                  End Sub)
        Forms.frm_SendMail.ShowDialog()
    End Sub

    ''' <summary>The kept messages whose text holds the mark, with a base64 body decoded.</summary>
    Private Shared Function Kept(mark As String) As String()
        ' Every kept .eml is decoded and searched, so the mark, which holds a fresh GUID, is what
        ' ties a message to one run.
        Return Directory.GetFiles(Kept_In, "*.eml").Select(Function(f) Decode(File.ReadAllText(f))).Where(Function(m) m.Contains(mark)).ToArray()
    End Function

    Private Shared Function Decode(message As String) As String
        ' The message is split at the first blank line only (limit 2), with headers before it and
        ' the body after. Only a body whose headers say base64 is decoded, as UTF-8, so the
        ' Japanese memo can be matched; any other message is returned unchanged.
        Dim parts As String() = message.Split({vbCrLf & vbCrLf}, 2, StringSplitOptions.None)
        If Not parts(0).Contains("Content-Transfer-Encoding: base64") Then Return message
        Return parts(0) & vbCrLf & vbCrLf & Encoding.UTF8.GetString(System.Convert.FromBase64String(parts(1)))
    End Function

    <Fact>
    Public Sub Mail_form_sends_to_the_vendor_with_a_copy_to_the_sender()
        Dim mark As String = "問い合わせ " & Guid.NewGuid().ToString("N")
        Ui.Run(Sub() Send("山田太郎", "taro@example.com", "taro", "example.com", mark))
        Dim messages As String() = Kept(mark)
        Assert.Single(messages)
        ' There are two envelope recipients: the vendor's fixed address and the address typed in
        ' the form, which makes the copy to the sender.
        Assert.Contains("X-Envelope-To: from_user@bravelor.com", messages(0))
        Assert.Contains("X-Envelope-To: taro@example.com", messages(0))
        Assert.Contains("質問・要望：" & mark, messages(0))
        Assert.Equal({"　北窓舎への連絡", "北窓舎にメールを送信しました。" & vbCr & "ユーザー様にも CC でメールが届きます。" & vbCr & vbCr & "ご連絡いただき、ありがとうございました。"}, Ui.Messages)
    End Sub

    <Fact>
    Public Sub Mail_form_refuses_an_empty_field_a_mismatch_and_an_invalid_address()
        Dim mark As String = "refused " & Guid.NewGuid().ToString("N")
        Ui.Run(Sub()
                   With Forms.frm_SendMail
                       ' The first press has an empty name. The second has the name filled but the
                       ' second address's domain differs. In the third, both addresses agree as
                       ' taro@example but lack a dot in the domain.
                       Send("", "taro@example.com", "taro", "example.com", mark,
                            Sub()
                                .txt_UserName.Text = "山田太郎"
                                .txt_Address_2_B.Text = "example.org"
                            End Sub,
                            Sub()
                                .txt_address_1.Text = "taro@example"
                                .txt_Address_2_B.Text = "example"
                            End Sub)
                   End With
               End Sub)
        Assert.Equal({"　北窓舎への連絡",
                      "未入力の項目があります。" & vbCr & "すべての項目に入力してください。",
                      "メールアドレスが不一致です。" & vbCr & "同じ内容を入力してください。",
                      "有効なメールアドレスではありません。" & vbCr & "入力された内容を見直してください。"}, Ui.Messages)
        ' All three presses are refused, so no kept message carries this mark.
        Assert.Empty(Kept(mark))
    End Sub

End Class
