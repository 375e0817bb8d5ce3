''' <summary>
''' Copies window bounds, checkbox states, the extension filter, the viewer font and the splitter
''' position between the two forms and My.Settings. The read methods apply saved values and fall
''' back to computed defaults when a value looks unset, such as an X of zero or less. The write
''' methods store the current state and call Save so it persists. All access goes through My.Forms
''' default instances, so touching frm_FileList creates it if it does not yet exist.
''' </summary>
Public Class cls_MySettings : Inherits ConvText.frm_Main

    Public Sub prc_Read_frm_Main()
        ' フォーム
        If My.Settings.frm_Main_Location.X <= 0 Then
            ' With no saved position the list form sits flush against the main form's right edge
            ' at the same top, e.g. a 400-wide main form at (50,50) puts the list at (450,50).
            My.Forms.frm_Main.Location = New Point(50, 50)
            My.Forms.frm_FileList.Location = New Point(My.Forms.frm_Main.Left + My.Forms.frm_Main.Width, My.Forms.frm_Main.Top)
        Else
            My.Forms.frm_Main.Location = My.Settings.frm_Main_Location
        End If

        ' チェックボックス
        My.Forms.frm_Main.txt_SelectedFolder.Text = My.Settings.frm_Main_SelectedFolder
        If My.Settings.Is_chk_HTML Then
            My.Forms.frm_Main.chk_HTML.Checked = True
        Else
            My.Forms.frm_Main.chk_HTML.Checked = False
        End If
        If My.Settings.Is_chk_CSS Then
            My.Forms.frm_Main.chk_CSS.Checked = True
        Else
            My.Forms.frm_Main.chk_CSS.Checked = False
        End If
        If My.Settings.Is_chk_PHP Then
            My.Forms.frm_Main.chk_PHP.Checked = True
        Else
            My.Forms.frm_Main.chk_PHP.Checked = False
        End If
        If My.Settings.Is_chk_TXT Then
            My.Forms.frm_Main.chk_TXT.Checked = True
        Else
            My.Forms.frm_Main.chk_TXT.Checked = False
        End If
        If My.Settings.Is_chk_CSV Then
            My.Forms.frm_Main.chk_CSV.Checked = True
        Else
            My.Forms.frm_Main.chk_CSV.Checked = False
        End If
        My.Forms.frm_Main.txt_Input_Extensions.Text = My.Settings.input_Extensions

        ' プレースホルダ発動（説明文=入力サンプル）
        If My.Forms.frm_Main.txt_Input_Extensions.Text = "" Then
            ' An empty saved filter is shown as gray prompt text, so the box then holds
            ' MsgInputPrompt rather than user input.
            My.Forms.frm_Main.txt_Input_Extensions.ForeColor = Color.Gray
            My.Forms.frm_Main.txt_Input_Extensions.Text = My.Forms.frm_Main.MsgInputPrompt
        Else
            My.Forms.frm_Main.txt_Input_Extensions.ForeColor = Color.Black
        End If

        ' フォント
        If My.Settings.frm_FileList_Font Is Nothing Then
            My.Forms.frm_FileList.rtx_FileContents.Font = Windows.Forms.Control.DefaultFont
        Else
            My.Forms.frm_FileList.rtx_FileContents.Font = My.Settings.frm_FileList_Font
        End If

        ' SplitContainer１のデフォルトを設定
        If My.Settings.frm_FileList_SplitterDistance = 0 Then
            ' The Double from / is rounded into the Integer property: a width of 861 gives 430.5
            ' and a distance of 430.
            My.Forms.frm_FileList.SplitContainer1.SplitterDistance = My.Forms.frm_FileList.Width / 2
        Else
            My.Forms.frm_FileList.SplitContainer1.SplitterDistance = My.Settings.frm_FileList_SplitterDistance
        End If

    End Sub

    Public Sub prc_Write_frm_Main()
        ' フォーム
        If My.Forms.frm_Main.WindowState = FormWindowState.Minimized Then
            ' A minimized window reports an off-screen location, so a fixed point is saved; being
            ' above zero, it is restored unchanged on the next read.
            My.Settings.frm_Main_Location = New Point(100, 100)
        Else
            My.Settings.frm_Main_Location = My.Forms.frm_Main.Location
        End If
        ' チェックボックス
        My.Settings.frm_Main_SelectedFolder = My.Forms.frm_Main.txt_SelectedFolder.Text
        If My.Forms.frm_Main.chk_HTML.Checked Then
            My.Settings.Is_chk_HTML = True
        Else
            My.Settings.Is_chk_HTML = False
        End If
        If My.Forms.frm_Main.chk_CSS.Checked Then
            My.Settings.Is_chk_CSS = True
        Else
            My.Settings.Is_chk_CSS = False
        End If
        If My.Forms.frm_Main.chk_PHP.Checked Then
            My.Settings.Is_chk_PHP = True
        Else
            My.Settings.Is_chk_PHP = False
        End If
        If My.Forms.frm_Main.chk_TXT.Checked Then
            My.Settings.Is_chk_TXT = True
        Else
            My.Settings.Is_chk_TXT = False
        End If
        If My.Forms.frm_Main.chk_CSV.Checked Then
            My.Settings.Is_chk_CSV = True
        Else
            My.Settings.Is_chk_CSV = False
        End If
        My.Settings.input_Extensions = My.Forms.frm_Main.txt_Input_Extensions.Text

        ' フォント and SplitContainer１: only while the list is open; a closed list has saved its own.
        If Application.OpenForms("frm_FileList") IsNot Nothing Then
            My.Settings.frm_FileList_Font = My.Forms.frm_FileList.rtx_FileContents.Font
            My.Settings.frm_FileList_SplitterDistance = My.Forms.frm_FileList.SplitContainer1.SplitterDistance
        End If

        My.Settings.Save()
    End Sub

    Public Sub prc_Read_frm_FileList()
        ' フォーム
        If My.Settings.frm_FileList_Location.X <= 0 Then
            ' The fallback depends on the main form's current bounds, so the main form should
            ' already be positioned.
            My.Forms.frm_FileList.Location = New Point(My.Forms.frm_Main.Left + My.Forms.frm_Main.Width, My.Forms.frm_Main.Top)
        Else
            My.Forms.frm_FileList.Location = My.Settings.frm_FileList_Location
        End If
        ' A saved height under 100 is treated as unset.
        If My.Settings.frm_FileList_Size.Height < 100 Then
            My.Forms.frm_FileList.Size = My.Forms.frm_FileList.MinimumSize
        Else
            My.Forms.frm_FileList.Size = My.Settings.frm_FileList_Size
        End If

        ' SplitContainer
        If My.Settings.frm_FileList_SplitterDistance.ToString = "0" OrElse My.Settings.frm_FileList_SplitterDistance.ToString = "" Then
            My.Forms.frm_FileList.SplitContainer1.SplitterDistance = My.Forms.frm_FileList.Width / 2
        Else
            My.Forms.frm_FileList.SplitContainer1.SplitterDistance = My.Settings.frm_FileList_SplitterDistance
        End If

        ' フォント
        If My.Settings.frm_FileList_Font Is Nothing Then
            ' With no saved font the direction reverses: the control's current font is stored in
            ' the settings.
            My.Settings.frm_FileList_Font = My.Forms.frm_FileList.rtx_FileContents.Font
        Else
            My.Forms.frm_FileList.rtx_FileContents.Font = My.Settings.frm_FileList_Font
        End If

    End Sub

    Public Sub prc_Write_frm_FileList()
        If My.Forms.frm_FileList.WindowState = FormWindowState.Minimized Then
            ' Minimized bounds are unusable, so fixed fallbacks are saved: position (100,100), the
            ' minimum size and a splitter distance of 430.
            My.Settings.frm_FileList_Location = New Point(100, 100)
            My.Settings.frm_FileList_Size = My.Forms.frm_FileList.MinimumSize
            My.Settings.frm_FileList_SplitterDistance = 430
        Else
            My.Settings.frm_FileList_Location = My.Forms.frm_FileList.Location
            My.Settings.frm_FileList_Size = My.Forms.frm_FileList.Size
            My.Settings.frm_FileList_SplitterDistance = My.Forms.frm_FileList.SplitContainer1.SplitterDistance
        End If
        ' フォント
        My.Settings.frm_FileList_Font = My.Forms.frm_FileList.rtx_FileContents.Font

        My.Settings.Save()
    End Sub

End Class
