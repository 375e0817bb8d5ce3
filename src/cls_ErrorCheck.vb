''' <summary>
''' Checks input before an action goes ahead. Each function shows a message box titled with the
''' form's caption, moves focus to the control to correct where there is one, and returns False.
''' True means every check in that function passed. The main-screen check tests, in order, that a
''' folder is given, that it exists and that an extension is chosen, so only the first failure is
''' reported.
''' </summary>
Public Class cls_ErrorCheck
    Inherits frm_Main

    ''' <summary>
    ''' OKボタンクリック時チェック（メイン画面用）
    ''' </summary>
    Public Function fnc_IsCheckOK_frm_Main() As Boolean

        If frm_Main.txt_SelectedFolder.Text = "" Then
            'フォルダー未選択
            MessageBox.Show("フォルダーを選択してください。", frm_Main.Text)
            frm_Main.btn_Select_Folder.Select()
            Return False
        End If
        If IO.Directory.Exists(frm_Main.txt_SelectedFolder.Text) = False Then
            'フォルダーが存在しない場合
            MessageBox.Show("指定されているは存在しません。", frm_Main.Text)
            frm_Main.btn_Select_Folder.Select()
            Return False
        End If

        '拡張子の確認
        With frm_Main
            ' The extension check fails only when all five boxes are unchecked and the input box
            ' is empty or still shows MsgInputPrompt. Any other text in the box passes here.
            If .chk_HTML.Checked = False And
                .chk_CSS.Checked = False And
                .chk_PHP.Checked = False And
                .chk_TXT.Checked = False And
                .chk_CSV.Checked = False Then
                If .txt_Input_Extensions.Text = .MsgInputPrompt Or .txt_Input_Extensions.Text = "" Then
                    MessageBox.Show("１つ以上の拡張子にチェックするか、" & vbCr &
                                    "その他の拡張子を入力してください。", .Text)
                    .chk_HTML.Select()
                    Return False
                End If
            End If
        End With

        Return True

    End Function

    ''' <summary>
    ''' OKボタンクリック時チェック（txt_Before）
    ''' </summary>
    Public Function fnc_IsCheckOK_txt_Before() As Boolean

        With frm_FileList

            If .cmb_Before.Text = "" Then
                MessageBox.Show("変換前の文字列を入力してください。", frm_FileList.Text)
                .cmb_Before.Select()
                Return False
            End If

        End With

        Return True

    End Function

    ''' <summary>
    ''' OKボタンクリック時チェック（txt_After）
    ''' </summary>
    Public Function fnc_IsCheckOK_txt_After() As Boolean

        With frm_FileList

            If .cmb_After.Text = "" Then
                MessageBox.Show("変換後の文字列を入力してください。", frm_FileList.Text)
                .cmb_After.Select()
                Return False
            End If

        End With

        Return True

    End Function

    ''' <summary>
    ''' dgv_FileListが選択されているかチェックする
    ''' </summary>
    Public Function fnc_IsRowSelected() As Boolean


        ' Fails when SelectedRows reports no fully selected row in dgv_FileList.
        If frm_FileList.dgv_FileList.SelectedRows.Count = 0 Then
            MessageBox.Show("一覧よりファイルを選択してください。", frm_FileList.Text)
            Return False
        End If

        Return True

    End Function


End Class
