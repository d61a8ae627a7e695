''' <summary>
''' The splash shown at start: the about box without its title bar, which closes by itself after
''' two seconds or at a click, so the start never waits on it for long.
''' </summary>
Public Class FrmAboutStart
    Inherits FrmAbout

    Friend WithEvents TmrClose As System.Windows.Forms.Timer

    Public Sub New()
        MyBase.New()
        Me.components = New System.ComponentModel.Container
        Me.TmrClose = New System.Windows.Forms.Timer(Me.components)
        Me.TmrClose.Interval = 2000
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.ControlBox = False
        Me.Text = ""
    End Sub

    Private Sub FrmAboutStart_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        TmrClose.Start()
    End Sub

    Private Sub TmrClose_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TmrClose.Tick, LblName.Click, LblVersion.Click
        TmrClose.Stop()
        Close()
    End Sub

End Class
