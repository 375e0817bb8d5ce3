''' <summary>
''' Builds frm_Main.AryExtention, the extension list that cls_DGV checks each file against. It
''' clears the list and the shared write position idx, then appends the text of each checked box in
''' a fixed order, then the typed entries. Both private steps write at idx and advance it, so they
''' must run in that order after the reset.
''' </summary>
Public Class cls_Array
    Inherits frm_Main

    Dim idx As Integer = 0

    ''' <summary>
    ''' frm_Mainの拡張子保管用変数（AryExtension）に必要な拡張子を設定する
    ''' </summary>
    Public Sub prc_Store_AryExtention()

        ' Restarts at 0 with an empty list so each call rebuilds it from the first slot.
        idx = 0
        frm_Main.AryExtention = New String() {}
        prc_Store_CheckBox_Ext()
        prc_Store_Input_Ext()

    End Sub

    ''' <summary>
    ''' チェックしたCHECKBOXの値を配列に保管する
    ''' </summary>
    Private Sub prc_Store_CheckBox_Ext()

        With frm_Main

            If .chk_HTML.Checked = True Then
                ' When HTML is checked it is the first entry and idx is 0, so a fresh one-element
                ' array is made. Every later box grows the array by one with ReDim Preserve.
                .AryExtention = New String(idx) {}          '基本的にはプロパティなのでRedim使わす実行時に配列要素数と状態が変化する為
                .AryExtention(idx) = .chk_HTML.Text
                idx += 1
            End If
            If .chk_CSS.Checked = True Then
                ReDim Preserve .AryExtention(idx) '配列の要素数を加算する
                .AryExtention(idx) = .chk_CSS.Text
                idx += 1
            End If
            If .chk_PHP.Checked = True Then
                ReDim Preserve .AryExtention(idx) '配列の要素数を加算する
                .AryExtention(idx) = .chk_PHP.Text
                idx += 1
            End If
            If .chk_TXT.Checked = True Then
                ReDim Preserve .AryExtention(idx) '配列の要素数を加算する
                .AryExtention(idx) = .chk_TXT.Text
                idx += 1
            End If
            If .chk_CSV.Checked = True Then
                ReDim Preserve .AryExtention(idx) '配列の要素数を加算する
                .AryExtention(idx) = .chk_CSV.Text
                idx += 1
            End If

        End With

    End Sub

    ''' <summary>
    ''' 蘭に入力された拡張子を配列に保管する
    ''' </summary>
    Private Sub prc_Store_Input_Ext()

        ' Only half-width spaces are removed. cls_DGV compares the file's uppercased extension
        ' with "." plus each entry, so typed entries are uppercased and match only when given
        ' without a leading dot.
        Dim wkExt As String = frm_Main.txt_Input_Extensions.Text.Replace(Space(1), "")

        If wkExt.Length = 0 Then Exit Sub

        With frm_Main

            If wkExt.Contains(";") = False Then
                ';が含まれていない場合（拡張子一つのみ、又はセミコロンを付け忘れの場合）
                ReDim Preserve .AryExtention(idx) '配列の要素数を加算する
                .AryExtention(idx) = wkExt.ToUpper
            Else
                Dim wkPosi As Integer
                Dim wkstrExt As String

                ' A final ";" is added so the loop also emits the last segment. "js; ts" becomes
                ' "js;ts;" and gives "JS" then "TS". Empty segments, as in "js;;ts", are stored as
                ' empty strings.
                If wkExt.Substring(wkExt.Length - 1, 1) <> ";" Then
                    wkExt = wkExt + ";"
                End If

                wkPosi = 0
                For i = 0 To wkExt.Length - 1
                    If wkExt.Substring(i, 1) = ";" Then
                        wkstrExt = wkExt.Substring(wkPosi, i - wkPosi).ToUpper
                        ReDim Preserve .AryExtention(idx) '配列の要素数を加算する
                        .AryExtention(idx) = wkstrExt
                        idx += 1
                        wkPosi += wkstrExt.Length + 1
                    End If
                Next
            End If

        End With

    End Sub

End Class
