' Shows the standard message boxes, each with a fixed Japanese caption and icon, and turns a
' Yes/No answer into a Boolean.
Option Explicit On
Public Class cls_MsgBox : Inherits ConvText.frm_Main

    Public Sub New()
    End Sub

    ''' <summary>
    ''' The rc argument is overwritten on both branches, so its passed value never reaches the
    ''' result; only a Yes click returns True.
    ''' </summary>
    Public Function disp_YesNo_Msg(ByVal msg As String, Optional ByVal rc As Boolean = False) As Boolean
        Dim ans As DialogResult = DialogResult.No

        ans = MessageBox.Show(msg, "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If ans = DialogResult.Yes Then
            rc = True
        Else
            rc = False
        End If
        Return rc
    End Function

    Public Sub disp_Err_Msg(ByVal msg As String)
        MessageBox.Show(msg, "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    Public Sub disp_Info_Msg(ByVal msg As String)
        MessageBox.Show(msg, "情報", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Public Sub disp_Pro_Only_Msg()
        MessageBox.Show("この機能は「プロフェッショナル版」でご利用頂けます。" & ControlChars.Cr &
                        "あしからずご了承下さい。",
                        "情報", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

End Class
