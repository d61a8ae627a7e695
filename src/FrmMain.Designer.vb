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

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMain))
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ImgView = New System.Windows.Forms.ImageList(Me.components)
        Me.MainMenu1 = New System.Windows.Forms.MainMenu(Me.components)
        Me.CtxFilelist = New System.Windows.Forms.ContextMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.MenuItem6 = New System.Windows.Forms.MenuItem
        Me.MenuItem7 = New System.Windows.Forms.MenuItem
        Me.MenuItem8 = New System.Windows.Forms.MenuItem
        Me.MenuItem9 = New System.Windows.Forms.MenuItem
        Me.MenuItem10 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MenuItem11 = New System.Windows.Forms.MenuItem
        Me.MenuItem12 = New System.Windows.Forms.MenuItem
        Me.MenuItem13 = New System.Windows.Forms.MenuItem
        Me.MenuItem14 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.MenuItem16 = New System.Windows.Forms.MenuItem
        Me.MenuItem15 = New System.Windows.Forms.MenuItem
        Me.MenuItem24 = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.MenuItem25 = New System.Windows.Forms.MenuItem
        Me.MenuItem26 = New System.Windows.Forms.MenuItem
        Me.MenuItem27 = New System.Windows.Forms.MenuItem
        Me.MenuItem28 = New System.Windows.Forms.MenuItem
        Me.MenuItem29 = New System.Windows.Forms.MenuItem
        Me.MenuItem30 = New System.Windows.Forms.MenuItem
        Me.MenuItem31 = New System.Windows.Forms.MenuItem
        Me.MenuItem32 = New System.Windows.Forms.MenuItem
        Me.MenuItem33 = New System.Windows.Forms.MenuItem
        Me.MenuItem34 = New System.Windows.Forms.MenuItem
        Me.ToolBar1 = New System.Windows.Forms.ToolBar
        Me.ToolBarButton1 = New System.Windows.Forms.ToolBarButton
        Me.BtnNew = New System.Windows.Forms.ToolBarButton
        Me.BtnOpen = New System.Windows.Forms.ToolBarButton
        Me.BtnSave = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton2 = New System.Windows.Forms.ToolBarButton
        Me.BtnPreviewC = New System.Windows.Forms.ToolBarButton
        Me.BtnPreviewT = New System.Windows.Forms.ToolBarButton
        Me.BtnPrint = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton3 = New System.Windows.Forms.ToolBarButton
        Me.BtnSetup = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton4 = New System.Windows.Forms.ToolBarButton
        Me.btnAutoNum = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton5 = New System.Windows.Forms.ToolBarButton
        Me.BtnToppage = New System.Windows.Forms.ToolBarButton
        Me.BtnBack10 = New System.Windows.Forms.ToolBarButton
        Me.BtnBackpage = New System.Windows.Forms.ToolBarButton
        Me.BtnNextpage = New System.Windows.Forms.ToolBarButton
        Me.BtnNext10 = New System.Windows.Forms.ToolBarButton
        Me.BtnLastpage = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton7 = New System.Windows.Forms.ToolBarButton
        Me.BtnWindow = New System.Windows.Forms.ToolBarButton
        Me.StatusBarPanel1 = New System.Windows.Forms.StatusBarPanel
        Me.Bar = New System.Windows.Forms.StatusBar
        Me.Screen = New System.Windows.Forms.Label
        Me.PctMame1 = New System.Windows.Forms.PictureBox
        Me.PctMame2 = New System.Windows.Forms.PictureBox
        Me.PctMame3 = New System.Windows.Forms.PictureBox
        Me.PctPhoto1 = New System.Windows.Forms.PictureBox
        Me.PctPhoto2 = New System.Windows.Forms.PictureBox
        Me.PctPhoto3 = New System.Windows.Forms.PictureBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.BtnView1 = New System.Windows.Forms.Button
        Me.BtnTurn1 = New System.Windows.Forms.Button
        Me.BtnDel1 = New System.Windows.Forms.Button
        Me.BtnText1 = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.BtnView2 = New System.Windows.Forms.Button
        Me.BtnTurn2 = New System.Windows.Forms.Button
        Me.BtnDel2 = New System.Windows.Forms.Button
        Me.BtnText2 = New System.Windows.Forms.Button
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.BtnView3 = New System.Windows.Forms.Button
        Me.BtnTurn3 = New System.Windows.Forms.Button
        Me.BtnDel3 = New System.Windows.Forms.Button
        Me.BtnText3 = New System.Windows.Forms.Button
        Me.txtPhotoTitle1 = New System.Windows.Forms.TextBox
        Me.txtPhotoTitle2 = New System.Windows.Forms.TextBox
        Me.txtPhotoTitle3 = New System.Windows.Forms.TextBox
        Me.LblPage = New System.Windows.Forms.Label
        Me.BtnTop = New System.Windows.Forms.Button
        Me.BtnBack = New System.Windows.Forms.Button
        Me.BtnNext = New System.Windows.Forms.Button
        Me.BtnLast = New System.Windows.Forms.Button
        Me.BtnLayout = New System.Windows.Forms.Button
        Me.BtnPageDel = New System.Windows.Forms.Button
        Me.TabCon = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Label28 = New System.Windows.Forms.Label
        Me.TxtFilePath = New System.Windows.Forms.TextBox
        Me.BtnFolder = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.RdoImageN = New System.Windows.Forms.RadioButton
        Me.RdoImageS = New System.Windows.Forms.RadioButton
        Me.RdoImageM = New System.Windows.Forms.RadioButton
        Me.RdoImageL = New System.Windows.Forms.RadioButton
        Me.Label26 = New System.Windows.Forms.Label
        Me.TxtImage = New System.Windows.Forms.Label
        Me.LstFile = New System.Windows.Forms.ListView
        Me.BtnImage1 = New System.Windows.Forms.Button
        Me.BtnImage2 = New System.Windows.Forms.Button
        Me.BtnImage3 = New System.Windows.Forms.Button
        Me.BtnPreview = New System.Windows.Forms.Button
        Me.Label25 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.L_KouNo = New System.Windows.Forms.Label
        Me.L_Nengo1 = New System.Windows.Forms.Label
        Me.TxtNoYear = New System.Windows.Forms.TextBox
        Me.L_Nendo = New System.Windows.Forms.Label
        Me.TxtKou = New System.Windows.Forms.TextBox
        Me.L_KouName = New System.Windows.Forms.Label
        Me.TxtTitle = New System.Windows.Forms.TextBox
        Me.L_KouKasyo = New System.Windows.Forms.Label
        Me.TxtPlace = New System.Windows.Forms.TextBox
        Me.L_KouAdd = New System.Windows.Forms.Label
        Me.TxtAddress = New System.Windows.Forms.TextBox
        Me.L_Kouki = New System.Windows.Forms.Label
        Me.L_Chaku = New System.Windows.Forms.Label
        Me.L_Nengo2 = New System.Windows.Forms.Label
        Me.TxtYear1 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TxtMonth1 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TxtDate1 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.L_Shun = New System.Windows.Forms.Label
        Me.L_Nengo3 = New System.Windows.Forms.Label
        Me.TxtYear2 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.TxtMonth2 = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.TxtDate2 = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.L_Sekou = New System.Windows.Forms.Label
        Me.TxtCoName = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.TxtCom = New System.Windows.Forms.TextBox
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.lblD_Title = New System.Windows.Forms.Label
        Me.txtTitle2 = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.lblD_KouNo = New System.Windows.Forms.Label
        Me.txtKouNo = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtNendo = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.lblD_KouName = New System.Windows.Forms.Label
        Me.txtKouName = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.lblD_KouKasyo = New System.Windows.Forms.Label
        Me.txtKouKasyo = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.lblD_KouAdd = New System.Windows.Forms.Label
        Me.txtKouAdd = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.lblD_Kouki = New System.Windows.Forms.Label
        Me.txtKouki = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.lblD_Chaku = New System.Windows.Forms.Label
        Me.txtChaku = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.lblD_Shun = New System.Windows.Forms.Label
        Me.txtShun = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.lblD_Sekou = New System.Windows.Forms.Label
        Me.txtSekou = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.lblD_Nengo = New System.Windows.Forms.Label
        Me.txtNengo = New System.Windows.Forms.TextBox
        Me.btnReset = New System.Windows.Forms.Button
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.txtStartPage = New System.Windows.Forms.TextBox
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.RdbPrintYes = New System.Windows.Forms.RadioButton
        Me.RdbPrintNo = New System.Windows.Forms.RadioButton
        Me.Label24 = New System.Windows.Forms.Label
        Me.LblText1_0 = New System.Windows.Forms.Label
        Me.listPaper = New System.Windows.Forms.ListBox
        Me.PrtDocPage = New System.Drawing.Printing.PrintDocument
        Me.PrtCoverPage = New System.Drawing.Printing.PrintDocument
        Me.PrtPreviewDoc = New System.Windows.Forms.PrintPreviewDialog
        Me.PrtPreviewCover = New System.Windows.Forms.PrintPreviewDialog
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.TabCon.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'ImageList1
        '
        Me.ImageList1.Images.AddStrip(CType(resources.GetObject("ImageList1.Strip"), System.Drawing.Image))
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'ImgView
        '
        Me.ImgView.ColorDepth = System.Windows.Forms.ColorDepth.Depth24Bit
        Me.ImgView.ImageSize = New System.Drawing.Size(75, 56)
        Me.ImgView.TransparentColor = System.Drawing.Color.Transparent
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem3, Me.MenuItem4})
        '
        'CtxFilelist
        '
        Me.CtxFilelist.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem30, Me.MenuItem31, Me.MenuItem32, Me.MenuItem33, Me.MenuItem34})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem5, Me.MenuItem6, Me.MenuItem7, Me.MenuItem8, Me.MenuItem9, Me.MenuItem10, Me.MenuItem2, Me.MenuItem11, Me.MenuItem12, Me.MenuItem13, Me.MenuItem14})
        Me.MenuItem1.Text = "ファイル(&F)"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 0
        Me.MenuItem5.Shortcut = System.Windows.Forms.Shortcut.CtrlN
        Me.MenuItem5.Text = "新規作成(&N)"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 1
        Me.MenuItem6.Shortcut = System.Windows.Forms.Shortcut.CtrlO
        Me.MenuItem6.Text = "開く(&O)..."
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 2
        Me.MenuItem7.Text = "-"
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 3
        Me.MenuItem8.Shortcut = System.Windows.Forms.Shortcut.CtrlS
        Me.MenuItem8.Text = "上書き保存(&S)"
        '
        'MenuItem9
        '
        Me.MenuItem9.Index = 4
        Me.MenuItem9.Text = "名前を付けて保存(&A)..."
        '
        'MenuItem10
        '
        Me.MenuItem10.Index = 5
        Me.MenuItem10.Text = "-"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 6
        Me.MenuItem2.Text = "表紙の印刷プレビュー(&C)"
        '
        'MenuItem11
        '
        Me.MenuItem11.Index = 7
        Me.MenuItem11.Text = "写真帳の印刷プレビュー(&V)"
        '
        'MenuItem12
        '
        Me.MenuItem12.Index = 8
        Me.MenuItem12.Shortcut = System.Windows.Forms.Shortcut.CtrlP
        Me.MenuItem12.Text = "印刷(&P)..."
        '
        'MenuItem13
        '
        Me.MenuItem13.Index = 9
        Me.MenuItem13.Text = "-"
        '
        'MenuItem14
        '
        Me.MenuItem14.Index = 10
        Me.MenuItem14.Text = "終了(&X)"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 1
        Me.MenuItem3.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem16, Me.MenuItem15, Me.MenuItem24})
        Me.MenuItem3.Text = "ツール(&T)"
        '
        'MenuItem16
        '
        Me.MenuItem16.Index = 0
        Me.MenuItem16.Text = "タイトルのオートナンバー(&N)..."
        '
        'MenuItem15
        '
        Me.MenuItem15.Index = 1
        Me.MenuItem15.Text = "-"
        '
        'MenuItem24
        '
        Me.MenuItem24.Index = 2
        Me.MenuItem24.Text = "初期設定(&O)..."
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 2
        Me.MenuItem4.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem25, Me.MenuItem26, Me.MenuItem27, Me.MenuItem28, Me.MenuItem29})
        Me.MenuItem4.Text = "ヘルプ(&H)"
        '
        'MenuItem25
        '
        Me.MenuItem25.Index = 0
        Me.MenuItem25.Text = "ヘルプ(&H)"
        '
        'MenuItem26
        '
        Me.MenuItem26.Index = 1
        Me.MenuItem26.Text = "-"
        '
        'MenuItem27
        '
        Me.MenuItem27.Index = 2
        Me.MenuItem27.Text = "ライセンスキーの入力(&L)..."
        '
        'MenuItem28
        '
        Me.MenuItem28.Index = 3
        Me.MenuItem28.Text = "-"
        '
        'MenuItem29
        '
        Me.MenuItem29.Index = 4
        Me.MenuItem29.Text = "バージョン情報(&A)"
        '
        'MenuItem30
        '
        Me.MenuItem30.Index = 0
        Me.MenuItem30.Text = "イメージ１に読み込む"
        '
        'MenuItem31
        '
        Me.MenuItem31.Index = 1
        Me.MenuItem31.Text = "イメージ２に読み込む"
        '
        'MenuItem32
        '
        Me.MenuItem32.Index = 2
        Me.MenuItem32.Text = "イメージ３に読み込む"
        '
        'MenuItem33
        '
        Me.MenuItem33.Index = 3
        Me.MenuItem33.Text = "-"
        '
        'MenuItem34
        '
        Me.MenuItem34.Index = 4
        Me.MenuItem34.Text = "プレビュー"
        '
        'ToolBar1
        '
        Me.ToolBar1.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.ToolBar1.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1, Me.BtnNew, Me.BtnOpen, Me.BtnSave, Me.ToolBarButton2, Me.BtnPreviewC, Me.BtnPreviewT, Me.BtnPrint, Me.ToolBarButton3, Me.BtnSetup, Me.ToolBarButton4, Me.btnAutoNum, Me.ToolBarButton5, Me.BtnToppage, Me.BtnBack10, Me.BtnBackpage, Me.BtnNextpage, Me.BtnNext10, Me.BtnLastpage, Me.ToolBarButton7, Me.BtnWindow})
        Me.ToolBar1.DropDownArrows = True
        Me.ToolBar1.ImageList = Me.ImageList1
        Me.ToolBar1.Location = New System.Drawing.Point(0, 0)
        Me.ToolBar1.Name = "ToolBar1"
        Me.ToolBar1.ShowToolTips = True
        Me.ToolBar1.Size = New System.Drawing.Size(1016, 28)
        Me.ToolBar1.TabIndex = 0
        Me.ToolBar1.Wrappable = False
        '
        'ToolBarButton1
        '
        Me.ToolBarButton1.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'BtnNew
        '
        Me.BtnNew.ImageIndex = 0
        Me.BtnNew.ToolTipText = "新規作成"
        '
        'BtnOpen
        '
        Me.BtnOpen.ImageIndex = 1
        Me.BtnOpen.ToolTipText = "開く"
        '
        'BtnSave
        '
        Me.BtnSave.ImageIndex = 2
        Me.BtnSave.ToolTipText = "上書き保存"
        '
        'ToolBarButton2
        '
        Me.ToolBarButton2.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'BtnPreviewC
        '
        Me.BtnPreviewC.ImageIndex = 3
        Me.BtnPreviewC.ToolTipText = "表紙の印刷プレビュー"
        '
        'BtnPreviewT
        '
        Me.BtnPreviewT.ImageIndex = 4
        Me.BtnPreviewT.ToolTipText = "写真帳の印刷プレビュー"
        '
        'BtnPrint
        '
        Me.BtnPrint.ImageIndex = 5
        Me.BtnPrint.ToolTipText = "全ページ印刷"
        '
        'ToolBarButton3
        '
        Me.ToolBarButton3.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'BtnSetup
        '
        Me.BtnSetup.ImageIndex = 6
        Me.BtnSetup.ToolTipText = "初期設定"
        '
        'ToolBarButton4
        '
        Me.ToolBarButton4.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'btnAutoNum
        '
        Me.btnAutoNum.ImageIndex = 7
        Me.btnAutoNum.ToolTipText = "タイトルのオートナンバー"
        '
        'ToolBarButton5
        '
        Me.ToolBarButton5.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'BtnToppage
        '
        Me.BtnToppage.ImageIndex = 8
        Me.BtnToppage.ToolTipText = "先頭ページへ"
        '
        'BtnBack10
        '
        Me.BtnBack10.ImageIndex = 9
        Me.BtnBack10.ToolTipText = "10ページ戻る"
        '
        'BtnBackpage
        '
        Me.BtnBackpage.ImageIndex = 10
        Me.BtnBackpage.ToolTipText = "前のページへ"
        '
        'BtnNextpage
        '
        Me.BtnNextpage.ImageIndex = 11
        Me.BtnNextpage.ToolTipText = "次のページへ"
        '
        'BtnNext10
        '
        Me.BtnNext10.ImageIndex = 12
        Me.BtnNext10.ToolTipText = "10ページ進む"
        '
        'BtnLastpage
        '
        Me.BtnLastpage.ImageIndex = 13
        Me.BtnLastpage.ToolTipText = "最終ページへ"
        '
        'ToolBarButton7
        '
        Me.ToolBarButton7.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'BtnWindow
        '
        Me.BtnWindow.ImageIndex = 14
        Me.BtnWindow.ToolTipText = "画面の幅を切り替え"
        '
        'StatusBarPanel1
        '
        Me.StatusBarPanel1.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        Me.StatusBarPanel1.Width = 1000
        '
        'Bar
        '
        Me.Bar.Location = New System.Drawing.Point(0, 706)
        Me.Bar.Name = "Bar"
        Me.Bar.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.StatusBarPanel1})
        Me.Bar.ShowPanels = True
        Me.Bar.Size = New System.Drawing.Size(1016, 22)
        Me.Bar.TabIndex = 50
        '
        'Screen
        '
        Me.Screen.BackColor = System.Drawing.SystemColors.Control
        Me.Screen.Location = New System.Drawing.Point(0, 32)
        Me.Screen.Name = "Screen"
        Me.Screen.Size = New System.Drawing.Size(648, 640)
        Me.Screen.TabIndex = 1
        '
        'PctMame1
        '
        Me.PctMame1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PctMame1.Location = New System.Drawing.Point(253, 160)
        Me.PctMame1.Name = "PctMame1"
        Me.PctMame1.Size = New System.Drawing.Size(107, 80)
        Me.PctMame1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PctMame1.TabStop = False
        Me.PctMame1.Visible = False
        '
        'PctMame2
        '
        Me.PctMame2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PctMame2.Location = New System.Drawing.Point(253, 376)
        Me.PctMame2.Name = "PctMame2"
        Me.PctMame2.Size = New System.Drawing.Size(107, 80)
        Me.PctMame2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PctMame2.TabStop = False
        Me.PctMame2.Visible = False
        '
        'PctMame3
        '
        Me.PctMame3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PctMame3.Location = New System.Drawing.Point(253, 592)
        Me.PctMame3.Name = "PctMame3"
        Me.PctMame3.Size = New System.Drawing.Size(107, 80)
        Me.PctMame3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PctMame3.TabStop = False
        Me.PctMame3.Visible = False
        '
        'PctPhoto1
        '
        Me.PctPhoto1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PctPhoto1.Location = New System.Drawing.Point(80, 32)
        Me.PctPhoto1.Name = "PctPhoto1"
        Me.PctPhoto1.Size = New System.Drawing.Size(280, 208)
        Me.PctPhoto1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PctPhoto1.TabStop = False
        '
        'PctPhoto2
        '
        Me.PctPhoto2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PctPhoto2.Location = New System.Drawing.Point(80, 248)
        Me.PctPhoto2.Name = "PctPhoto2"
        Me.PctPhoto2.Size = New System.Drawing.Size(280, 208)
        Me.PctPhoto2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PctPhoto2.TabStop = False
        '
        'PctPhoto3
        '
        Me.PctPhoto3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PctPhoto3.Location = New System.Drawing.Point(72, 0)
        Me.PctPhoto3.Name = "PctPhoto3"
        Me.PctPhoto3.Size = New System.Drawing.Size(280, 208)
        Me.PctPhoto3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PctPhoto3.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.BtnView1)
        Me.Panel1.Controls.Add(Me.BtnTurn1)
        Me.Panel1.Controls.Add(Me.BtnDel1)
        Me.Panel1.Controls.Add(Me.BtnText1)
        Me.Panel1.Location = New System.Drawing.Point(8, 32)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(64, 208)
        Me.Panel1.TabIndex = 2
        '
        'BtnView1
        '
        Me.BtnView1.Enabled = False
        Me.BtnView1.Location = New System.Drawing.Point(0, 0)
        Me.BtnView1.Name = "BtnView1"
        Me.BtnView1.Size = New System.Drawing.Size(64, 48)
        Me.BtnView1.TabIndex = 0
        Me.BtnView1.Text = "表示"
        '
        'BtnTurn1
        '
        Me.BtnTurn1.Enabled = False
        Me.BtnTurn1.Location = New System.Drawing.Point(0, 52)
        Me.BtnTurn1.Name = "BtnTurn1"
        Me.BtnTurn1.Size = New System.Drawing.Size(64, 48)
        Me.BtnTurn1.TabIndex = 1
        Me.BtnTurn1.Text = "回転"
        '
        'BtnDel1
        '
        Me.BtnDel1.Location = New System.Drawing.Point(0, 104)
        Me.BtnDel1.Name = "BtnDel1"
        Me.BtnDel1.Size = New System.Drawing.Size(64, 48)
        Me.BtnDel1.TabIndex = 2
        Me.BtnDel1.Text = "消去"
        '
        'BtnText1
        '
        Me.BtnText1.Location = New System.Drawing.Point(0, 156)
        Me.BtnText1.Name = "BtnText1"
        Me.BtnText1.Size = New System.Drawing.Size(64, 48)
        Me.BtnText1.TabIndex = 3
        Me.BtnText1.Text = "文字"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.BtnView2)
        Me.Panel2.Controls.Add(Me.BtnTurn2)
        Me.Panel2.Controls.Add(Me.BtnDel2)
        Me.Panel2.Controls.Add(Me.BtnText2)
        Me.Panel2.Location = New System.Drawing.Point(8, 248)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(64, 208)
        Me.Panel2.TabIndex = 3
        '
        'BtnView2
        '
        Me.BtnView2.Enabled = False
        Me.BtnView2.Location = New System.Drawing.Point(0, 0)
        Me.BtnView2.Name = "BtnView2"
        Me.BtnView2.Size = New System.Drawing.Size(64, 48)
        Me.BtnView2.TabIndex = 0
        Me.BtnView2.Text = "表示"
        '
        'BtnTurn2
        '
        Me.BtnTurn2.Enabled = False
        Me.BtnTurn2.Location = New System.Drawing.Point(0, 52)
        Me.BtnTurn2.Name = "BtnTurn2"
        Me.BtnTurn2.Size = New System.Drawing.Size(64, 48)
        Me.BtnTurn2.TabIndex = 1
        Me.BtnTurn2.Text = "回転"
        '
        'BtnDel2
        '
        Me.BtnDel2.Location = New System.Drawing.Point(0, 104)
        Me.BtnDel2.Name = "BtnDel2"
        Me.BtnDel2.Size = New System.Drawing.Size(64, 48)
        Me.BtnDel2.TabIndex = 2
        Me.BtnDel2.Text = "消去"
        '
        'BtnText2
        '
        Me.BtnText2.Location = New System.Drawing.Point(0, 156)
        Me.BtnText2.Name = "BtnText2"
        Me.BtnText2.Size = New System.Drawing.Size(64, 48)
        Me.BtnText2.TabIndex = 3
        Me.BtnText2.Text = "文字"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.BtnView3)
        Me.Panel3.Controls.Add(Me.BtnTurn3)
        Me.Panel3.Controls.Add(Me.BtnDel3)
        Me.Panel3.Controls.Add(Me.BtnText3)
        Me.Panel3.Controls.Add(Me.PctPhoto3)
        Me.Panel3.Location = New System.Drawing.Point(8, 464)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(352, 208)
        Me.Panel3.TabIndex = 4
        '
        'BtnView3
        '
        Me.BtnView3.Enabled = False
        Me.BtnView3.Location = New System.Drawing.Point(0, 0)
        Me.BtnView3.Name = "BtnView3"
        Me.BtnView3.Size = New System.Drawing.Size(64, 48)
        Me.BtnView3.TabIndex = 0
        Me.BtnView3.Text = "表示"
        '
        'BtnTurn3
        '
        Me.BtnTurn3.Enabled = False
        Me.BtnTurn3.Location = New System.Drawing.Point(0, 52)
        Me.BtnTurn3.Name = "BtnTurn3"
        Me.BtnTurn3.Size = New System.Drawing.Size(64, 48)
        Me.BtnTurn3.TabIndex = 1
        Me.BtnTurn3.Text = "回転"
        '
        'BtnDel3
        '
        Me.BtnDel3.Location = New System.Drawing.Point(0, 104)
        Me.BtnDel3.Name = "BtnDel3"
        Me.BtnDel3.Size = New System.Drawing.Size(64, 48)
        Me.BtnDel3.TabIndex = 2
        Me.BtnDel3.Text = "消去"
        '
        'BtnText3
        '
        Me.BtnText3.Location = New System.Drawing.Point(0, 156)
        Me.BtnText3.Name = "BtnText3"
        Me.BtnText3.Size = New System.Drawing.Size(64, 48)
        Me.BtnText3.TabIndex = 3
        Me.BtnText3.Text = "文字"
        '
        'txtPhotoTitle1
        '
        Me.txtPhotoTitle1.Location = New System.Drawing.Point(379, 37)
        Me.txtPhotoTitle1.Name = "txtPhotoTitle1"
        Me.txtPhotoTitle1.Size = New System.Drawing.Size(249, 19)
        Me.txtPhotoTitle1.TabIndex = 5
        '
        'txtPhotoTitle2
        '
        Me.txtPhotoTitle2.Location = New System.Drawing.Point(379, 253)
        Me.txtPhotoTitle2.Name = "txtPhotoTitle2"
        Me.txtPhotoTitle2.Size = New System.Drawing.Size(249, 19)
        Me.txtPhotoTitle2.TabIndex = 6
        '
        'txtPhotoTitle3
        '
        Me.txtPhotoTitle3.Location = New System.Drawing.Point(379, 469)
        Me.txtPhotoTitle3.Name = "txtPhotoTitle3"
        Me.txtPhotoTitle3.Size = New System.Drawing.Size(249, 19)
        Me.txtPhotoTitle3.TabIndex = 7
        '
        'LblPage
        '
        Me.LblPage.Location = New System.Drawing.Point(656, 38)
        Me.LblPage.Name = "LblPage"
        Me.LblPage.Size = New System.Drawing.Size(96, 16)
        Me.LblPage.TabIndex = 8
        Me.LblPage.Text = "Page 1/ 1"
        '
        'BtnTop
        '
        Me.BtnTop.Enabled = False
        Me.BtnTop.Location = New System.Drawing.Point(760, 32)
        Me.BtnTop.Name = "BtnTop"
        Me.BtnTop.Size = New System.Drawing.Size(40, 24)
        Me.BtnTop.TabIndex = 9
        Me.BtnTop.Text = "|<"
        '
        'BtnBack
        '
        Me.BtnBack.Enabled = False
        Me.BtnBack.Location = New System.Drawing.Point(800, 32)
        Me.BtnBack.Name = "BtnBack"
        Me.BtnBack.Size = New System.Drawing.Size(40, 24)
        Me.BtnBack.TabIndex = 10
        Me.BtnBack.Text = "<"
        '
        'BtnNext
        '
        Me.BtnNext.Enabled = False
        Me.BtnNext.Location = New System.Drawing.Point(840, 32)
        Me.BtnNext.Name = "BtnNext"
        Me.BtnNext.Size = New System.Drawing.Size(40, 24)
        Me.BtnNext.TabIndex = 11
        Me.BtnNext.Text = ">"
        '
        'BtnLast
        '
        Me.BtnLast.Enabled = False
        Me.BtnLast.Location = New System.Drawing.Point(880, 32)
        Me.BtnLast.Name = "BtnLast"
        Me.BtnLast.Size = New System.Drawing.Size(40, 24)
        Me.BtnLast.TabIndex = 12
        Me.BtnLast.Text = ">|"
        '
        'BtnLayout
        '
        Me.BtnLayout.Location = New System.Drawing.Point(656, 60)
        Me.BtnLayout.Name = "BtnLayout"
        Me.BtnLayout.Size = New System.Drawing.Size(120, 24)
        Me.BtnLayout.TabIndex = 13
        Me.BtnLayout.Text = "レイアウト変更"
        '
        'BtnPageDel
        '
        Me.BtnPageDel.Enabled = False
        Me.BtnPageDel.Location = New System.Drawing.Point(784, 60)
        Me.BtnPageDel.Name = "BtnPageDel"
        Me.BtnPageDel.Size = New System.Drawing.Size(120, 24)
        Me.BtnPageDel.TabIndex = 14
        Me.BtnPageDel.Text = "ページ消去・挿入"
        '
        'TabCon
        '
        Me.TabCon.Controls.Add(Me.TabPage1)
        Me.TabCon.Controls.Add(Me.TabPage2)
        Me.TabCon.Controls.Add(Me.TabPage3)
        Me.TabCon.Location = New System.Drawing.Point(656, 92)
        Me.TabCon.Name = "TabCon"
        Me.TabCon.SelectedIndex = 0
        Me.TabCon.Size = New System.Drawing.Size(352, 580)
        Me.TabCon.TabIndex = 15
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label28)
        Me.TabPage1.Controls.Add(Me.TxtFilePath)
        Me.TabPage1.Controls.Add(Me.BtnFolder)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.Label26)
        Me.TabPage1.Controls.Add(Me.TxtImage)
        Me.TabPage1.Controls.Add(Me.LstFile)
        Me.TabPage1.Controls.Add(Me.BtnImage1)
        Me.TabPage1.Controls.Add(Me.BtnImage2)
        Me.TabPage1.Controls.Add(Me.BtnImage3)
        Me.TabPage1.Controls.Add(Me.BtnPreview)
        Me.TabPage1.Controls.Add(Me.Label25)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(344, 554)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "写真一覧"
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(8, 8)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(200, 16)
        Me.Label28.TabIndex = 0
        Me.Label28.Text = "画像フォルダ"
        '
        'TxtFilePath
        '
        Me.TxtFilePath.Location = New System.Drawing.Point(8, 26)
        Me.TxtFilePath.Name = "TxtFilePath"
        Me.TxtFilePath.Size = New System.Drawing.Size(264, 19)
        Me.TxtFilePath.TabIndex = 1
        '
        'BtnFolder
        '
        Me.BtnFolder.Location = New System.Drawing.Point(280, 24)
        Me.BtnFolder.Name = "BtnFolder"
        Me.BtnFolder.Size = New System.Drawing.Size(56, 23)
        Me.BtnFolder.TabIndex = 2
        Me.BtnFolder.Text = "参照..."
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RdoImageN)
        Me.GroupBox1.Controls.Add(Me.RdoImageS)
        Me.GroupBox1.Controls.Add(Me.RdoImageM)
        Me.GroupBox1.Controls.Add(Me.RdoImageL)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 52)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(328, 44)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "表示"
        '
        'RdoImageN
        '
        Me.RdoImageN.Location = New System.Drawing.Point(12, 16)
        Me.RdoImageN.Name = "RdoImageN"
        Me.RdoImageN.Size = New System.Drawing.Size(72, 20)
        Me.RdoImageN.TabIndex = 0
        Me.RdoImageN.Text = "一覧"
        '
        'RdoImageS
        '
        Me.RdoImageS.Location = New System.Drawing.Point(92, 16)
        Me.RdoImageS.Name = "RdoImageS"
        Me.RdoImageS.Size = New System.Drawing.Size(72, 20)
        Me.RdoImageS.TabIndex = 1
        Me.RdoImageS.Text = "小"
        '
        'RdoImageM
        '
        Me.RdoImageM.Checked = True
        Me.RdoImageM.Location = New System.Drawing.Point(172, 16)
        Me.RdoImageM.Name = "RdoImageM"
        Me.RdoImageM.Size = New System.Drawing.Size(72, 20)
        Me.RdoImageM.TabIndex = 2
        Me.RdoImageM.TabStop = True
        Me.RdoImageM.Text = "中"
        '
        'RdoImageL
        '
        Me.RdoImageL.Location = New System.Drawing.Point(252, 16)
        Me.RdoImageL.Name = "RdoImageL"
        Me.RdoImageL.Size = New System.Drawing.Size(72, 20)
        Me.RdoImageL.TabIndex = 3
        Me.RdoImageL.Text = "大"
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(8, 102)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(328, 16)
        Me.Label26.TabIndex = 4
        Me.Label26.Text = "ダブルクリックでプレビュー、写真枠へドラッグで貼り付け"
        '
        'TxtImage
        '
        Me.TxtImage.BackColor = System.Drawing.SystemColors.Window
        Me.TxtImage.Location = New System.Drawing.Point(16, 240)
        Me.TxtImage.Name = "TxtImage"
        Me.TxtImage.Size = New System.Drawing.Size(312, 32)
        Me.TxtImage.TabIndex = 5
        Me.TxtImage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TxtImage.Visible = False
        '
        'LstFile
        '
        Me.LstFile.ContextMenu = Me.CtxFilelist
        Me.LstFile.HideSelection = False
        Me.LstFile.LargeImageList = Me.ImgView
        Me.LstFile.Location = New System.Drawing.Point(8, 120)
        Me.LstFile.MultiSelect = False
        Me.LstFile.Name = "LstFile"
        Me.LstFile.Size = New System.Drawing.Size(328, 336)
        Me.LstFile.TabIndex = 6
        '
        'BtnImage1
        '
        Me.BtnImage1.Enabled = False
        Me.BtnImage1.Location = New System.Drawing.Point(8, 464)
        Me.BtnImage1.Name = "BtnImage1"
        Me.BtnImage1.Size = New System.Drawing.Size(104, 28)
        Me.BtnImage1.TabIndex = 7
        Me.BtnImage1.Text = "イメージ１へ"
        '
        'BtnImage2
        '
        Me.BtnImage2.Enabled = False
        Me.BtnImage2.Location = New System.Drawing.Point(120, 464)
        Me.BtnImage2.Name = "BtnImage2"
        Me.BtnImage2.Size = New System.Drawing.Size(104, 28)
        Me.BtnImage2.TabIndex = 8
        Me.BtnImage2.Text = "イメージ２へ"
        '
        'BtnImage3
        '
        Me.BtnImage3.Enabled = False
        Me.BtnImage3.Location = New System.Drawing.Point(232, 464)
        Me.BtnImage3.Name = "BtnImage3"
        Me.BtnImage3.Size = New System.Drawing.Size(104, 28)
        Me.BtnImage3.TabIndex = 9
        Me.BtnImage3.Text = "イメージ３へ"
        '
        'BtnPreview
        '
        Me.BtnPreview.Enabled = False
        Me.BtnPreview.Location = New System.Drawing.Point(8, 500)
        Me.BtnPreview.Name = "BtnPreview"
        Me.BtnPreview.Size = New System.Drawing.Size(104, 28)
        Me.BtnPreview.TabIndex = 10
        Me.BtnPreview.Text = "プレビュー"
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(120, 506)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(216, 16)
        Me.Label25.TabIndex = 11
        Me.Label25.Text = "【ESC】キーで一覧作成を中断"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Label1)
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(344, 554)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "表紙"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(328, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "表紙に印刷する現場情報を入力してください。"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.L_KouNo)
        Me.GroupBox2.Controls.Add(Me.L_Nengo1)
        Me.GroupBox2.Controls.Add(Me.TxtNoYear)
        Me.GroupBox2.Controls.Add(Me.L_Nendo)
        Me.GroupBox2.Controls.Add(Me.TxtKou)
        Me.GroupBox2.Controls.Add(Me.L_KouName)
        Me.GroupBox2.Controls.Add(Me.TxtTitle)
        Me.GroupBox2.Controls.Add(Me.L_KouKasyo)
        Me.GroupBox2.Controls.Add(Me.TxtPlace)
        Me.GroupBox2.Controls.Add(Me.L_KouAdd)
        Me.GroupBox2.Controls.Add(Me.TxtAddress)
        Me.GroupBox2.Controls.Add(Me.L_Kouki)
        Me.GroupBox2.Controls.Add(Me.L_Chaku)
        Me.GroupBox2.Controls.Add(Me.L_Nengo2)
        Me.GroupBox2.Controls.Add(Me.TxtYear1)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.TxtMonth1)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.TxtDate1)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.L_Shun)
        Me.GroupBox2.Controls.Add(Me.L_Nengo3)
        Me.GroupBox2.Controls.Add(Me.TxtYear2)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.TxtMonth2)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.TxtDate2)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.L_Sekou)
        Me.GroupBox2.Controls.Add(Me.TxtCoName)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.TxtCom)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 28)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(328, 400)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "現場情報"
        '
        'L_KouNo
        '
        Me.L_KouNo.Location = New System.Drawing.Point(8, 24)
        Me.L_KouNo.Name = "L_KouNo"
        Me.L_KouNo.Size = New System.Drawing.Size(64, 16)
        Me.L_KouNo.TabIndex = 0
        '
        'L_Nengo1
        '
        Me.L_Nengo1.Location = New System.Drawing.Point(76, 24)
        Me.L_Nengo1.Name = "L_Nengo1"
        Me.L_Nengo1.Size = New System.Drawing.Size(32, 16)
        Me.L_Nengo1.TabIndex = 1
        '
        'TxtNoYear
        '
        Me.TxtNoYear.Location = New System.Drawing.Point(108, 20)
        Me.TxtNoYear.Name = "TxtNoYear"
        Me.TxtNoYear.Size = New System.Drawing.Size(40, 19)
        Me.TxtNoYear.TabIndex = 2
        '
        'L_Nendo
        '
        Me.L_Nendo.Location = New System.Drawing.Point(152, 24)
        Me.L_Nendo.Name = "L_Nendo"
        Me.L_Nendo.Size = New System.Drawing.Size(32, 16)
        Me.L_Nendo.TabIndex = 3
        '
        'TxtKou
        '
        Me.TxtKou.Location = New System.Drawing.Point(188, 20)
        Me.TxtKou.Name = "TxtKou"
        Me.TxtKou.Size = New System.Drawing.Size(132, 19)
        Me.TxtKou.TabIndex = 4
        '
        'L_KouName
        '
        Me.L_KouName.Location = New System.Drawing.Point(8, 52)
        Me.L_KouName.Name = "L_KouName"
        Me.L_KouName.Size = New System.Drawing.Size(64, 16)
        Me.L_KouName.TabIndex = 5
        '
        'TxtTitle
        '
        Me.TxtTitle.Location = New System.Drawing.Point(76, 48)
        Me.TxtTitle.Name = "TxtTitle"
        Me.TxtTitle.Size = New System.Drawing.Size(244, 19)
        Me.TxtTitle.TabIndex = 6
        '
        'L_KouKasyo
        '
        Me.L_KouKasyo.Location = New System.Drawing.Point(8, 80)
        Me.L_KouKasyo.Name = "L_KouKasyo"
        Me.L_KouKasyo.Size = New System.Drawing.Size(64, 16)
        Me.L_KouKasyo.TabIndex = 7
        '
        'TxtPlace
        '
        Me.TxtPlace.Location = New System.Drawing.Point(76, 76)
        Me.TxtPlace.Name = "TxtPlace"
        Me.TxtPlace.Size = New System.Drawing.Size(244, 19)
        Me.TxtPlace.TabIndex = 8
        '
        'L_KouAdd
        '
        Me.L_KouAdd.Location = New System.Drawing.Point(8, 108)
        Me.L_KouAdd.Name = "L_KouAdd"
        Me.L_KouAdd.Size = New System.Drawing.Size(64, 16)
        Me.L_KouAdd.TabIndex = 9
        '
        'TxtAddress
        '
        Me.TxtAddress.Location = New System.Drawing.Point(76, 104)
        Me.TxtAddress.Name = "TxtAddress"
        Me.TxtAddress.Size = New System.Drawing.Size(244, 19)
        Me.TxtAddress.TabIndex = 10
        '
        'L_Kouki
        '
        Me.L_Kouki.Location = New System.Drawing.Point(8, 136)
        Me.L_Kouki.Name = "L_Kouki"
        Me.L_Kouki.Size = New System.Drawing.Size(64, 16)
        Me.L_Kouki.TabIndex = 11
        '
        'L_Chaku
        '
        Me.L_Chaku.Location = New System.Drawing.Point(76, 136)
        Me.L_Chaku.Name = "L_Chaku"
        Me.L_Chaku.Size = New System.Drawing.Size(56, 16)
        Me.L_Chaku.TabIndex = 12
        '
        'L_Nengo2
        '
        Me.L_Nengo2.Location = New System.Drawing.Point(136, 136)
        Me.L_Nengo2.Name = "L_Nengo2"
        Me.L_Nengo2.Size = New System.Drawing.Size(32, 16)
        Me.L_Nengo2.TabIndex = 13
        '
        'TxtYear1
        '
        Me.TxtYear1.Location = New System.Drawing.Point(168, 132)
        Me.TxtYear1.Name = "TxtYear1"
        Me.TxtYear1.Size = New System.Drawing.Size(32, 19)
        Me.TxtYear1.TabIndex = 14
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(202, 136)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(16, 16)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "年"
        '
        'TxtMonth1
        '
        Me.TxtMonth1.Location = New System.Drawing.Point(220, 132)
        Me.TxtMonth1.Name = "TxtMonth1"
        Me.TxtMonth1.Size = New System.Drawing.Size(32, 19)
        Me.TxtMonth1.TabIndex = 16
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(254, 136)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(16, 16)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "月"
        '
        'TxtDate1
        '
        Me.TxtDate1.Location = New System.Drawing.Point(272, 132)
        Me.TxtDate1.Name = "TxtDate1"
        Me.TxtDate1.Size = New System.Drawing.Size(32, 19)
        Me.TxtDate1.TabIndex = 18
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(306, 136)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(16, 16)
        Me.Label4.TabIndex = 19
        Me.Label4.Text = "日"
        '
        'L_Shun
        '
        Me.L_Shun.Location = New System.Drawing.Point(76, 164)
        Me.L_Shun.Name = "L_Shun"
        Me.L_Shun.Size = New System.Drawing.Size(56, 16)
        Me.L_Shun.TabIndex = 20
        '
        'L_Nengo3
        '
        Me.L_Nengo3.Location = New System.Drawing.Point(136, 164)
        Me.L_Nengo3.Name = "L_Nengo3"
        Me.L_Nengo3.Size = New System.Drawing.Size(32, 16)
        Me.L_Nengo3.TabIndex = 21
        '
        'TxtYear2
        '
        Me.TxtYear2.Location = New System.Drawing.Point(168, 160)
        Me.TxtYear2.Name = "TxtYear2"
        Me.TxtYear2.Size = New System.Drawing.Size(32, 19)
        Me.TxtYear2.TabIndex = 22
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(202, 164)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(16, 16)
        Me.Label5.TabIndex = 23
        Me.Label5.Text = "年"
        '
        'TxtMonth2
        '
        Me.TxtMonth2.Location = New System.Drawing.Point(220, 160)
        Me.TxtMonth2.Name = "TxtMonth2"
        Me.TxtMonth2.Size = New System.Drawing.Size(32, 19)
        Me.TxtMonth2.TabIndex = 24
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(254, 164)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(16, 16)
        Me.Label6.TabIndex = 25
        Me.Label6.Text = "月"
        '
        'TxtDate2
        '
        Me.TxtDate2.Location = New System.Drawing.Point(272, 160)
        Me.TxtDate2.Name = "TxtDate2"
        Me.TxtDate2.Size = New System.Drawing.Size(32, 19)
        Me.TxtDate2.TabIndex = 26
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(306, 164)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(16, 16)
        Me.Label7.TabIndex = 27
        Me.Label7.Text = "日"
        '
        'L_Sekou
        '
        Me.L_Sekou.Location = New System.Drawing.Point(8, 192)
        Me.L_Sekou.Name = "L_Sekou"
        Me.L_Sekou.Size = New System.Drawing.Size(64, 16)
        Me.L_Sekou.TabIndex = 28
        '
        'TxtCoName
        '
        Me.TxtCoName.Location = New System.Drawing.Point(76, 188)
        Me.TxtCoName.Name = "TxtCoName"
        Me.TxtCoName.Size = New System.Drawing.Size(244, 19)
        Me.TxtCoName.TabIndex = 29
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(8, 220)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(120, 16)
        Me.Label8.TabIndex = 30
        Me.Label8.Text = "コメント"
        '
        'TxtCom
        '
        Me.TxtCom.Location = New System.Drawing.Point(8, 240)
        Me.TxtCom.Multiline = True
        Me.TxtCom.Name = "TxtCom"
        Me.TxtCom.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TxtCom.Size = New System.Drawing.Size(312, 148)
        Me.TxtCom.TabIndex = 31
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Label9)
        Me.TabPage3.Controls.Add(Me.Label10)
        Me.TabPage3.Controls.Add(Me.Label11)
        Me.TabPage3.Controls.Add(Me.lblD_Title)
        Me.TabPage3.Controls.Add(Me.txtTitle2)
        Me.TabPage3.Controls.Add(Me.Label12)
        Me.TabPage3.Controls.Add(Me.lblD_KouNo)
        Me.TabPage3.Controls.Add(Me.txtKouNo)
        Me.TabPage3.Controls.Add(Me.Label13)
        Me.TabPage3.Controls.Add(Me.txtNendo)
        Me.TabPage3.Controls.Add(Me.Label14)
        Me.TabPage3.Controls.Add(Me.lblD_KouName)
        Me.TabPage3.Controls.Add(Me.txtKouName)
        Me.TabPage3.Controls.Add(Me.Label15)
        Me.TabPage3.Controls.Add(Me.lblD_KouKasyo)
        Me.TabPage3.Controls.Add(Me.txtKouKasyo)
        Me.TabPage3.Controls.Add(Me.Label16)
        Me.TabPage3.Controls.Add(Me.lblD_KouAdd)
        Me.TabPage3.Controls.Add(Me.txtKouAdd)
        Me.TabPage3.Controls.Add(Me.Label17)
        Me.TabPage3.Controls.Add(Me.lblD_Kouki)
        Me.TabPage3.Controls.Add(Me.txtKouki)
        Me.TabPage3.Controls.Add(Me.Label18)
        Me.TabPage3.Controls.Add(Me.lblD_Chaku)
        Me.TabPage3.Controls.Add(Me.txtChaku)
        Me.TabPage3.Controls.Add(Me.Label20)
        Me.TabPage3.Controls.Add(Me.lblD_Shun)
        Me.TabPage3.Controls.Add(Me.txtShun)
        Me.TabPage3.Controls.Add(Me.Label21)
        Me.TabPage3.Controls.Add(Me.lblD_Sekou)
        Me.TabPage3.Controls.Add(Me.txtSekou)
        Me.TabPage3.Controls.Add(Me.Label22)
        Me.TabPage3.Controls.Add(Me.lblD_Nengo)
        Me.TabPage3.Controls.Add(Me.txtNengo)
        Me.TabPage3.Controls.Add(Me.btnReset)
        Me.TabPage3.Controls.Add(Me.GroupBox5)
        Me.TabPage3.Controls.Add(Me.Label24)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(344, 554)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "台帳"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(96, 8)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(100, 16)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "初期設定"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(200, 8)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(136, 16)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "この写真帳"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(8, 32)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(84, 16)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "表題"
        '
        'lblD_Title
        '
        Me.lblD_Title.Location = New System.Drawing.Point(96, 32)
        Me.lblD_Title.Name = "lblD_Title"
        Me.lblD_Title.Size = New System.Drawing.Size(100, 16)
        Me.lblD_Title.TabIndex = 3
        '
        'txtTitle2
        '
        Me.txtTitle2.Location = New System.Drawing.Point(200, 28)
        Me.txtTitle2.Name = "txtTitle2"
        Me.txtTitle2.Size = New System.Drawing.Size(136, 19)
        Me.txtTitle2.TabIndex = 4
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(8, 58)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(84, 16)
        Me.Label12.TabIndex = 5
        Me.Label12.Text = "工事番号"
        '
        'lblD_KouNo
        '
        Me.lblD_KouNo.Location = New System.Drawing.Point(96, 58)
        Me.lblD_KouNo.Name = "lblD_KouNo"
        Me.lblD_KouNo.Size = New System.Drawing.Size(100, 16)
        Me.lblD_KouNo.TabIndex = 6
        '
        'txtKouNo
        '
        Me.txtKouNo.Location = New System.Drawing.Point(200, 54)
        Me.txtKouNo.Name = "txtKouNo"
        Me.txtKouNo.Size = New System.Drawing.Size(136, 19)
        Me.txtKouNo.TabIndex = 7
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(8, 84)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(84, 16)
        Me.Label13.TabIndex = 8
        Me.Label13.Text = "年度"
        '
        'txtNendo
        '
        Me.txtNendo.Location = New System.Drawing.Point(200, 80)
        Me.txtNendo.Name = "txtNendo"
        Me.txtNendo.Size = New System.Drawing.Size(136, 19)
        Me.txtNendo.TabIndex = 9
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(8, 110)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(84, 16)
        Me.Label14.TabIndex = 10
        Me.Label14.Text = "工事名"
        '
        'lblD_KouName
        '
        Me.lblD_KouName.Location = New System.Drawing.Point(96, 110)
        Me.lblD_KouName.Name = "lblD_KouName"
        Me.lblD_KouName.Size = New System.Drawing.Size(100, 16)
        Me.lblD_KouName.TabIndex = 11
        '
        'txtKouName
        '
        Me.txtKouName.Location = New System.Drawing.Point(200, 106)
        Me.txtKouName.Name = "txtKouName"
        Me.txtKouName.Size = New System.Drawing.Size(136, 19)
        Me.txtKouName.TabIndex = 12
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(8, 136)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(84, 16)
        Me.Label15.TabIndex = 13
        Me.Label15.Text = "工事箇所"
        '
        'lblD_KouKasyo
        '
        Me.lblD_KouKasyo.Location = New System.Drawing.Point(96, 136)
        Me.lblD_KouKasyo.Name = "lblD_KouKasyo"
        Me.lblD_KouKasyo.Size = New System.Drawing.Size(100, 16)
        Me.lblD_KouKasyo.TabIndex = 14
        '
        'txtKouKasyo
        '
        Me.txtKouKasyo.Location = New System.Drawing.Point(200, 132)
        Me.txtKouKasyo.Name = "txtKouKasyo"
        Me.txtKouKasyo.Size = New System.Drawing.Size(136, 19)
        Me.txtKouKasyo.TabIndex = 15
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(8, 162)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(84, 16)
        Me.Label16.TabIndex = 16
        Me.Label16.Text = "工事住所"
        '
        'lblD_KouAdd
        '
        Me.lblD_KouAdd.Location = New System.Drawing.Point(96, 162)
        Me.lblD_KouAdd.Name = "lblD_KouAdd"
        Me.lblD_KouAdd.Size = New System.Drawing.Size(100, 16)
        Me.lblD_KouAdd.TabIndex = 17
        '
        'txtKouAdd
        '
        Me.txtKouAdd.Location = New System.Drawing.Point(200, 158)
        Me.txtKouAdd.Name = "txtKouAdd"
        Me.txtKouAdd.Size = New System.Drawing.Size(136, 19)
        Me.txtKouAdd.TabIndex = 18
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(8, 188)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(84, 16)
        Me.Label17.TabIndex = 19
        Me.Label17.Text = "工期"
        '
        'lblD_Kouki
        '
        Me.lblD_Kouki.Location = New System.Drawing.Point(96, 188)
        Me.lblD_Kouki.Name = "lblD_Kouki"
        Me.lblD_Kouki.Size = New System.Drawing.Size(100, 16)
        Me.lblD_Kouki.TabIndex = 20
        '
        'txtKouki
        '
        Me.txtKouki.Location = New System.Drawing.Point(200, 184)
        Me.txtKouki.Name = "txtKouki"
        Me.txtKouki.Size = New System.Drawing.Size(136, 19)
        Me.txtKouki.TabIndex = 21
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(8, 214)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(84, 16)
        Me.Label18.TabIndex = 22
        Me.Label18.Text = "着手"
        '
        'lblD_Chaku
        '
        Me.lblD_Chaku.Location = New System.Drawing.Point(96, 214)
        Me.lblD_Chaku.Name = "lblD_Chaku"
        Me.lblD_Chaku.Size = New System.Drawing.Size(100, 16)
        Me.lblD_Chaku.TabIndex = 23
        '
        'txtChaku
        '
        Me.txtChaku.Location = New System.Drawing.Point(200, 210)
        Me.txtChaku.Name = "txtChaku"
        Me.txtChaku.Size = New System.Drawing.Size(136, 19)
        Me.txtChaku.TabIndex = 24
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(8, 240)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(84, 16)
        Me.Label20.TabIndex = 25
        Me.Label20.Text = "竣工"
        '
        'lblD_Shun
        '
        Me.lblD_Shun.Location = New System.Drawing.Point(96, 240)
        Me.lblD_Shun.Name = "lblD_Shun"
        Me.lblD_Shun.Size = New System.Drawing.Size(100, 16)
        Me.lblD_Shun.TabIndex = 26
        '
        'txtShun
        '
        Me.txtShun.Location = New System.Drawing.Point(200, 236)
        Me.txtShun.Name = "txtShun"
        Me.txtShun.Size = New System.Drawing.Size(136, 19)
        Me.txtShun.TabIndex = 27
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(8, 266)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(84, 16)
        Me.Label21.TabIndex = 28
        Me.Label21.Text = "施工者"
        '
        'lblD_Sekou
        '
        Me.lblD_Sekou.Location = New System.Drawing.Point(96, 266)
        Me.lblD_Sekou.Name = "lblD_Sekou"
        Me.lblD_Sekou.Size = New System.Drawing.Size(100, 16)
        Me.lblD_Sekou.TabIndex = 29
        '
        'txtSekou
        '
        Me.txtSekou.Location = New System.Drawing.Point(200, 262)
        Me.txtSekou.Name = "txtSekou"
        Me.txtSekou.Size = New System.Drawing.Size(136, 19)
        Me.txtSekou.TabIndex = 30
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(8, 292)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(84, 16)
        Me.Label22.TabIndex = 31
        Me.Label22.Text = "年号"
        '
        'lblD_Nengo
        '
        Me.lblD_Nengo.Location = New System.Drawing.Point(96, 292)
        Me.lblD_Nengo.Name = "lblD_Nengo"
        Me.lblD_Nengo.Size = New System.Drawing.Size(100, 16)
        Me.lblD_Nengo.TabIndex = 32
        '
        'txtNengo
        '
        Me.txtNengo.Location = New System.Drawing.Point(200, 288)
        Me.txtNengo.Name = "txtNengo"
        Me.txtNengo.Size = New System.Drawing.Size(136, 19)
        Me.txtNengo.TabIndex = 33
        '
        'btnReset
        '
        Me.btnReset.Location = New System.Drawing.Point(200, 318)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(136, 24)
        Me.btnReset.TabIndex = 34
        Me.btnReset.Text = "初期設定に戻す"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label23)
        Me.GroupBox5.Controls.Add(Me.txtStartPage)
        Me.GroupBox5.Controls.Add(Me.Panel4)
        Me.GroupBox5.Location = New System.Drawing.Point(8, 352)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(328, 84)
        Me.GroupBox5.TabIndex = 35
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "ページ番号"
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(8, 24)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(104, 16)
        Me.Label23.TabIndex = 0
        Me.Label23.Text = "開始ページ番号"
        '
        'txtStartPage
        '
        Me.txtStartPage.Location = New System.Drawing.Point(120, 20)
        Me.txtStartPage.Name = "txtStartPage"
        Me.txtStartPage.Size = New System.Drawing.Size(48, 19)
        Me.txtStartPage.TabIndex = 1
        Me.txtStartPage.Text = "1"
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.RdbPrintYes)
        Me.Panel4.Controls.Add(Me.RdbPrintNo)
        Me.Panel4.Location = New System.Drawing.Point(8, 48)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(312, 28)
        Me.Panel4.TabIndex = 2
        '
        'RdbPrintYes
        '
        Me.RdbPrintYes.Checked = True
        Me.RdbPrintYes.Location = New System.Drawing.Point(0, 4)
        Me.RdbPrintYes.Name = "RdbPrintYes"
        Me.RdbPrintYes.Size = New System.Drawing.Size(152, 20)
        Me.RdbPrintYes.TabIndex = 0
        Me.RdbPrintYes.TabStop = True
        Me.RdbPrintYes.Text = "ページ番号を印刷する"
        '
        'RdbPrintNo
        '
        Me.RdbPrintNo.Location = New System.Drawing.Point(160, 4)
        Me.RdbPrintNo.Name = "RdbPrintNo"
        Me.RdbPrintNo.Size = New System.Drawing.Size(140, 20)
        Me.RdbPrintNo.TabIndex = 1
        Me.RdbPrintNo.Text = "印刷しない"
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(8, 444)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(328, 32)
        Me.Label24.TabIndex = 36
        Me.Label24.Text = "※表題は８文字、年度・年号は２文字、ほかは５文字まで"
        '
        'LblText1_0
        '
        Me.LblText1_0.AutoSize = True
        Me.LblText1_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.LblText1_0.Location = New System.Drawing.Point(664, 400)
        Me.LblText1_0.Name = "LblText1_0"
        Me.LblText1_0.Size = New System.Drawing.Size(0, 16)
        Me.LblText1_0.TabIndex = 51
        '
        'listPaper
        '
        Me.listPaper.Location = New System.Drawing.Point(664, 440)
        Me.listPaper.Name = "listPaper"
        Me.listPaper.Size = New System.Drawing.Size(120, 88)
        Me.listPaper.TabIndex = 52
        Me.listPaper.Visible = False
        '
        'PrtDocPage
        '
        '
        'PrtCoverPage
        '
        '
        'PrtPreviewDoc
        '
        Me.PrtPreviewDoc.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrtPreviewDoc.Document = Me.PrtDocPage
        Me.PrtPreviewDoc.Enabled = True
        Me.PrtPreviewDoc.Name = "PrtPreviewDoc"
        Me.PrtPreviewDoc.Visible = False
        '
        'PrtPreviewCover
        '
        Me.PrtPreviewCover.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrtPreviewCover.Document = Me.PrtCoverPage
        Me.PrtPreviewCover.Enabled = True
        Me.PrtPreviewCover.Name = "PrtPreviewCover"
        Me.PrtPreviewCover.Visible = False
        '
        'PrintDialog1
        '
        Me.PrintDialog1.Document = Me.PrtDocPage
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = FileFilter
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.DefaultExt = "wpf"
        Me.SaveFileDialog1.Filter = FileFilter
        '
        'FolderBrowserDialog1
        '
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = System.IO.Path.Combine(Application.StartupPath, "help.html")
        '
        'FrmMain
        '
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1016, 728)
        Me.Controls.Add(Me.ToolBar1)
        Me.Controls.Add(Me.Bar)
        Me.Controls.Add(Me.Screen)
        Me.Controls.Add(Me.PctMame1)
        Me.Controls.Add(Me.PctMame2)
        Me.Controls.Add(Me.PctMame3)
        Me.Controls.Add(Me.PctPhoto1)
        Me.Controls.Add(Me.PctPhoto2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.txtPhotoTitle1)
        Me.Controls.Add(Me.txtPhotoTitle2)
        Me.Controls.Add(Me.txtPhotoTitle3)
        Me.Controls.Add(Me.LblPage)
        Me.Controls.Add(Me.BtnTop)
        Me.Controls.Add(Me.BtnBack)
        Me.Controls.Add(Me.BtnNext)
        Me.Controls.Add(Me.BtnLast)
        Me.Controls.Add(Me.BtnLayout)
        Me.Controls.Add(Me.BtnPageDel)
        Me.Controls.Add(Me.TabCon)
        Me.Controls.Add(Me.LblText1_0)
        Me.Controls.Add(Me.listPaper)
        Me.KeyPreview = True
        Me.Menu = Me.MainMenu1
        Me.Name = "FrmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Panel4.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabCon.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
