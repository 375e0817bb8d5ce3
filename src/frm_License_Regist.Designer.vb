<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_License_Regist
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_License_Regist))
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btn_Regist = New System.Windows.Forms.Button()
        Me.txt_Input_UserName_JP = New System.Windows.Forms.TextBox()
        Me.txt_Input_Key1 = New System.Windows.Forms.TextBox()
        Me.txt_Input_Key2 = New System.Windows.Forms.TextBox()
        Me.txt_Input_Key3 = New System.Windows.Forms.TextBox()
        Me.pct_Check = New System.Windows.Forms.PictureBox()
        Me.lbl_Hyphen = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lbl_msg = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txt_Input_MailAddress = New System.Windows.Forms.TextBox()
        Me.txt_Input_HostName = New System.Windows.Forms.TextBox()
        Me.lbl_License_Status = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmb_Input_Birth_DD = New System.Windows.Forms.ComboBox()
        Me.cmb_Input_Birth_MM = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        CType(Me.pct_Check, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(59, 284)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(130, 23)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "ライセンスキー："
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(29, 72)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(160, 23)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "ユーザー名（漢字）："
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btn_Regist
        '
        Me.btn_Regist.BackColor = System.Drawing.Color.Yellow
        Me.btn_Regist.ForeColor = System.Drawing.Color.Black
        Me.btn_Regist.Location = New System.Drawing.Point(449, 375)
        Me.btn_Regist.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_Regist.Name = "btn_Regist"
        Me.btn_Regist.Size = New System.Drawing.Size(100, 32)
        Me.btn_Regist.TabIndex = 10
        Me.btn_Regist.Text = "登録する"
        Me.btn_Regist.UseVisualStyleBackColor = False
        '
        'txt_Input_UserName_JP
        '
        Me.txt_Input_UserName_JP.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Input_UserName_JP.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txt_Input_UserName_JP.Location = New System.Drawing.Point(189, 68)
        Me.txt_Input_UserName_JP.Margin = New System.Windows.Forms.Padding(4)
        Me.txt_Input_UserName_JP.MaxLength = 50
        Me.txt_Input_UserName_JP.Name = "txt_Input_UserName_JP"
        Me.txt_Input_UserName_JP.Size = New System.Drawing.Size(192, 30)
        Me.txt_Input_UserName_JP.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txt_Input_UserName_JP, "ライセンス購入者のお名前（姓・名）を入力して下さい。")
        '
        'txt_Input_Key1
        '
        Me.txt_Input_Key1.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Input_Key1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_Input_Key1.Location = New System.Drawing.Point(189, 280)
        Me.txt_Input_Key1.Margin = New System.Windows.Forms.Padding(4)
        Me.txt_Input_Key1.MaxLength = 4
        Me.txt_Input_Key1.Name = "txt_Input_Key1"
        Me.txt_Input_Key1.Size = New System.Drawing.Size(68, 30)
        Me.txt_Input_Key1.TabIndex = 7
        Me.txt_Input_Key1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txt_Input_Key1, "英数字のキーを４桁ずつ入力します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "小文字は自動的に大文字に変換さ" &
        "れます。")
        '
        'txt_Input_Key2
        '
        Me.txt_Input_Key2.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Input_Key2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_Input_Key2.Location = New System.Drawing.Point(282, 280)
        Me.txt_Input_Key2.Margin = New System.Windows.Forms.Padding(4)
        Me.txt_Input_Key2.MaxLength = 4
        Me.txt_Input_Key2.Name = "txt_Input_Key2"
        Me.txt_Input_Key2.Size = New System.Drawing.Size(68, 30)
        Me.txt_Input_Key2.TabIndex = 8
        Me.txt_Input_Key2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txt_Input_Key2, "英数字のキーを４桁ずつ入力します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "小文字は自動的に大文字に変換さ" &
        "れます。")
        '
        'txt_Input_Key3
        '
        Me.txt_Input_Key3.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Input_Key3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_Input_Key3.Location = New System.Drawing.Point(378, 280)
        Me.txt_Input_Key3.Margin = New System.Windows.Forms.Padding(4)
        Me.txt_Input_Key3.MaxLength = 4
        Me.txt_Input_Key3.Name = "txt_Input_Key3"
        Me.txt_Input_Key3.Size = New System.Drawing.Size(68, 30)
        Me.txt_Input_Key3.TabIndex = 9
        Me.txt_Input_Key3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txt_Input_Key3, "英数字のキーを４桁ずつ入力します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "小文字は自動的に大文字に変換さ" &
        "れます。")
        '
        'pct_Check
        '
        Me.pct_Check.BackgroundImage = CType(resources.GetObject("pct_Check.BackgroundImage"), System.Drawing.Image)
        Me.pct_Check.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.pct_Check.ErrorImage = Nothing
        Me.pct_Check.InitialImage = Nothing
        Me.pct_Check.Location = New System.Drawing.Point(185, 377)
        Me.pct_Check.Margin = New System.Windows.Forms.Padding(4)
        Me.pct_Check.Name = "pct_Check"
        Me.pct_Check.Size = New System.Drawing.Size(32, 32)
        Me.pct_Check.TabIndex = 19
        Me.pct_Check.TabStop = False
        '
        'lbl_Hyphen
        '
        Me.lbl_Hyphen.AutoSize = True
        Me.lbl_Hyphen.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_Hyphen.Location = New System.Drawing.Point(259, 285)
        Me.lbl_Hyphen.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_Hyphen.Name = "lbl_Hyphen"
        Me.lbl_Hyphen.Size = New System.Drawing.Size(24, 21)
        Me.lbl_Hyphen.TabIndex = 20
        Me.lbl_Hyphen.Text = "－"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(352, 285)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(24, 21)
        Me.Label3.TabIndex = 21
        Me.Label3.Text = "－"
        '
        'lbl_msg
        '
        Me.lbl_msg.AutoSize = True
        Me.lbl_msg.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_msg.Location = New System.Drawing.Point(69, 324)
        Me.lbl_msg.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_msg.Name = "lbl_msg"
        Me.lbl_msg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_msg.Size = New System.Drawing.Size(40, 23)
        Me.lbl_msg.TabIndex = 23
        Me.lbl_msg.Text = "msg"
        Me.lbl_msg.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_Input_MailAddress
        '
        Me.txt_Input_MailAddress.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Input_MailAddress.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_Input_MailAddress.Location = New System.Drawing.Point(189, 113)
        Me.txt_Input_MailAddress.Margin = New System.Windows.Forms.Padding(4)
        Me.txt_Input_MailAddress.MaxLength = 50
        Me.txt_Input_MailAddress.Name = "txt_Input_MailAddress"
        Me.txt_Input_MailAddress.Size = New System.Drawing.Size(360, 30)
        Me.txt_Input_MailAddress.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txt_Input_MailAddress, "ライセンス購入者のメールアドレスを入力して下さい。")
        '
        'txt_Input_HostName
        '
        Me.txt_Input_HostName.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Input_HostName.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_Input_HostName.Location = New System.Drawing.Point(189, 203)
        Me.txt_Input_HostName.Margin = New System.Windows.Forms.Padding(4)
        Me.txt_Input_HostName.MaxLength = 50
        Me.txt_Input_HostName.Name = "txt_Input_HostName"
        Me.txt_Input_HostName.Size = New System.Drawing.Size(360, 30)
        Me.txt_Input_HostName.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.txt_Input_HostName, "ライセンス購入者のメールアドレスを入力して下さい。")
        '
        'lbl_License_Status
        '
        Me.lbl_License_Status.AutoSize = True
        Me.lbl_License_Status.Location = New System.Drawing.Point(32, 387)
        Me.lbl_License_Status.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_License_Status.Name = "lbl_License_Status"
        Me.lbl_License_Status.Size = New System.Drawing.Size(115, 19)
        Me.lbl_License_Status.TabIndex = 24
        Me.lbl_License_Status.Text = "License Status"
        Me.lbl_License_Status.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(19, 363)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 19)
        Me.Label5.TabIndex = 25
        Me.Label5.Text = "【ライセンス】"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(59, 116)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(130, 23)
        Me.Label6.TabIndex = 26
        Me.Label6.Text = "メールアドレス："
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmb_Input_Birth_DD
        '
        Me.cmb_Input_Birth_DD.BackColor = System.Drawing.Color.White
        Me.cmb_Input_Birth_DD.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Input_Birth_DD.FormattingEnabled = True
        Me.cmb_Input_Birth_DD.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmb_Input_Birth_DD.Location = New System.Drawing.Point(282, 160)
        Me.cmb_Input_Birth_DD.Margin = New System.Windows.Forms.Padding(2)
        Me.cmb_Input_Birth_DD.MaxDropDownItems = 12
        Me.cmb_Input_Birth_DD.Name = "cmb_Input_Birth_DD"
        Me.cmb_Input_Birth_DD.Size = New System.Drawing.Size(60, 27)
        Me.cmb_Input_Birth_DD.TabIndex = 5
        '
        'cmb_Input_Birth_MM
        '
        Me.cmb_Input_Birth_MM.BackColor = System.Drawing.Color.White
        Me.cmb_Input_Birth_MM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Input_Birth_MM.FormattingEnabled = True
        Me.cmb_Input_Birth_MM.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmb_Input_Birth_MM.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.cmb_Input_Birth_MM.Location = New System.Drawing.Point(189, 160)
        Me.cmb_Input_Birth_MM.Margin = New System.Windows.Forms.Padding(2)
        Me.cmb_Input_Birth_MM.MaxDropDownItems = 12
        Me.cmb_Input_Birth_MM.Name = "cmb_Input_Birth_MM"
        Me.cmb_Input_Birth_MM.Size = New System.Drawing.Size(60, 27)
        Me.cmb_Input_Birth_MM.TabIndex = 4
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(119, 164)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(70, 23)
        Me.Label12.TabIndex = 53
        Me.Label12.Text = "誕生日："
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(344, 164)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(25, 23)
        Me.Label14.TabIndex = 55
        Me.Label14.Text = "日"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(251, 164)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(25, 23)
        Me.Label13.TabIndex = 54
        Me.Label13.Text = "月"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(59, 206)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(130, 23)
        Me.Label4.TabIndex = 56
        Me.Label4.Text = "コンピュータ名："
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.Blue
        Me.Label9.Location = New System.Drawing.Point(180, 237)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(373, 19)
        Me.Label9.TabIndex = 57
        Me.Label9.Text = "（コンピュータ名は、ライセンス注文メールに記載されています）"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.Blue
        Me.Label10.Location = New System.Drawing.Point(189, 15)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(269, 38)
        Me.Label10.TabIndex = 58
        Me.Label10.Text = "ライセンス注文時に入力したユーザー情報と" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "通知されたライセンスキーを入力し" &
    "てください。"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox1.Location = New System.Drawing.Point(30, 18)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(36, 36)
        Me.PictureBox1.TabIndex = 59
        Me.PictureBox1.TabStop = False
        '
        'frm_License_Regist
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(120.0!, 120.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.Snow
        Me.ClientSize = New System.Drawing.Size(582, 419)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txt_Input_HostName)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmb_Input_Birth_DD)
        Me.Controls.Add(Me.cmb_Input_Birth_MM)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.lbl_License_Status)
        Me.Controls.Add(Me.txt_Input_MailAddress)
        Me.Controls.Add(Me.txt_Input_Key3)
        Me.Controls.Add(Me.txt_Input_Key2)
        Me.Controls.Add(Me.txt_Input_Key1)
        Me.Controls.Add(Me.txt_Input_UserName_JP)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lbl_msg)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lbl_Hyphen)
        Me.Controls.Add(Me.pct_Check)
        Me.Controls.Add(Me.btn_Regist)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_License_Regist"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "　ライセンス登録"
        CType(Me.pct_Check, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents btn_Regist As Button
    Friend WithEvents txt_Input_UserName_JP As TextBox
    Friend WithEvents txt_Input_Key1 As TextBox
    Friend WithEvents txt_Input_Key2 As TextBox
    Friend WithEvents txt_Input_Key3 As TextBox
    Friend WithEvents pct_Check As PictureBox
    Friend WithEvents lbl_Hyphen As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents lbl_msg As Label
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents lbl_License_Status As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents txt_Input_MailAddress As TextBox
    Friend WithEvents cmb_Input_Birth_DD As ComboBox
    Friend WithEvents cmb_Input_Birth_MM As ComboBox
    Friend WithEvents Label12 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents txt_Input_HostName As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents PictureBox1 As PictureBox
End Class
