Imports System.Reflection
Imports System.Text

''' <summary>
''' What the tests do as a user would: a folder of sample files, the main window's 一覧表示, and
''' mouse clicks handed to a control's own mouse handlers.
''' </summary>
Public Module User_Actions

    Public Const Ascii_Text As String = "Hello world" & vbCrLf & "foo bar foo"
    Public Const Japanese_Text As String = "日本語のテキスト foo"

    ''' <summary>A new folder with a.txt (ASCII), sjis.txt (Shift_JIS), utf8.txt (UTF-8) and b.dat.</summary>
    Public Function Make_Folder() As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), "convtext_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        File.WriteAllText(Path.Combine(folder, "a.txt"), Ascii_Text, Encoding.ASCII)
        File.WriteAllText(Path.Combine(folder, "sjis.txt"), Japanese_Text & vbCrLf, Encoding.GetEncoding(932))
        File.WriteAllText(Path.Combine(folder, "utf8.txt"), Japanese_Text & vbLf, New UTF8Encoding(False))
        File.WriteAllText(Path.Combine(folder, "b.dat"), "foo", Encoding.ASCII)
        Return folder
    End Function

    ''' <summary>Shows the main window with no box ticked and no typed extension. Runs on the forms' thread.</summary>
    Public Sub Show_Main()
        If Forms.frm_FileList.Visible Then Forms.frm_FileList.Close()
        Ui.Messages.Clear()
        With Forms.frm_Main
            .Show()
            For Each box In { .chk_HTML, .chk_CSS, .chk_PHP, .chk_TXT, .chk_CSV}
                box.Checked = False
            Next
            .txt_Input_Extensions.Text = .MsgInputPrompt
        End With
    End Sub

    ''' <summary>Lists the folder's .txt files through the main window's 一覧表示. Runs on the forms' thread.</summary>
    Public Sub List_Files(folder As String)
        Show_Main()
        With Forms.frm_Main
            .txt_SelectedFolder.Text = folder
            .chk_TXT.Checked = True
            .btn_GetFiles.PerformClick()
        End With
        Application.DoEvents()
    End Sub

    ''' <summary>The list's row that shows the named file.</summary>
    Public Function Row_Of(name As String) As Integer
        With Forms.frm_FileList.dgv_FileList
            For i As Integer = 0 To .Rows.Count - 1
                If CStr(.Item(2, i).Value) = "/" & name Then Return i
            Next
        End With
        Throw New ArgumentException(name & " is not listed")
    End Function

    ''' <summary>Clicks a cell of the file list with the left button.</summary>
    Public Sub Click_Cell(col As Integer, row As Integer)
        Dim grid As DataGridView = Forms.frm_FileList.dgv_FileList
        Dim cell As Drawing.Rectangle = grid.GetCellDisplayRectangle(col, row, False)
        Click(grid, MouseButtons.Left, cell.Left + cell.Width \ 2, cell.Top + cell.Height \ 2)
    End Sub

    ''' <summary>Hands a click to the control's own mouse handlers, in the order a real click raises them.</summary>
    Public Sub Click(target As Control, button As MouseButtons, Optional x As Integer = 5, Optional y As Integer = 5)
        Dim args As New MouseEventArgs(button, 1, x, y, 0)
        For Each handler In {"OnMouseDown", "OnMouseUp", "OnClick", "OnMouseClick"}
            Dim type As Type = If(handler = "OnClick", GetType(EventArgs), GetType(MouseEventArgs))
            target.GetType().GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {type}, Nothing).Invoke(target, {args})
        Next
        Application.DoEvents()
    End Sub

    ''' <summary>Moves the focus out of the control, as a user leaving the field does.</summary>
    Public Sub Leave(target As Control)
        GetType(Control).GetMethod("OnLeave", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {EventArgs.Empty})
    End Sub

    ''' <summary>Checks one file in the list, shows another if named, and converts "foo" to "BAZ" in the checked files.</summary>
    Public Sub Convert(name As String, Optional shown As String = Nothing)
        With Forms.frm_FileList
            Click_Cell(1, Row_Of(name))
            If shown IsNot Nothing Then Click_Cell(2, Row_Of(shown))
            .cmb_Before.Text = "foo"
            .cmb_After.Text = "BAZ"
            .btn_Convert.PerformClick()
        End With
    End Sub

End Module
