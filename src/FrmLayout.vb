' Dialog that sets PageLayout(Page) to one of four layout numbers, 0 to 3. Load checks the radio
' button matching NowLayout, each radio button writes its number straight into PageLayout(Page),
' and OK just closes, keeping what was written. Cancel writes NowLayout back, so NowLayout must
' hold the layout in force before the dialog opened.
Partial Public Class FrmLayout
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    Private Sub BtnCxl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCxl.Click
        ' Radio clicks have already changed PageLayout(Page), so cancelling must restore the
        ' earlier value here.
        PageLayout(Page) = NowLayout
        Close()
    End Sub

    Private Sub RdoLay0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RdoLay0.CheckedChanged
        PageLayout(Page) = 0

    End Sub

    Private Sub RdoLay1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RdoLay1.CheckedChanged
        PageLayout(Page) = 1

    End Sub

    Private Sub RdoLay2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RdoLay2.CheckedChanged
        PageLayout(Page) = 2

    End Sub

    Private Sub RdoLay3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RdoLay3.CheckedChanged
        PageLayout(Page) = 3

    End Sub

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        Close()
    End Sub

    Private Sub FrmLayout_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Checking a button also runs its CheckedChanged handler, writing NowLayout into
        ' PageLayout(Page); a value outside 0 to 3 leaves every button unchecked.
        Select Case NowLayout
            Case 0
                RdoLay0.Checked = True
            Case 1
                RdoLay1.Checked = True
            Case 2
                RdoLay2.Checked = True
            Case 3
                RdoLay3.Checked = True
        End Select
    End Sub
End Class
