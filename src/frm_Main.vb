Public Class frm_Main
    ''' <summary>
    ''' Filled by cls_Array.prc_Store_AryExtention each time the file list is built.
    ''' </summary>
    Public AryExtention As String()
    ''' <summary>
    ''' Holds full paths of every file found under the folder, because the search pattern is "*";
    ''' the extensions are kept in AryExtention.
    ''' </summary>
    Public AryFileName As String()
    ''' <summary>
    ''' Set both from the folder dialog and from the text box when the list is built, so a path
    ''' typed by hand is the one used.
    ''' </summary>
    Public SelectedFolder As String
    ''' <summary>
    ''' Set to True for the whole list rebuild in btn_GetFiles_Click and reset to False on both the
    ''' read-failure exit and the normal end.
    ''' </summary>
    Public IsIgnoreEvent As Boolean    ' 書き込み中はテキストフォーマットイベントを無効にする
    Public IsErrorExist As Boolean

    Public App_Name As String = "ConvText"
    Public App_Fee As Integer = 1000
    ''' <summary>
    ''' Also filled by the field initializer; the Load handler assigns the same value again.
    ''' </summary>
    Public App_Version As String = fnc_Get_Version()
    ''' <summary>
    ''' Doubles as a gray placeholder; the click handler compares against this exact text to know
    ''' when to clear the box.
    ''' </summary>
    Public MsgInputPrompt As String = "セミコロン (;) で区切って任意の拡張子を入力できます。"
    Private App_Explanation As String = "ConvText はテキストファイルの文字列を一括して置き換えるツールです。"

    ' Event procedures ( Proc )
    Private Sub frm_Main_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        App_Version = fnc_Get_Version()
        ' Settings are read before prc_Initialize_Control, so its assignments to the title, labels
        ' and extension box overwrite whatever the read put in those controls.
        cls_MySettings.prc_Read_frm_Main()
        prc_Initialize_Control()
    End Sub

    Private Sub prc_Initialize_Control()
        lbl_Msg_Wait.Text = ""
        ' Without a license the folder-level group is disabled, which keeps the search limited to
        ' the top folder.
        If cls_Registry.fnc_IsLicenseHold() Then        ' ライセンス登録済みの場合
            grp_FolderLevel.Enabled = True
            Me.Text = "  " + App_Name + "   ver. " + App_Version + "   [ Licensed ]"
            lbl_Msg_Bottom.Text = ""
        Else
            grp_FolderLevel.Enabled = False
            Me.Text = "  " + App_Name + "   ver. " + App_Version + "   [ Not Licensed ]"
            lbl_Msg_Bottom.Text = "ライセンスが登録されていないので、" + "サブフォルダーを含めることはできません。"
        End If
        txt_Input_Extensions.Text = MsgInputPrompt
        txt_Input_Extensions.ForeColor = Color.Gray
    End Sub

    Private Function fnc_Get_Version() As String
        ' Reads ProductVersion from the version resource of the running executable file.
        Dim fileVersionInfo As FileVersionInfo = FileVersionInfo.GetVersionInfo(Reflection.Assembly.GetExecutingAssembly().Location)
        Return fileVersionInfo.ProductVersion.ToString()
    End Function

    Private Sub frm_Main_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' Settings are saved before the temporary folder root is removed.
        cls_MySettings.prc_Write_frm_Main()
        cls_FileIO.prc_Delete_TempFolder_Root()
    End Sub

    Private Sub frm_Main_Move(sender As Object, e As EventArgs) Handles MyBase.Move
        prc_Location_FileList()
    End Sub

    Public Sub prc_Location_FileList()
        If frm_FileList.Visible Then
            ' Only the primary screen width is used; for a width of 1920 the split is at 960, so a
            ' form at Left 500 gets the list on its right (Left + Width), and at Left 1200 gets it
            ' on its left (1200 minus the list width).
            Dim CntWidth As Integer = Screen.PrimaryScreen.Bounds.Width
            If Me.Left < CntWidth / 2 Then
                frm_FileList.Location = New Point(Me.Left + Me.Width, Me.Top)
            Else
                frm_FileList.Location = New Point(Me.Left - frm_FileList.Width, Me.Top)
            End If
        End If
    End Sub

    ' ファイルを選択し、対象とする拡張子を設定・一覧を表示後、処理を実行
    Private Sub btn_Select_Folder_Click(sender As Object, e As EventArgs) Handles btn_Select_Folder.Click
        With FolderBrowserDialog
            .Description = "変換対象のフォルダーを選択"
            .ShowNewFolderButton = False
            .SelectedPath = txt_SelectedFolder.Text
        End With
        If FolderBrowserDialog.ShowDialog() = DialogResult.OK Then        ' ツリーの中でフォルダーが選択された
            SelectedFolder = FolderBrowserDialog.SelectedPath
            txt_SelectedFolder.Text = FolderBrowserDialog.SelectedPath
        End If
    End Sub

    Private Sub btn_GetFiles_Click(sender As Object, e As EventArgs) Handles btn_GetFiles.Click

        ' A failed check returns before anything is cleared, so the current list stays as it was.
        If Not cls_ErrorCheck.fnc_IsCheckOK_frm_Main() Then Exit Sub
        If frm_FileList.Visible Then frm_FileList.Close()   ' 対象フォルダーが変わった場合は、一覧は閉じる

        lbl_Msg_Wait.Text = "しばらくお待ちください・・・"
        ' Repaints now so the wait message shows before the blocking file work on the UI thread.
        Me.Refresh()

        ' Initialize frm_FileList
        cls_DGV.prc_Prepare_dgv_FileList()

        ' 一覧表示
        IsIgnoreEvent = True                ' frm_FileList の各処理で、冗長ファイルが作成されるのを防ぐ
        SelectedFolder = txt_SelectedFolder.Text
        ' 対象拡張子を Array に格納
        cls_Array.prc_Store_AryExtention()
        ' 対象ファイルを Array に格納
        Try
            If rbt_Level_All.Checked Then
                ' AllDirectories reads every subfolder; one unreadable subfolder throws and ends
                ' the whole run in the Catch below.
                AryFileName = IO.Directory.GetFiles(txt_SelectedFolder.Text, "*", IO.SearchOption.AllDirectories)        ' 配下の全てのレベルのディレクトリ
            Else
                AryFileName = IO.Directory.GetFiles(txt_SelectedFolder.Text, "*", IO.SearchOption.TopDirectoryOnly)     ' 現在のディレクトリのみ
            End If
        Catch ex As Exception
            ' A folder that cannot be read, such as a subfolder without access rights, ends the run
            ' with the wait message cleared and the list's events enabled again.
            MessageBox.Show(ex.Message & vbCr & "フォルダーを読み込めません。", Text)
            lbl_Msg_Wait.Text = ""
            IsIgnoreEvent = False
            Exit Sub
        End Try
        ' テンポラリーフォルダーを作成、現在の全てのファイルをコピー
        cls_FileIO.prc_Create_TempFolder_Root()
        ' dgv_fileList
        cls_DGV.prc_Clear_dgv_FileList()
        ' The temp root is created first and the grid cleared before refilling, so rows from an
        ' earlier folder cannot remain when the copy step runs.
        cls_DGV.prc_Store_dgv_FileList()
        ' テンポラリーフォルダーへのコピー先を、オリジナルのフルパスから格納
        cls_FileIO.prc_Copy_Original_to_Temporary()
        lbl_Msg_Wait.Text = ""

        With frm_FileList
            Try
                ' The count in the title is the grid's row count after filling.
                .Text = "　ファイル 一覧　　" & txt_SelectedFolder.Text & "　（ファイル数: " & frm_FileList.dgv_FileList.Rows.Count & "）"
                .rtx_FileContents.Text = ""
                .Show()
                ' Selects column 2 of the first row and shows the file whose value is in column 6;
                ' with zero rows, indexing row 0 throws, so an empty list also ends in the message
                ' below.
                .dgv_FileList(2, 0).Selected = True
                frm_FileList.prc_Show_FileContents(0, .dgv_FileList(6, 0).Value)
            Catch ex As Exception
                MessageBox.Show("ファイルを表示できません。" +
                                vbCr + "テキストファイル以外の拡張子が指定されているものと思われます。" +
                                vbCr + vbCr + "拡張子を調べてください。", Text)
            End Try
        End With
        ' Re-enabled even when the display failed, since the Catch above does not exit.
        IsIgnoreEvent = False

    End Sub

    Private Sub btn_Help_Click(sender As Object, e As EventArgs) Handles btn_Help.Click
        ' Brings an already open help window to the front.
        If frm_WebBrowser.Visible Then frm_WebBrowser.TopMost = True
        Dim uriString As String = "http://vendor.example/software/manual/ConvText/00_Manual_ConvText.html"
        ' Navigating to a blank page first forces a fresh load even if the same page is already
        ' shown.
        frm_WebBrowser.WebBrowser1.Navigate("about:blank")
        frm_WebBrowser.WebBrowser1.Navigate(New Uri(uriString))
        frm_WebBrowser.lbl_URI.Text = uriString
        frm_WebBrowser.Show()
    End Sub

    Private Sub btn_Order_Click(sender As Object, e As EventArgs) Handles btn_Order.Click
        If cls_Registry.fnc_IsLicenseHold() Then        ' ライセンス登録済みの場合
            MessageBox.Show("ライセンスは登録済みです。" +
                            vbCr + "どうもありがとうございます。",
                            Text)
        Else
            ' The list is closed before the modal dialog opens.
            If frm_FileList.Visible Then frm_FileList.Close()
            frm_License_Order.ShowDialog()
        End If
    End Sub

    Private Sub btn_Regist_Click(sender As Object, e As EventArgs) Handles btn_Regist.Click
        If cls_Registry.fnc_IsLicenseHold() Then        ' ライセンス登録済みの場合
            MessageBox.Show("ライセンスは登録済みです。" +
                            vbCr + "どうもありがとうございます。",
                            Text)
        Else
            ' Same order as the order button: close the list, then show the dialog modally.
            If frm_FileList.Visible Then frm_FileList.Close()
            frm_License_Regist.ShowDialog()
        End If
    End Sub

    ' Input Extensions
    Private Sub txt_Input_Extensions_MouseClick(sender As Object, e As MouseEventArgs) Handles txt_Input_Extensions.MouseClick
        ' Only the exact placeholder text is cleared, so text the user typed is kept.
        If txt_Input_Extensions.Text = MsgInputPrompt Then
            txt_Input_Extensions.Text = ""
            txt_Input_Extensions.ForeColor = Color.Black
        End If
    End Sub
    Private Sub txt_Input_Extensions_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt_Input_Extensions.KeyPress
        ' Only ASCII digits, ASCII letters, ';' and Backspace get through; every other
        ' key is swallowed.
        If ((e.KeyChar >= "0" And e.KeyChar <= "9") OrElse
             (e.KeyChar >= "a" And e.KeyChar <= "z") OrElse
             (e.KeyChar >= "A" And e.KeyChar <= "Z") OrElse
             e.KeyChar = ";" OrElse
             e.KeyChar = ControlChars.Back) Then
        Else
            ' A swallowed key never reaches the box; for example '.' is rejected, so extensions
            ' are typed without dots, as in "txt;csv".
            e.Handled = True
        End If
    End Sub
End Class
