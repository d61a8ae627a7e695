' Declares, as form fields, the main window's menus, toolbar buttons, tab pages, text boxes,
' labels, picture boxes, file and folder dialogs and print objects, and provides the shared entry
' point that starts the application on a new instance of the form. Each control is a WithEvents
' field, so handler methods can bind to it through Handles clauses. Option Strict Off applies only
' to this file and allows late binding and implicit narrowing conversions. Option Explicit On
' still requires every variable to be declared.
Option Strict Off
Option Explicit On

Imports System.Drawing.Printing
Partial Public Class FrmMain
Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets a method with a Handles clause on this field receive the control's events.
    ''' Assigning a new object to the field moves those handlers from the old object to the new one.
    ''' Setting it to Nothing detaches them.
    ''' </summary>
    Friend WithEvents MenuItem10 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem11 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem12 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem13 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem9 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem14 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem24 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem25 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem26 As System.Windows.Forms.MenuItem
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem27 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem28 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem29 As System.Windows.Forms.MenuItem
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    ''' <summary>
    ''' ToolBarButton has no Click event of its own. A press on any of these buttons is raised once,
    ''' as ToolBar1's ButtonClick event. The pressed button arrives in e.Button, so a handler has to
    ''' compare that value against these fields to tell the buttons apart.
    ''' </summary>
    Friend WithEvents BtnNew As System.Windows.Forms.ToolBarButton
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents BtnOpen As System.Windows.Forms.ToolBarButton
    Friend WithEvents BtnSave As System.Windows.Forms.ToolBarButton
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents ToolBarButton4 As System.Windows.Forms.ToolBarButton
    Friend WithEvents BtnPrint As System.Windows.Forms.ToolBarButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ToolBarButton7 As System.Windows.Forms.ToolBarButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents BtnSetup As System.Windows.Forms.ToolBarButton
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents ToolBarButton1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents Label26 As System.Windows.Forms.Label
    ''' <summary>
    ''' A StatusBar displays its panels, such as StatusBarPanel1, only while ShowPanels is True.
    ''' Otherwise it shows its own Text property.
    ''' </summary>
    Friend WithEvents Bar As System.Windows.Forms.StatusBar
    ''' <summary>
    ''' Each TabPage appears only after it is added to TabCon's TabPages collection. The order of
    ''' that collection, not the order of these fields, decides the order of the tabs.
    ''' </summary>
    Friend WithEvents TabCon As System.Windows.Forms.TabControl
    Friend WithEvents TxtCom As System.Windows.Forms.TextBox
    Friend WithEvents ToolBar1 As System.Windows.Forms.ToolBar
    Friend WithEvents TxtDate2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtDate1 As System.Windows.Forms.TextBox
    Friend WithEvents ToolBarButton2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents LblText1_0 As System.Windows.Forms.Label
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents TxtMonth2 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    ''' <summary>
    ''' PrintDialog only picks printer settings. Nothing is printed until Print is called on a
    ''' PrintDocument that uses those settings.
    ''' </summary>
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents BtnBack10 As System.Windows.Forms.ToolBarButton
    Friend WithEvents TxtMonth1 As System.Windows.Forms.TextBox
    Friend WithEvents BtnBackpage As System.Windows.Forms.ToolBarButton
    ''' <summary>
    ''' OpenFileDialog and SaveFileDialog return a DialogResult from ShowDialog. FileName holds a
    ''' usable path only when that result is OK.
    ''' </summary>
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents TxtYear2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtYear1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtKou As System.Windows.Forms.TextBox
    Friend WithEvents TxtNoYear As System.Windows.Forms.TextBox
    Friend WithEvents TxtCoName As System.Windows.Forms.TextBox
    Friend WithEvents TxtAddress As System.Windows.Forms.TextBox
    Friend WithEvents TxtPlace As System.Windows.Forms.TextBox
    Friend WithEvents TxtTitle As System.Windows.Forms.TextBox
    Friend WithEvents LblPage As System.Windows.Forms.Label
    ''' <summary>
    ''' These are ordinary Buttons, so unlike the toolbar buttons each one raises its own Click
    ''' event.
    ''' </summary>
    Friend WithEvents BtnPageDel As System.Windows.Forms.Button
    Friend WithEvents BtnLayout As System.Windows.Forms.Button
    Friend WithEvents BtnLast As System.Windows.Forms.Button
    Friend WithEvents BtnNext As System.Windows.Forms.Button
    Friend WithEvents BtnBack As System.Windows.Forms.Button
    Friend WithEvents BtnTop As System.Windows.Forms.Button
    Friend WithEvents PctPhoto1 As System.Windows.Forms.PictureBox
    Friend WithEvents PctPhoto2 As System.Windows.Forms.PictureBox
    Friend WithEvents PctPhoto3 As System.Windows.Forms.PictureBox
    Friend WithEvents BtnView1 As System.Windows.Forms.Button
    Friend WithEvents BtnDel1 As System.Windows.Forms.Button
    Friend WithEvents BtnTurn1 As System.Windows.Forms.Button
    Friend WithEvents BtnTurn2 As System.Windows.Forms.Button
    Friend WithEvents BtnDel2 As System.Windows.Forms.Button
    Friend WithEvents BtnView2 As System.Windows.Forms.Button
    Friend WithEvents BtnTurn3 As System.Windows.Forms.Button
    Friend WithEvents TxtFilePath As System.Windows.Forms.TextBox
    Friend WithEvents BtnFolder As System.Windows.Forms.Button
    Friend WithEvents BtnImage3 As System.Windows.Forms.Button
    Friend WithEvents BtnDel3 As System.Windows.Forms.Button
    Friend WithEvents BtnImage2 As System.Windows.Forms.Button
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents BtnImage1 As System.Windows.Forms.Button
    Friend WithEvents BtnNextpage As System.Windows.Forms.ToolBarButton
    Friend WithEvents ImgView As System.Windows.Forms.ImageList
    Friend WithEvents StatusBarPanel1 As System.Windows.Forms.StatusBarPanel
    ''' <summary>
    ''' RadioButtons with AutoCheck on clear one another only when they share one parent container.
    ''' Keep this set of four, and the print Yes/No pair, under separate parents so that checking
    ''' one group does not uncheck the other.
    ''' </summary>
    Friend WithEvents RdoImageN As System.Windows.Forms.RadioButton
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    ''' <summary>
    ''' FolderBrowserDialog.ShowDialog throws a ThreadStateException unless the calling thread is a
    ''' single-threaded apartment. That is one reason Main carries STAThread.
    ''' </summary>
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents lblD_KouNo As System.Windows.Forms.Label
    Friend WithEvents btnReset As System.Windows.Forms.Button
    Friend WithEvents BtnView3 As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblD_Nengo As System.Windows.Forms.Label
    Friend WithEvents lblD_Shun As System.Windows.Forms.Label
    Friend WithEvents lblD_Kouki As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblD_Chaku As System.Windows.Forms.Label
    Friend WithEvents MenuItem30 As System.Windows.Forms.MenuItem
    Friend WithEvents lblD_KouAdd As System.Windows.Forms.Label
    Friend WithEvents MenuItem31 As System.Windows.Forms.MenuItem
    Friend WithEvents lblD_KouName As System.Windows.Forms.Label
    Friend WithEvents MenuItem32 As System.Windows.Forms.MenuItem
    Friend WithEvents RdoImageL As System.Windows.Forms.RadioButton
    Friend WithEvents MenuItem33 As System.Windows.Forms.MenuItem
    Friend WithEvents lblD_KouKasyo As System.Windows.Forms.Label
    Friend WithEvents lblD_Title As System.Windows.Forms.Label
    Friend WithEvents RdoImageM As System.Windows.Forms.RadioButton
    Friend WithEvents RdbPrintNo As System.Windows.Forms.RadioButton
    Friend WithEvents MenuItem34 As System.Windows.Forms.MenuItem
    Friend WithEvents BtnPreviewT As System.Windows.Forms.ToolBarButton
    Friend WithEvents RdbPrintYes As System.Windows.Forms.RadioButton
    Friend WithEvents txtStartPage As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnPreview As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtPhotoTitle1 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtKouNo As System.Windows.Forms.TextBox
    Friend WithEvents txtKouName As System.Windows.Forms.TextBox
    Friend WithEvents txtKouKasyo As System.Windows.Forms.TextBox
    Friend WithEvents txtKouAdd As System.Windows.Forms.TextBox
    Friend WithEvents txtKouki As System.Windows.Forms.TextBox
    Friend WithEvents txtChaku As System.Windows.Forms.TextBox
    Friend WithEvents txtShun As System.Windows.Forms.TextBox
    Friend WithEvents L_Sekou As System.Windows.Forms.Label
    Friend WithEvents L_Nengo1 As System.Windows.Forms.Label
    Friend WithEvents txtNendo As System.Windows.Forms.TextBox
    Friend WithEvents L_Nengo2 As System.Windows.Forms.Label
    Friend WithEvents L_Nengo3 As System.Windows.Forms.Label
    Friend WithEvents L_Chaku As System.Windows.Forms.Label
    Friend WithEvents BtnNext10 As System.Windows.Forms.ToolBarButton
    Friend WithEvents L_Shun As System.Windows.Forms.Label
    Friend WithEvents L_KouName As System.Windows.Forms.Label
    Friend WithEvents L_KouKasyo As System.Windows.Forms.Label
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents L_KouAdd As System.Windows.Forms.Label
    ''' <summary>
    ''' A ListView shows item icons only from the ImageList assigned to its SmallImageList or
    ''' LargeImageList. Each item's ImageIndex points into that list.
    ''' </summary>
    Friend WithEvents LstFile As System.Windows.Forms.ListView
    Friend WithEvents BtnLastpage As System.Windows.Forms.ToolBarButton
    Friend WithEvents BtnText3 As System.Windows.Forms.Button
    Friend WithEvents L_Kouki As System.Windows.Forms.Label
    Friend WithEvents TxtImage As System.Windows.Forms.Label
    Friend WithEvents L_KouNo As System.Windows.Forms.Label
    Friend WithEvents BtnPreviewC As System.Windows.Forms.ToolBarButton
    Friend WithEvents txtPhotoTitle3 As System.Windows.Forms.TextBox
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' A ContextMenu appears on right-click only when it is assigned to a control's ContextMenu
    ''' property. Its MenuItems raise Click like main-menu items.
    ''' </summary>
    Friend WithEvents CtxFilelist As System.Windows.Forms.ContextMenu
    Friend WithEvents txtPhotoTitle2 As System.Windows.Forms.TextBox
    Friend WithEvents listPaper As System.Windows.Forms.ListBox
    ''' <summary>
    ''' HelpProvider adds help properties to other controls. When F1 is pressed on a control, it
    ''' shows that control's HelpString or opens the HelpNamespace file set for it.
    ''' </summary>
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents L_Nendo As System.Windows.Forms.Label
    ''' <summary>
    ''' Calling Print on a PrintDocument raises BeginPrint, then raises PrintPage again and again
    ''' for as long as the handler sets e.HasMorePages to True, then raises EndPrint. Page counters
    ''' have to be reset in BeginPrint, or a second print starts where the previous one stopped.
    ''' </summary>
    Friend WithEvents PrtCoverPage As System.Drawing.Printing.PrintDocument
    ''' <summary>
    ''' A PrintPreviewDialog shows the PrintDocument assigned to its Document property. It renders
    ''' the same PrintPage events as a real print, so preview and paper output come from the same
    ''' drawing code.
    ''' </summary>
    Friend WithEvents PrtPreviewCover As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents BtnText2 As System.Windows.Forms.Button
    Friend WithEvents BtnText1 As System.Windows.Forms.Button
    Friend WithEvents RdoImageS As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' This second preview-and-document pair runs its own sequence of page events with its own page
    ''' settings, independent of the cover pair above. That keeps page counting for one from
    ''' affecting the other.
    ''' </summary>
    Friend WithEvents PrtPreviewDoc As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents PrtDocPage As System.Drawing.Printing.PrintDocument
    Friend WithEvents BtnToppage As System.Windows.Forms.ToolBarButton

#Region " Windows フォーム デザイナによって生成されたコード "

    ''' <summary>
    ''' The designer pattern adds components that have no visual parent to this container, so
    ''' disposing the form also disposes them.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Windows Forms needs a single-threaded apartment for the clipboard, drag and drop and the
    ''' common dialogs. Without this attribute, those features fail on the main thread.
    ''' </summary>
    <STAThread()> _
    Public Shared Sub Main()
        ' Application.Run shows the form and pumps messages until the form closes. When it
        ' returns, Main ends and the process exits.
        Application.Run(New FrmMain())
    End Sub

#End Region
End Class
