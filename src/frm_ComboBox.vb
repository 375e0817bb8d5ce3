' Lets the user remove entries from one of frm_FileList's two combo boxes, either cmb_Before or
' cmb_After, as picked by CmbName before the form loads. On load it copies that list into
' cmb_BefreAfter and moves the form to the mouse position. Delete then removes the selected index
' from both the copy and the source list.
Imports System.Windows.Forms

Public Class frm_ComboBox
    ''' <summary>
    ''' Must be "Before" or "After" before the form loads; any other value leaves the list empty.
    ''' </summary>
    Public CmbName As String

    Private Sub frm_ComboBox_Load(sender As Object, e As EventArgs) Handles Me.Load

        'コンボボックスをクリア
        For i As Integer = 0 To cmb_BefreAfter.Items.Count - 1
            ' Always removes index 0, since the remaining items shift down after each removal.
            cmb_BefreAfter.Items.RemoveAt(0)
        Next

        '呼び出し先のコンボボックスを選択肢に加える
        Select Case CmbName
            Case "Before"
                lbl_CmbName.Text = "変換前の文字"
                Me.Location = MousePosition

                For i As Integer = 0 To frm_FileList.cmb_Before.Items.Count - 1
                    cmb_BefreAfter.Items.Add(frm_FileList.cmb_Before.Items(i))
                Next

            Case "After"
                lbl_CmbName.Text = "変換後の文字"
                Me.Location = MousePosition

                For i As Integer = 0 To frm_FileList.cmb_After.Items.Count - 1
                    cmb_BefreAfter.Items.Add(frm_FileList.cmb_After.Items(i))
                Next

        End Select

        If cmb_BefreAfter.Items.Count > 0 Then
            cmb_BefreAfter.SelectedIndex = 0
        End If

    End Sub


    Private Sub btn_Delete_Click(sender As Object, e As EventArgs) Handles btn_Delete.Click
        Dim Index As Integer
        Index = cmb_BefreAfter.SelectedIndex
        If Index < 0 Then
            Return
        End If
        ' The same Index is removed from the source list, which works only while both lists keep
        ' the same order; for example, deleting index 2 here also deletes source index 2.
        cmb_BefreAfter.Items.RemoveAt(Index)

        '呼び出し先のコンボボックスからも削除する
        Select Case CmbName
            Case "Before"
                frm_FileList.cmb_Before.Items.RemoveAt(Index)
            Case "After"
                frm_FileList.cmb_After.Items.RemoveAt(Index)
        End Select

        ' Reopens the list so more items can be deleted straight away.
        cmb_BefreAfter.DroppedDown = True

    End Sub

    Private Sub cmb_BefreAfter_DropDownClosed(sender As Object, e As EventArgs) Handles cmb_BefreAfter.DropDownClosed
        '項目が選択されている場合、ボタンにフォーカス
        If cmb_BefreAfter.SelectedIndex >= 0 Then
            ' Focus on the button lets a key press delete the item just picked.
            btn_Delete.Select()
        End If
    End Sub

End Class
