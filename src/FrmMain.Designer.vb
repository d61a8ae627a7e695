Partial Class FrmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents btnAutoNum As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton5 As System.Windows.Forms.ToolBarButton
    Friend WithEvents MenuItem16 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem15 As System.Windows.Forms.MenuItem
    Friend WithEvents ToolBarButton3 As System.Windows.Forms.ToolBarButton
    Friend WithEvents BtnWindow As System.Windows.Forms.ToolBarButton
    Friend WithEvents Screen As System.Windows.Forms.Label
    Friend WithEvents PctMame3 As System.Windows.Forms.PictureBox
    Friend WithEvents PctMame2 As System.Windows.Forms.PictureBox
    Friend WithEvents PctMame1 As System.Windows.Forms.PictureBox
    Friend WithEvents txtSekou As System.Windows.Forms.TextBox
    Friend WithEvents lblD_Sekou As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtNengo As System.Windows.Forms.TextBox
    Friend WithEvents txtTitle2 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label

End Class
