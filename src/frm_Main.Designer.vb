<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_Main
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Main))
        Me.grp_Folder = New System.Windows.Forms.GroupBox()
        Me.grp_FolderLevel = New System.Windows.Forms.GroupBox()
        Me.rbt_Level_All = New System.Windows.Forms.RadioButton()
        Me.rbt_Level_Zero = New System.Windows.Forms.RadioButton()
        Me.txt_SelectedFolder = New System.Windows.Forms.TextBox()
        Me.btn_Select_Folder = New System.Windows.Forms.Button()
        Me.grp_Extension = New System.Windows.Forms.GroupBox()
        Me.chk_CSV = New System.Windows.Forms.CheckBox()
        Me.chk_CSS = New System.Windows.Forms.CheckBox()
        Me.txt_Input_Extensions = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.chk_TXT = New System.Windows.Forms.CheckBox()
        Me.chk_PHP = New System.Windows.Forms.CheckBox()
        Me.chk_HTML = New System.Windows.Forms.CheckBox()
        Me.btn_GetFiles = New System.Windows.Forms.Button()
        Me.FolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog()
        Me.pnl_Bottom = New System.Windows.Forms.Panel()
        Me.btn_Regist = New System.Windows.Forms.Button()
        Me.btn_Order = New System.Windows.Forms.Button()
        Me.btn_Help = New System.Windows.Forms.Button()
        Me.lbl_Msg_Wait = New System.Windows.Forms.Label()
        Me.lbl_Msg_Bottom = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.grp_Folder.SuspendLayout()
        Me.grp_FolderLevel.SuspendLayout()
        Me.grp_Extension.SuspendLayout()
        Me.pnl_Bottom.SuspendLayout()
        Me.SuspendLayout()
        '
        'grp_Folder
        '
        Me.grp_Folder.BackColor = System.Drawing.Color.Cornsilk
        Me.grp_Folder.Controls.Add(Me.grp_FolderLevel)
        Me.grp_Folder.Controls.Add(Me.txt_SelectedFolder)
        Me.grp_Folder.Controls.Add(Me.btn_Select_Folder)
        Me.grp_Folder.Location = New System.Drawing.Point(10, 10)
        Me.grp_Folder.Name = "grp_Folder"
        Me.grp_Folder.Size = New System.Drawing.Size(575, 135)
        Me.grp_Folder.TabIndex = 0
        Me.grp_Folder.TabStop = False
        Me.grp_Folder.Text = "対象 フォルダー"
        '
        'grp_FolderLevel
        '
        Me.grp_FolderLevel.BackColor = System.Drawing.Color.White
        Me.grp_FolderLevel.Controls.Add(Me.rbt_Level_All)
        Me.grp_FolderLevel.Controls.Add(Me.rbt_Level_Zero)
        Me.grp_FolderLevel.Location = New System.Drawing.Point(105, 60)
        Me.grp_FolderLevel.Name = "grp_FolderLevel"
        Me.grp_FolderLevel.Size = New System.Drawing.Size(460, 65)
        Me.grp_FolderLevel.TabIndex = 1
        Me.grp_FolderLevel.TabStop = False
        Me.grp_FolderLevel.Text = "フォルダー レベル"
        '
        'rbt_Level_All
        '
        Me.rbt_Level_All.AutoSize = True
        Me.rbt_Level_All.Location = New System.Drawing.Point(250, 30)
        Me.rbt_Level_All.Name = "rbt_Level_All"
        Me.rbt_Level_All.Size = New System.Drawing.Size(146, 23)
        Me.rbt_Level_All.TabIndex = 1
        Me.rbt_Level_All.Text = "サブフォルダーを含む"
        Me.ToolTip1.SetToolTip(Me.rbt_Level_All, "指定されたフォルダー内のファイルと、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "配下の全てのサブブフォルダー内のファイルを対象とします。")
        Me.rbt_Level_All.UseVisualStyleBackColor = True
        '
        'rbt_Level_Zero
        '
        Me.rbt_Level_Zero.AutoSize = True
        Me.rbt_Level_Zero.Checked = True
        Me.rbt_Level_Zero.Location = New System.Drawing.Point(45, 30)
        Me.rbt_Level_Zero.Name = "rbt_Level_Zero"
        Me.rbt_Level_Zero.Size = New System.Drawing.Size(170, 23)
        Me.rbt_Level_Zero.TabIndex = 0
        Me.rbt_Level_Zero.TabStop = True
        Me.rbt_Level_Zero.Text = "サブフォルダーを含まない"
        Me.ToolTip1.SetToolTip(Me.rbt_Level_Zero, "指定されたフォルダー内のファイルだけを変換対象とします。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（サブフォルダーのファイルは対象となりません）")
        Me.rbt_Level_Zero.UseVisualStyleBackColor = True
        '
        'txt_SelectedFolder
        '
        Me.txt_SelectedFolder.Location = New System.Drawing.Point(105, 27)
        Me.txt_SelectedFolder.Name = "txt_SelectedFolder"
        Me.txt_SelectedFolder.Size = New System.Drawing.Size(460, 27)
        Me.txt_SelectedFolder.TabIndex = 1
        '
        'btn_Select_Folder
        '
        Me.btn_Select_Folder.BackColor = System.Drawing.Color.LightGreen
        Me.btn_Select_Folder.Location = New System.Drawing.Point(20, 25)
        Me.btn_Select_Folder.Name = "btn_Select_Folder"
        Me.btn_Select_Folder.Size = New System.Drawing.Size(75, 30)
        Me.btn_Select_Folder.TabIndex = 0
        Me.btn_Select_Folder.Text = "選択"
        Me.ToolTip1.SetToolTip(Me.btn_Select_Folder, "フォルダーを選択するダイアログを開きます。")
        Me.btn_Select_Folder.UseVisualStyleBackColor = False
        '
        'grp_Extension
        '
        Me.grp_Extension.BackColor = System.Drawing.Color.Cornsilk
        Me.grp_Extension.Controls.Add(Me.chk_CSV)
        Me.grp_Extension.Controls.Add(Me.chk_CSS)
        Me.grp_Extension.Controls.Add(Me.txt_Input_Extensions)
        Me.grp_Extension.Controls.Add(Me.Label3)
        Me.grp_Extension.Controls.Add(Me.chk_TXT)
        Me.grp_Extension.Controls.Add(Me.chk_PHP)
        Me.grp_Extension.Controls.Add(Me.chk_HTML)
        Me.grp_Extension.Location = New System.Drawing.Point(10, 155)
        Me.grp_Extension.Name = "grp_Extension"
        Me.grp_Extension.Size = New System.Drawing.Size(575, 95)
        Me.grp_Extension.TabIndex = 1
        Me.grp_Extension.TabStop = False
        Me.grp_Extension.Text = "対象とする拡張子"
        '
        'chk_CSV
        '
        Me.chk_CSV.AutoSize = True
        Me.chk_CSV.Location = New System.Drawing.Point(459, 24)
        Me.chk_CSV.Name = "chk_CSV"
        Me.chk_CSV.Size = New System.Drawing.Size(61, 23)
        Me.chk_CSV.TabIndex = 7
        Me.chk_CSV.Text = "CSV"
        Me.chk_CSV.UseVisualStyleBackColor = True
        '
        'chk_CSS
        '
        Me.chk_CSS.AutoSize = True
        Me.chk_CSS.Location = New System.Drawing.Point(202, 24)
        Me.chk_CSS.Name = "chk_CSS"
        Me.chk_CSS.Size = New System.Drawing.Size(61, 23)
        Me.chk_CSS.TabIndex = 6
        Me.chk_CSS.Text = "CSS"
        Me.chk_CSS.UseVisualStyleBackColor = True
        '
        'txt_Input_Extensions
        '
        Me.txt_Input_Extensions.BackColor = System.Drawing.Color.White
        Me.txt_Input_Extensions.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_Input_Extensions.Location = New System.Drawing.Point(105, 56)
        Me.txt_Input_Extensions.Name = "txt_Input_Extensions"
        Me.txt_Input_Extensions.Size = New System.Drawing.Size(460, 27)
        Me.txt_Input_Extensions.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.txt_Input_Extensions, "任意の拡張子を追加できます。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "それぞれの拡張子は セミコロン(;) で区切ります。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "【例】 XML;TSV;LOG" & Global.Microsoft.VisualBasic.ChrW(12288) & "（入力できるのは英数字とセミコロンのみ）" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & 
        "　　　（小文字は自動的に大文字に変換されます。）")
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(20, 60)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(81, 19)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "他の拡張子"
        '
        'chk_TXT
        '
        Me.chk_TXT.AutoSize = True
        Me.chk_TXT.Location = New System.Drawing.Point(373, 24)
        Me.chk_TXT.Name = "chk_TXT"
        Me.chk_TXT.Size = New System.Drawing.Size(61, 23)
        Me.chk_TXT.TabIndex = 3
        Me.chk_TXT.Text = "TXT"
        Me.chk_TXT.UseVisualStyleBackColor = True
        '
        'chk_PHP
        '
        Me.chk_PHP.AutoSize = True
        Me.chk_PHP.Location = New System.Drawing.Point(288, 24)
        Me.chk_PHP.Name = "chk_PHP"
        Me.chk_PHP.Size = New System.Drawing.Size(60, 23)
        Me.chk_PHP.TabIndex = 2
        Me.chk_PHP.Text = "PHP"
        Me.chk_PHP.UseVisualStyleBackColor = True
        '
        'chk_HTML
        '
        Me.chk_HTML.AutoSize = True
        Me.chk_HTML.Location = New System.Drawing.Point(105, 24)
        Me.chk_HTML.Name = "chk_HTML"
        Me.chk_HTML.Size = New System.Drawing.Size(72, 23)
        Me.chk_HTML.TabIndex = 0
        Me.chk_HTML.Text = "HTML"
        Me.chk_HTML.UseVisualStyleBackColor = True
        '
        'btn_GetFiles
        '
        Me.btn_GetFiles.BackColor = System.Drawing.Color.LightGreen
        Me.btn_GetFiles.Location = New System.Drawing.Point(465, 0)
        Me.btn_GetFiles.Name = "btn_GetFiles"
        Me.btn_GetFiles.Size = New System.Drawing.Size(120, 30)
        Me.btn_GetFiles.TabIndex = 3
        Me.btn_GetFiles.Text = "一覧表示"
        Me.ToolTip1.SetToolTip(Me.btn_GetFiles, "指定された条件に合致するファイルの一覧を表示します。")
        Me.btn_GetFiles.UseVisualStyleBackColor = False
        '
        'pnl_Bottom
        '
        Me.pnl_Bottom.BackColor = System.Drawing.Color.Gainsboro
        Me.pnl_Bottom.Controls.Add(Me.btn_Regist)
        Me.pnl_Bottom.Controls.Add(Me.btn_Order)
        Me.pnl_Bottom.Controls.Add(Me.btn_Help)
        Me.pnl_Bottom.Controls.Add(Me.btn_GetFiles)
        Me.pnl_Bottom.Controls.Add(Me.lbl_Msg_Wait)
        Me.pnl_Bottom.Controls.Add(Me.lbl_Msg_Bottom)
        Me.pnl_Bottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnl_Bottom.Location = New System.Drawing.Point(0, 259)
        Me.pnl_Bottom.Name = "pnl_Bottom"
        Me.pnl_Bottom.Size = New System.Drawing.Size(593, 80)
        Me.pnl_Bottom.TabIndex = 4
        '
        'btn_Regist
        '
        Me.btn_Regist.BackColor = System.Drawing.Color.MistyRose
        Me.btn_Regist.Location = New System.Drawing.Point(240, 0)
        Me.btn_Regist.Name = "btn_Regist"
        Me.btn_Regist.Size = New System.Drawing.Size(110, 30)
        Me.btn_Regist.TabIndex = 8
        Me.btn_Regist.Text = "ライセンス 登録"
        Me.ToolTip1.SetToolTip(Me.btn_Regist, "ライセンスキーを登録します。")
        Me.btn_Regist.UseVisualStyleBackColor = False
        '
        'btn_Order
        '
        Me.btn_Order.BackColor = System.Drawing.Color.MistyRose
        Me.btn_Order.Location = New System.Drawing.Point(120, 0)
        Me.btn_Order.Name = "btn_Order"
        Me.btn_Order.Size = New System.Drawing.Size(110, 30)
        Me.btn_Order.TabIndex = 7
        Me.btn_Order.Text = "ライセンス 注文"
        Me.ToolTip1.SetToolTip(Me.btn_Order, "ライセンス注文フォームを表示します。")
        Me.btn_Order.UseVisualStyleBackColor = False
        '
        'btn_Help
        '
        Me.btn_Help.BackColor = System.Drawing.Color.BurlyWood
        Me.btn_Help.Location = New System.Drawing.Point(20, 0)
        Me.btn_Help.Name = "btn_Help"
        Me.btn_Help.Size = New System.Drawing.Size(76, 30)
        Me.btn_Help.TabIndex = 6
        Me.btn_Help.Text = "説明"
        Me.ToolTip1.SetToolTip(Me.btn_Help, "操作マニュアルを表示します。")
        Me.btn_Help.UseVisualStyleBackColor = False
        '
        'lbl_Msg_Wait
        '
        Me.lbl_Msg_Wait.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Msg_Wait.ForeColor = System.Drawing.Color.Red
        Me.lbl_Msg_Wait.Location = New System.Drawing.Point(403, 33)
        Me.lbl_Msg_Wait.Name = "lbl_Msg_Wait"
        Me.lbl_Msg_Wait.Size = New System.Drawing.Size(174, 24)
        Me.lbl_Msg_Wait.TabIndex = 18
        Me.lbl_Msg_Wait.Text = "lbl_Msg_Wait"
        Me.lbl_Msg_Wait.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl_Msg_Bottom
        '
        Me.lbl_Msg_Bottom.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Msg_Bottom.ForeColor = System.Drawing.Color.Blue
        Me.lbl_Msg_Bottom.Location = New System.Drawing.Point(10, 33)
        Me.lbl_Msg_Bottom.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_Msg_Bottom.Name = "lbl_Msg_Bottom"
        Me.lbl_Msg_Bottom.Size = New System.Drawing.Size(388, 50)
        Me.lbl_Msg_Bottom.TabIndex = 17
        Me.lbl_Msg_Bottom.Text = "lbl_Msg_Bottom"
        '
        'frm_Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(120.0!, 120.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.ClientSize = New System.Drawing.Size(593, 339)
        Me.Controls.Add(Me.pnl_Bottom)
        Me.Controls.Add(Me.grp_Extension)
        Me.Controls.Add(Me.grp_Folder)
        Me.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimumSize = New System.Drawing.Size(615, 390)
        Me.Name = "frm_Main"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "　ConvText （テキスト変換ツール）"
        Me.grp_Folder.ResumeLayout(False)
        Me.grp_Folder.PerformLayout()
        Me.grp_FolderLevel.ResumeLayout(False)
        Me.grp_FolderLevel.PerformLayout()
        Me.grp_Extension.ResumeLayout(False)
        Me.grp_Extension.PerformLayout()
        Me.pnl_Bottom.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents grp_Folder As System.Windows.Forms.GroupBox
    Friend WithEvents grp_FolderLevel As GroupBox
    Friend WithEvents rbt_Level_All As RadioButton
    Friend WithEvents rbt_Level_Zero As RadioButton
    Friend WithEvents txt_SelectedFolder As System.Windows.Forms.TextBox
    Friend WithEvents btn_Select_Folder As System.Windows.Forms.Button
    Friend WithEvents grp_Extension As GroupBox
    Friend WithEvents chk_PHP As CheckBox
    Friend WithEvents chk_HTML As CheckBox
    Friend WithEvents btn_GetFiles As Button
    Friend WithEvents chk_TXT As CheckBox
    Friend WithEvents FolderBrowserDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents pnl_Bottom As Panel
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents txt_Input_Extensions As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents chk_CSV As CheckBox
    Friend WithEvents chk_CSS As CheckBox
    Friend WithEvents btn_Help As Button
    Friend WithEvents btn_Regist As Button
    Friend WithEvents btn_Order As Button
    Friend WithEvents lbl_Msg_Bottom As Label
    Friend WithEvents lbl_Msg_Wait As Label
End Class
