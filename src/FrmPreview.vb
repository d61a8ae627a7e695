''' <summary>
''' Shows the image at PreviewPath scaled to fit roughly 720 by 540, keeping its aspect ratio, and
''' puts the path in the title bar.
''' </summary>
Public Class FrmPreview

    Public Sub New()
        MyBase.New()

        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

    End Sub

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

    Private Sub FrmPreview_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim OrgBMP As System.Drawing.Bitmap
        Dim ResizeBMP As System.Drawing.Bitmap
        Dim Ratio As Single

        'イメージをロード
        OrgBMP = New Bitmap(PreviewPath)

        '縦横比を求める
        Ratio = OrgBMP.Width / OrgBMP.Height

        ' A wide image under 540 high is set to 720 wide, e.g. 800x400 gives 720x360. A tall image
        ' under 720 wide is set to 540 high, e.g. 600x900 gives 360x540.
        If OrgBMP.Width > 720 And OrgBMP.Height < 540 Then
            ResizeBMP = New Bitmap(OrgBMP, 720, CInt(720 / Ratio))
        ElseIf OrgBMP.Width < 720 And OrgBMP.Height > 540 Then
            ResizeBMP = New Bitmap(OrgBMP, CInt(540 * Ratio), 540)
        Else
            ' All other images, including ones with a side of exactly 720 or 540, are fitted by
            ' shape. Images at least 4:3 wide get 720 width and narrower ones get 540 height, so
            ' small images are enlarged, e.g. 400x300 becomes 720x540.
            If Ratio >= 1.33 Then
                ResizeBMP = New Bitmap(OrgBMP, 720, CInt(720 / Ratio))
            Else
                ResizeBMP = New Bitmap(OrgBMP, CInt(540 * Ratio), 540)
            End If
        End If

        ImgPhoto.Image = ResizeBMP
        ' The resized copy is separate, so disposing the original releases the photo file.
        OrgBMP.Dispose()

        Me.Text = PreviewPath

    End Sub

End Class
