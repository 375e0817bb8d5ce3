''' <summary>
''' Shows the product name, the fee with thousands separators (1000 as "1,000 円") and this machine's
''' host name. On 注文 it refuses an empty birth month or day; otherwise it writes these values into
''' frm_SendMail's memo, shows that form modally and closes itself once the dialog returns.
''' </summary>
Public Class frm_License_Order

    Private Sub frm_License_Order_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        lbl_App_Name.Text = frm_Main.App_Name
        lbl_Fee.Text = Format(frm_Main.App_Fee, "#,0") & " 円"
        ' The computer name that frm_License_Regist checks at registration.
        lbl_HostName.Text = System.Net.Dns.GetHostName()

    End Sub

    ' ***** 注文内容をメール送信フォームに渡す（氏名・メールアドレスは送信フォームで入力）
    Private Sub btn_Order_Click(sender As Object, e As EventArgs) Handles btn_Order.Click

        If cmb_Input_Birth_MM.Text = "" OrElse cmb_Input_Birth_DD.Text = "" Then
            cls_MsgBox.disp_Err_Msg("誕生の月・日が未入力です。" & vbCr & "ライセンスキーの作成に必要なので必ず入力して下さい。")
            Exit Sub
        End If

        frm_SendMail.txt_Memo.Text = "【ライセンス注文】" & vbCrLf &
                "製品名          : " & lbl_App_Name.Text & vbCrLf &
                "ライセンス料金  : " & lbl_Fee.Text & vbCrLf &
                "コンピュータ名  : " & lbl_HostName.Text & vbCrLf &
                "誕生日（月日）  : " & cmb_Input_Birth_MM.Text & "月 " & cmb_Input_Birth_DD.Text & "日"
        frm_SendMail.ShowDialog()

        Me.Close()

    End Sub

    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        Me.Close()
    End Sub

End Class
