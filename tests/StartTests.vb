''' <summary>
''' Shows the main window on the forms' thread and checks the unlicensed title pattern, the disabled
''' subfolder group and the extension box holding its prompt text.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub Main_window_starts_unlicensed_with_the_subfolder_group_disabled()
        Ui.Run(Sub()
                   Forms.frm_Main.Show()
                   Assert.Matches("^\s*ConvText\s+ver\. \d+(\.\d+)*\s+\[ Not Licensed \]$", Forms.frm_Main.Text)
                   Assert.False(Forms.frm_Main.grp_FolderLevel.Enabled)
                   Assert.Equal(Forms.frm_Main.MsgInputPrompt, Forms.frm_Main.txt_Input_Extensions.Text)
               End Sub)
    End Sub

End Class
