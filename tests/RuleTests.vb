Imports System.Text

''' <summary>The rules that listing, converting and saving rest on.</summary>
Public Class RuleTests

    ''' <summary>
    ''' Each row gives a file's bytes as spaced hex and the code page expected, where 0 means that
    ''' no encoding is found.
    ''' </summary>
    <Theory>
    <InlineData("EF BB BF 61", 65001)>
    <InlineData("FF FE 61 00", 1200)>
    <InlineData("FE FF 00 61", 1201)>
    <InlineData("FF FE 00 00 61 00 00 00", 12000)>
    <InlineData("00 00 FE FF 00 00 00 61", 12001)>
    <InlineData("48 65 6C 6C 6F 0D 0A", 20127)>
    <InlineData("E6 97 A5 E6 9C AC E8 AA 9E", 65001)>
    <InlineData("93 FA 96 7B 8C EA", 932)>
    <InlineData("C6 FC CB DC B8 EC", 51932)>
    <InlineData("1B 24 42 46 7C 4B 5C 1B 28 42", 50220)>
    <InlineData("41 01 02 42", 0)>
    Public Sub Encoding_is_detected_from_the_BOM_then_from_the_bytes(hex As String, codePage As Integer)
        ' The hex string is split on spaces, and each two-digit piece is parsed as one byte.
        Dim bytes As Byte() = hex.Split(" "c).Select(Function(b) System.Convert.ToByte(b, 16)).ToArray()
        ' BOM detection is tried first. If(a, b) calls byte-based detection only when the first
        ' returns Nothing, so a row it recognises never reaches the second detector.
        Dim found As Encoding = If(ConvText.cls_Encoding.fnc_DetectEncodingFromBOM(bytes), ConvText.cls_Encoding.fnc_DetectEncodingWithoutBOM(bytes))
        ' When neither detector finds an encoding, Nothing is compared as code page 0.
        Assert.Equal(codePage, If(found Is Nothing, 0, found.CodePage))
    End Sub

    <Fact>
    Public Sub Extensions_come_from_the_ticked_boxes_and_the_typed_list()
        Dim folder As String = Make_Folder()
        ' Only d.html matches a ticked box, and f.js and g.ts come from the typed "js;ts" list.
        ' e.css and the .txt files from Make_Folder must stay out because their boxes are
        ' unticked.
        For Each name In {"d.html", "e.css", "f.js", "g.ts"}
            File.WriteAllText(Path.Combine(folder, name), "foo")
        Next
        Ui.Run(Sub()
                   Show_Main()
                   With Forms.frm_Main
                       .txt_SelectedFolder.Text = folder
                       .chk_HTML.Checked = True
                       .txt_Input_Extensions.Text = "js;ts"
                       .btn_GetFiles.PerformClick()
                       ' AryExtention holds upper-cased extensions, with the ticked box first and
                       ' then the typed ones in typed order.
                       Assert.Equal({"HTML", "JS", "TS"}, .AryExtention)
                   End With
                   Dim grid As DataGridView = Forms.frm_FileList.dgv_FileList
                   ' The names are sorted before comparing, since the test does not fix the row
                   ' order.
                   Assert.Equal({"/d.html", "/f.js", "/g.ts"}, Enumerable.Range(0, grid.Rows.Count).Select(Function(i) CStr(grid(2, i).Value)).OrderBy(Function(n) n))
               End Sub)
    End Sub

    <Fact>
    Public Sub Line_breaks_are_told_apart()
        Dim folder As String = Make_Folder()
        Dim texts As New Dictionary(Of String, String) From {
            {"crlf.txt", "a" & vbCrLf & "b"}, {"cr.txt", "a" & vbCr & "b"}, {"lf.txt", "a" & vbLf & "b"}, {"none.txt", "ab"}}
        For Each t In texts
            File.WriteAllText(Path.Combine(folder, t.Key), t.Value)
        Next
        Ui.Run(Sub()
                   List_Files(folder)
                   Dim labels As New List(Of String)
                   For Each name In texts.Keys
                       Click_Cell(2, Row_Of(name))
                       labels.Add(Forms.frm_FileList.lbl_Msg_Encoding.Text)
                   Next
                   ' With no line break the label holds only the encoding name; otherwise the
                   ' break kind follows in brackets after four spaces.
                   Assert.Equal({"US-ASCII    [CR+LF]", "US-ASCII    [CR]", "US-ASCII    [LF]", "US-ASCII"}, labels)
               End Sub)
    End Sub

    <Fact>
    Public Sub Backup_number_follows_the_highest_one_of_the_day()
        Dim folder As String = Make_Folder()
        Dim today As String = Path.Combine(folder & "_Backup", Date.Now.ToString("yyyy-MM-dd"))
        ' Today's folder already has (1) and (3), so the next number is the highest plus one, 4,
        ' not the gap at 2.
        Directory.CreateDirectory(today)
        File.WriteAllText(Path.Combine(today, "a(1).txt"), "")
        File.WriteAllText(Path.Combine(today, "a(3).txt"), "")
        Ui.Run(Sub()
                   List_Files(folder)
                   Convert("a.txt")
                   Forms.frm_FileList.btn_Save.PerformClick()
               End Sub)
        Assert.Equal(Ascii_Text, File.ReadAllText(Path.Combine(today, "a(4).txt")))
    End Sub

    <Fact>
    Public Sub Convert_writes_a_Shift_JIS_file_back_in_Shift_JIS()
        Ui.Run(Sub()
                   List_Files(Make_Folder())
                   Convert("sjis.txt")
                   Dim temp As String = CStr(Forms.frm_FileList.dgv_FileList(6, Row_Of("sjis.txt")).Value)
                   ' The bytes are compared rather than the text, so the temp copy must be
                   ' Japanese_Text with foo replaced and CRLF kept, written in code page 932 like
                   ' its source.
                   Assert.Equal(Encoding.GetEncoding(932).GetBytes(Japanese_Text.Replace("foo", "BAZ") & vbCrLf), File.ReadAllBytes(temp))
               End Sub)
    End Sub

    <Fact>
    Public Sub Main_window_refuses_a_missing_folder_and_missing_extensions()
        Ui.Run(Sub()
                   Show_Main()
                   With Forms.frm_Main
                       ' The three presses are refused in turn for an empty folder, a folder that
                       ' does not exist (a fresh GUID path), and the existing temp folder with no
                       ' box ticked and the prompt in the typed box.
                       .txt_SelectedFolder.Text = ""
                       .chk_TXT.Checked = True
                       .btn_GetFiles.PerformClick()
                       .txt_SelectedFolder.Text = Path.Combine(Path.GetTempPath(), "convtext_missing_" & Guid.NewGuid().ToString("N"))
                       .btn_GetFiles.PerformClick()
                       .txt_SelectedFolder.Text = Path.GetTempPath()
                       .chk_TXT.Checked = False
                       .btn_GetFiles.PerformClick()
                   End With
                   Assert.Equal({"フォルダーを選択してください。", "指定されているは存在しません。",
                                 "１つ以上の拡張子にチェックするか、" & vbCr & "その他の拡張子を入力してください。"}, Ui.Messages)
                   Assert.False(Forms.frm_FileList.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub Convert_refuses_without_a_check_a_string_or_a_hit()
        Ui.Run(Sub()
                   List_Files(Make_Folder())
                   With Forms.frm_FileList
                       .cmb_Before.Text = "foo"
                       .cmb_After.Text = "BAZ"
                       ' The first press has nothing checked. The second has a.txt checked but an
                       ' empty Before. The third looks for "absent", which a.txt lacks, and gets
                       ' the combined no-check-or-no-hit message.
                       .btn_Convert.PerformClick()
                       Click_Cell(1, Row_Of("a.txt"))
                       .cmb_Before.Text = ""
                       .btn_Convert.PerformClick()
                       .cmb_Before.Text = "absent"
                       .btn_Convert.PerformClick()
                       Assert.Equal({"変換対象にチェックをいれてください。", "変換前の文字列を入力してください。",
                                     "選択欄にチェックが入っていないか、あるいは" & vbCr & "変換対象の文字が見つかりませんでした。"}, Ui.Messages)
                       ' After all three refusals, Save stays disabled.
                       Assert.False(.btn_Save.Enabled)
                   End With
               End Sub)
    End Sub

End Class
