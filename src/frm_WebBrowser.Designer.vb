<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_WebBrowser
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_WebBrowser))
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TrackBar_Browser = New System.Windows.Forms.TrackBar()
        Me.btn_Browser_GoBack = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lbl_Please_Wait = New System.Windows.Forms.Label()
        Me.lbl_URI = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1.SuspendLayout()
        CType(Me.TrackBar_Browser,System.ComponentModel.ISupportInitialize).BeginInit
        Me.Panel2.SuspendLayout
        Me.SuspendLayout
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBrowser1.Location = New System.Drawing.Point(0, 34)
        Me.WebBrowser1.Margin = New System.Windows.Forms.Padding(2)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(24, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(1006, 637)
        Me.WebBrowser1.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.LightGreen
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.TrackBar_Browser)
        Me.Panel1.Controls.Add(Me.btn_Browser_GoBack)
        Me.Panel1.Controls.Add(Me.StatusStrip1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 671)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1006, 50)
        Me.Panel1.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.AutoSize = true
        Me.Label5.Location = New System.Drawing.Point(396, 22)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(386, 19)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "［Ctrl］+［+］で拡大表示、［Ctrl］+［－］で縮小表示"
        '
        'TrackBar_Browser
        '
        Me.TrackBar_Browser.AutoSize = false
        Me.TrackBar_Browser.BackColor = System.Drawing.Color.SeaGreen
        Me.TrackBar_Browser.LargeChange = 10
        Me.TrackBar_Browser.Location = New System.Drawing.Point(151, 16)
        Me.TrackBar_Browser.Margin = New System.Windows.Forms.Padding(2)
        Me.TrackBar_Browser.Maximum = 150
        Me.TrackBar_Browser.Minimum = 50
        Me.TrackBar_Browser.Name = "TrackBar_Browser"
        Me.TrackBar_Browser.Size = New System.Drawing.Size(234, 30)
        Me.TrackBar_Browser.SmallChange = 5
        Me.TrackBar_Browser.TabIndex = 5
        Me.TrackBar_Browser.TickFrequency = 10
        Me.ToolTip1.SetToolTip(Me.TrackBar_Browser, "表示を拡大／縮小します。")
        Me.TrackBar_Browser.Value = 100
        '
        'btn_Browser_GoBack
        '
        Me.btn_Browser_GoBack.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_Browser_GoBack.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btn_Browser_GoBack.Image = CType(resources.GetObject("btn_Browser_GoBack.Image"),System.Drawing.Image)
        Me.btn_Browser_GoBack.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Browser_GoBack.Location = New System.Drawing.Point(24, 16)
        Me.btn_Browser_GoBack.Margin = New System.Windows.Forms.Padding(0)
        Me.btn_Browser_GoBack.Name = "btn_Browser_GoBack"
        Me.btn_Browser_GoBack.Size = New System.Drawing.Size(94, 30)
        Me.btn_Browser_GoBack.TabIndex = 4
        Me.btn_Browser_GoBack.Text = "戻る"
        Me.btn_Browser_GoBack.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btn_Browser_GoBack, "前のページに戻ります。")
        Me.btn_Browser_GoBack.UseVisualStyleBackColor = false
        '
        'StatusStrip1
        '
        Me.StatusStrip1.AutoSize = false
        Me.StatusStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 14)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Padding = New System.Windows.Forms.Padding(1, 0, 18, 0)
        Me.StatusStrip1.Size = New System.Drawing.Size(1006, 36)
        Me.StatusStrip1.TabIndex = 8
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.LightGreen
        Me.Panel2.Controls.Add(Me.lbl_Please_Wait)
        Me.Panel2.Controls.Add(Me.lbl_URI)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1006, 34)
        Me.Panel2.TabIndex = 2
        '
        'lbl_Please_Wait
        '
        Me.lbl_Please_Wait.AutoSize = true
        Me.lbl_Please_Wait.BackColor = System.Drawing.Color.Yellow
        Me.lbl_Please_Wait.Font = New System.Drawing.Font("メイリオ", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.lbl_Please_Wait.Location = New System.Drawing.Point(14, 2)
        Me.lbl_Please_Wait.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_Please_Wait.Name = "lbl_Please_Wait"
        Me.lbl_Please_Wait.Size = New System.Drawing.Size(213, 30)
        Me.lbl_Please_Wait.TabIndex = 3
        Me.lbl_Please_Wait.Text = "お待ちください・・・"
        '
        'lbl_URI
        '
        Me.lbl_URI.AutoSize = true
        Me.lbl_URI.Location = New System.Drawing.Point(24, 8)
        Me.lbl_URI.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_URI.Name = "lbl_URI"
        Me.lbl_URI.Size = New System.Drawing.Size(36, 19)
        Me.lbl_URI.TabIndex = 0
        Me.lbl_URI.Text = "URI"
        Me.lbl_URI.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frm_WebBrowser
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(120!, 120!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(1006, 721)
        Me.Controls.Add(Me.WebBrowser1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Meiryo UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Name = "frm_WebBrowser"
        Me.ShowInTaskbar = false
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.Text = "MultiWatch"
        Me.Panel1.ResumeLayout(false)
        Me.Panel1.PerformLayout
        CType(Me.TrackBar_Browser,System.ComponentModel.ISupportInitialize).EndInit
        Me.Panel2.ResumeLayout(false)
        Me.Panel2.PerformLayout
        Me.ResumeLayout(false)

End Sub

    Friend WithEvents WebBrowser1 As WebBrowser
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label5 As Label
    Friend WithEvents TrackBar_Browser As TrackBar
    Friend WithEvents btn_Browser_GoBack As Button
    Friend WithEvents Panel2 As Panel
    Friend WithEvents lbl_URI As Label
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents lbl_Please_Wait As Label
    Friend WithEvents StatusStrip1 As StatusStrip
End Class
