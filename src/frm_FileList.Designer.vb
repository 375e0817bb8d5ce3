<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_FileList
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_FileList))
        Me.lbl_Msg_Preview = New System.Windows.Forms.Label()
        Me.btn_Save = New System.Windows.Forms.Button()
        Me.lbl_After = New System.Windows.Forms.Label()
        Me.lbl_Before = New System.Windows.Forms.Label()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.dgv_FileList = New System.Windows.Forms.DataGridView()
        Me.col_0 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.col_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_7 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.col_8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rtx_FileContents = New System.Windows.Forms.RichTextBox()
        Me.pnl_MainRight = New System.Windows.Forms.Panel()
        Me.lbl_CharCnt = New System.Windows.Forms.Label()
        Me.btn_Font = New System.Windows.Forms.Button()
        Me.lbl_FileName = New System.Windows.Forms.Label()
        Me.pnl_Right_Bottom = New System.Windows.Forms.Panel()
        Me.lbl_Msg_Encoding = New System.Windows.Forms.Label()
        Me.pnl_Main = New System.Windows.Forms.Panel()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.pnl_Bottom = New System.Windows.Forms.Panel()
        Me.lbl_CheckedCnt = New System.Windows.Forms.Label()
        Me.btn_Convert = New System.Windows.Forms.Button()
        Me.pnl_CheckBox_OnOff = New System.Windows.Forms.Panel()
        Me.rbt_Check_All_On = New System.Windows.Forms.RadioButton()
        Me.rbt_Check_All_Off = New System.Windows.Forms.RadioButton()
        Me.lbl_Msg_Conv_Save = New System.Windows.Forms.Label()
        Me.cmb_After = New System.Windows.Forms.ComboBox()
        Me.cmb_Before = New System.Windows.Forms.ComboBox()
        Me.btn_Prev_After = New System.Windows.Forms.Button()
        Me.btn_Prev_Before = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.dgv_FileList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl_MainRight.SuspendLayout()
        Me.pnl_Right_Bottom.SuspendLayout()
        Me.pnl_Main.SuspendLayout()
        Me.pnl_Bottom.SuspendLayout()
        Me.pnl_CheckBox_OnOff.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbl_Msg_Preview
        '
        Me.lbl_Msg_Preview.ForeColor = System.Drawing.Color.Red
        Me.lbl_Msg_Preview.Location = New System.Drawing.Point(655, 5)
        Me.lbl_Msg_Preview.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_Msg_Preview.Name = "lbl_Msg_Preview"
        Me.lbl_Msg_Preview.Size = New System.Drawing.Size(215, 62)
        Me.lbl_Msg_Preview.TabIndex = 7
        Me.lbl_Msg_Preview.Text = "lbl_Msg_Preview"
        '
        'btn_Save
        '
        Me.btn_Save.BackColor = System.Drawing.Color.LightGreen
        Me.btn_Save.Image = CType(resources.GetObject("btn_Save.Image"), System.Drawing.Image)
        Me.btn_Save.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Save.Location = New System.Drawing.Point(760, 86)
        Me.btn_Save.Margin = New System.Windows.Forms.Padding(2)
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.Size = New System.Drawing.Size(100, 30)
        Me.btn_Save.TabIndex = 3
        Me.btn_Save.Text = "　　　　保存"
        Me.btn_Save.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.btn_Save, "表示されている内容をファイルを保存します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "自動的にバックアップが行われます。")
        Me.btn_Save.UseVisualStyleBackColor = False
        '
        'lbl_After
        '
        Me.lbl_After.AutoSize = True
        Me.lbl_After.Location = New System.Drawing.Point(203, 43)
        Me.lbl_After.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_After.Name = "lbl_After"
        Me.lbl_After.Size = New System.Drawing.Size(96, 19)
        Me.lbl_After.TabIndex = 2
        Me.lbl_After.Text = "変換後の文字"
        '
        'lbl_Before
        '
        Me.lbl_Before.AutoSize = True
        Me.lbl_Before.ForeColor = System.Drawing.Color.Black
        Me.lbl_Before.Location = New System.Drawing.Point(203, 11)
        Me.lbl_Before.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_Before.Name = "lbl_Before"
        Me.lbl_Before.Size = New System.Drawing.Size(96, 19)
        Me.lbl_Before.TabIndex = 1
        Me.lbl_Before.Text = "変換前の文字"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Margin = New System.Windows.Forms.Padding(2)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.dgv_FileList)
        Me.SplitContainer1.Panel1MinSize = 360
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.rtx_FileContents)
        Me.SplitContainer1.Panel2.Controls.Add(Me.pnl_MainRight)
        Me.SplitContainer1.Panel2.Controls.Add(Me.pnl_Right_Bottom)
        Me.SplitContainer1.Panel2MinSize = 400
        Me.SplitContainer1.Size = New System.Drawing.Size(884, 373)
        Me.SplitContainer1.SplitterDistance = 427
        Me.SplitContainer1.SplitterWidth = 3
        Me.SplitContainer1.TabIndex = 1
        '
        'dgv_FileList
        '
        Me.dgv_FileList.AllowUserToAddRows = False
        Me.dgv_FileList.AllowUserToDeleteRows = False
        Me.dgv_FileList.AllowUserToResizeColumns = False
        Me.dgv_FileList.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgv_FileList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_FileList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col_0, Me.col_1, Me.col_2, Me.col_3, Me.col_4, Me.col_5, Me.col_6, Me.col_7, Me.col_8, Me.col_9})
        Me.dgv_FileList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgv_FileList.Location = New System.Drawing.Point(0, 0)
        Me.dgv_FileList.Margin = New System.Windows.Forms.Padding(2)
        Me.dgv_FileList.MultiSelect = False
        Me.dgv_FileList.Name = "dgv_FileList"
        Me.dgv_FileList.RowTemplate.Height = 24
        Me.dgv_FileList.Size = New System.Drawing.Size(425, 371)
        Me.dgv_FileList.TabIndex = 0
        '
        'col_0
        '
        Me.col_0.HeaderText = "ファイル名_フルパス"
        Me.col_0.Name = "col_0"
        Me.col_0.ReadOnly = True
        '
        'col_1
        '
        Me.col_1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.col_1.HeaderText = "選択"
        Me.col_1.Name = "col_1"
        Me.col_1.ReadOnly = True
        Me.col_1.Width = 40
        '
        'col_2
        '
        Me.col_2.HeaderText = "ファイル名"
        Me.col_2.Name = "col_2"
        Me.col_2.ReadOnly = True
        '
        'col_3
        '
        Me.col_3.HeaderText = "Enc_BodyName"
        Me.col_3.Name = "col_3"
        Me.col_3.ReadOnly = True
        Me.col_3.Width = 40
        '
        'col_4
        '
        Me.col_4.HeaderText = "改行"
        Me.col_4.Name = "col_4"
        Me.col_4.ReadOnly = True
        Me.col_4.Width = 40
        '
        'col_5
        '
        Me.col_5.HeaderText = "フォルダー階層+ファイル名"
        Me.col_5.Name = "col_5"
        Me.col_5.ReadOnly = True
        '
        'col_6
        '
        Me.col_6.HeaderText = "テンポラリーファイル名"
        Me.col_6.Name = "col_6"
        '
        'col_7
        '
        Me.col_7.HeaderText = "Backup対象"
        Me.col_7.Name = "col_7"
        '
        'col_8
        '
        Me.col_8.HeaderText = "BOM有無"
        Me.col_8.Name = "col_8"
        Me.col_8.Width = 20
        '
        'col_9
        '
        Me.col_9.HeaderText = "Enc_EncodingName"
        Me.col_9.Name = "col_9"
        '
        'rtx_FileContents
        '
        Me.rtx_FileContents.BackColor = System.Drawing.Color.White
        Me.rtx_FileContents.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtx_FileContents.Location = New System.Drawing.Point(0, 62)
        Me.rtx_FileContents.Margin = New System.Windows.Forms.Padding(2)
        Me.rtx_FileContents.Name = "rtx_FileContents"
        Me.rtx_FileContents.ReadOnly = True
        Me.rtx_FileContents.Size = New System.Drawing.Size(452, 279)
        Me.rtx_FileContents.TabIndex = 2
        Me.rtx_FileContents.Text = "rtx_FileContents"
        Me.rtx_FileContents.WordWrap = False
        '
        'pnl_MainRight
        '
        Me.pnl_MainRight.BackColor = System.Drawing.Color.Gainsboro
        Me.pnl_MainRight.Controls.Add(Me.lbl_CharCnt)
        Me.pnl_MainRight.Controls.Add(Me.btn_Font)
        Me.pnl_MainRight.Controls.Add(Me.lbl_FileName)
        Me.pnl_MainRight.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_MainRight.Location = New System.Drawing.Point(0, 0)
        Me.pnl_MainRight.Margin = New System.Windows.Forms.Padding(2)
        Me.pnl_MainRight.Name = "pnl_MainRight"
        Me.pnl_MainRight.Size = New System.Drawing.Size(452, 62)
        Me.pnl_MainRight.TabIndex = 0
        '
        'lbl_CharCnt
        '
        Me.lbl_CharCnt.AutoSize = True
        Me.lbl_CharCnt.ForeColor = System.Drawing.Color.Blue
        Me.lbl_CharCnt.Location = New System.Drawing.Point(20, 35)
        Me.lbl_CharCnt.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_CharCnt.Name = "lbl_CharCnt"
        Me.lbl_CharCnt.Size = New System.Drawing.Size(94, 19)
        Me.lbl_CharCnt.TabIndex = 1
        Me.lbl_CharCnt.Text = "lbl_CharCnt"
        '
        'btn_Font
        '
        Me.btn_Font.BackColor = System.Drawing.Color.LightGreen
        Me.btn_Font.Image = CType(resources.GetObject("btn_Font.Image"), System.Drawing.Image)
        Me.btn_Font.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Font.Location = New System.Drawing.Point(190, 30)
        Me.btn_Font.Margin = New System.Windows.Forms.Padding(2)
        Me.btn_Font.Name = "btn_Font"
        Me.btn_Font.Size = New System.Drawing.Size(90, 30)
        Me.btn_Font.TabIndex = 0
        Me.btn_Font.Text = "　　　フォント"
        Me.btn_Font.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.btn_Font, "下に表示されているテキストのフォントを変更することができます。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "文字が小さい場合などにご利用ください。")
        Me.btn_Font.UseVisualStyleBackColor = False
        '
        'lbl_FileName
        '
        Me.lbl_FileName.AutoSize = True
        Me.lbl_FileName.ForeColor = System.Drawing.Color.Blue
        Me.lbl_FileName.Location = New System.Drawing.Point(20, 4)
        Me.lbl_FileName.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_FileName.Name = "lbl_FileName"
        Me.lbl_FileName.Size = New System.Drawing.Size(104, 19)
        Me.lbl_FileName.TabIndex = 0
        Me.lbl_FileName.Text = "lbl_FileName"
        '
        'pnl_Right_Bottom
        '
        Me.pnl_Right_Bottom.BackColor = System.Drawing.Color.Gainsboro
        Me.pnl_Right_Bottom.Controls.Add(Me.lbl_Msg_Encoding)
        Me.pnl_Right_Bottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnl_Right_Bottom.Location = New System.Drawing.Point(0, 341)
        Me.pnl_Right_Bottom.Name = "pnl_Right_Bottom"
        Me.pnl_Right_Bottom.Size = New System.Drawing.Size(452, 30)
        Me.pnl_Right_Bottom.TabIndex = 3
        '
        'lbl_Msg_Encoding
        '
        Me.lbl_Msg_Encoding.AutoSize = True
        Me.lbl_Msg_Encoding.Location = New System.Drawing.Point(30, 6)
        Me.lbl_Msg_Encoding.Name = "lbl_Msg_Encoding"
        Me.lbl_Msg_Encoding.Size = New System.Drawing.Size(138, 19)
        Me.lbl_Msg_Encoding.TabIndex = 0
        Me.lbl_Msg_Encoding.Text = "lbl_Msg_Encoding"
        '
        'pnl_Main
        '
        Me.pnl_Main.Controls.Add(Me.SplitContainer1)
        Me.pnl_Main.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnl_Main.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Main.Margin = New System.Windows.Forms.Padding(2)
        Me.pnl_Main.Name = "pnl_Main"
        Me.pnl_Main.Size = New System.Drawing.Size(884, 373)
        Me.pnl_Main.TabIndex = 2
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.Transparent
        Me.StatusStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Visible
        Me.StatusStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 373)
        Me.StatusStrip1.MinimumSize = New System.Drawing.Size(0, 126)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(884, 126)
        Me.StatusStrip1.TabIndex = 3
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'pnl_Bottom
        '
        Me.pnl_Bottom.BackColor = System.Drawing.Color.Transparent
        Me.pnl_Bottom.Controls.Add(Me.lbl_CheckedCnt)
        Me.pnl_Bottom.Controls.Add(Me.btn_Convert)
        Me.pnl_Bottom.Controls.Add(Me.btn_Save)
        Me.pnl_Bottom.Controls.Add(Me.pnl_CheckBox_OnOff)
        Me.pnl_Bottom.Controls.Add(Me.lbl_Msg_Conv_Save)
        Me.pnl_Bottom.Controls.Add(Me.lbl_Msg_Preview)
        Me.pnl_Bottom.Controls.Add(Me.cmb_After)
        Me.pnl_Bottom.Controls.Add(Me.cmb_Before)
        Me.pnl_Bottom.Controls.Add(Me.btn_Prev_After)
        Me.pnl_Bottom.Controls.Add(Me.btn_Prev_Before)
        Me.pnl_Bottom.Controls.Add(Me.lbl_Before)
        Me.pnl_Bottom.Controls.Add(Me.lbl_After)
        Me.pnl_Bottom.Location = New System.Drawing.Point(0, 374)
        Me.pnl_Bottom.Margin = New System.Windows.Forms.Padding(2)
        Me.pnl_Bottom.Name = "pnl_Bottom"
        Me.pnl_Bottom.Size = New System.Drawing.Size(881, 125)
        Me.pnl_Bottom.TabIndex = 4
        '
        'lbl_CheckedCnt
        '
        Me.lbl_CheckedCnt.AutoSize = True
        Me.lbl_CheckedCnt.ForeColor = System.Drawing.Color.Red
        Me.lbl_CheckedCnt.Location = New System.Drawing.Point(50, 85)
        Me.lbl_CheckedCnt.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_CheckedCnt.Name = "lbl_CheckedCnt"
        Me.lbl_CheckedCnt.Size = New System.Drawing.Size(86, 19)
        Me.lbl_CheckedCnt.TabIndex = 19
        Me.lbl_CheckedCnt.Text = "999個 選択"
        Me.lbl_CheckedCnt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btn_Convert
        '
        Me.btn_Convert.BackColor = System.Drawing.Color.LightGreen
        Me.btn_Convert.Image = CType(resources.GetObject("btn_Convert.Image"), System.Drawing.Image)
        Me.btn_Convert.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Convert.Location = New System.Drawing.Point(640, 86)
        Me.btn_Convert.Margin = New System.Windows.Forms.Padding(2)
        Me.btn_Convert.Name = "btn_Convert"
        Me.btn_Convert.Size = New System.Drawing.Size(100, 30)
        Me.btn_Convert.TabIndex = 12
        Me.btn_Convert.Text = "　　　変換"
        Me.btn_Convert.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.btn_Convert, "指定された文字を変換（置換）します。")
        Me.btn_Convert.UseVisualStyleBackColor = False
        '
        'pnl_CheckBox_OnOff
        '
        Me.pnl_CheckBox_OnOff.BackColor = System.Drawing.Color.Transparent
        Me.pnl_CheckBox_OnOff.Controls.Add(Me.rbt_Check_All_On)
        Me.pnl_CheckBox_OnOff.Controls.Add(Me.rbt_Check_All_Off)
        Me.pnl_CheckBox_OnOff.Location = New System.Drawing.Point(10, 1)
        Me.pnl_CheckBox_OnOff.Margin = New System.Windows.Forms.Padding(2)
        Me.pnl_CheckBox_OnOff.Name = "pnl_CheckBox_OnOff"
        Me.pnl_CheckBox_OnOff.Size = New System.Drawing.Size(174, 72)
        Me.pnl_CheckBox_OnOff.TabIndex = 18
        '
        'rbt_Check_All_On
        '
        Me.rbt_Check_All_On.AutoSize = True
        Me.rbt_Check_All_On.Location = New System.Drawing.Point(10, 9)
        Me.rbt_Check_All_On.Margin = New System.Windows.Forms.Padding(2)
        Me.rbt_Check_All_On.Name = "rbt_Check_All_On"
        Me.rbt_Check_All_On.Size = New System.Drawing.Size(159, 23)
        Me.rbt_Check_All_On.TabIndex = 13
        Me.rbt_Check_All_On.Text = "全てにチェックを入れる"
        Me.rbt_Check_All_On.UseVisualStyleBackColor = True
        '
        'rbt_Check_All_Off
        '
        Me.rbt_Check_All_Off.AutoSize = True
        Me.rbt_Check_All_Off.Location = New System.Drawing.Point(10, 40)
        Me.rbt_Check_All_Off.Margin = New System.Windows.Forms.Padding(2)
        Me.rbt_Check_All_Off.Name = "rbt_Check_All_Off"
        Me.rbt_Check_All_Off.Size = New System.Drawing.Size(148, 23)
        Me.rbt_Check_All_Off.TabIndex = 14
        Me.rbt_Check_All_Off.Text = "全てのチェックを外す"
        Me.rbt_Check_All_Off.UseVisualStyleBackColor = True
        '
        'lbl_Msg_Conv_Save
        '
        Me.lbl_Msg_Conv_Save.ForeColor = System.Drawing.Color.Blue
        Me.lbl_Msg_Conv_Save.Location = New System.Drawing.Point(203, 73)
        Me.lbl_Msg_Conv_Save.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_Msg_Conv_Save.Name = "lbl_Msg_Conv_Save"
        Me.lbl_Msg_Conv_Save.Size = New System.Drawing.Size(339, 50)
        Me.lbl_Msg_Conv_Save.TabIndex = 16
        Me.lbl_Msg_Conv_Save.Text = "lbl_Msg_Conv_Save"
        '
        'cmb_After
        '
        Me.cmb_After.FormattingEnabled = True
        Me.cmb_After.Location = New System.Drawing.Point(302, 39)
        Me.cmb_After.Margin = New System.Windows.Forms.Padding(2)
        Me.cmb_After.Name = "cmb_After"
        Me.cmb_After.Size = New System.Drawing.Size(240, 27)
        Me.cmb_After.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.cmb_After, "入力した文字は自動的に追加されます。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "削除するならここを「右」クリックしてください。")
        '
        'cmb_Before
        '
        Me.cmb_Before.FormattingEnabled = True
        Me.cmb_Before.Location = New System.Drawing.Point(302, 7)
        Me.cmb_Before.Margin = New System.Windows.Forms.Padding(2)
        Me.cmb_Before.Name = "cmb_Before"
        Me.cmb_Before.Size = New System.Drawing.Size(240, 27)
        Me.cmb_Before.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.cmb_Before, "入力した文字は自動的に追加されます。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "削除する場合は、ここを「右」クリックしてください。")
        '
        'btn_Prev_After
        '
        Me.btn_Prev_After.BackColor = System.Drawing.Color.LightCyan
        Me.btn_Prev_After.ForeColor = System.Drawing.Color.Blue
        Me.btn_Prev_After.Location = New System.Drawing.Point(552, 37)
        Me.btn_Prev_After.Margin = New System.Windows.Forms.Padding(2)
        Me.btn_Prev_After.Name = "btn_Prev_After"
        Me.btn_Prev_After.Size = New System.Drawing.Size(90, 30)
        Me.btn_Prev_After.TabIndex = 9
        Me.btn_Prev_After.Text = "プレビュー"
        Me.ToolTip1.SetToolTip(Me.btn_Prev_After, "入力した文字がテキストのどこにあるかをプレビューできます。")
        Me.btn_Prev_After.UseVisualStyleBackColor = False
        '
        'btn_Prev_Before
        '
        Me.btn_Prev_Before.BackColor = System.Drawing.Color.MistyRose
        Me.btn_Prev_Before.ForeColor = System.Drawing.Color.Red
        Me.btn_Prev_Before.Location = New System.Drawing.Point(552, 5)
        Me.btn_Prev_Before.Margin = New System.Windows.Forms.Padding(2)
        Me.btn_Prev_Before.Name = "btn_Prev_Before"
        Me.btn_Prev_Before.Size = New System.Drawing.Size(90, 30)
        Me.btn_Prev_Before.TabIndex = 8
        Me.btn_Prev_Before.Text = "プレビュー"
        Me.ToolTip1.SetToolTip(Me.btn_Prev_Before, "入力した文字がテキストのどこにあるかをプレビューできます。")
        Me.btn_Prev_Before.UseVisualStyleBackColor = False
        '
        'frm_FileList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(120.0!, 120.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(884, 499)
        Me.Controls.Add(Me.pnl_Bottom)
        Me.Controls.Add(Me.pnl_Main)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.MinimumSize = New System.Drawing.Size(899, 536)
        Me.Name = "frm_FileList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "　ファイル一覧 & テキスト"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.dgv_FileList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnl_MainRight.ResumeLayout(False)
        Me.pnl_MainRight.PerformLayout()
        Me.pnl_Right_Bottom.ResumeLayout(False)
        Me.pnl_Right_Bottom.PerformLayout()
        Me.pnl_Main.ResumeLayout(False)
        Me.pnl_Bottom.ResumeLayout(False)
        Me.pnl_Bottom.PerformLayout()
        Me.pnl_CheckBox_OnOff.ResumeLayout(False)
        Me.pnl_CheckBox_OnOff.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents SplitContainer1 As SplitContainer
    Friend WithEvents dgv_FileList As DataGridView
    Friend WithEvents pnl_MainRight As Panel
    Friend WithEvents lbl_FileName As Label
    Friend WithEvents lbl_After As Label
    Friend WithEvents lbl_Before As Label
    Friend WithEvents btn_Save As Button
    Friend WithEvents pnl_Main As Panel
    Friend WithEvents lbl_Msg_Preview As Label
    Friend WithEvents rtx_FileContents As RichTextBox
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents pnl_Bottom As Panel
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents btn_Font As Button
    Friend WithEvents FontDialog1 As FontDialog
    Friend WithEvents btn_Prev_Before As Button
    Friend WithEvents btn_Prev_After As Button
    Friend WithEvents cmb_After As ComboBox
    Friend WithEvents cmb_Before As ComboBox
    Friend WithEvents btn_Convert As Button
    Friend WithEvents rbt_Check_All_Off As RadioButton
    Friend WithEvents rbt_Check_All_On As RadioButton
    Friend WithEvents lbl_Msg_Conv_Save As Label
    Friend WithEvents pnl_CheckBox_OnOff As Panel
    Friend WithEvents lbl_CharCnt As Label
    Friend WithEvents lbl_CheckedCnt As Label
    Friend WithEvents pnl_Right_Bottom As Panel
    Friend WithEvents lbl_Msg_Encoding As Label
    Friend WithEvents col_0 As DataGridViewTextBoxColumn
    Friend WithEvents col_1 As DataGridViewCheckBoxColumn
    Friend WithEvents col_2 As DataGridViewTextBoxColumn
    Friend WithEvents col_3 As DataGridViewTextBoxColumn
    Friend WithEvents col_4 As DataGridViewTextBoxColumn
    Friend WithEvents col_5 As DataGridViewTextBoxColumn
    Friend WithEvents col_6 As DataGridViewTextBoxColumn
    Friend WithEvents col_7 As DataGridViewCheckBoxColumn
    Friend WithEvents col_8 As DataGridViewTextBoxColumn
    Friend WithEvents col_9 As DataGridViewTextBoxColumn
End Class
