' Sets up dgv_FileList and fills it with the entries of frm_Main.AryFileName whose extension
' appears in frm_Main.AryExtention, one row per file. Each row holds the full path, a path
' relative to the selected folder, a depth-first sort key, and the encoding and BOM state found
' through cls_Encoding. prc_Store_dgv_FileList writes each new row at its own counter idx. That
' index matches the row made by Rows.Add only when prc_Clear_dgv_FileList has emptied the grid and
' prc_Prepare_dgv_FileList has turned off the new-row placeholder. Rows are added hidden, then
' sorted and numbered.
Imports System.IO

Public Class cls_DGV
    Inherits frm_FileList

    ''' <summary>
    ''' コントロールの設定を行う
    ''' </summary>
    Public Sub prc_Prepare_dgv_FileList()

        ' Columns are addressed by fixed indexes 0 to 9, so the grid must already have at least
        ' ten columns. Only column 1 (set to False per row) and column 2 (the relative path) stay
        ' visible.
        With frm_FileList.dgv_FileList

            'DataGridViewの列ヘッダーの高さを変更できないようにする
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            '列ヘッダーの高さを変更する
            .ColumnHeadersHeight = 36
            'セルの高さを変更する
            .RowTemplate.Height = 32
            'ユーザーに行の追加をさせない
            .AllowUserToAddRows = False
            '複数行の同時選択
            .MultiSelect = False
            '行の背景色を設定する
            .AlternatingRowsDefaultCellStyle.BackColor = Color.LightCyan
            'セルを選択
            .SelectionMode = DataGridViewSelectionMode.CellSelect
            '行ヘッダーの表示
            .RowHeadersVisible = True
            '行ヘッダーの幅の指定
            .RowHeadersWidth = 60
            '行ヘッダーの文字配置
            .RowHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            'ヘッダーの背景色を設定するためには視覚効果を無効にする必要がある
            .EnableHeadersVisualStyles = False
            '列ヘッダーの背景色を設定する
            .ColumnHeadersDefaultCellStyle.BackColor = Color.Gainsboro
            '行ヘッダーの背景色を設定する
            .RowHeadersDefaultCellStyle.BackColor = Color.Gainsboro

            For i = 0 To .Columns.Count - 1
                .Columns(i).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            Next

            '列の幅を自動的に調整する
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill

            .Columns(1).Width = 50
            .Columns(1).Frozen = True
            .Columns(2).FillWeight = 70
            .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            '0:ファイルパス
            .Columns(0).Visible = False
            '3:文字コード
            .Columns(3).Visible = False
            .Columns(4).Visible = False
            '5:全角スペース、空白、記号、数字
            .Columns(5).Visible = False
            '6:結果ファイル名
            .Columns(6).Visible = False
            '7:変換後のパス
            .Columns(7).Visible = False
            '8:BOM
            .Columns(8).Visible = False
            '9:エンコード
            .Columns(9).Visible = False

            'セルの文字色を設定する
            .Columns(1).DefaultCellStyle.ForeColor = Color.Red

        End With

    End Sub

    ''' <summary>
    ''' コントロールの設定を解除する
    ''' </summary>
    Public Sub prc_Clear_dgv_FileList()

        ' The row count is read once when the loop starts, and row 0 is removed that many times,
        ' so the grid ends empty.
        If frm_FileList.dgv_FileList.Rows.Count > 0 Then
            For i = 0 To frm_FileList.dgv_FileList.Rows.Count - 1
                frm_FileList.dgv_FileList.Rows.RemoveAt(0)
            Next
        End If

    End Sub

    Public Sub prc_Store_dgv_FileList()

        Dim wkExt As String = ""
        Dim idx As Integer = 0

        '該当するフォルダー配下のファイル名をdgv_FileListに格納する
        For i = 0 To frm_Main.AryFileName.Count - 1
            ' The extension is uppercased and keeps its dot, e.g. ".HTML", which is compared with
            ' "." plus each stored extension.
            wkExt = Path.GetExtension(frm_Main.AryFileName(i)).ToUpper() '拡張子
            '追加する拡張子に一致しているファイルのみを一覧に表示する
            For j = 0 To frm_Main.AryExtention.Length - 1
                If wkExt = "." + frm_Main.AryExtention(j) Then  '一致するものが存在した場合追加する
                    With frm_FileList.dgv_FileList
                        .Rows.Add()
                        .Item(0, idx).Value = frm_Main.AryFileName(i) 'ファイルパス
                        .Item(1, idx).Value = False
                        '2:表示用ファイルパス
                        .Item(2, idx).Value = .Item(0, idx).Value.ToString.Replace(frm_Main.txt_SelectedFolder.Text, "")
                        'エンコード設定
                        Dim fileFullPath As String = frm_FileList.dgv_FileList(0, idx).Value
                        ' Reads the whole file and fills columns 3, 8 and 9 of this row.
                        prc_Get_Encoding(fileFullPath, idx)
                        '5:表示用ファイルパス（ソート用、全角空白、空白、記号、数字の位置調整のため）
                        Dim wkCnt As Integer
                        ' The number of backslashes in the full path becomes the prefix of the
                        ' sort key. "C:\a\b.txt" has two, giving "2 C:\a\b.txt", so the sort on
                        ' column 5 groups files by depth before comparing paths.
                        wkCnt = (.Item(0, idx).Value.Length) - (.Item(0, idx).Value.Replace("\", "").Length)
                        frm_FileList.dgv_FileList(5, idx).Value = wkCnt & Space(1) & .Item(0, idx).Value
                        '7:空欄（処理用）
                        frm_FileList.dgv_FileList(7, idx).Value = False
                        '7：変換後のパスを設定
                        frm_FileList.dgv_FileList(7, idx).Value = ""
                        '行を非表示
                        .Rows(idx).Visible = False
                    End With
                    idx += 1
                    ' Stops at the first matching extension, so a file is added once even when the
                    ' same extension is stored twice.
                    Exit For
                End If
            Next
        Next

        With frm_FileList.dgv_FileList

            'ソート
            .Sort(.Columns(5), System.ComponentModel.ListSortDirection.Ascending)

            '行ヘッダーに表示する文字列を指定する
            For i = 0 To .Rows.Count - 1

                ' Headers are numbered after the sort so they follow the sorted order. The "#,0"
                ' format adds thousands separators, so row 1235 shows "1,235".
                .Rows(i).HeaderCell.Value = Format((i + 1), "#,0")

            Next

        End With

    End Sub

    ''' <summary>
    ''' 文字コードを取得する
    ''' </summary>
    Private Sub prc_Get_Encoding(ByVal orgFile As String, ByVal myRow As Integer)

        Dim bytes As Byte() = File.ReadAllBytes(orgFile)

        Dim encode As System.Text.Encoding = cls_Encoding.fnc_DetectEncodingFromBOM(bytes)

        ' With no BOM, the content check is tried and the row is marked BOM-less even if that
        ' check also returns Nothing. In that case the ?. operators leave columns 3 and 9 as
        ' Nothing.
        If encode Is Nothing Then
            encode = cls_Encoding.fnc_DetectEncodingWithoutBOM(bytes)
            '8:BOM無
            frm_FileList.dgv_FileList(8, myRow).Value = "無"
        Else
            '8:BOM有
            frm_FileList.dgv_FileList(8, myRow).Value = "有"
        End If

        '3:文字コード
        frm_FileList.dgv_FileList(3, myRow).Value = encode?.BodyName
        '9:エンコード
        frm_FileList.dgv_FileList(9, myRow).Value = encode?.EncodingName

    End Sub

End Class
