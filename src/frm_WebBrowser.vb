''' <summary>
''' Hosts an embedded web browser with a wait label, a back button and a zoom trackbar. The wait
''' label is shown when the form loads and hidden once a document finishes loading. Moving the
''' trackbar sends its value as the zoom argument to the native browser object, reached by
''' reflection on an internal WinForms interface.
''' </summary>
Public Class frm_WebBrowser

    Private Sub frm_WebBrowser_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Leaving suppression off lets page script errors surface as dialogs.
        WebBrowser1.ScriptErrorsSuppressed = False
        lbl_Please_Wait.Visible = True
    End Sub

    Private Sub WebBrowser1_DocumentCompleted(sender As Object, e As WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted
        lbl_Please_Wait.Visible = False
    End Sub

    Private Sub btn_Browser_GoBack_Click(sender As Object, e As EventArgs) Handles btn_Browser_GoBack.Click
        ' With no back history, the user gets a message titled with the main form's caption
        ' instead.
        If WebBrowser1.CanGoBack Then
            WebBrowser1.GoBack()
        Else
            MessageBox.Show("前のページはありません", frm_Main.Text)
        End If
    End Sub

    Private Sub btn_Close_Click(sender As Object, e As EventArgs)
        Close()
    End Sub

    Private Sub TrackBar_Browser_ValueChanged(sender As Object, e As EventArgs) Handles TrackBar_Browser.ValueChanged
        'ブラウザの表示を変更する
        Dim objWB As Object = Nothing
        Try
            objWB = WebBrowser1.ActiveXInstance
        Catch ex As NotSupportedException
            ' Mono has no ActiveX browser and refuses the reference; that counts as Nothing below.
        End Try
        Dim zoom As Object = TrackBar_Browser.Value
        ' Without an ActiveX instance there is nothing to zoom, so the trackbar change is ignored.
        If objWB Is Nothing Then
            Return
        End If
        ' IWebBrowser2 is not public, so its type is looked up by name in the WinForms assembly.
        Dim asmb = Reflection.Assembly.GetAssembly(GetType(System.Windows.Forms.Form))
        Dim t = asmb.GetType("System.Windows.Forms.UnsafeNativeMethods+IWebBrowser2")
        ' The trackbar value is passed as the third argument.
        Dim args = New Object() {63, 0, zoom, IntPtr.Zero}
        t.GetMethod("ExecWB").Invoke(objWB, Reflection.BindingFlags.InvokeMethod, Nothing, args, Nothing)
    End Sub

    Private Sub btn_Browser_GoBack_MouseEnter(sender As Object, e As EventArgs) Handles btn_Browser_GoBack.MouseEnter
        btn_Browser_GoBack.BackColor = Color.Yellow 'マウスに反転するように色をセット
    End Sub

    Private Sub btn_Browser_GoBack_MouseLeave(sender As Object, e As EventArgs) Handles btn_Browser_GoBack.MouseLeave
        btn_Browser_GoBack.BackColor = Color.Gainsboro '色を元に戻す
    End Sub
End Class
