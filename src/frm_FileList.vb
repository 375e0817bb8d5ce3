' Shows a grid of text files with a checkbox per row, previews occurrences of a search string in a
' rich text box, replaces that string in every checked file and then backs up and saves the
' converted files. Rows carry per-file state in fixed columns: 1 is the check, 2 the shown name, 3
' the encoding name, 4 the line-ending label, 6 the file path, 7 the converted flag and 9 the
' encoding label. Clicking or selecting a row loads that file through prc_Show_FileContents.
' Convert must run before Save, because only it enables btn_Save and sets column 7, and Save only
' processes rows with both column 1 and column 7 set. frm_Main.IsIgnoreEvent is shared with the
' main form and lets code change controls without their handlers running.
Imports System.IO
Imports System.Text

Public Class frm_FileList

    Public TempFolder_Root As String
    Public TempFile_FullPath As String

    Public BackupFolder_Common As String
    Public BackupFolder_Today As String

    Private ConvSave As String
    ''' <summary>
    ''' Counters for the last conversion: files with at least one hit, hits in the current file or
    ''' preview, and hits over all files.
    ''' </summary>
    Private FileCnt As Integer
    Private HitCnt As Integer
    Private TotalCnt As Integer

    Private EncWithBOM As Encoding, EncWithoutBOM As Encoding

    Private Sub frm_FileList_Load(sender As Object, e As EventArgs) Handles Me.Load

        cls_MySettings.prc_Read_frm_FileList()
        ' The lists are cleared before cls_FileIO refills them, so items already in the combo
        ' boxes are not kept alongside the stored history.
        prc_Clear_ComboBox()
        cls_FileIO.prc_Decide_FilePath()
        cls_FileIO.prc_Store_To_ComboBox()

        frm_Main.prc_Location_FileList()
        prc_Initialize_Control()

        '6-2021
        'Print時のWidth、Heightとブラウザウィンドウの大きさが
        'あまりにも異なっている場合、プリント範囲外の画面が出力されてしまう
        'frm_Mainが小さいまま、ファイル一覧とテキストを終了してmain上のメニュー[ファイル一覧　＆ テキスト]で呼び出すと
        'ウィンドウが最大化されてしまう問題があるので、苦肉の策だがウィンドウサイズ変更させることで対策する
        Me.Size = New Size(Me.Width, Me.Height + 1)

    End Sub

    Private Sub prc_Initialize_Control()

        prc_Clear_Msg_Label()
        lbl_FileName.Text = ""
        lbl_CheckedCnt.Text = ""
        btn_Save.Enabled = False
        ' Without a license the check-all and uncheck-all panel is disabled, so only the
        ' single-row check in prc_CheckBox is available.
        If cls_Registry.fnc_IsLicenseHold Then
            pnl_CheckBox_OnOff.Enabled = True
        Else
            pnl_CheckBox_OnOff.Enabled = False '連動解除とかできると面倒なので
        End If

    End Sub

    Private Sub frm_FileList_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown

        '初期表示
        If dgv_FileList.Rows.Count > 0 Then
            dgv_FileList.ClearSelection()
            dgv_FileList(2, 0).Selected = True
            prc_Show_FileContents(0, CStr(dgv_FileList(6, 0).Value))
        End If

    End Sub


    Private Sub prc_Clear_ComboBox()
        cmb_Before.Items.Clear()
        cmb_After.Items.Clear()
    End Sub

    Private Sub frm_FileList_Resize(sender As Object, e As EventArgs) Handles Me.Resize

        ' A minimized form reports tiny sizes, and laying out the panels from them would give
        ' negative or useless sizes.
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub

        Dim Top_CaptionHeight As Integer = SystemInformation.CaptionHeight
        Dim labelWidth As Integer

        With pnl_Main
            .Location = New Point(Top_CaptionHeight, 0)
            .Size = New Size(Me.Width - 14, Me.Height - Top_CaptionHeight - StatusStrip1.Height - 10)
        End With

        dgv_FileList.Dock = DockStyle.Fill
        ' The splitter is placed at half the width, rounded by CInt; for example a width of 801
        ' gives 400.5, which rounds to 400.
        SplitContainer1.SplitterDistance = CInt(SplitContainer1.Width / 2)

        pnl_Bottom.Location = New Point(0, StatusStrip1.Top + 1)
        pnl_Bottom.Size = New Size(StatusStrip1.Width - 20, StatusStrip1.Height - 1)

        ' The preview message label is as wide as the "after" label and combo together, so the
        ' hit-count text lines up under them.
        labelWidth = lbl_After.Width + cmb_After.Width
        lbl_Msg_Preview.Size = New Size(labelWidth, 60)

    End Sub

    Private Sub frm_FileList_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Settings and the combo box histories, including entries added by the Leave handlers, are
        ' written back when the form closes.
        cls_MySettings.prc_Write_frm_FileList()
        cls_FileIO.prc_Write_From_ComboBox()
    End Sub

    Private Sub rbt_Check_All_CheckedChanged(sender As Object, e As EventArgs) Handles rbt_Check_All_On.CheckedChanged, rbt_Check_All_Off.CheckedChanged

        ' prc_CheckBox clears both radio buttons while this flag is set, so a single-row click
        ' does not check or uncheck every row.
        If frm_Main.IsIgnoreEvent Then Exit Sub
        Me.SuspendLayout()

        Dim cnt As Integer = 0

        ' Checking all also turns every name red, and the count shown equals the row count.
        ' Unchecking leaves cnt at 0.
        For i As Integer = 0 To dgv_FileList.Rows.Count - 1 Step 1
            If rbt_Check_All_On.Checked Then
                dgv_FileList(1, i).Value = True
                dgv_FileList(2, i).Style.ForeColor = Color.Red
                cnt += 1
            Else
                dgv_FileList(1, i).Value = False
                dgv_FileList(2, i).Style.ForeColor = Color.Black
            End If
        Next i

        lbl_CheckedCnt.Text = Format(cnt, "#,0") & " 個 選択"
        Me.ResumeLayout()

    End Sub

    Private Sub dgv_FileList_CellMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgv_FileList.CellMouseClick

        If frm_Main.IsIgnoreEvent Then Exit Sub

        ' The row and column come from CurrentCell rather than from the event arguments.
        Dim hitRow As Integer = dgv_FileList.CurrentCell.RowIndex
        Dim hitCol As Integer = dgv_FileList.CurrentCell.ColumnIndex
        If Not hitRow >= 0 Then Exit Sub

        prc_Show_FileContents(hitRow, CStr(dgv_FileList(6, hitRow).Value))

        ' Column 1 is the checkbox column. The value is toggled by hand in prc_CheckBox, then
        ' fnc_IsChecked refreshes the "selected" count label.
        If hitCol = 1 Then
            prc_CheckBox(hitRow)
            fnc_IsChecked()
        End If

        prc_Check_Color()

    End Sub

    Private Sub dgv_FileList_SelectionChanged(sender As Object, e As EventArgs) Handles dgv_FileList.SelectionChanged

        If frm_Main.IsIgnoreEvent Then Exit Sub

        Dim hitRow As Integer = dgv_FileList.CurrentRow.Index
        prc_Show_FileContents(hitRow, CStr(dgv_FileList(6, hitRow).Value))
        If IsDisposed Then Exit Sub   ' the file could not be shown and the list was closed
        prc_Check_Color()

        ' Column 4 was just filled by prc_Show_FileContents, so the line-ending label matches the
        ' file now loaded.
        lbl_Msg_Encoding.Text = CStr(dgv_FileList(9, hitRow).Value)
        If dgv_FileList(4, hitRow).Value <> "" Then
            lbl_Msg_Encoding.Text += "    [" & dgv_FileList(4, hitRow).Value & "]"
        End If

    End Sub


    '//////////////////////////////////////////////////////////////////////////////////////////////
    ' ファイルを選択したとき、またはカレントになった時に表示する
    '//////////////////////////////////////////////////////////////////////////////////////////////
    Public Sub prc_Show_FileContents(hitRow As Integer, fileName As String)

        Try

            ' The bytes are read first, so an unreadable path throws here and reaches the Catch
            ' before any grid cell is changed.
            Dim getBytes As Byte() = File.ReadAllBytes(fileName)

            ' The count and the colour reset below work on whatever rtx_FileContents holds after
            ' this call, and column 3 supplies the encoding name passed to it.
            cls_FileIO.prc_Read_File_Encoding(fileName, CStr(dgv_FileList(3, hitRow).Value))

            dgv_FileList(4, hitRow).Value = fnc_Detect_CRLF(fileName)

            lbl_FileName.Text = CStr(dgv_FileList(2, hitRow).Value)
            ' The count leaves out CR and LF characters, so line breaks do not add to the number
            ' of characters.
            Dim char_cnt As String = Format(fnc_GetCharacterCount(rtx_FileContents.Text), "#,0")
            lbl_CharCnt.Text = "( " & char_cnt & " 文字）"

            With rtx_FileContents
                Dim len As Integer = .Text.Length
                .Select(0, len)
                .SelectionColor = Color.Black
                .SelectionBackColor = Color.White
            End With

        Catch ex As Exception
            MessageBox.Show(ex.Message & vbCr &
                            "ファイルを表示できません。" & vbCr &
                            "テキストファイル以外が選択されているものと思われます。" & vbCr & vbCr &
                            "メイン画面で指定されている拡張子を調べてください。", Me.Text)

            ' Closing the form here is why callers check IsDisposed after this method returns.
            Me.Close()
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Every CR and LF is removed before the length is taken; for example "ab" &amp; vbCrLf &amp;
    ''' "c" counts as 3. An empty string returns 0 without calling Replace.
    ''' </summary>
    Private Function fnc_GetCharacterCount(contents As String) As Integer
        If contents.Length > 0 Then
            Return contents.Replace(vbCr, "").Replace(vbLf, "").Replace(vbCrLf, "").Length
        End If
        Return 0

    End Function

    Private Sub prc_CheckBox(hitRow As Integer)

        prc_Clear_Msg_Label()

        ' The flag keeps rbt_Check_All_CheckedChanged from running when the radio buttons are
        ' cleared. A single-row click means neither "all on" nor "all off" applies any more.
        frm_Main.IsIgnoreEvent = True
        rbt_Check_All_On.Checked = False
        rbt_Check_All_Off.Checked = False
        frm_Main.IsIgnoreEvent = False

        If cls_Registry.fnc_IsLicenseHold() Then
            lbl_Msg_Conv_Save.Text = ""
            lbl_Msg_Conv_Save.BackColor = Color.Transparent

            ' With a license the clicked row is simply toggled, and any number of rows can be
            ' checked.
            If dgv_FileList(1, hitRow).Value = True Then
                dgv_FileList(1, hitRow).Value = False
            Else
                dgv_FileList(1, hitRow).Value = True
            End If

        Else

            lbl_Msg_Conv_Save.Text = "ライセンスが登録されていないので、複数のチェックボックスを選択することはできません。"
            lbl_Msg_Conv_Save.ForeColor = Color.Red
            ' Without a license the clicked row is toggled and every other row is forced off, so
            ' at most one row is checked at a time.
            If dgv_FileList(1, hitRow).Value = True Then
                dgv_FileList(1, hitRow).Value = False
            Else
                dgv_FileList(1, hitRow).Value = True
            End If

            For i As Integer = 0 To dgv_FileList.Rows.Count - 1
                If Not i = hitRow Then
                    dgv_FileList(1, i).Value = False
                End If
            Next

        End If

    End Sub
    ''' <summary>
    ''' Name colours are rebuilt from the checkbox column over all rows: red for checked, black for
    ''' unchecked.
    ''' </summary>
    Private Sub prc_Check_Color()

        For i As Integer = 0 To dgv_FileList.Rows.Count - 1

            If dgv_FileList(1, i).Value = True Then ' 選択されている
                dgv_FileList(2, i).Style.ForeColor = Color.Red
            Else
                dgv_FileList(2, i).Style.ForeColor = Color.Black
            End If
        Next

    End Sub


    Private Function fnc_Detect_CRLF(filename As String) As String

        Dim sr As StreamReader

        ' The file is decoded with the system default code page no matter what encoding column 3
        ' names, because only the CR and LF characters matter here.
        sr = New StreamReader(filename, Encoding.Default)
        Dim AllContent As String = sr.ReadToEnd
        sr.Close()

        ' CR+LF is tested first because a CRLF file also contains a bare CR and a bare LF. Any
        ' file with at least one CRLF reports "CR+LF", and a file with no line break returns "".
        If AllContent.Contains(vbCrLf) Then

            Return "CR+LF"

        Else

            If AllContent.Contains(vbCr) Then

                Return "CR"

            ElseIf AllContent.Contains(vbLf) Then

                Return "LF"

            End If

        End If

        Return ""

    End Function

    Private Sub btn_Preview_Before_Click(sender As Object, e As EventArgs) Handles btn_Prev_Before.Click

        ' cls_ErrorCheck must accept the search text before any highlighting is done.
        If Not cls_ErrorCheck.fnc_IsCheckOK_txt_Before() Then Exit Sub
        prc_Set_Color("Before")
        prc_Disp_hitCnt(cmb_Before.Text, HitCnt)
    End Sub
    Private Sub btn_Preview_After_Click(sender As Object, e As EventArgs) Handles btn_Prev_After.Click

        If Not cls_ErrorCheck.fnc_IsCheckOK_txt_After() Then Exit Sub
        prc_Set_Color("After")
        prc_Disp_hitCnt(cmb_After.Text, HitCnt)
    End Sub

    Private Sub prc_Set_Color(BeforeAfter As String)

        Dim len As Integer = rtx_FileContents.Text.Length
        Dim text_len_before As Integer
        Dim strSearch As String = ""
        Dim i As Integer
        Dim x As Integer

        ' All earlier highlighting is cleared first, so only the matches of the current search
        ' stay coloured.
        With rtx_FileContents
            .Select(0, len)
            .SelectionColor = Color.Black
            .SelectionBackColor = Color.White
        End With

        i = 0
        x = 0

        ' The "After" preview searches for the replacement text, so after a conversion it shows
        ' where the new text landed.
        Select Case (BeforeAfter)
            Case Is = "Before"
                HitCnt = 0
                text_len_before = cmb_Before.Text.Length
                strSearch = cmb_Before.Text
            Case Is = "After"
                HitCnt = 0
                text_len_before = cmb_After.Text.Length
                strSearch = cmb_After.Text
        End Select


        ' Each search starts just past the previous match, so matches never overlap; for example
        ' "aa" in "aaa" gives one hit, at 0.
        Do
            i = rtx_FileContents.Text.IndexOf(strSearch, x)

            If i >= 0 Then
                HitCnt += 1
                rtx_FileContents.Select(i, text_len_before)
                rtx_FileContents.SelectionBackColor = Color.Pink
                rtx_FileContents.SelectionColor = Color.Red
                x = i + text_len_before
            Else
                Exit Do
            End If

        Loop

        prc_Disp_hitCnt(strSearch, HitCnt)
    End Sub
    ''' <summary>
    ''' Returns how many times rep occurs, taken from how much shorter source gets when every rep is
    ''' removed. For example, "abcab" with "ab" gives (5 - 1) / 2 = 2, and "aaaa" with "aa" gives (4
    ''' - 0) / 2 = 2, the same non-overlapping count as prc_Set_Color.
    ''' </summary>
    Public Function fnc_CountString(source As String, rep As String) As Integer

        Return CInt((source.Length - source.Replace(rep, "").Length) / rep.Length)

    End Function

    ''' <summary>
    ''' The hitCnt parameter hides the field of the same name, so the value shown is the one passed
    ''' in.
    ''' </summary>
    Private Sub prc_Disp_hitCnt(str As String, hitCnt As Integer)
        prc_Clear_Msg_Label()
        If hitCnt < 1 Then
            lbl_Msg_Preview.Text = "[ " & str & " ] は" & vbCr & "見つかりませんでした。"
        Else
            lbl_Msg_Preview.Text = "[ " & str & " ] が" & vbCr & Format(hitCnt, "#,0") & " 個、見つかりました。"
            lbl_Msg_Preview.BackColor = Color.Transparent
        End If

    End Sub

    Private Sub btn_Convert_Click(sender As Object, e As EventArgs) Handles btn_Convert.Click


        prc_Clear_Msg_Label()
        If Not cls_ErrorCheck.fnc_IsCheckOK_txt_Before() Then Exit Sub
        If Not cls_ErrorCheck.fnc_IsCheckOK_txt_After() Then Exit Sub
        ' fnc_IsChecked also refreshes the checked-count label before the loop starts.
        If Not fnc_IsChecked() Then
            MessageBox.Show("変換対象にチェックをいれてください。", Me.Text)
            Exit Sub
        End If

        FileCnt = 0
        HitCnt = 0
        TotalCnt = 0

        ' Unchecked rows are skipped. Each checked row is loaded into rtx_FileContents in turn, so
        ' the pane ends up showing the last checked file.
        For i As Integer = 0 To dgv_FileList.Rows.Count - 1
            If dgv_FileList(1, i).Value = False Then
                Continue For
            End If

            Try
                Dim Tempfile As String = CStr(dgv_FileList(6, i).Value)
                ' Each checked row's own temp file is loaded, then counted and replaced.
                prc_Show_FileContents(i, Tempfile)

                HitCnt = fnc_CountString(Me.rtx_FileContents.Text, Me.cmb_Before.Text)
                If HitCnt > 0 Then
                    ' Column 7 marks the row as converted, and btn_SaveFile_Click later saves only
                    ' rows with this flag set.
                    dgv_FileList(7, i).Value = True
                    TotalCnt += HitCnt
                    FileCnt += 1

                    With rtx_FileContents
                        ' VB Replace with default arguments compares exactly (case-sensitive) and
                        ' replaces every occurrence, which matches the count taken by
                        ' fnc_CountString.
                        .Text = Replace(rtx_FileContents.Text, cmb_Before.Text, cmb_After.Text)
                        .BackColor = Color.White
                        .ForeColor = Color.Black
                    End With

                    Dim StreamWriterObj As StreamWriter
                    Dim str As String = CStr(dgv_FileList(3, i).Value)
                    ' An empty encoding name falls back to the system default code page; any other is
                    ' written in the encoding that prc_Read_File_Encoding read it with.
                    If str = "" Then
                        ' Append is False, so the column 6 file is overwritten with the converted
                        ' text rather than added to.
                        StreamWriterObj = New StreamWriter(Tempfile, False, Encoding.Default)
                    Else
                        StreamWriterObj = New StreamWriter(Tempfile, False, cls_FileIO.fnc_Get_Encoding(str))
                    End If
                    StreamWriterObj.Write(rtx_FileContents.Text)
                    StreamWriterObj.Close()
                    StreamWriterObj.Dispose()

                End If
            Catch ex As Exception
                ' A failure on one file is reported and the loop goes on with the next checked
                ' row.
                MessageBox.Show("例外発生　[frm_FileList] btn_Convert_Click" & vbCr & ex.Message)
            End Try

        Next

        ' Save is enabled only when at least one replacement was made in this run.
        If TotalCnt > 0 Then
            btn_Save.Enabled = True
            lbl_Msg_Conv_Save.Text = CStr(FileCnt) & " 個のファイルで 合計 " & Format(TotalCnt, "#,0") & " 個の" & vbCr & "[ " & cmb_Before.Text & " ] を変換しました。"
            MessageBox.Show("文字を変換しました。" & vbCr & vbCr & "変換後のファイルは保存されていません。" & vbCr & "保存するなら [保存] ボタンをクリックしてください。", Me.Text)
        Else
            btn_Save.Enabled = False
            MessageBox.Show("選択欄にチェックが入っていないか、あるいは" & vbCr & "変換対象の文字が見つかりませんでした。", Me.Text)
        End If

    End Sub

    Private Function fnc_IsChecked() As Boolean

        Dim cnt As Integer = 0

        For i As Integer = 0 To dgv_FileList.Rows.Count - 1

            If dgv_FileList(1, i).Value = True Then ' 選択されている
                cnt += 1
            End If
        Next

        lbl_CheckedCnt.Text = Format(cnt, "#,0") & " 個 選択"
        If cnt = 0 Then Return False
        Return True

    End Function

    Private Sub btn_SaveFile_Click(sender As Object, e As EventArgs) Handles btn_Save.Click

        prc_Clear_Msg_Label()
        ' Save is disabled at once, so the same set of conversions cannot be saved twice without a
        ' new Convert.
        btn_Save.Enabled = False

        ' Both backup folders are created before the loop, because prc_Backup runs for each row
        ' before that row is saved.
        cls_FileIO.prc_Create_BackupFolder_Common()
        cls_FileIO.prc_Create_BackupFolder_Today()

        Dim save_Cnt As Integer = 0
        For i As Integer = 0 To dgv_FileList.Rows.Count - 1
            ' Both the check and the converted flag from btn_Convert_Click are required. A row
            ' checked after the conversion, or one with no hits, is left alone.
            If dgv_FileList(1, i).Value = False OrElse dgv_FileList(7, i).Value = False Then
                Continue For
            End If

            cls_FileIO.prc_Backup(i)
            cls_FileIO.prc_Save_File(i)
            save_Cnt += 1
        Next

        frm_Main.IsIgnoreEvent = False
        Dim res As DialogResult = MessageBox.Show("変換後のファイル（" & save_Cnt & " 個）を保存しました。" & vbCr & vbCr & "変換前のバックアップは次のフォルダーにあります。" & vbCr & BackupFolder_Today & vbCr & "バックアップフォルダーを開きますか？",
                    Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If res = DialogResult.Yes Then
            ' Process.Start on a folder path opens it in the shell's file browser.
            Process.Start(BackupFolder_Today)
        End If

    End Sub

    ''' <summary>
    ''' Only the text and background are reset; the red fore colour set in prc_CheckBox stays on
    ''' lbl_Msg_Conv_Save.
    ''' </summary>
    Private Sub prc_Clear_Msg_Label()

        lbl_Msg_Preview.Text = ""
        lbl_Msg_Preview.BackColor = Color.Transparent

        lbl_Msg_Conv_Save.Text = ""
        lbl_Msg_Conv_Save.BackColor = Color.Transparent

    End Sub

    ''' <summary>
    ''' Typed text is added to the dropdown history only if it is not empty and not already there;
    ''' the comparison is exact, so "Abc" and "abc" are both kept.
    ''' </summary>
    Private Sub cmb_Before_Leave(sender As Object, e As EventArgs) Handles cmb_Before.Leave

        Dim str As String = cmb_Before.Text
        Dim bln As Boolean = True

        If Not str = "" Then
            If cmb_Before.Items.Count = 0 Then
                cmb_Before.Items.Add(str)
            Else
                For i As Integer = 0 To cmb_Before.Items.Count - 1
                    If str = cmb_Before.Items(i).ToString() Then
                        bln = False
                    Else
                    End If
                Next

                If bln Then
                    cmb_Before.Items.Add(str)
                End If
            End If
        End If
    End Sub

    Private Sub cmb_After_Leave(sender As Object, e As EventArgs) Handles cmb_After.Leave

        Dim str As String = cmb_After.Text
        Dim bln As Boolean = True

        If str <> "" Then
            If cmb_After.Items.Count = 0 Then
                cmb_After.Items.Add(str)
            Else
                For i As Integer = 0 To cmb_After.Items.Count - 1
                    If str = cmb_After.Items(i).ToString() Then
                        bln = False
                    Else
                    End If
                Next

                If bln Then
                    cmb_After.Items.Add(str)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' A right click opens frm_ComboBox as a modal dialog, and CmbName tells it which list,
    ''' "Before" or "After", it works on.
    ''' </summary>
    Private Sub cmb_Before_MouseDown(sender As Object, e As MouseEventArgs) Handles cmb_Before.MouseDown
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frm_ComboBox.CmbName = "Before"
            frm_ComboBox.TopMost = True
            frm_ComboBox.ShowDialog()
        End If
    End Sub
    Private Sub cmb_After_MouseDown(sender As Object, e As MouseEventArgs) Handles cmb_After.MouseDown
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frm_ComboBox.CmbName = "After"
            frm_ComboBox.TopMost = True
            frm_ComboBox.ShowDialog()
        End If
    End Sub


    Private Sub btn_Font_Contents_Click(sender As Object, e As EventArgs) Handles btn_Font.Click
        With FontDialog1
            .AllowVerticalFonts = False
            .Font = rtx_FileContents.Font
        End With

        ' The chosen font and colour are applied and the font is saved to settings at once, so it
        ' is kept even if the form is not closed normally.
        If FontDialog1.ShowDialog() = DialogResult.OK Then
            With rtx_FileContents
                .Font = FontDialog1.Font
                .ForeColor = FontDialog1.Color
            End With
            My.Settings.frm_FileList_Font = FontDialog1.Font
            My.Settings.Save()
        End If
    End Sub

End Class
