' A print-options dialog that copies shared print settings into its controls on load and writes
' the user's choices back to those shared variables only when OK is pressed. These settings are
' page-number printing, start count, paper size, colour mode, copies, printer and page range. The
' cancel flag is set True on load and cleared just before OK closes, so a caller checking it after
' close can tell whether settings were committed. The start and end page spinners are kept ordered
' by paired handlers.
Imports System.Math
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Drawing.Printing

Public Class FrmPrint

    Public Sub New()
        MyBase.New()

        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Closes without writing any setting back, leaving Cxl True from load.
    ''' </summary>
    Private Sub BtnCxl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCxl.Click

        Me.Close()

    End Sub

    Private Sub FrmPrint_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'キャンセルフラグを設定
        Cxl = True

        'ページ数印刷設定
        If D_PagePrint = False Then
            RdbPrintNo.Checked = True
        Else
            RdbPrintYes.Checked = True
        End If
        txtStartPage.Text = D_CountStart

        '用紙設定
        If D_PrintSize = "A4" Then
            RdbA4.Checked = True
        Else
            rdbA3.Checked = True
        End If

        'ページ数の設定
        numLpage.Maximum = MaxPage
        ' The end page defaults to the last page, while the start spinner keeps its own value.
        numLpage.Value = MaxPage

        numSPage.Maximum = MaxPage

        Dim PrnName1 As String
        Dim i As Short

        'デフォルトプリンタを選択
        PrnName1 = New System.Drawing.Printing.PrintDocument().PrinterSettings.PrinterName

        Dim PrnName As String

        'プリンタの一覧を取得
        For Each PrnName In System.Drawing.Printing.PrinterSettings.InstalledPrinters
            CmbPrinter.Items.Add(PrnName)
        Next

        'カラー・モノクロの設定
        If PageColor = True Then
            RdbColor.Checked = True
        Else
            RdbMono.Checked = True
        End If

        ' Preselects the entry whose text equals the default printer name; if none matches,
        ' nothing is selected and PrinterN receives Nothing on OK.
        For i = 0 To CmbPrinter.Items.Count - 1
            If PrnName1 = CmbPrinter.Items.Item(i) Then Me.CmbPrinter.SelectedIndex = i
        Next


    End Sub

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click

        'ページ数印刷設定
        If RdbPrintYes.Checked = True Then
            D_PagePrint = True
        Else
            D_PagePrint = False
        End If
        ' The start count changes only for numeric text no greater than 32767, the Short maximum;
        ' for example "40000" is ignored and the previous D_CountStart stays.
        If IsNumeric(txtStartPage.Text) AndAlso CDbl(txtStartPage.Text) <= 32767 Then D_CountStart = CShort(txtStartPage.Text)
        '用紙設定
        If RdbA4.Checked = True Then
            D_PrintSize = "A4"
        Else
            D_PrintSize = "A3"
        End If
        'カラー・モノクロの設定
        If RdbColor.Checked = True Then
            PageColor = True
        Else
            PageColor = False
        End If
        '印刷部数設定
        PrtPage_bu = CShort(numBusu.Value)

        'プリンタの設定
        PrinterN = CmbPrinter.SelectedItem

        '印刷範囲
        If RdbAll.Checked = True Then
            CoverPrint = True
            startPrtPage = 1
            LastPrtPage = MaxPage
            PrtPage = 1
        End If

        If RdbAll2.Checked = True Then
            CoverPrint = False
            startPrtPage = 1
            LastPrtPage = MaxPage
            PrtPage = 1
        End If

        If RdbCover.Checked = True Then
            CoverPrint = True
            ' A last page of 0 with the cover on means only the cover; startPrtPage and PrtPage
            ' keep their earlier values.
            LastPrtPage = 0
        End If

        If RdbNow.Checked = True Then
            CoverPrint = False
            startPrtPage = Page
            PrtPage = Page
            LastPrtPage = Page
        End If

        If RdbSitei.Checked = True Then
            CoverPrint = False
            startPrtPage = CShort(numSPage.Value)
            PrtPage = CShort(numSPage.Value)
            LastPrtPage = CShort(numLpage.Value)
        End If

        'キャンセルフラグを解除
        Cxl = False

        Me.Close()

    End Sub

    Private Sub RdbSitei_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RdbSitei.CheckedChanged

        ' The page spinners only apply to the specified-range option.
        If RdbSitei.Checked = True Then
            numSPage.Enabled = True
            numLpage.Enabled = True
        Else
            numSPage.Enabled = False
            numLpage.Enabled = False
        End If


    End Sub

    Private Sub numSPage_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numSPage.LostFocus

        ' Clamps the start page to 1..MaxPage, then to no more than the end page; with MaxPage 10
        ' and end 5, typing 8 gives 5.
        If numSPage.Value <= 0 Then numSPage.Value = 1
        If numSPage.Value > MaxPage Then numSPage.Value = MaxPage

        If numSPage.Value > numLpage.Value Then numSPage.Value = numLpage.Value

    End Sub

    Private Sub numLpage_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numLpage.LostFocus

        If numLpage.Value <= 0 Then numLpage.Value = 1
        If numLpage.Value > MaxPage Then numLpage.Value = MaxPage

        If numLpage.Value < numSPage.Value Then numLpage.Value = numSPage.Value

    End Sub

    Private Sub numSPage_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles numSPage.ValueChanged

        ' Raising the start pulls the end up with it; for example, start 7 with end 5 makes end 7.
        ' That assignment fires numLpage_ValueChanged, which finds the order satisfied and stops.
        If numSPage.Value > numLpage.Value Then numLpage.Value = numSPage.Value

    End Sub

    Private Sub numLpage_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles numLpage.ValueChanged

        ' Lowering the end pulls the start down, mirroring numSPage_ValueChanged.
        If numLpage.Value < numSPage.Value Then numSPage.Value = numLpage.Value

    End Sub

End Class
