Imports System.Text

''' <summary>What the file list does, through the main window and the list as the program joins them.</summary>
Public Class FileListTests

    ''' <summary>
    ''' xUnit makes a new instance of the class for each test, so every test gets its own fresh
    ''' folder from Make_Folder holding a.txt, sjis.txt, utf8.txt and b.dat.
    ''' </summary>
    Private ReadOnly Folder As String = Make_Folder()

    <Fact>
    Public Sub Lists_the_matching_files_with_their_encodings_and_temp_copies()
        ' bin.txt ends in .txt, so with only TXT ticked the list holds four rows (a, sjis, utf8,
        ' bin) and b.dat is left out; bin.txt's encoding cell is expected to stay empty.
        File.WriteAllBytes(Path.Combine(Folder, "bin.txt"), {&H41, &H1, &H42})
        Ui.Run(Sub()
                   List_Files(Folder)
                   Dim grid As DataGridView = Forms.frm_FileList.dgv_FileList
                   Assert.True(Forms.frm_FileList.Visible)
                   Assert.Equal(4, grid.Rows.Count)
                   Assert.Null(grid(3, Row_Of("bin.txt")).Value)
                   ' Column 3 holds the encoding's web name, column 9 its display name and column
                   ' 6 the path of a temp copy that must equal the original byte for byte before
                   ' any conversion.
                   Dim expected = {({"a.txt", "us-ascii", "US-ASCII"}), ({"sjis.txt", "iso-2022-jp", "Japanese (Shift-JIS)"}), ({"utf8.txt", "utf-8", "Unicode (UTF-8)"})}
                   For Each e In expected
                       Dim row As Integer = Row_Of(e(0))
                       Assert.Equal(e(1), grid(3, row).Value)
                       Assert.Equal(e(2), grid(9, row).Value)
                       Assert.Equal(File.ReadAllBytes(Path.Combine(Folder, e(0))), File.ReadAllBytes(CStr(grid(6, row).Value)))
                   Next

                   ' Listing a one-file folder replaces the rows, after which
                   ' prc_Clear_dgv_FileList must leave the grid with no rows.
                   Dim one As String = Path.Combine(Folder, "one")
                   Directory.CreateDirectory(one)
                   File.WriteAllText(Path.Combine(one, "a.txt"), Ascii_Text)
                   List_Files(one)
                   Forms.cls_DGV.prc_Clear_dgv_FileList()
                   Assert.Equal(0, Forms.frm_FileList.dgv_FileList.Rows.Count)
               End Sub)
    End Sub

    <Fact>
    Public Sub Shows_a_clicked_file_with_its_encoding_line_break_and_character_count()
        Ui.Run(Sub()
                   List_Files(Folder)
                   ' Clicking the name column (2) shows the file with its LF kept, the name as
                   ' listed with its leading slash, the encoding with the break kind, and the
                   ' character count.
                   Click_Cell(2, Row_Of("utf8.txt"))
                   With Forms.frm_FileList
                       Assert.Equal(Japanese_Text & vbLf, .rtx_FileContents.Text)
                       Assert.Equal("/utf8.txt", .lbl_FileName.Text)
                       Assert.Equal("Unicode (UTF-8)    [LF]", .lbl_Msg_Encoding.Text)
                       ' Japanese_Text is eight kanji and kana, a space and foo, which makes 12
                       ' characters, so the trailing LF is not counted.
                       Assert.Equal("( 12 文字）", .lbl_CharCnt.Text)
                   End With

                   ' After bin.txt is rewritten and listed again, a click on it must fail to
                   ' display: the last message box is the refusal, and the list form is expected
                   ' to close with the main window left showing.
                   File.WriteAllBytes(Path.Combine(Folder, "bin.txt"), {&H41, &H1, &H2, &H42})
                   List_Files(Folder)
                   Click_Cell(2, Row_Of("bin.txt"))
                   Assert.Contains("ファイルを表示できません。", Ui.Messages.Last())
                   Assert.False(Forms.frm_FileList.Visible)
                   Assert.True(Forms.frm_Main.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub Without_a_licence_one_file_stays_checked_and_select_all_is_disabled()
        Ui.Run(Sub()
                   List_Files(Folder)
                   Dim grid As DataGridView = Forms.frm_FileList.dgv_FileList
                   ' Column 1 is the check box. Ticking sjis.txt after a.txt must move the single
                   ' allowed check rather than add a second one, and clicking utf8.txt's name only
                   ' shows that file.
                   Click_Cell(1, Row_Of("a.txt"))
                   Click_Cell(1, Row_Of("sjis.txt"))
                   Click_Cell(2, Row_Of("utf8.txt"))
                   Assert.Equal(False, grid(1, Row_Of("a.txt")).Value)
                   Assert.Equal(True, grid(1, Row_Of("sjis.txt")).Value)
                   Assert.Equal("1 個 選択", Forms.frm_FileList.lbl_CheckedCnt.Text)
                   Assert.False(Forms.frm_FileList.pnl_CheckBox_OnOff.Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub Preview_counts_the_before_and_after_strings_in_the_shown_file()
        Ui.Run(Sub()
                   List_Files(Folder)
                   Click_Cell(2, Row_Of("a.txt"))
                   With Forms.frm_FileList
                       .cmb_Before.Text = "foo"
                       ' The preview counts in the shown file; Ascii_Text holds foo twice on its
                       ' second line, so the count is 2.
                       .btn_Prev_Before.PerformClick()
                       Assert.Equal("[ foo ] が" & vbCr & "2 個、見つかりました。", .lbl_Msg_Preview.Text)
                       .cmb_After.Text = "BAZ"
                       ' BAZ does not occur in a.txt before any conversion, so the after-preview
                       ' reports it not found.
                       .btn_Prev_After.PerformClick()
                       Assert.Equal("[ BAZ ] は" & vbCr & "見つかりませんでした。", .lbl_Msg_Preview.Text)
                   End With
               End Sub)
    End Sub

    <Fact>
    Public Sub Convert_replaces_in_the_checked_file_while_another_file_is_shown()
        Ui.Run(Sub()
                   List_Files(Folder)
                   ' Conversion follows the check box, not the shown file. a.txt's temp copy gets
                   ' both foo replaced, while utf8.txt's copy keeps its text even though it is
                   ' displayed.
                   Convert("a.txt", shown:="utf8.txt")
                   Dim grid As DataGridView = Forms.frm_FileList.dgv_FileList
                   Assert.Equal("Hello world" & vbCrLf & "BAZ bar BAZ", File.ReadAllText(CStr(grid(6, Row_Of("a.txt")).Value)))
                   Assert.Equal(Japanese_Text & vbLf, File.ReadAllText(CStr(grid(6, Row_Of("utf8.txt")).Value)))
                   ' The summary counts one file and two replacements in total, and Save is
                   ' enabled after the hit.
                   Assert.StartsWith("1 個のファイルで 合計 2 個の", Forms.frm_FileList.lbl_Msg_Conv_Save.Text)
                   Assert.True(Forms.frm_FileList.btn_Save.Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub Save_backs_up_the_original_by_date_and_number_then_overwrites_it()
        ' Backups go to a sibling folder named after the listed one plus _Backup, in a subfolder
        ' for today's date as yyyy-MM-dd.
        Dim today As String = Path.Combine(Folder & "_Backup", Date.Now.ToString("yyyy-MM-dd"))
        Ui.Run(Sub()
                   List_Files(Folder)
                   Convert("a.txt")
                   Forms.frm_FileList.btn_Save.PerformClick()
                   ' Saving copies the original into today's folder as a(1).txt, then overwrites
                   ' a.txt with the converted text and disables Save again.
                   Assert.Equal(Ascii_Text, File.ReadAllText(Path.Combine(today, "a(1).txt")))
                   Assert.Equal("Hello world" & vbCrLf & "BAZ bar BAZ", File.ReadAllText(Path.Combine(Folder, "a.txt")))
                   Assert.False(Forms.frm_FileList.btn_Save.Enabled)

                   ' a.txt is restored and the cycle repeated, so the second backup of the same
                   ' day must be numbered (2).
                   File.WriteAllText(Path.Combine(Folder, "a.txt"), Ascii_Text)
                   List_Files(Folder)
                   Convert("a.txt")
                   Forms.frm_FileList.btn_Save.PerformClick()
                   Assert.Equal(Ascii_Text, File.ReadAllText(Path.Combine(today, "a(2).txt")))
               End Sub)
    End Sub

    <Fact>
    Public Sub Replacement_history_is_kept_across_openings_and_deleted_through_the_combo_box_form()
        Dim entry As String = "h" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim history As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "AppData", "Local", "ConvText")
        Ui.Run(Sub()
                   List_Files(Folder)
                   With Forms.frm_FileList
                       .cmb_Before.Text = entry
                       ' Leaving each combo box adds its text to that box's history, and closing
                       ' the list form is expected to write Before.txt and After.txt in the
                       ' history folder.
                       Leave(.cmb_Before)
                       .cmb_After.Text = entry & "_after"
                       Leave(.cmb_After)
                       .Close()
                   End With
                   Assert.Contains(entry, File.ReadAllLines(Path.Combine(history, "Before.txt")))
                   Assert.Contains(entry & "_after", File.ReadAllLines(Path.Combine(history, "After.txt")))

                   List_Files(Folder)
                   Dim before As ComboBox = Forms.frm_FileList.cmb_Before
                   Assert.Contains(entry, before.Items.Cast(Of String))
                   ' The queued answer runs on the combo box form that a right click on cmb_Before
                   ' opens. It selects the entry and presses delete, which must drop the entry
                   ' from that form's list at once.
                   Ui.Answer(Sub(dialog)
                                 Dim list As ComboBox = Forms.frm_ComboBox.cmb_BefreAfter
                                 list.SelectedIndex = list.Items.IndexOf(entry)
                                 Forms.frm_ComboBox.btn_Delete.PerformClick()
                                 Assert.DoesNotContain(entry, list.Items.Cast(Of String))
                             End Sub)
                   Click(before, MouseButtons.Right)
                   Assert.Contains("　コンボボックス項目 削除", Ui.Messages)
                   ' The deletion must also reach cmb_Before, and closing the list then rewrites
                   ' Before.txt without the entry.
                   Assert.DoesNotContain(entry, before.Items.Cast(Of String))
                   Forms.frm_FileList.Close()
                   Assert.DoesNotContain(entry, File.ReadAllLines(Path.Combine(history, "Before.txt")))
               End Sub)
    End Sub

    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub Settings_are_written_at_close_and_read_at_start(listClosedFirst As Boolean)
        ' Both close orders are tried. Whichever form closes last, the main window's ticked CSV
        ' box and the list's font size must both be read back.
        Ui.Run(Sub()
                   List_Files(Folder)
                   Forms.frm_Main.chk_CSV.Checked = True
                   Forms.frm_FileList.rtx_FileContents.Font = New Drawing.Font("IPAGothic", 15.0!)
                   If listClosedFirst Then Forms.frm_FileList.Close()
                   Forms.frm_Main.Close()
                   If Not listClosedFirst Then Forms.frm_FileList.Close()
                   ' Reload re-reads the stored settings, so what Show finds comes from what
                   ' closing wrote rather than from memory.
                   Settings.Reload()

                   Forms.frm_Main.Show()
                   Assert.Equal(Folder, Forms.frm_Main.txt_SelectedFolder.Text)
                   ' TXT stays ticked from List_Files and HTML stays unticked from Show_Main, so
                   ' unchanged boxes must come back as well as the changed one.
                   Assert.True(Forms.frm_Main.chk_TXT.Checked)
                   Assert.True(Forms.frm_Main.chk_CSV.Checked)
                   Assert.False(Forms.frm_Main.chk_HTML.Checked)
                   Assert.Equal(15.0!, Forms.frm_FileList.rtx_FileContents.Font.Size)
               End Sub)
    End Sub

    <Fact>
    Public Sub Manual_window_opens_with_the_manual_address()
        Ui.Run(Sub()
                   Show_Main()
                   Forms.frm_Main.btn_Help.PerformClick()
                   Assert.True(Forms.frm_WebBrowser.Visible)
                   Assert.Equal("http://vendor.example/software/manual/ConvText/00_Manual_ConvText.html", Forms.frm_WebBrowser.lbl_URI.Text)
                   ' With no earlier page, going back shows one message box, which is the only
                   ' message recorded since Show_Main cleared the list.
                   Forms.frm_WebBrowser.btn_Browser_GoBack.PerformClick()
                   Assert.Equal({"前のページはありません"}, Ui.Messages)
                   Forms.frm_WebBrowser.Close()
               End Sub)
    End Sub

End Class
