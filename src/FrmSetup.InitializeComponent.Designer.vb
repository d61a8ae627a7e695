Partial Class FrmSetup
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FrmSetup))
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.cmbT_L = New System.Windows.Forms.ComboBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.rdbT_I = New System.Windows.Forms.RadioButton
        Me.rdbT_H = New System.Windows.Forms.RadioButton
        Me.rdbT_T = New System.Windows.Forms.RadioButton
        Me.rdbT_J = New System.Windows.Forms.RadioButton
        Me.Label36 = New System.Windows.Forms.Label
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.cmbP_L = New System.Windows.Forms.ComboBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.rdbP_I = New System.Windows.Forms.RadioButton
        Me.rdbP_H = New System.Windows.Forms.RadioButton
        Me.rdbP_T = New System.Windows.Forms.RadioButton
        Me.rdbP_J = New System.Windows.Forms.RadioButton
        Me.Label34 = New System.Windows.Forms.Label
        Me.txtD_CoName = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.btnFolder = New System.Windows.Forms.Button
        Me.txtD_path = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.txtGou = New System.Windows.Forms.TextBox
        Me.txtDai = New System.Windows.Forms.TextBox
        Me.txtKou = New System.Windows.Forms.TextBox
        Me.txtNendo = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.btnTitle = New System.Windows.Forms.Button
        Me.txtTitle = New System.Windows.Forms.TextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.btnNengou = New System.Windows.Forms.Button
        Me.btnSekou = New System.Windows.Forms.Button
        Me.btnShun = New System.Windows.Forms.Button
        Me.btnChaku = New System.Windows.Forms.Button
        Me.btnKouki = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.btnKasyo = New System.Windows.Forms.Button
        Me.btnName = New System.Windows.Forms.Button
        Me.btnNo = New System.Windows.Forms.Button
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtNengou = New System.Windows.Forms.TextBox
        Me.txtSekou = New System.Windows.Forms.TextBox
        Me.txtShun = New System.Windows.Forms.TextBox
        Me.txtChaku = New System.Windows.Forms.TextBox
        Me.txtKouki = New System.Windows.Forms.TextBox
        Me.txtKouAdd = New System.Windows.Forms.TextBox
        Me.txtKouKasyo = New System.Windows.Forms.TextBox
        Me.txtKouName = New System.Windows.Forms.TextBox
        Me.txtKouNo = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.rdbC_L = New System.Windows.Forms.RadioButton
        Me.rdbC_R = New System.Windows.Forms.RadioButton
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.txtYohaku = New System.Windows.Forms.TextBox
        Me.rdbYohakuYes = New System.Windows.Forms.RadioButton
        Me.rdbYohakuNo = New System.Windows.Forms.RadioButton
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.RdbA4 = New System.Windows.Forms.RadioButton
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.rdbA3 = New System.Windows.Forms.RadioButton
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.txtStartPage = New System.Windows.Forms.TextBox
        Me.RdbPrintYes = New System.Windows.Forms.RadioButton
        Me.RdbPrintNo = New System.Windows.Forms.RadioButton
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.ComboBox4 = New System.Windows.Forms.ComboBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.rdbS_K4 = New System.Windows.Forms.RadioButton
        Me.rdbS_K3 = New System.Windows.Forms.RadioButton
        Me.rdbS_K2 = New System.Windows.Forms.RadioButton
        Me.rdbS_K1 = New System.Windows.Forms.RadioButton
        Me.ComboBox3 = New System.Windows.Forms.ComboBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.ComboBox2 = New System.Windows.Forms.ComboBox
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.txtWord1 = New System.Windows.Forms.TextBox
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.txtWord2 = New System.Windows.Forms.TextBox
        Me.BtnOK = New System.Windows.Forms.Button
        Me.BtnCxl = New System.Windows.Forms.Button
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Location = New System.Drawing.Point(8, 8)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(408, 328)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox10)
        Me.TabPage1.Controls.Add(Me.Label36)
        Me.TabPage1.Controls.Add(Me.GroupBox9)
        Me.TabPage1.Controls.Add(Me.Label34)
        Me.TabPage1.Controls.Add(Me.txtD_CoName)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.btnFolder)
        Me.TabPage1.Controls.Add(Me.txtD_path)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Location = New System.Drawing.Point(4, 21)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(400, 303)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "基本"
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.cmbT_L)
        Me.GroupBox10.Controls.Add(Me.Label37)
        Me.GroupBox10.Controls.Add(Me.rdbT_I)
        Me.GroupBox10.Controls.Add(Me.rdbT_H)
        Me.GroupBox10.Controls.Add(Me.rdbT_T)
        Me.GroupBox10.Controls.Add(Me.rdbT_J)
        Me.GroupBox10.Location = New System.Drawing.Point(24, 240)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(352, 48)
        Me.GroupBox10.TabIndex = 18
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "テキスト"
        '
        'cmbT_L
        '
        Me.cmbT_L.Items.AddRange(New Object() {"0", "1", "2", "3", "4"})
        Me.cmbT_L.Location = New System.Drawing.Point(304, 16)
        Me.cmbT_L.MaxLength = 1
        Me.cmbT_L.Name = "cmbT_L"
        Me.cmbT_L.Size = New System.Drawing.Size(36, 20)
        Me.cmbT_L.TabIndex = 5
        Me.cmbT_L.Text = "1"
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(272, 16)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(32, 24)
        Me.Label37.TabIndex = 4
        Me.Label37.Text = "太さ："
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'rdbT_I
        '
        Me.rdbT_I.Location = New System.Drawing.Point(184, 16)
        Me.rdbT_I.Name = "rdbT_I"
        Me.rdbT_I.Size = New System.Drawing.Size(72, 24)
        Me.rdbT_I.TabIndex = 3
        Me.rdbT_I.Text = "一点鎖線"
        '
        'rdbT_H
        '
        Me.rdbT_H.Location = New System.Drawing.Point(128, 16)
        Me.rdbT_H.Name = "rdbT_H"
        Me.rdbT_H.Size = New System.Drawing.Size(48, 24)
        Me.rdbT_H.TabIndex = 2
        Me.rdbT_H.Text = "破線"
        '
        'rdbT_T
        '
        Me.rdbT_T.Location = New System.Drawing.Point(72, 16)
        Me.rdbT_T.Name = "rdbT_T"
        Me.rdbT_T.Size = New System.Drawing.Size(48, 24)
        Me.rdbT_T.TabIndex = 1
        Me.rdbT_T.Text = "点線"
        '
        'rdbT_J
        '
        Me.rdbT_J.Checked = True
        Me.rdbT_J.Location = New System.Drawing.Point(16, 16)
        Me.rdbT_J.Name = "rdbT_J"
        Me.rdbT_J.Size = New System.Drawing.Size(48, 24)
        Me.rdbT_J.TabIndex = 0
        Me.rdbT_J.TabStop = True
        Me.rdbT_J.Text = "実線"
        '
        'Label36
        '
        Me.Label36.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label36.Location = New System.Drawing.Point(16, 160)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(152, 16)
        Me.Label36.TabIndex = 17
        Me.Label36.Text = "【罫線スタイル設定】"
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.cmbP_L)
        Me.GroupBox9.Controls.Add(Me.Label35)
        Me.GroupBox9.Controls.Add(Me.rdbP_I)
        Me.GroupBox9.Controls.Add(Me.rdbP_H)
        Me.GroupBox9.Controls.Add(Me.rdbP_T)
        Me.GroupBox9.Controls.Add(Me.rdbP_J)
        Me.GroupBox9.Location = New System.Drawing.Point(24, 184)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(352, 48)
        Me.GroupBox9.TabIndex = 16
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "写真枠"
        '
        'cmbP_L
        '
        Me.cmbP_L.Items.AddRange(New Object() {"0", "1", "2", "3", "4"})
        Me.cmbP_L.Location = New System.Drawing.Point(304, 16)
        Me.cmbP_L.MaxLength = 1
        Me.cmbP_L.Name = "cmbP_L"
        Me.cmbP_L.Size = New System.Drawing.Size(36, 20)
        Me.cmbP_L.TabIndex = 5
        Me.cmbP_L.Text = "1"
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(272, 16)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(32, 24)
        Me.Label35.TabIndex = 4
        Me.Label35.Text = "太さ："
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'rdbP_I
        '
        Me.rdbP_I.Location = New System.Drawing.Point(184, 16)
        Me.rdbP_I.Name = "rdbP_I"
        Me.rdbP_I.Size = New System.Drawing.Size(72, 24)
        Me.rdbP_I.TabIndex = 3
        Me.rdbP_I.Text = "一点鎖線"
        '
        'rdbP_H
        '
        Me.rdbP_H.Location = New System.Drawing.Point(128, 16)
        Me.rdbP_H.Name = "rdbP_H"
        Me.rdbP_H.Size = New System.Drawing.Size(48, 24)
        Me.rdbP_H.TabIndex = 2
        Me.rdbP_H.Text = "破線"
        '
        'rdbP_T
        '
        Me.rdbP_T.Location = New System.Drawing.Point(72, 16)
        Me.rdbP_T.Name = "rdbP_T"
        Me.rdbP_T.Size = New System.Drawing.Size(48, 24)
        Me.rdbP_T.TabIndex = 1
        Me.rdbP_T.Text = "点線"
        '
        'rdbP_J
        '
        Me.rdbP_J.Checked = True
        Me.rdbP_J.Location = New System.Drawing.Point(16, 16)
        Me.rdbP_J.Name = "rdbP_J"
        Me.rdbP_J.Size = New System.Drawing.Size(48, 24)
        Me.rdbP_J.TabIndex = 0
        Me.rdbP_J.TabStop = True
        Me.rdbP_J.Text = "実線"
        '
        'Label34
        '
        Me.Label34.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label34.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Label34.Location = New System.Drawing.Point(176, 16)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(160, 24)
        Me.Label34.TabIndex = 15
        Me.Label34.Text = "※次回起動時より反映されます。"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtD_CoName
        '
        Me.txtD_CoName.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtD_CoName.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtD_CoName.Location = New System.Drawing.Point(40, 120)
        Me.txtD_CoName.Name = "txtD_CoName"
        Me.txtD_CoName.Size = New System.Drawing.Size(336, 20)
        Me.txtD_CoName.TabIndex = 14
        Me.txtD_CoName.Text = ""
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.Location = New System.Drawing.Point(16, 96)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(152, 16)
        Me.Label13.TabIndex = 13
        Me.Label13.Text = "【工事施工者名設定】"
        '
        'btnFolder
        '
        Me.btnFolder.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnFolder.Location = New System.Drawing.Point(320, 72)
        Me.btnFolder.Name = "btnFolder"
        Me.btnFolder.Size = New System.Drawing.Size(56, 24)
        Me.btnFolder.TabIndex = 12
        Me.btnFolder.Text = "参照..."
        '
        'txtD_path
        '
        Me.txtD_path.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtD_path.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtD_path.Location = New System.Drawing.Point(40, 40)
        Me.txtD_path.Name = "txtD_path"
        Me.txtD_path.Size = New System.Drawing.Size(336, 20)
        Me.txtD_path.TabIndex = 11
        Me.txtD_path.Text = ""
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.Location = New System.Drawing.Point(16, 16)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(152, 16)
        Me.Label12.TabIndex = 10
        Me.Label12.Text = "【イメージ参照フォルダ】"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.txtGou)
        Me.TabPage3.Controls.Add(Me.txtDai)
        Me.TabPage3.Controls.Add(Me.txtKou)
        Me.TabPage3.Controls.Add(Me.txtNendo)
        Me.TabPage3.Controls.Add(Me.Button1)
        Me.TabPage3.Controls.Add(Me.Label33)
        Me.TabPage3.Controls.Add(Me.Label32)
        Me.TabPage3.Controls.Add(Me.Label30)
        Me.TabPage3.Controls.Add(Me.btnTitle)
        Me.TabPage3.Controls.Add(Me.txtTitle)
        Me.TabPage3.Controls.Add(Me.Label31)
        Me.TabPage3.Controls.Add(Me.Label23)
        Me.TabPage3.Controls.Add(Me.Label22)
        Me.TabPage3.Controls.Add(Me.Label21)
        Me.TabPage3.Controls.Add(Me.Label20)
        Me.TabPage3.Controls.Add(Me.Label19)
        Me.TabPage3.Controls.Add(Me.Label18)
        Me.TabPage3.Controls.Add(Me.Label17)
        Me.TabPage3.Controls.Add(Me.Label16)
        Me.TabPage3.Controls.Add(Me.Label15)
        Me.TabPage3.Controls.Add(Me.btnNengou)
        Me.TabPage3.Controls.Add(Me.btnSekou)
        Me.TabPage3.Controls.Add(Me.btnShun)
        Me.TabPage3.Controls.Add(Me.btnChaku)
        Me.TabPage3.Controls.Add(Me.btnKouki)
        Me.TabPage3.Controls.Add(Me.btnAdd)
        Me.TabPage3.Controls.Add(Me.btnKasyo)
        Me.TabPage3.Controls.Add(Me.btnName)
        Me.TabPage3.Controls.Add(Me.btnNo)
        Me.TabPage3.Controls.Add(Me.Label9)
        Me.TabPage3.Controls.Add(Me.txtNengou)
        Me.TabPage3.Controls.Add(Me.txtSekou)
        Me.TabPage3.Controls.Add(Me.txtShun)
        Me.TabPage3.Controls.Add(Me.txtChaku)
        Me.TabPage3.Controls.Add(Me.txtKouki)
        Me.TabPage3.Controls.Add(Me.txtKouAdd)
        Me.TabPage3.Controls.Add(Me.txtKouKasyo)
        Me.TabPage3.Controls.Add(Me.txtKouName)
        Me.TabPage3.Controls.Add(Me.txtKouNo)
        Me.TabPage3.Controls.Add(Me.Label11)
        Me.TabPage3.Controls.Add(Me.Label10)
        Me.TabPage3.Controls.Add(Me.Label8)
        Me.TabPage3.Controls.Add(Me.Label7)
        Me.TabPage3.Controls.Add(Me.Label6)
        Me.TabPage3.Controls.Add(Me.Label5)
        Me.TabPage3.Controls.Add(Me.Label4)
        Me.TabPage3.Controls.Add(Me.Label3)
        Me.TabPage3.Controls.Add(Me.Label2)
        Me.TabPage3.Controls.Add(Me.Label1)
        Me.TabPage3.Location = New System.Drawing.Point(4, 21)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(400, 303)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "表紙項目"
        '
        'txtGou
        '
        Me.txtGou.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtGou.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtGou.Location = New System.Drawing.Point(216, 72)
        Me.txtGou.MaxLength = 2
        Me.txtGou.Name = "txtGou"
        Me.txtGou.Size = New System.Drawing.Size(24, 22)
        Me.txtGou.TabIndex = 6
        Me.txtGou.Text = "号"
        Me.txtGou.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDai
        '
        Me.txtDai.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDai.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtDai.Location = New System.Drawing.Point(184, 72)
        Me.txtDai.MaxLength = 2
        Me.txtDai.Name = "txtDai"
        Me.txtDai.Size = New System.Drawing.Size(24, 22)
        Me.txtDai.TabIndex = 5
        Me.txtDai.Text = "第"
        Me.txtDai.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtKou
        '
        Me.txtKou.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKou.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtKou.Location = New System.Drawing.Point(152, 72)
        Me.txtKou.MaxLength = 2
        Me.txtKou.Name = "txtKou"
        Me.txtKou.Size = New System.Drawing.Size(24, 22)
        Me.txtKou.TabIndex = 4
        Me.txtKou.Text = "工"
        Me.txtKou.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNendo
        '
        Me.txtNendo.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtNendo.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtNendo.Location = New System.Drawing.Point(248, 48)
        Me.txtNendo.MaxLength = 4
        Me.txtNendo.Name = "txtNendo"
        Me.txtNendo.Size = New System.Drawing.Size(40, 22)
        Me.txtNendo.TabIndex = 3
        Me.txtNendo.Text = "年度"
        Me.txtNendo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button1.Location = New System.Drawing.Point(312, 72)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(64, 24)
        Me.Button1.TabIndex = 17
        Me.Button1.Text = "初期化"
        '
        'Label33
        '
        Me.Label33.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label33.Location = New System.Drawing.Point(264, 80)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(8, 16)
        Me.Label33.TabIndex = 45
        Me.Label33.Text = "-"
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label32.Location = New System.Drawing.Point(24, 80)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(120, 16)
        Me.Label32.TabIndex = 44
        Me.Label32.Text = "（旧形式読込用）"
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label30.Location = New System.Drawing.Point(296, 32)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(8, 16)
        Me.Label30.TabIndex = 43
        Me.Label30.Text = "-"
        '
        'btnTitle
        '
        Me.btnTitle.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnTitle.Location = New System.Drawing.Point(312, 24)
        Me.btnTitle.Name = "btnTitle"
        Me.btnTitle.Size = New System.Drawing.Size(64, 24)
        Me.btnTitle.TabIndex = 15
        Me.btnTitle.Text = "初期化"
        '
        'txtTitle
        '
        Me.txtTitle.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTitle.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtTitle.Location = New System.Drawing.Point(152, 24)
        Me.txtTitle.MaxLength = 16
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(136, 22)
        Me.txtTitle.TabIndex = 1
        Me.txtTitle.Text = "工事写真報告書"
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label31.Location = New System.Drawing.Point(24, 32)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(128, 16)
        Me.Label31.TabIndex = 40
        Me.Label31.Text = "工事写真報告書 -"
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label23.Location = New System.Drawing.Point(264, 280)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(20, 16)
        Me.Label23.TabIndex = 39
        Me.Label23.Text = "-"
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label22.Location = New System.Drawing.Point(264, 248)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(20, 16)
        Me.Label22.TabIndex = 38
        Me.Label22.Text = "-"
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label21.Location = New System.Drawing.Point(264, 224)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(20, 16)
        Me.Label21.TabIndex = 37
        Me.Label21.Text = "-"
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label20.Location = New System.Drawing.Point(264, 200)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(20, 16)
        Me.Label20.TabIndex = 36
        Me.Label20.Text = "-"
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label19.Location = New System.Drawing.Point(264, 176)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(20, 16)
        Me.Label19.TabIndex = 35
        Me.Label19.Text = "-"
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label18.Location = New System.Drawing.Point(264, 152)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(20, 16)
        Me.Label18.TabIndex = 34
        Me.Label18.Text = "-"
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label17.Location = New System.Drawing.Point(264, 128)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(20, 16)
        Me.Label17.TabIndex = 33
        Me.Label17.Text = "-"
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label16.Location = New System.Drawing.Point(264, 104)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(20, 16)
        Me.Label16.TabIndex = 32
        Me.Label16.Text = "-"
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label15.Location = New System.Drawing.Point(296, 56)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(8, 16)
        Me.Label15.TabIndex = 31
        Me.Label15.Text = "-"
        '
        'btnNengou
        '
        Me.btnNengou.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnNengou.Location = New System.Drawing.Point(312, 272)
        Me.btnNengou.Name = "btnNengou"
        Me.btnNengou.Size = New System.Drawing.Size(64, 24)
        Me.btnNengou.TabIndex = 25
        Me.btnNengou.Text = "初期化"
        '
        'btnSekou
        '
        Me.btnSekou.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSekou.Location = New System.Drawing.Point(312, 240)
        Me.btnSekou.Name = "btnSekou"
        Me.btnSekou.Size = New System.Drawing.Size(64, 24)
        Me.btnSekou.TabIndex = 24
        Me.btnSekou.Text = "初期化"
        '
        'btnShun
        '
        Me.btnShun.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnShun.Location = New System.Drawing.Point(312, 216)
        Me.btnShun.Name = "btnShun"
        Me.btnShun.Size = New System.Drawing.Size(64, 24)
        Me.btnShun.TabIndex = 23
        Me.btnShun.Text = "初期化"
        '
        'btnChaku
        '
        Me.btnChaku.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnChaku.Location = New System.Drawing.Point(312, 192)
        Me.btnChaku.Name = "btnChaku"
        Me.btnChaku.Size = New System.Drawing.Size(64, 24)
        Me.btnChaku.TabIndex = 22
        Me.btnChaku.Text = "初期化"
        '
        'btnKouki
        '
        Me.btnKouki.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnKouki.Location = New System.Drawing.Point(312, 168)
        Me.btnKouki.Name = "btnKouki"
        Me.btnKouki.Size = New System.Drawing.Size(64, 24)
        Me.btnKouki.TabIndex = 21
        Me.btnKouki.Text = "初期化"
        '
        'btnAdd
        '
        Me.btnAdd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAdd.Location = New System.Drawing.Point(312, 144)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(64, 24)
        Me.btnAdd.TabIndex = 20
        Me.btnAdd.Text = "初期化"
        '
        'btnKasyo
        '
        Me.btnKasyo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnKasyo.Location = New System.Drawing.Point(312, 120)
        Me.btnKasyo.Name = "btnKasyo"
        Me.btnKasyo.Size = New System.Drawing.Size(64, 24)
        Me.btnKasyo.TabIndex = 19
        Me.btnKasyo.Text = "初期化"
        '
        'btnName
        '
        Me.btnName.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnName.Location = New System.Drawing.Point(312, 96)
        Me.btnName.Name = "btnName"
        Me.btnName.Size = New System.Drawing.Size(64, 24)
        Me.btnName.TabIndex = 18
        Me.btnName.Text = "初期化"
        '
        'btnNo
        '
        Me.btnNo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnNo.Location = New System.Drawing.Point(312, 48)
        Me.btnNo.Name = "btnNo"
        Me.btnNo.Size = New System.Drawing.Size(64, 24)
        Me.btnNo.TabIndex = 16
        Me.btnNo.Text = "初期化"
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.Location = New System.Drawing.Point(24, 280)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(112, 16)
        Me.Label9.TabIndex = 21
        Me.Label9.Text = "年号　　　　-"
        '
        'txtNengou
        '
        Me.txtNengou.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtNengou.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtNengou.Location = New System.Drawing.Point(152, 272)
        Me.txtNengou.MaxLength = 10
        Me.txtNengou.Name = "txtNengou"
        Me.txtNengou.Size = New System.Drawing.Size(40, 22)
        Me.txtNengou.TabIndex = 14
        Me.txtNengou.Text = "平成"
        '
        'txtSekou
        '
        Me.txtSekou.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSekou.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSekou.Location = New System.Drawing.Point(152, 240)
        Me.txtSekou.MaxLength = 10
        Me.txtSekou.Name = "txtSekou"
        Me.txtSekou.Size = New System.Drawing.Size(88, 22)
        Me.txtSekou.TabIndex = 13
        Me.txtSekou.Text = "工事施工者"
        '
        'txtShun
        '
        Me.txtShun.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtShun.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtShun.Location = New System.Drawing.Point(152, 216)
        Me.txtShun.MaxLength = 10
        Me.txtShun.Name = "txtShun"
        Me.txtShun.Size = New System.Drawing.Size(88, 22)
        Me.txtShun.TabIndex = 12
        Me.txtShun.Text = "竣工"
        '
        'txtChaku
        '
        Me.txtChaku.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtChaku.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtChaku.Location = New System.Drawing.Point(152, 192)
        Me.txtChaku.MaxLength = 10
        Me.txtChaku.Name = "txtChaku"
        Me.txtChaku.Size = New System.Drawing.Size(88, 22)
        Me.txtChaku.TabIndex = 11
        Me.txtChaku.Text = "着手"
        '
        'txtKouki
        '
        Me.txtKouki.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKouki.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtKouki.Location = New System.Drawing.Point(152, 168)
        Me.txtKouki.MaxLength = 10
        Me.txtKouki.Name = "txtKouki"
        Me.txtKouki.Size = New System.Drawing.Size(88, 22)
        Me.txtKouki.TabIndex = 10
        Me.txtKouki.Text = "工期"
        '
        'txtKouAdd
        '
        Me.txtKouAdd.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKouAdd.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtKouAdd.Location = New System.Drawing.Point(152, 144)
        Me.txtKouAdd.MaxLength = 10
        Me.txtKouAdd.Name = "txtKouAdd"
        Me.txtKouAdd.Size = New System.Drawing.Size(88, 22)
        Me.txtKouAdd.TabIndex = 9
        Me.txtKouAdd.Text = "工事住所"
        '
        'txtKouKasyo
        '
        Me.txtKouKasyo.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKouKasyo.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtKouKasyo.Location = New System.Drawing.Point(152, 120)
        Me.txtKouKasyo.MaxLength = 10
        Me.txtKouKasyo.Name = "txtKouKasyo"
        Me.txtKouKasyo.Size = New System.Drawing.Size(88, 22)
        Me.txtKouKasyo.TabIndex = 8
        Me.txtKouKasyo.Text = "工事箇所"
        '
        'txtKouName
        '
        Me.txtKouName.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKouName.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtKouName.Location = New System.Drawing.Point(152, 96)
        Me.txtKouName.MaxLength = 10
        Me.txtKouName.Name = "txtKouName"
        Me.txtKouName.Size = New System.Drawing.Size(88, 22)
        Me.txtKouName.TabIndex = 7
        Me.txtKouName.Text = "工事名"
        '
        'txtKouNo
        '
        Me.txtKouNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKouNo.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtKouNo.Location = New System.Drawing.Point(152, 48)
        Me.txtKouNo.MaxLength = 10
        Me.txtKouNo.Name = "txtKouNo"
        Me.txtKouNo.Size = New System.Drawing.Size(88, 22)
        Me.txtKouNo.TabIndex = 2
        Me.txtKouNo.Text = "工事番号"
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.Location = New System.Drawing.Point(160, 8)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(72, 16)
        Me.Label11.TabIndex = 10
        Me.Label11.Text = "【設定値】"
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.Location = New System.Drawing.Point(32, 8)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(104, 16)
        Me.Label10.TabIndex = 9
        Me.Label10.Text = "【標準値】"
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.Location = New System.Drawing.Point(24, 248)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(112, 16)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "工事施工者　-"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.Location = New System.Drawing.Point(24, 224)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(112, 16)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "　竣工　　　-"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(24, 200)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(112, 16)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "　着手　　　-"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(24, 176)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(112, 16)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "工期　　　　-"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(24, 152)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(112, 16)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "工事住所　　-"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(24, 128)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(112, 16)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "工事箇所　　-"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(24, 104)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(112, 16)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "工事名　　　-"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(24, 56)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(112, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "工事番号　　-"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox8)
        Me.TabPage2.Controls.Add(Me.GroupBox7)
        Me.TabPage2.Controls.Add(Me.GroupBox6)
        Me.TabPage2.Controls.Add(Me.GroupBox5)
        Me.TabPage2.Location = New System.Drawing.Point(4, 21)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(400, 303)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "ページ"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.rdbC_L)
        Me.GroupBox8.Controls.Add(Me.rdbC_R)
        Me.GroupBox8.Location = New System.Drawing.Point(8, 256)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(176, 40)
        Me.GroupBox8.TabIndex = 4
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "表紙印刷位置（A3設定時）"
        '
        'rdbC_L
        '
        Me.rdbC_L.Location = New System.Drawing.Point(96, 16)
        Me.rdbC_L.Name = "rdbC_L"
        Me.rdbC_L.Size = New System.Drawing.Size(56, 16)
        Me.rdbC_L.TabIndex = 6
        Me.rdbC_L.Text = "左側"
        '
        'rdbC_R
        '
        Me.rdbC_R.Checked = True
        Me.rdbC_R.Location = New System.Drawing.Point(24, 16)
        Me.rdbC_R.Name = "rdbC_R"
        Me.rdbC_R.Size = New System.Drawing.Size(56, 16)
        Me.rdbC_R.TabIndex = 5
        Me.rdbC_R.TabStop = True
        Me.rdbC_R.Text = "右側"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.txtYohaku)
        Me.GroupBox7.Controls.Add(Me.rdbYohakuYes)
        Me.GroupBox7.Controls.Add(Me.rdbYohakuNo)
        Me.GroupBox7.Location = New System.Drawing.Point(8, 56)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(384, 40)
        Me.GroupBox7.TabIndex = 3
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "空きイメージ枠へのテキスト印刷"
        '
        'txtYohaku
        '
        Me.txtYohaku.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtYohaku.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtYohaku.Location = New System.Drawing.Point(312, 12)
        Me.txtYohaku.MaxLength = 3
        Me.txtYohaku.Name = "txtYohaku"
        Me.txtYohaku.Size = New System.Drawing.Size(56, 22)
        Me.txtYohaku.TabIndex = 3
        Me.txtYohaku.Text = "余白"
        Me.txtYohaku.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'rdbYohakuYes
        '
        Me.rdbYohakuYes.Location = New System.Drawing.Point(120, 16)
        Me.rdbYohakuYes.Name = "rdbYohakuYes"
        Me.rdbYohakuYes.Size = New System.Drawing.Size(176, 16)
        Me.rdbYohakuYes.TabIndex = 2
        Me.rdbYohakuYes.Text = "印刷する　（最大３文字まで）："
        '
        'rdbYohakuNo
        '
        Me.rdbYohakuNo.Checked = True
        Me.rdbYohakuNo.Location = New System.Drawing.Point(16, 16)
        Me.rdbYohakuNo.Name = "rdbYohakuNo"
        Me.rdbYohakuNo.Size = New System.Drawing.Size(80, 16)
        Me.rdbYohakuNo.TabIndex = 1
        Me.rdbYohakuNo.TabStop = True
        Me.rdbYohakuNo.Text = "印刷しない"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.RdbA4)
        Me.GroupBox6.Controls.Add(Me.PictureBox2)
        Me.GroupBox6.Controls.Add(Me.Label14)
        Me.GroupBox6.Controls.Add(Me.rdbA3)
        Me.GroupBox6.Controls.Add(Me.PictureBox1)
        Me.GroupBox6.Location = New System.Drawing.Point(8, 104)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(384, 144)
        Me.GroupBox6.TabIndex = 2
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "用紙設定"
        '
        'RdbA4
        '
        Me.RdbA4.Checked = True
        Me.RdbA4.Location = New System.Drawing.Point(8, 16)
        Me.RdbA4.Name = "RdbA4"
        Me.RdbA4.Size = New System.Drawing.Size(160, 24)
        Me.RdbA4.TabIndex = 0
        Me.RdbA4.TabStop = True
        Me.RdbA4.Text = "A4サイズに１ページずつ印刷"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(176, 80)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(200, 61)
        Me.PictureBox2.TabIndex = 4
        Me.PictureBox2.TabStop = False
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(24, 96)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(136, 16)
        Me.Label14.TabIndex = 2
        Me.Label14.Text = "（A3用紙対応機種のみ）"
        '
        'rdbA3
        '
        Me.rdbA3.Location = New System.Drawing.Point(8, 72)
        Me.rdbA3.Name = "rdbA3"
        Me.rdbA3.Size = New System.Drawing.Size(160, 24)
        Me.rdbA3.TabIndex = 1
        Me.rdbA3.Text = "A3サイズに２ページずつ印刷"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(152, 16)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(152, 64)
        Me.PictureBox1.TabIndex = 3
        Me.PictureBox1.TabStop = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.txtStartPage)
        Me.GroupBox5.Controls.Add(Me.RdbPrintYes)
        Me.GroupBox5.Controls.Add(Me.RdbPrintNo)
        Me.GroupBox5.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(384, 40)
        Me.GroupBox5.TabIndex = 1
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "ページ数印刷"
        '
        'txtStartPage
        '
        Me.txtStartPage.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtStartPage.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtStartPage.Location = New System.Drawing.Point(320, 12)
        Me.txtStartPage.MaxLength = 4
        Me.txtStartPage.Name = "txtStartPage"
        Me.txtStartPage.Size = New System.Drawing.Size(48, 22)
        Me.txtStartPage.TabIndex = 3
        Me.txtStartPage.Text = "1"
        Me.txtStartPage.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'RdbPrintYes
        '
        Me.RdbPrintYes.Checked = True
        Me.RdbPrintYes.Location = New System.Drawing.Point(120, 16)
        Me.RdbPrintYes.Name = "RdbPrintYes"
        Me.RdbPrintYes.Size = New System.Drawing.Size(200, 16)
        Me.RdbPrintYes.TabIndex = 2
        Me.RdbPrintYes.TabStop = True
        Me.RdbPrintYes.Text = "印刷する　（カウント開始ページ数）："
        '
        'RdbPrintNo
        '
        Me.RdbPrintNo.Location = New System.Drawing.Point(16, 16)
        Me.RdbPrintNo.Name = "RdbPrintNo"
        Me.RdbPrintNo.Size = New System.Drawing.Size(80, 16)
        Me.RdbPrintNo.TabIndex = 1
        Me.RdbPrintNo.Text = "印刷しない"
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.GroupBox4)
        Me.TabPage6.Controls.Add(Me.GroupBox3)
        Me.TabPage6.Controls.Add(Me.GroupBox1)
        Me.TabPage6.Controls.Add(Me.Label25)
        Me.TabPage6.Controls.Add(Me.Label24)
        Me.TabPage6.Controls.Add(Me.GroupBox2)
        Me.TabPage6.Location = New System.Drawing.Point(4, 21)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(400, 303)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "フォント"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.ComboBox4)
        Me.GroupBox4.Location = New System.Drawing.Point(32, 248)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(328, 48)
        Me.GroupBox4.TabIndex = 19
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "テキスト本文"
        '
        'ComboBox4
        '
        Me.ComboBox4.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ComboBox4.Location = New System.Drawing.Point(32, 16)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(264, 27)
        Me.ComboBox4.TabIndex = 6
        Me.ComboBox4.Text = "ComboBox4"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Panel2)
        Me.GroupBox3.Controls.Add(Me.ComboBox3)
        Me.GroupBox3.Location = New System.Drawing.Point(32, 168)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(328, 72)
        Me.GroupBox3.TabIndex = 18
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "写真タイトル"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.rdbS_K4)
        Me.Panel2.Controls.Add(Me.rdbS_K3)
        Me.Panel2.Controls.Add(Me.rdbS_K2)
        Me.Panel2.Controls.Add(Me.rdbS_K1)
        Me.Panel2.Location = New System.Drawing.Point(8, 48)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(304, 16)
        Me.Panel2.TabIndex = 5
        '
        'rdbS_K4
        '
        Me.rdbS_K4.Location = New System.Drawing.Point(224, 0)
        Me.rdbS_K4.Name = "rdbS_K4"
        Me.rdbS_K4.Size = New System.Drawing.Size(72, 16)
        Me.rdbS_K4.TabIndex = 6
        Me.rdbS_K4.Text = "太字斜体"
        '
        'rdbS_K3
        '
        Me.rdbS_K3.Location = New System.Drawing.Point(152, 0)
        Me.rdbS_K3.Name = "rdbS_K3"
        Me.rdbS_K3.Size = New System.Drawing.Size(56, 16)
        Me.rdbS_K3.TabIndex = 5
        Me.rdbS_K3.Text = "太字"
        '
        'rdbS_K2
        '
        Me.rdbS_K2.Location = New System.Drawing.Point(80, 0)
        Me.rdbS_K2.Name = "rdbS_K2"
        Me.rdbS_K2.Size = New System.Drawing.Size(56, 16)
        Me.rdbS_K2.TabIndex = 4
        Me.rdbS_K2.Text = "斜体"
        '
        'rdbS_K1
        '
        Me.rdbS_K1.Checked = True
        Me.rdbS_K1.Location = New System.Drawing.Point(8, 0)
        Me.rdbS_K1.Name = "rdbS_K1"
        Me.rdbS_K1.Size = New System.Drawing.Size(56, 16)
        Me.rdbS_K1.TabIndex = 3
        Me.rdbS_K1.TabStop = True
        Me.rdbS_K1.Text = "標準"
        '
        'ComboBox3
        '
        Me.ComboBox3.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ComboBox3.Location = New System.Drawing.Point(32, 16)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(264, 27)
        Me.ComboBox3.TabIndex = 1
        Me.ComboBox3.Text = "ComboBox3"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ComboBox1)
        Me.GroupBox1.Location = New System.Drawing.Point(32, 32)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(328, 48)
        Me.GroupBox1.TabIndex = 16
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "項目名"
        '
        'ComboBox1
        '
        Me.ComboBox1.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ComboBox1.Location = New System.Drawing.Point(32, 16)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(264, 27)
        Me.ComboBox1.TabIndex = 0
        Me.ComboBox1.Text = "ComboBox1"
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label25.Location = New System.Drawing.Point(32, 144)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(152, 16)
        Me.Label25.TabIndex = 15
        Me.Label25.Text = "【写真ページ】"
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label24.Location = New System.Drawing.Point(32, 8)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(152, 16)
        Me.Label24.TabIndex = 14
        Me.Label24.Text = "【表紙ページ】"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ComboBox2)
        Me.GroupBox2.Location = New System.Drawing.Point(32, 88)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(328, 48)
        Me.GroupBox2.TabIndex = 17
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "項目テキスト"
        '
        'ComboBox2
        '
        Me.ComboBox2.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ComboBox2.Location = New System.Drawing.Point(32, 16)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(264, 27)
        Me.ComboBox2.TabIndex = 1
        Me.ComboBox2.Text = "ComboBox2"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Label28)
        Me.TabPage4.Controls.Add(Me.Label26)
        Me.TabPage4.Controls.Add(Me.txtWord1)
        Me.TabPage4.Location = New System.Drawing.Point(4, 21)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(400, 303)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "テキスト１"
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label28.Location = New System.Drawing.Point(8, 8)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(160, 16)
        Me.Label28.TabIndex = 15
        Me.Label28.Text = "【入力補助用テキスト１】"
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label26.Location = New System.Drawing.Point(8, 264)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(224, 16)
        Me.Label26.TabIndex = 3
        Me.Label26.Text = "※９行目以降は印刷されません。"
        '
        'txtWord1
        '
        Me.txtWord1.AcceptsReturn = True
        Me.txtWord1.AutoSize = False
        Me.txtWord1.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtWord1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtWord1.Location = New System.Drawing.Point(8, 32)
        Me.txtWord1.MaxLength = 0
        Me.txtWord1.Multiline = True
        Me.txtWord1.Name = "txtWord1"
        Me.txtWord1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtWord1.Size = New System.Drawing.Size(377, 224)
        Me.txtWord1.TabIndex = 2
        Me.txtWord1.Text = ""
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Label29)
        Me.TabPage5.Controls.Add(Me.Label27)
        Me.TabPage5.Controls.Add(Me.txtWord2)
        Me.TabPage5.Location = New System.Drawing.Point(4, 21)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(400, 303)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "テキスト２"
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label29.Location = New System.Drawing.Point(8, 8)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(160, 16)
        Me.Label29.TabIndex = 16
        Me.Label29.Text = "【入力補助用テキスト２】"
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label27.Location = New System.Drawing.Point(8, 264)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(224, 16)
        Me.Label27.TabIndex = 5
        Me.Label27.Text = "※９行目以降は印刷されません。"
        '
        'txtWord2
        '
        Me.txtWord2.AcceptsReturn = True
        Me.txtWord2.AutoSize = False
        Me.txtWord2.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtWord2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtWord2.Location = New System.Drawing.Point(8, 32)
        Me.txtWord2.MaxLength = 0
        Me.txtWord2.Multiline = True
        Me.txtWord2.Name = "txtWord2"
        Me.txtWord2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtWord2.Size = New System.Drawing.Size(377, 224)
        Me.txtWord2.TabIndex = 4
        Me.txtWord2.Text = ""
        '
        'BtnOK
        '
        Me.BtnOK.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BtnOK.Location = New System.Drawing.Point(280, 344)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(64, 32)
        Me.BtnOK.TabIndex = 1
        Me.BtnOK.Text = "OK"
        '
        'BtnCxl
        '
        Me.BtnCxl.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnCxl.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BtnCxl.Location = New System.Drawing.Point(352, 344)
        Me.BtnCxl.Name = "BtnCxl"
        Me.BtnCxl.Size = New System.Drawing.Size(64, 32)
        Me.BtnCxl.TabIndex = 2
        Me.BtnCxl.Text = "キャンセル"
        '
        'FolderBrowserDialog1
        '
        Me.FolderBrowserDialog1.Description = "アプリケーション起動時に参照するフォルダを指定してください。"
        '
        'FrmSetup
        '
        Me.AcceptButton = Me.BtnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.CancelButton = Me.BtnCxl
        Me.ClientSize = New System.Drawing.Size(426, 384)
        Me.Controls.Add(Me.BtnCxl)
        Me.Controls.Add(Me.BtnOK)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmSetup"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
