Partial Class FrmAbout
    Inherits System.Windows.Forms.Form

#Region "Windows フォーム デザイナで生成されたコード "

    'Form はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
    Overloads Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Protected components As System.ComponentModel.IContainer
    Friend WithEvents LblName As System.Windows.Forms.Label
    Friend WithEvents LblVersion As System.Windows.Forms.Label
    Friend WithEvents BtnOK As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.LblName = New System.Windows.Forms.Label
        Me.LblVersion = New System.Windows.Forms.Label
        Me.BtnOK = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'LblName
        '
        Me.LblName.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblName.Location = New System.Drawing.Point(16, 16)
        Me.LblName.Name = "LblName"
        Me.LblName.Size = New System.Drawing.Size(280, 32)
        Me.LblName.TabIndex = 1
        '
        'LblVersion
        '
        Me.LblVersion.Location = New System.Drawing.Point(16, 56)
        Me.LblVersion.Name = "LblVersion"
        Me.LblVersion.Size = New System.Drawing.Size(280, 16)
        Me.LblVersion.TabIndex = 2
        '
        'BtnOK
        '
        Me.BtnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BtnOK.Location = New System.Drawing.Point(232, 88)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(64, 32)
        Me.BtnOK.TabIndex = 0
        Me.BtnOK.Text = "OK"
        '
        'FrmAbout
        '
        Me.AcceptButton = Me.BtnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.CancelButton = Me.BtnOK
        Me.ClientSize = New System.Drawing.Size(312, 132)
        Me.Controls.Add(Me.BtnOK)
        Me.Controls.Add(Me.LblVersion)
        Me.Controls.Add(Me.LblName)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmAbout"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "バージョン情報"
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
