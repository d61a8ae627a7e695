Partial Class FrmSetup
    Inherits System.Windows.Forms.Form

    Private Cxl As Boolean = False
    Private Tmp_CoverF As String
    Private Tmp_CoverText As String
    Private Tmp_TitleF As String
    Private Tmp_TextF As String

    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage

    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage


    Friend WithEvents BtnOK As System.Windows.Forms.Button
    Friend WithEvents BtnCxl As System.Windows.Forms.Button

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label

    Friend WithEvents txtTitle As System.Windows.Forms.TextBox
    Friend WithEvents rdbC_R As System.Windows.Forms.RadioButton
    Friend WithEvents rdbC_L As System.Windows.Forms.RadioButton
    Friend WithEvents rdbP_J As System.Windows.Forms.RadioButton
    Friend WithEvents rdbP_T As System.Windows.Forms.RadioButton
    Friend WithEvents txtKou As System.Windows.Forms.TextBox
    Friend WithEvents rdbP_H As System.Windows.Forms.RadioButton
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents btnFolder As System.Windows.Forms.Button
    Friend WithEvents txtKouAdd As System.Windows.Forms.TextBox
    Friend WithEvents rdbP_I As System.Windows.Forms.RadioButton
    Friend WithEvents rdbS_K4 As System.Windows.Forms.RadioButton
    Friend WithEvents txtKouKasyo As System.Windows.Forms.TextBox
    Friend WithEvents cmbP_L As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents rdbT_J As System.Windows.Forms.RadioButton
    Friend WithEvents rdbT_T As System.Windows.Forms.RadioButton
    Friend WithEvents txtSekou As System.Windows.Forms.TextBox
    Friend WithEvents rdbS_K3 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbT_H As System.Windows.Forms.RadioButton
    Friend WithEvents RdbA4 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbA3 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbT_I As System.Windows.Forms.RadioButton
    Friend WithEvents cmbT_L As System.Windows.Forms.ComboBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents rdbYohakuNo As System.Windows.Forms.RadioButton
    Friend WithEvents rdbYohakuYes As System.Windows.Forms.RadioButton
    Friend WithEvents txtYohaku As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents txtGou As System.Windows.Forms.TextBox
    Friend WithEvents txtDai As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txtD_CoName As System.Windows.Forms.TextBox
    Friend WithEvents txtD_path As System.Windows.Forms.TextBox
    Friend WithEvents btnNengou As System.Windows.Forms.Button
    Friend WithEvents btnSekou As System.Windows.Forms.Button
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents btnShun As System.Windows.Forms.Button
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents btnChaku As System.Windows.Forms.Button
    Friend WithEvents btnKouki As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents btnKasyo As System.Windows.Forms.Button
    Friend WithEvents txtNendo As System.Windows.Forms.TextBox
    Friend WithEvents btnName As System.Windows.Forms.Button
    Friend WithEvents RdbPrintNo As System.Windows.Forms.RadioButton
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents RdbPrintYes As System.Windows.Forms.RadioButton
    Friend WithEvents btnTitle As System.Windows.Forms.Button
    Friend WithEvents txtStartPage As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents txtShun As System.Windows.Forms.TextBox
    Friend WithEvents btnNo As System.Windows.Forms.Button
    Friend WithEvents txtChaku As System.Windows.Forms.TextBox
    Friend WithEvents txtNengou As System.Windows.Forms.TextBox
    Friend WithEvents txtWord1 As System.Windows.Forms.TextBox
    Friend WithEvents txtWord2 As System.Windows.Forms.TextBox
    Friend WithEvents rdbS_K1 As System.Windows.Forms.RadioButton
    Friend WithEvents txtKouNo As System.Windows.Forms.TextBox
    Friend WithEvents rdbS_K2 As System.Windows.Forms.RadioButton
    Friend WithEvents txtKouName As System.Windows.Forms.TextBox
    Friend WithEvents txtKouki As System.Windows.Forms.TextBox
End Class
