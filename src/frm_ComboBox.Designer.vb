<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_ComboBox
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_ComboBox))
        Me.btn_Delete = New System.Windows.Forms.Button()
        Me.cmb_BefreAfter = New System.Windows.Forms.ComboBox()
        Me.lbl_CmbName = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'btn_Delete
        '
        Me.btn_Delete.Image = CType(resources.GetObject("btn_Delete.Image"), System.Drawing.Image)
        Me.btn_Delete.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Delete.Location = New System.Drawing.Point(131, 80)
        Me.btn_Delete.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btn_Delete.Name = "btn_Delete"
        Me.btn_Delete.Size = New System.Drawing.Size(84, 29)
        Me.btn_Delete.TabIndex = 0
        Me.btn_Delete.Text = "　　　削除"
        Me.btn_Delete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Delete.UseVisualStyleBackColor = True
        '
        'cmb_BefreAfter
        '
        Me.cmb_BefreAfter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_BefreAfter.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmb_BefreAfter.FormattingEnabled = True
        Me.cmb_BefreAfter.Location = New System.Drawing.Point(15, 40)
        Me.cmb_BefreAfter.MaxDropDownItems = 20
        Me.cmb_BefreAfter.Name = "cmb_BefreAfter"
        Me.cmb_BefreAfter.Size = New System.Drawing.Size(200, 27)
        Me.cmb_BefreAfter.TabIndex = 1
        '
        'lbl_CmbName
        '
        Me.lbl_CmbName.AutoSize = True
        Me.lbl_CmbName.Location = New System.Drawing.Point(15, 16)
        Me.lbl_CmbName.Name = "lbl_CmbName"
        Me.lbl_CmbName.Size = New System.Drawing.Size(111, 19)
        Me.lbl_CmbName.TabIndex = 2
        Me.lbl_CmbName.Text = "lbl_CmbName"
        '
        'frm_ComboBox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.ClientSize = New System.Drawing.Size(227, 123)
        Me.Controls.Add(Me.lbl_CmbName)
        Me.Controls.Add(Me.cmb_BefreAfter)
        Me.Controls.Add(Me.btn_Delete)
        Me.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_ComboBox"
        Me.Text = "　コンボボックス項目 削除"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btn_Delete As Button
    Friend WithEvents cmb_BefreAfter As ComboBox
    Friend WithEvents lbl_CmbName As Label
End Class
