<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmTextEdit
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TxtWord As System.Windows.Forms.TextBox
    Friend WithEvents BtnOK As System.Windows.Forms.Button
    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    Friend WithEvents BtnCxl As System.Windows.Forms.Button
    Friend WithEvents LblText As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents lblPrintLine As System.Windows.Forms.Label
    Friend WithEvents rdbLine8 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbLine7 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbLine6 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbLine5 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbMameNon As System.Windows.Forms.RadioButton
    Friend WithEvents rdbMameYes As System.Windows.Forms.RadioButton
    Friend WithEvents rdbMameTurn270 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbMameTurn90 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbMameTurn180 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbMameTurn0 As System.Windows.Forms.RadioButton
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TxtWord = New System.Windows.Forms.TextBox
        Me.lblPrintLine = New System.Windows.Forms.Label
        Me.BtnOK = New System.Windows.Forms.Button
        Me.BtnCxl = New System.Windows.Forms.Button
        Me.LblText = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.rdbLine8 = New System.Windows.Forms.RadioButton
        Me.rdbLine7 = New System.Windows.Forms.RadioButton
        Me.rdbLine6 = New System.Windows.Forms.RadioButton
        Me.rdbLine5 = New System.Windows.Forms.RadioButton
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.rdbMameNon = New System.Windows.Forms.RadioButton
        Me.rdbMameYes = New System.Windows.Forms.RadioButton
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.rdbMameTurn270 = New System.Windows.Forms.RadioButton
        Me.rdbMameTurn90 = New System.Windows.Forms.RadioButton
        Me.rdbMameTurn180 = New System.Windows.Forms.RadioButton
        Me.rdbMameTurn0 = New System.Windows.Forms.RadioButton
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'TxtWord
        '
        Me.TxtWord.AcceptsReturn = True
        Me.TxtWord.AutoSize = False
        Me.TxtWord.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxtWord.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.TxtWord.Location = New System.Drawing.Point(8, 8)
        Me.TxtWord.MaxLength = 0
        Me.TxtWord.Multiline = True
        Me.TxtWord.Name = "TxtWord"
        Me.TxtWord.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TxtWord.Size = New System.Drawing.Size(377, 200)
        Me.TxtWord.TabIndex = 0
        Me.TxtWord.Text = ""
        '
        'lblPrintLine
        '
        Me.lblPrintLine.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPrintLine.Location = New System.Drawing.Point(208, 216)
        Me.lblPrintLine.Name = "lblPrintLine"
        Me.lblPrintLine.Size = New System.Drawing.Size(176, 16)
        Me.lblPrintLine.TabIndex = 1
        Me.lblPrintLine.Text = "※9行目以降は印刷されません。"
        '
        'BtnOK
        '
        Me.BtnOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.BtnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BtnOK.Location = New System.Drawing.Point(248, 408)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(64, 32)
        Me.BtnOK.TabIndex = 2
        Me.BtnOK.Text = "OK"
        '
        'BtnCxl
        '
        Me.BtnCxl.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnCxl.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BtnCxl.Location = New System.Drawing.Point(320, 408)
        Me.BtnCxl.Name = "BtnCxl"
        Me.BtnCxl.Size = New System.Drawing.Size(64, 32)
        Me.BtnCxl.TabIndex = 3
        Me.BtnCxl.Text = "キャンセル"
        '
        'LblText
        '
        Me.LblText.AutoSize = True
        Me.LblText.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblText.Location = New System.Drawing.Point(8, 240)
        Me.LblText.Name = "LblText"
        Me.LblText.Size = New System.Drawing.Size(0, 19)
        Me.LblText.TabIndex = 4
        '
        'Button1
        '
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button1.Location = New System.Drawing.Point(24, 16)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(72, 24)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "ﾃｷｽﾄ1挿入"
        '
        'Button2
        '
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button2.Location = New System.Drawing.Point(24, 48)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(72, 24)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "ﾃｷｽﾄ2挿入"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.Button2)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 240)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(120, 80)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "テキスト挿入"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.CheckBox1)
        Me.GroupBox2.Controls.Add(Me.rdbLine8)
        Me.GroupBox2.Controls.Add(Me.rdbLine7)
        Me.GroupBox2.Controls.Add(Me.rdbLine6)
        Me.GroupBox2.Controls.Add(Me.rdbLine5)
        Me.GroupBox2.Location = New System.Drawing.Point(144, 240)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(232, 80)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "テキスト行数"
        '
        'CheckBox1
        '
        Me.CheckBox1.Location = New System.Drawing.Point(16, 56)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(208, 16)
        Me.CheckBox1.TabIndex = 4
        Me.CheckBox1.Text = "全データのテキスト行数を変更する"
        '
        'rdbLine8
        '
        Me.rdbLine8.Location = New System.Drawing.Point(184, 24)
        Me.rdbLine8.Name = "rdbLine8"
        Me.rdbLine8.Size = New System.Drawing.Size(40, 24)
        Me.rdbLine8.TabIndex = 3
        Me.rdbLine8.Text = "８"
        '
        'rdbLine7
        '
        Me.rdbLine7.Location = New System.Drawing.Point(128, 24)
        Me.rdbLine7.Name = "rdbLine7"
        Me.rdbLine7.Size = New System.Drawing.Size(40, 24)
        Me.rdbLine7.TabIndex = 2
        Me.rdbLine7.Text = "７"
        '
        'rdbLine6
        '
        Me.rdbLine6.Location = New System.Drawing.Point(72, 24)
        Me.rdbLine6.Name = "rdbLine6"
        Me.rdbLine6.Size = New System.Drawing.Size(40, 24)
        Me.rdbLine6.TabIndex = 1
        Me.rdbLine6.Text = "６"
        '
        'rdbLine5
        '
        Me.rdbLine5.Location = New System.Drawing.Point(16, 24)
        Me.rdbLine5.Name = "rdbLine5"
        Me.rdbLine5.Size = New System.Drawing.Size(40, 24)
        Me.rdbLine5.TabIndex = 0
        Me.rdbLine5.Text = "５"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.rdbMameNon)
        Me.GroupBox3.Controls.Add(Me.rdbMameYes)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 336)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(120, 56)
        Me.GroupBox3.TabIndex = 6
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "豆図挿入"
        '
        'rdbMameNon
        '
        Me.rdbMameNon.Checked = True
        Me.rdbMameNon.Location = New System.Drawing.Point(64, 24)
        Me.rdbMameNon.Name = "rdbMameNon"
        Me.rdbMameNon.Size = New System.Drawing.Size(48, 16)
        Me.rdbMameNon.TabIndex = 1
        Me.rdbMameNon.TabStop = True
        Me.rdbMameNon.Text = "なし"
        '
        'rdbMameYes
        '
        Me.rdbMameYes.Location = New System.Drawing.Point(16, 24)
        Me.rdbMameYes.Name = "rdbMameYes"
        Me.rdbMameYes.Size = New System.Drawing.Size(48, 16)
        Me.rdbMameYes.TabIndex = 0
        Me.rdbMameYes.Text = "あり"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.rdbMameTurn270)
        Me.GroupBox4.Controls.Add(Me.rdbMameTurn90)
        Me.GroupBox4.Controls.Add(Me.rdbMameTurn180)
        Me.GroupBox4.Controls.Add(Me.rdbMameTurn0)
        Me.GroupBox4.Location = New System.Drawing.Point(144, 336)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(232, 56)
        Me.GroupBox4.TabIndex = 7
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "豆図回転"
        '
        'rdbMameTurn270
        '
        Me.rdbMameTurn270.Location = New System.Drawing.Point(128, 32)
        Me.rdbMameTurn270.Name = "rdbMameTurn270"
        Me.rdbMameTurn270.Size = New System.Drawing.Size(72, 16)
        Me.rdbMameTurn270.TabIndex = 3
        Me.rdbMameTurn270.Text = "左に90度"
        '
        'rdbMameTurn90
        '
        Me.rdbMameTurn90.Location = New System.Drawing.Point(128, 16)
        Me.rdbMameTurn90.Name = "rdbMameTurn90"
        Me.rdbMameTurn90.Size = New System.Drawing.Size(72, 16)
        Me.rdbMameTurn90.TabIndex = 1
        Me.rdbMameTurn90.Text = "右に90度"
        '
        'rdbMameTurn180
        '
        Me.rdbMameTurn180.Location = New System.Drawing.Point(32, 32)
        Me.rdbMameTurn180.Name = "rdbMameTurn180"
        Me.rdbMameTurn180.Size = New System.Drawing.Size(72, 16)
        Me.rdbMameTurn180.TabIndex = 2
        Me.rdbMameTurn180.Text = "180度"
        '
        'rdbMameTurn0
        '
        Me.rdbMameTurn0.Checked = True
        Me.rdbMameTurn0.Location = New System.Drawing.Point(32, 16)
        Me.rdbMameTurn0.Name = "rdbMameTurn0"
        Me.rdbMameTurn0.Size = New System.Drawing.Size(72, 16)
        Me.rdbMameTurn0.TabIndex = 0
        Me.rdbMameTurn0.TabStop = True
        Me.rdbMameTurn0.Text = "なし"
        '
        'FrmTextEdit
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(390, 447)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.LblText)
        Me.Controls.Add(Me.BtnCxl)
        Me.Controls.Add(Me.BtnOK)
        Me.Controls.Add(Me.lblPrintLine)
        Me.Controls.Add(Me.TxtWord)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmTextEdit"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
