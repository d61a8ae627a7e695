<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmImgDel
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RdbIns As System.Windows.Forms.RadioButton
    Friend WithEvents RdbDel As System.Windows.Forms.RadioButton
    Friend WithEvents RdbClear As System.Windows.Forms.RadioButton
    Friend WithEvents RdbImgClear As System.Windows.Forms.RadioButton
    Friend WithEvents RdbTextClear As System.Windows.Forms.RadioButton
    Friend WithEvents RdbMameClear As System.Windows.Forms.RadioButton
    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.BtnCxl = New System.Windows.Forms.Button()
        Me.BtnOK = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RdbTextClear = New System.Windows.Forms.RadioButton()
        Me.RdbImgClear = New System.Windows.Forms.RadioButton()
        Me.RdbIns = New System.Windows.Forms.RadioButton()
        Me.RdbDel = New System.Windows.Forms.RadioButton()
        Me.RdbClear = New System.Windows.Forms.RadioButton()
        Me.RdbMameClear = New System.Windows.Forms.RadioButton()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'BtnCxl
        '
        Me.BtnCxl.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnCxl.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BtnCxl.Location = New System.Drawing.Point(216, 208)
        Me.BtnCxl.Name = "BtnCxl"
        Me.BtnCxl.Size = New System.Drawing.Size(64, 32)
        Me.BtnCxl.TabIndex = 6
        Me.BtnCxl.Text = "キャンセル"
        '
        'BtnOK
        '
        Me.BtnOK.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BtnOK.Location = New System.Drawing.Point(144, 208)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(64, 32)
        Me.BtnOK.TabIndex = 5
        Me.BtnOK.Text = "OK"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RdbMameClear)
        Me.GroupBox1.Controls.Add(Me.RdbTextClear)
        Me.GroupBox1.Controls.Add(Me.RdbImgClear)
        Me.GroupBox1.Controls.Add(Me.RdbIns)
        Me.GroupBox1.Controls.Add(Me.RdbDel)
        Me.GroupBox1.Controls.Add(Me.RdbClear)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(280, 184)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        '
        'RdbTextClear
        '
        Me.RdbTextClear.Location = New System.Drawing.Point(8, 96)
        Me.RdbTextClear.Name = "RdbTextClear"
        Me.RdbTextClear.Size = New System.Drawing.Size(200, 24)
        Me.RdbTextClear.TabIndex = 3
        Me.RdbTextClear.Text = "テキストを消去する"
        '
        'RdbImgClear
        '
        Me.RdbImgClear.Location = New System.Drawing.Point(8, 72)
        Me.RdbImgClear.Name = "RdbImgClear"
        Me.RdbImgClear.Size = New System.Drawing.Size(200, 24)
        Me.RdbImgClear.TabIndex = 2
        Me.RdbImgClear.Text = "イメージを消去する"
        '
        'RdbIns
        '
        Me.RdbIns.Location = New System.Drawing.Point(8, 152)
        Me.RdbIns.Name = "RdbIns"
        Me.RdbIns.Size = New System.Drawing.Size(224, 24)
        Me.RdbIns.TabIndex = 4
        Me.RdbIns.Text = "新しいイメージを挿入する"
        '
        'RdbDel
        '
        Me.RdbDel.Location = New System.Drawing.Point(8, 40)
        Me.RdbDel.Name = "RdbDel"
        Me.RdbDel.Size = New System.Drawing.Size(264, 24)
        Me.RdbDel.TabIndex = 1
        Me.RdbDel.Text = "イメージとテキストを削除して後続のデータをつめる"
        '
        'RdbClear
        '
        Me.RdbClear.Checked = True
        Me.RdbClear.Location = New System.Drawing.Point(8, 16)
        Me.RdbClear.Name = "RdbClear"
        Me.RdbClear.Size = New System.Drawing.Size(200, 24)
        Me.RdbClear.TabIndex = 0
        Me.RdbClear.TabStop = True
        Me.RdbClear.Text = "イメージとテキストを消去する"
        '
        'RdbMameClear
        '
        Me.RdbMameClear.Location = New System.Drawing.Point(8, 120)
        Me.RdbMameClear.Name = "RdbMameClear"
        Me.RdbMameClear.Size = New System.Drawing.Size(200, 24)
        Me.RdbMameClear.TabIndex = 5
        Me.RdbMameClear.Text = "豆図を消去する"
        '
        'FrmImgDel
        '
        Me.AcceptButton = Me.BtnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.CancelButton = Me.BtnCxl
        Me.ClientSize = New System.Drawing.Size(292, 247)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.BtnCxl)
        Me.Controls.Add(Me.BtnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmImgDel"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "イメージ～の消去・挿入"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
