Partial Class FrmPrint
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents BtnCxl As System.Windows.Forms.Button
    Friend WithEvents BtnOK As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CmbPrinter As System.Windows.Forms.ComboBox
    Friend WithEvents RdbColor As System.Windows.Forms.RadioButton
    Friend WithEvents RdbMono As System.Windows.Forms.RadioButton
    Friend WithEvents RdbAll As System.Windows.Forms.RadioButton
    Friend WithEvents RdbAll2 As System.Windows.Forms.RadioButton
    Friend WithEvents RdbCover As System.Windows.Forms.RadioButton
    Friend WithEvents RdbNow As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents RdbPrintNo As System.Windows.Forms.RadioButton
    Friend WithEvents RdbPrintYes As System.Windows.Forms.RadioButton
    Friend WithEvents txtStartPage As System.Windows.Forms.TextBox
    Friend WithEvents RdbA4 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbA3 As System.Windows.Forms.RadioButton
    Friend WithEvents numBusu As System.Windows.Forms.NumericUpDown
    Friend WithEvents RdbSitei As System.Windows.Forms.RadioButton
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents numSPage As System.Windows.Forms.NumericUpDown
    Friend WithEvents numLpage As System.Windows.Forms.NumericUpDown

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FrmPrint))
        Me.BtnCxl = New System.Windows.Forms.Button
        Me.BtnOK = New System.Windows.Forms.Button
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.numBusu = New System.Windows.Forms.NumericUpDown
        Me.Label3 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.RdbMono = New System.Windows.Forms.RadioButton
        Me.RdbColor = New System.Windows.Forms.RadioButton
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.numLpage = New System.Windows.Forms.NumericUpDown
        Me.numSPage = New System.Windows.Forms.NumericUpDown
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.RdbSitei = New System.Windows.Forms.RadioButton
        Me.RdbNow = New System.Windows.Forms.RadioButton
        Me.RdbCover = New System.Windows.Forms.RadioButton
        Me.RdbAll2 = New System.Windows.Forms.RadioButton
        Me.RdbAll = New System.Windows.Forms.RadioButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.CmbPrinter = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.RdbA4 = New System.Windows.Forms.RadioButton
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.rdbA3 = New System.Windows.Forms.RadioButton
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.txtStartPage = New System.Windows.Forms.TextBox
        Me.RdbPrintYes = New System.Windows.Forms.RadioButton
        Me.RdbPrintNo = New System.Windows.Forms.RadioButton
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.numBusu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.numLpage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numSPage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'BtnCxl
        '
        Me.BtnCxl.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnCxl.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BtnCxl.Location = New System.Drawing.Point(384, 304)
        Me.BtnCxl.Name = "BtnCxl"
        Me.BtnCxl.Size = New System.Drawing.Size(64, 32)
        Me.BtnCxl.TabIndex = 1
        Me.BtnCxl.Text = "キャンセル"
        '
        'BtnOK
        '
        Me.BtnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BtnOK.Location = New System.Drawing.Point(312, 304)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(64, 32)
        Me.BtnOK.TabIndex = 0
        Me.BtnOK.Text = "印刷"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(8, 8)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(440, 288)
        Me.TabControl1.TabIndex = 2
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox4)
        Me.TabPage1.Controls.Add(Me.GroupBox3)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 21)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(432, 263)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "全般"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.numBusu)
        Me.GroupBox4.Controls.Add(Me.Label3)
        Me.GroupBox4.Location = New System.Drawing.Point(296, 184)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(120, 72)
        Me.GroupBox4.TabIndex = 3
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "印刷部数"
        '
        'numBusu
        '
        Me.numBusu.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.numBusu.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.numBusu.Location = New System.Drawing.Point(64, 32)
        Me.numBusu.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.numBusu.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numBusu.Name = "numBusu"
        Me.numBusu.Size = New System.Drawing.Size(40, 22)
        Me.numBusu.TabIndex = 2
        Me.numBusu.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numBusu.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(24, 32)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(36, 16)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "部数："
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.RdbMono)
        Me.GroupBox3.Controls.Add(Me.RdbColor)
        Me.GroupBox3.Location = New System.Drawing.Point(296, 88)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(120, 80)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "仕上げ"
        '
        'RdbMono
        '
        Me.RdbMono.Location = New System.Drawing.Point(32, 48)
        Me.RdbMono.Name = "RdbMono"
        Me.RdbMono.Size = New System.Drawing.Size(64, 24)
        Me.RdbMono.TabIndex = 1
        Me.RdbMono.Text = "モノクロ"
        '
        'RdbColor
        '
        Me.RdbColor.Checked = True
        Me.RdbColor.Location = New System.Drawing.Point(32, 24)
        Me.RdbColor.Name = "RdbColor"
        Me.RdbColor.Size = New System.Drawing.Size(64, 24)
        Me.RdbColor.TabIndex = 0
        Me.RdbColor.TabStop = True
        Me.RdbColor.Text = "カラー"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.numLpage)
        Me.GroupBox2.Controls.Add(Me.numSPage)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.RdbSitei)
        Me.GroupBox2.Controls.Add(Me.RdbNow)
        Me.GroupBox2.Controls.Add(Me.RdbCover)
        Me.GroupBox2.Controls.Add(Me.RdbAll2)
        Me.GroupBox2.Controls.Add(Me.RdbAll)
        Me.GroupBox2.Location = New System.Drawing.Point(16, 88)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(264, 168)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "ページ範囲"
        '
        'numLpage
        '
        Me.numLpage.Enabled = False
        Me.numLpage.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.numLpage.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.numLpage.Location = New System.Drawing.Point(192, 136)
        Me.numLpage.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.numLpage.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numLpage.Name = "numLpage"
        Me.numLpage.Size = New System.Drawing.Size(40, 22)
        Me.numLpage.TabIndex = 12
        Me.numLpage.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numLpage.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'numSPage
        '
        Me.numSPage.Enabled = False
        Me.numSPage.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.numSPage.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.numSPage.Location = New System.Drawing.Point(120, 136)
        Me.numSPage.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.numSPage.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numSPage.Name = "numSPage"
        Me.numSPage.Size = New System.Drawing.Size(40, 22)
        Me.numSPage.TabIndex = 11
        Me.numSPage.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numSPage.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(232, 144)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(24, 16)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "まで"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(160, 144)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(24, 16)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "から"
        '
        'RdbSitei
        '
        Me.RdbSitei.Location = New System.Drawing.Point(32, 136)
        Me.RdbSitei.Name = "RdbSitei"
        Me.RdbSitei.Size = New System.Drawing.Size(88, 24)
        Me.RdbSitei.TabIndex = 6
        Me.RdbSitei.Text = "ページ指定："
        '
        'RdbNow
        '
        Me.RdbNow.Location = New System.Drawing.Point(32, 104)
        Me.RdbNow.Name = "RdbNow"
        Me.RdbNow.Size = New System.Drawing.Size(112, 24)
        Me.RdbNow.TabIndex = 5
        Me.RdbNow.Text = "現在のページ"
        '
        'RdbCover
        '
        Me.RdbCover.Location = New System.Drawing.Point(32, 80)
        Me.RdbCover.Name = "RdbCover"
        Me.RdbCover.Size = New System.Drawing.Size(112, 24)
        Me.RdbCover.TabIndex = 4
        Me.RdbCover.Text = "表紙のみ"
        '
        'RdbAll2
        '
        Me.RdbAll2.Location = New System.Drawing.Point(32, 56)
        Me.RdbAll2.Name = "RdbAll2"
        Me.RdbAll2.Size = New System.Drawing.Size(112, 24)
        Me.RdbAll2.TabIndex = 3
        Me.RdbAll2.Text = "表紙以外のすべて"
        '
        'RdbAll
        '
        Me.RdbAll.Checked = True
        Me.RdbAll.Location = New System.Drawing.Point(32, 24)
        Me.RdbAll.Name = "RdbAll"
        Me.RdbAll.Size = New System.Drawing.Size(112, 24)
        Me.RdbAll.TabIndex = 2
        Me.RdbAll.TabStop = True
        Me.RdbAll.Text = "すべて"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CmbPrinter)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(16, 16)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(400, 56)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "プリンタ"
        '
        'CmbPrinter
        '
        Me.CmbPrinter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbPrinter.Location = New System.Drawing.Point(96, 24)
        Me.CmbPrinter.Name = "CmbPrinter"
        Me.CmbPrinter.Size = New System.Drawing.Size(296, 20)
        Me.CmbPrinter.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "プリンタの選択："
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox6)
        Me.TabPage2.Controls.Add(Me.GroupBox5)
        Me.TabPage2.Location = New System.Drawing.Point(4, 21)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(432, 263)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "ページ設定"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.RdbA4)
        Me.GroupBox6.Controls.Add(Me.PictureBox2)
        Me.GroupBox6.Controls.Add(Me.Label4)
        Me.GroupBox6.Controls.Add(Me.rdbA3)
        Me.GroupBox6.Controls.Add(Me.PictureBox1)
        Me.GroupBox6.Location = New System.Drawing.Point(16, 96)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(400, 160)
        Me.GroupBox6.TabIndex = 1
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
        Me.PictureBox2.Location = New System.Drawing.Point(176, 88)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(200, 64)
        Me.PictureBox2.TabIndex = 4
        Me.PictureBox2.TabStop = False
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(24, 112)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(136, 16)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "（A3用紙対応機種のみ）"
        '
        'rdbA3
        '
        Me.rdbA3.Location = New System.Drawing.Point(8, 88)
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
        Me.GroupBox5.Location = New System.Drawing.Point(16, 16)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(400, 72)
        Me.GroupBox5.TabIndex = 0
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "ページ数印刷"
        '
        'txtStartPage
        '
        Me.txtStartPage.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtStartPage.Location = New System.Drawing.Point(224, 40)
        Me.txtStartPage.Name = "txtStartPage"
        Me.txtStartPage.Size = New System.Drawing.Size(48, 22)
        Me.txtStartPage.TabIndex = 3
        Me.txtStartPage.Text = "1"
        Me.txtStartPage.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'RdbPrintYes
        '
        Me.RdbPrintYes.Checked = True
        Me.RdbPrintYes.Location = New System.Drawing.Point(16, 40)
        Me.RdbPrintYes.Name = "RdbPrintYes"
        Me.RdbPrintYes.Size = New System.Drawing.Size(200, 24)
        Me.RdbPrintYes.TabIndex = 2
        Me.RdbPrintYes.TabStop = True
        Me.RdbPrintYes.Text = "印刷する　（カウント開始ページ数）："
        '
        'RdbPrintNo
        '
        Me.RdbPrintNo.Location = New System.Drawing.Point(16, 16)
        Me.RdbPrintNo.Name = "RdbPrintNo"
        Me.RdbPrintNo.Size = New System.Drawing.Size(80, 24)
        Me.RdbPrintNo.TabIndex = 1
        Me.RdbPrintNo.Text = "印刷しない"
        '
        'FrmPrint
        '
        Me.AcceptButton = Me.BtnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.CancelButton = Me.BtnCxl
        Me.ClientSize = New System.Drawing.Size(456, 344)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.BtnOK)
        Me.Controls.Add(Me.BtnCxl)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmPrint"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "印刷"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.numBusu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.numLpage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numSPage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
