<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAutoNum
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

    Friend WithEvents BtnCxl As System.Windows.Forms.Button
    Friend WithEvents BtnOK As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtMae As System.Windows.Forms.TextBox
    Friend WithEvents txtAto As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblRei As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rdbZen As System.Windows.Forms.RadioButton
    Friend WithEvents rdbHan As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents rdbUwa As System.Windows.Forms.RadioButton
    Friend WithEvents rdbSou As System.Windows.Forms.RadioButton
    Friend WithEvents Label5 As System.Windows.Forms.Label

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.BtnCxl = New System.Windows.Forms.Button
        Me.BtnOK = New System.Windows.Forms.Button
        Me.txtMae = New System.Windows.Forms.TextBox
        Me.txtAto = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblRei = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.rdbHan = New System.Windows.Forms.RadioButton
        Me.rdbZen = New System.Windows.Forms.RadioButton
        Me.Label4 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.rdbUwa = New System.Windows.Forms.RadioButton
        Me.rdbSou = New System.Windows.Forms.RadioButton
        Me.Label5 = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'BtnCxl
        '
        Me.BtnCxl.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnCxl.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BtnCxl.Location = New System.Drawing.Point(280, 168)
        Me.BtnCxl.Name = "BtnCxl"
        Me.BtnCxl.Size = New System.Drawing.Size(64, 32)
        Me.BtnCxl.TabIndex = 8
        Me.BtnCxl.Text = "キャンセル"
        '
        'BtnOK
        '
        Me.BtnOK.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BtnOK.Location = New System.Drawing.Point(208, 168)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(64, 32)
        Me.BtnOK.TabIndex = 7
        Me.BtnOK.Text = "OK"
        '
        'txtMae
        '
        Me.txtMae.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMae.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txtMae.Location = New System.Drawing.Point(48, 56)
        Me.txtMae.Name = "txtMae"
        Me.txtMae.Size = New System.Drawing.Size(120, 23)
        Me.txtMae.TabIndex = 19
        Me.txtMae.Text = ""
        '
        'txtAto
        '
        Me.txtAto.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtAto.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txtAto.Location = New System.Drawing.Point(48, 88)
        Me.txtAto.Name = "txtAto"
        Me.txtAto.Size = New System.Drawing.Size(120, 23)
        Me.txtAto.TabIndex = 20
        Me.txtAto.Text = ""
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(24, 56)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(24, 16)
        Me.Label1.TabIndex = 21
        Me.Label1.Text = "前"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(24, 88)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(24, 16)
        Me.Label2.TabIndex = 22
        Me.Label2.Text = "後"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(8, 26)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(320, 16)
        Me.Label3.TabIndex = 23
        Me.Label3.Text = "また、番号の前後に任意のテキストを追加できます。"
        '
        'lblRei
        '
        Me.lblRei.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRei.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblRei.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRei.Location = New System.Drawing.Point(72, 136)
        Me.lblRei.Name = "lblRei"
        Me.lblRei.Size = New System.Drawing.Size(264, 20)
        Me.lblRei.TabIndex = 23
        Me.lblRei.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rdbHan)
        Me.GroupBox1.Controls.Add(Me.rdbZen)
        Me.GroupBox1.Location = New System.Drawing.Point(184, 48)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(72, 72)
        Me.GroupBox1.TabIndex = 24
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "番号"
        '
        'rdbHan
        '
        Me.rdbHan.Location = New System.Drawing.Point(16, 40)
        Me.rdbHan.Name = "rdbHan"
        Me.rdbHan.Size = New System.Drawing.Size(48, 24)
        Me.rdbHan.TabIndex = 1
        Me.rdbHan.Text = "半角"
        '
        'rdbZen
        '
        Me.rdbZen.Checked = True
        Me.rdbZen.Location = New System.Drawing.Point(16, 16)
        Me.rdbZen.Name = "rdbZen"
        Me.rdbZen.Size = New System.Drawing.Size(48, 24)
        Me.rdbZen.TabIndex = 0
        Me.rdbZen.TabStop = True
        Me.rdbZen.Text = "全角"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(16, 136)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 24)
        Me.Label4.TabIndex = 25
        Me.Label4.Text = "入力例"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rdbUwa)
        Me.GroupBox2.Controls.Add(Me.rdbSou)
        Me.GroupBox2.Location = New System.Drawing.Point(264, 48)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(72, 72)
        Me.GroupBox2.TabIndex = 26
        Me.GroupBox2.TabStop = False
        '
        'rdbUwa
        '
        Me.rdbUwa.Location = New System.Drawing.Point(16, 40)
        Me.rdbUwa.Name = "rdbUwa"
        Me.rdbUwa.Size = New System.Drawing.Size(48, 24)
        Me.rdbUwa.TabIndex = 1
        Me.rdbUwa.Text = "上書"
        '
        'rdbSou
        '
        Me.rdbSou.Checked = True
        Me.rdbSou.Location = New System.Drawing.Point(16, 16)
        Me.rdbSou.Name = "rdbSou"
        Me.rdbSou.Size = New System.Drawing.Size(48, 24)
        Me.rdbSou.TabIndex = 0
        Me.rdbSou.TabStop = True
        Me.rdbSou.Text = "挿入"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(8, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(344, 16)
        Me.Label5.TabIndex = 27
        Me.Label5.Text = "先頭ページから最後のページまで連番を自動入力できます。"
        '
        'FrmAutoNum
        '
        Me.AcceptButton = Me.BtnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.CancelButton = Me.BtnCxl
        Me.ClientSize = New System.Drawing.Size(354, 207)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtAto)
        Me.Controls.Add(Me.txtMae)
        Me.Controls.Add(Me.BtnCxl)
        Me.Controls.Add(Me.BtnOK)
        Me.Controls.Add(Me.lblRei)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmAutoNum"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "タイトルテキスト・オートナンバー挿入"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
