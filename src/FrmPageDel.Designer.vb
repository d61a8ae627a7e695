Partial Class FrmPageDel
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents BtnOK As System.Windows.Forms.Button
    Friend WithEvents BtnCxl As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RdbDel As System.Windows.Forms.RadioButton
    Friend WithEvents RdbCrear As System.Windows.Forms.RadioButton
    Friend WithEvents RdbIns As System.Windows.Forms.RadioButton
    '注意: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.BtnOK = New System.Windows.Forms.Button
        Me.BtnCxl = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.RdbIns = New System.Windows.Forms.RadioButton
        Me.RdbDel = New System.Windows.Forms.RadioButton
        Me.RdbCrear = New System.Windows.Forms.RadioButton
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'BtnOK
        '
        Me.BtnOK.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BtnOK.Location = New System.Drawing.Point(104, 112)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(64, 32)
        Me.BtnOK.TabIndex = 0
        Me.BtnOK.Text = "OK"
        '
        'BtnCxl
        '
        Me.BtnCxl.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnCxl.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BtnCxl.Location = New System.Drawing.Point(176, 112)
        Me.BtnCxl.Name = "BtnCxl"
        Me.BtnCxl.Size = New System.Drawing.Size(64, 32)
        Me.BtnCxl.TabIndex = 1
        Me.BtnCxl.Text = "キャンセル"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RdbIns)
        Me.GroupBox1.Controls.Add(Me.RdbDel)
        Me.GroupBox1.Controls.Add(Me.RdbCrear)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(240, 96)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        '
        'RdbIns
        '
        Me.RdbIns.Location = New System.Drawing.Point(8, 64)
        Me.RdbIns.Name = "RdbIns"
        Me.RdbIns.Size = New System.Drawing.Size(224, 24)
        Me.RdbIns.TabIndex = 2
        Me.RdbIns.TabStop = True
        Me.RdbIns.Text = "ページを挿入する"
        '
        'RdbDel
        '
        Me.RdbDel.Location = New System.Drawing.Point(8, 40)
        Me.RdbDel.Name = "RdbDel"
        Me.RdbDel.Size = New System.Drawing.Size(224, 24)
        Me.RdbDel.TabIndex = 1
        Me.RdbDel.TabStop = True
        Me.RdbDel.Text = "ページを削除して後続のページをつめる"
        '
        'RdbCrear
        '
        Me.RdbCrear.Checked = True
        Me.RdbCrear.Location = New System.Drawing.Point(8, 16)
        Me.RdbCrear.Name = "RdbCrear"
        Me.RdbCrear.Size = New System.Drawing.Size(200, 24)
        Me.RdbCrear.TabIndex = 0
        Me.RdbCrear.TabStop = True
        Me.RdbCrear.Text = "ページを消去する"
        '
        'FrmPageDel
        '
        Me.AcceptButton = Me.BtnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.CancelButton = Me.BtnCxl
        Me.ClientSize = New System.Drawing.Size(256, 152)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.BtnCxl)
        Me.Controls.Add(Me.BtnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmPageDel"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "表示中のページの消去・挿入"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
