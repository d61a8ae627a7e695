Partial Class FrmPreview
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
    Private components As System.ComponentModel.IContainer
    Friend WithEvents ImgPhoto As System.Windows.Forms.PictureBox
    Friend WithEvents BtnClose As System.Windows.Forms.Button
    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.ImgPhoto = New System.Windows.Forms.PictureBox
        Me.BtnClose = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'ImgPhoto
        '
        Me.ImgPhoto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImgPhoto.Location = New System.Drawing.Point(0, 0)
        Me.ImgPhoto.Name = "ImgPhoto"
        Me.ImgPhoto.Size = New System.Drawing.Size(720, 540)
        Me.ImgPhoto.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.ImgPhoto.TabIndex = 0
        Me.ImgPhoto.TabStop = False
        '
        'BtnClose
        '
        Me.BtnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnClose.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnClose.Location = New System.Drawing.Point(331, 550)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(64, 32)
        Me.BtnClose.TabIndex = 1
        Me.BtnClose.Text = "閉じる"
        '
        'FrmPreview
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.CancelButton = Me.BtnClose
        Me.ClientSize = New System.Drawing.Size(720, 591)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.ImgPhoto)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmPreview"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
