' Moves files between the selected folder, a temporary tree under the user profile and dated
' backup folders beside the selected folder. It also keeps the before and after combo box
' histories in two UTF-8 text files. Paths pass through shared frm_FileList fields and grid
' columns: column 0 holds the original path, 2 the relative path, 3 the encoding body name and 6
' the temporary copy. prc_Save_File needs column 6 filled by prc_Copy_Original_to_Temporary,
' prc_Backup needs today's folder, and the combo box methods need prc_Decide_FilePath run first on
' the same instance.
Imports System.IO
Imports System.Text

Imports ConvText.cls_Encoding

Public Class cls_FileIO
    Inherits frm_FileList

    Dim FileBefore As String
    Dim FileAfter As String

    ''' <summary>一時フォルダのパス名程生成する</summary>
    Public Sub prc_Create_TempFolder_Root()

        'verの差異による不具合を避けるため、Dl時の環境を利用しない様修正

        '一時フォルダーはユーザー直下に作成する
        Dim UserProfile As String = System.Environment.GetFolderPath(Environment.SpecialFolder.UserProfile)
        ' The root is stored in the form field, used to build copy paths, and in My.Settings,
        ' which prc_Delete_TempFolder_Root reads. Setting both first lets the delete below clear
        ' any existing folder at that path, so the temporary tree starts empty.
        frm_FileList.TempFolder_Root = UserProfile + "\AppData\Local\ConvText\temp"
        My.Settings.TempFolder_Root = UserProfile + "\AppData\Local\ConvText\temp"

        '一時フォルダーが存在する場合は削除
        Call prc_Delete_TempFolder_Root()
        If Directory.Exists(frm_FileList.TempFolder_Root) = False Then
            Directory.CreateDirectory(frm_FileList.TempFolder_Root)
        End If

    End Sub

    ''' <summary>バックアップフォルダのパス名程生成する</summary>
    Public Sub prc_Create_BackupFolder_Common()

        ' The backup root sits beside the selected folder, not inside it: "C:\Work" gives
        ' "C:\Work_Backup".
        frm_FileList.BackupFolder_Common = frm_Main.SelectedFolder + "_Backup"

        '存在しない場合対象フォルダー配下に作成する
        If Directory.Exists(frm_FileList.BackupFolder_Common) = False Then
            Directory.CreateDirectory(frm_FileList.BackupFolder_Common)
        End If

    End Sub


    ''' <summary>本日のバックアップフォルダのパス名を生成する</summary>
    Public Sub prc_Create_BackupFolder_Today()

        ' Makes one subfolder per day, named in yyyy-MM-dd form, so prc_Create_BackupFolder_Common
        ' must have set the parent path first.
        Dim Today As String = Format(DateTime.Now, "yyyy-MM-dd")
        frm_FileList.BackupFolder_Today = frm_FileList.BackupFolder_Common + "/" + Today

        If Directory.Exists(frm_FileList.BackupFolder_Today) = False Then
            Directory.CreateDirectory(frm_FileList.BackupFolder_Today)
        End If

    End Sub

    ''' <summary>一時フォルダーが存在する場合は削除する</summary>
    Public Sub prc_Delete_TempFolder_Root()

        If Directory.Exists(My.Settings.TempFolder_Root) = True Then
            Directory.Delete(My.Settings.TempFolder_Root, True)
        End If

    End Sub

    ''' <summary>
    ''' 指定された一覧を一時フォルダーにコピーする
    ''' またdataGridViewの全ての行を表示する
    ''' </summary>
    Public Sub prc_Copy_Original_to_Temporary()

        ' For each row, the temporary path is the temp root, then the selected folder without its
        ' first two characters, then column 2. With "C:\Work" and "\sub\a.txt", the copy goes to
        ' the root plus "\Work\sub\a.txt", replacing any earlier copy. The row becomes visible
        ' once copied.
        For i = 0 To frm_FileList.dgv_FileList.Rows.Count - 1

            '選択するフォルダーのフルパスから一時ディレクトリへのパスに変換する
            frm_FileList.TempFile_FullPath = frm_FileList.TempFolder_Root + frm_Main.SelectedFolder.Substring(2, frm_Main.SelectedFolder.Length - 2) & frm_FileList.dgv_FileList(2, i).Value
            '一時フォルダーのパスを設定する。
            frm_FileList.dgv_FileList(6, i).Value = frm_FileList.TempFile_FullPath
            'ディレクトリがなければ生成する
            Dim parentFolder As String = Path.GetDirectoryName(frm_FileList.TempFile_FullPath)
            If Directory.Exists(parentFolder) = False Then
                Directory.CreateDirectory(parentFolder)
            End If

            'ファイルをコピーする
            Dim OriginalFile As String = frm_FileList.dgv_FileList(0, i).Value
            File.Copy(OriginalFile, frm_FileList.TempFile_FullPath, True)

            '全てのファイルを表示する
            frm_FileList.dgv_FileList.Rows(i).Visible = True

        Next

    End Sub

    ''' <summary>
    ''' 選択されたファイルの内容をrtx_FileContentsに表示する
    ''' </summary>
    Public Sub prc_Read_File_Encoding(ByVal fileName As String, ByVal encBodyName As String)
        Dim sr As StreamReader
        sr = New StreamReader(fileName, fnc_Get_Encoding(encBodyName))
        frm_FileList.rtx_FileContents.Text = sr.ReadToEnd()
        '終了処理
        sr.Close()
    End Sub

    ''' <summary>
    ''' 列3の文字コード名のEncoding。Shift_JISのBodyNameは"iso-2022-jp"なので、shift_jisとして読み書きする
    ''' </summary>
    Public Function fnc_Get_Encoding(ByVal encBodyName As String) As Encoding
        Return Encoding.GetEncoding(If(encBodyName = "iso-2022-jp", "shift_jis", encBodyName))
    End Function

    ''' <summary>
    ''' 置換実行前にバックアップを実行する
    ''' </summary>
    ''' <param name="myRow">置換対象の行index</param>
    Public Sub prc_Backup(ByVal myRow As Integer)

        'ファイル名を取得する
        Dim wkFileNameWoExt As String = Path.GetFileNameWithoutExtension(frm_FileList.dgv_FileList(0, myRow).Value)
        '拡張子を取得する
        Dim wkExtension As String = Path.GetExtension(frm_FileList.dgv_FileList(0, myRow).Value)

        'バックアップフォルダーに同じ名前のファイルが存在するか
        Dim backupFiles() As String = System.IO.Directory.GetFiles(frm_FileList.BackupFolder_Today, wkFileNameWoExt + "*")

        ' Every file in today's folder whose name starts with the base name counts, whatever its
        ' extension. With none, the backup gets "(1)"; otherwise it gets one more than the highest
        ' number found. For "a.txt" with "a(1).txt" and "a(2).txt" present, the backup is
        ' "a(3).txt".
        Dim cntFiles As Integer = backupFiles.Length
        If cntFiles = 0 Then
            wkFileNameWoExt = wkFileNameWoExt + "(1)"
        Else
            'バックアップファイルの連番の最大値を取得する
            Dim seq As Integer = 0
            Dim maxSeq As Integer = 0
            For Each aFile In backupFiles
                '最後に追加した連番を取得する
                seq = fnc_GetSeq(Path.GetFileNameWithoutExtension(aFile))
                If seq > maxSeq Then
                    maxSeq = seq
                End If
            Next
            'ファイル名に連番を付与する
            wkFileNameWoExt = wkFileNameWoExt + "(" + (maxSeq + 1).ToString + ")"
        End If

        'バックアップファイル名の設定
        Dim backupFileName As String = frm_FileList.BackupFolder_Today + "\" + wkFileNameWoExt + wkExtension
        'オリジナルファイルのパス名
        Dim OriginalFile As String = frm_FileList.dgv_FileList(0, myRow).Value

        File.Copy(OriginalFile, backupFileName, True)

    End Sub

    ''' <summary>
    ''' 連番を取得する
    ''' </summary>
    ''' <param name="fileNameWoExt"></param>
    Private Function fnc_GetSeq(ByVal fileNameWoExt As String) As Integer

        ' InStrRev gives 1-based positions, or 0 when the character is absent. Because Substring
        ' is 0-based, starting at idxSt skips the "(" itself. For "a(12)", idxSt is 2 and idxEd is
        ' 5, so Substring(2, 2) gives "12". A missing bracket, or one at the first character,
        ' gives 0.
        Dim idxSt As Integer = InStrRev(fileNameWoExt, "(")
        Dim idxEd As Integer = InStrRev(fileNameWoExt, ")")
        Dim result As Integer
        If idxSt <= 1 Or idxEd <= 1 Then
            result = 0
        Else
            result = fileNameWoExt.Substring(idxSt, idxEd - idxSt - 1)
        End If

        Return result

    End Function

    ''' <summary>
    ''' 一時フォルダに格納した実行後のファイルでオリジナルファイルを上書きする
    ''' </summary>
    Public Sub prc_Save_File(ByVal myRow As Integer)

        Dim origin As String = frm_FileList.dgv_FileList(0, myRow).Value
        Dim temp As String = frm_FileList.dgv_FileList(6, myRow).Value
        File.Copy(temp, origin, True)

    End Sub

    ''' <summary>ファイルのパス名を決める</summary>
    Public Sub prc_Decide_FilePath()

        Dim UserProfile As String = System.Environment.GetFolderPath(Environment.SpecialFolder.UserProfile)
        Dim wkFolder As String = UserProfile + "\AppData\Local\ConvText"

        If Directory.Exists(wkFolder) = False Then
            Directory.CreateDirectory(wkFolder)
        End If

        'comboBoxに設定する値を一時保存するテキストのファイルパスを決定する
        FileBefore = wkFolder + "\Before.txt"
        FileAfter = wkFolder + "\After.txt"

    End Sub


    ''' <summary>
    ''' comboBoxに値を格納する
    ''' </summary>
    Public Sub prc_Store_To_ComboBox()

        Dim sr As StreamReader
        Dim wkText As String

        '変換前フォーム
        If File.Exists(FileBefore) = True Then
            'ファイルが存在する場合
            sr = New StreamReader(FileBefore, System.Text.Encoding.UTF8)

            ' Each line of the file becomes one combo item, added after any items already there. A
            ' missing file leaves the list unchanged.
            While sr.EndOfStream = False
                wkText = sr.ReadLine()
                frm_FileList.cmb_Before.Items.Add(wkText)
            End While

            sr.Close()
            sr.Dispose()
        End If

        '変換後フォーム
        If File.Exists(FileAfter) = True Then
            'ファイルが存在する場合
            sr = New StreamReader(FileAfter, System.Text.Encoding.UTF8)

            While sr.EndOfStream = False
                wkText = sr.ReadLine()
                frm_FileList.cmb_After.Items.Add(wkText)
            End While

            sr.Close()
            sr.Dispose()
        End If


    End Sub

    ''' <summary>
    ''' StreamWriterでtxt_Beforeの値をテキストファイルに書き込む
    ''' </summary>
    Public Sub prc_Write_From_ComboBox()

        'StreamWriterオブジェクトを作成する
        '既存ファイル、追記なし、エンコーディングUTF-8
        Dim writer As New StreamWriter(FileBefore, False, System.Text.Encoding.UTF8)

        For i = 0 To frm_FileList.cmb_Before.Items.Count - 1
            ' Empty items are skipped, and the file is rewritten rather than appended, so it holds
            ' exactly the current non-empty items.
            If frm_FileList.cmb_Before.Items(i) <> "" Then
                writer.WriteLine(frm_FileList.cmb_Before.Items(i))
            End If
        Next

        '閉じる
        writer.Close()
        writer.Dispose()

        'StreamWriterオブジェクトを作成する
        '既存ファイル、追記なし、エンコーディングUTF-8
        Dim writer2 As New StreamWriter(FileAfter, False, System.Text.Encoding.UTF8)

        For i = 0 To frm_FileList.cmb_After.Items.Count - 1
            If frm_FileList.cmb_After.Items(i) <> "" Then
                writer2.WriteLine(frm_FileList.cmb_After.Items(i))
            End If
        Next

        '閉じる
        writer2.Close()
        writer2.Dispose()
    End Sub


End Class
