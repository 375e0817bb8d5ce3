<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_License_Order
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
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbl_App_Name = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lbl_Fee = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lbl_HostName = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cmb_Input_Birth_MM = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cmb_Input_Birth_DD = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.btn_Order = New System.Windows.Forms.Button()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.Blue
        Me.Label10.Location = New System.Drawing.Point(30, 15)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(460, 38)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "誕生日を選び［注文］をクリックすると、メール送信フォームが開きます。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "お名前とメールアドレスを入力して送信してください。"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(59, 75)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(130, 23)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "製品名："
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_App_Name
        '
        Me.lbl_App_Name.AutoSize = True
        Me.lbl_App_Name.Location = New System.Drawing.Point(189, 75)
        Me.lbl_App_Name.Name = "lbl_App_Name"
        Me.lbl_App_Name.Size = New System.Drawing.Size(100, 23)
        Me.lbl_App_Name.TabIndex = 2
        Me.lbl_App_Name.Text = "lbl_App_Name"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(59, 110)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(130, 23)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "ライセンス料金："
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Fee
        '
        Me.lbl_Fee.AutoSize = True
        Me.lbl_Fee.Location = New System.Drawing.Point(189, 110)
        Me.lbl_Fee.Name = "lbl_Fee"
        Me.lbl_Fee.Size = New System.Drawing.Size(100, 23)
        Me.lbl_Fee.TabIndex = 4
        Me.lbl_Fee.Text = "lbl_Fee"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(59, 145)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(130, 23)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "コンピュータ名："
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_HostName
        '
        Me.lbl_HostName.AutoSize = True
        Me.lbl_HostName.Location = New System.Drawing.Point(189, 145)
        Me.lbl_HostName.Name = "lbl_HostName"
        Me.lbl_HostName.Size = New System.Drawing.Size(100, 23)
        Me.lbl_HostName.TabIndex = 6
        Me.lbl_HostName.Text = "lbl_HostName"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(119, 184)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(70, 23)
        Me.Label12.TabIndex = 7
        Me.Label12.Text = "誕生日："
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmb_Input_Birth_MM
        '
        Me.cmb_Input_Birth_MM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Input_Birth_MM.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.cmb_Input_Birth_MM.Location = New System.Drawing.Point(189, 180)
        Me.cmb_Input_Birth_MM.MaxDropDownItems = 12
        Me.cmb_Input_Birth_MM.Name = "cmb_Input_Birth_MM"
        Me.cmb_Input_Birth_MM.Size = New System.Drawing.Size(60, 27)
        Me.cmb_Input_Birth_MM.TabIndex = 8
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(251, 184)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(25, 23)
        Me.Label13.TabIndex = 9
        Me.Label13.Text = "月"
        '
        'cmb_Input_Birth_DD
        '
        Me.cmb_Input_Birth_DD.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Input_Birth_DD.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cmb_Input_Birth_DD.Location = New System.Drawing.Point(282, 180)
        Me.cmb_Input_Birth_DD.MaxDropDownItems = 12
        Me.cmb_Input_Birth_DD.Name = "cmb_Input_Birth_DD"
        Me.cmb_Input_Birth_DD.Size = New System.Drawing.Size(60, 27)
        Me.cmb_Input_Birth_DD.TabIndex = 10
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(344, 184)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(25, 23)
        Me.Label14.TabIndex = 11
        Me.Label14.Text = "日"
        '
        'btn_Order
        '
        Me.btn_Order.BackColor = System.Drawing.Color.Yellow
        Me.btn_Order.Location = New System.Drawing.Point(300, 235)
        Me.btn_Order.Name = "btn_Order"
        Me.btn_Order.Size = New System.Drawing.Size(100, 32)
        Me.btn_Order.TabIndex = 12
        Me.btn_Order.Text = "注文"
        Me.btn_Order.UseVisualStyleBackColor = False
        '
        'btn_Cancel
        '
        Me.btn_Cancel.Location = New System.Drawing.Point(410, 235)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(110, 32)
        Me.btn_Cancel.TabIndex = 13
        Me.btn_Cancel.Text = "キャンセル"
        Me.btn_Cancel.UseVisualStyleBackColor = True
        '
        'frm_License_Order
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(120.0!, 120.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.Snow
        Me.ClientSize = New System.Drawing.Size(550, 285)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.btn_Order)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.cmb_Input_Birth_DD)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.cmb_Input_Birth_MM)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.lbl_HostName)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lbl_Fee)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lbl_App_Name)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label10)
        Me.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_License_Order"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "　ライセンス注文"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label10 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents lbl_App_Name As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents lbl_Fee As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents lbl_HostName As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents cmb_Input_Birth_MM As ComboBox
    Friend WithEvents Label13 As Label
    Friend WithEvents cmb_Input_Birth_DD As ComboBox
    Friend WithEvents Label14 As Label
    Friend WithEvents btn_Order As Button
    Friend WithEvents btn_Cancel As Button
End Class
