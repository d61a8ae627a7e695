' Runs the main form's license check, moves focus between input boxes on Enter, previews and
' prints the cover and photo pages, starts file drags and opens help, and inserts an empty photo
' slot. The photo data lives in shared arrays indexed by slot and page (FilePath, TextData,
' PhotoTitle, PhotoTurn, FileSize, TextTmp), with MaxPage and Page bounding them. Preview and
' print both set paper size and orientation on PrtDocPage or PrtCoverPage before showing or
' printing, choosing A4 portrait or A3 landscape from D_PrintSize, and call ImgCache afterwards.
' Imgins shifts slot data forward, then PageRefresh redraws the pages.
Imports System.Data.Odbc
Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D

Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

#Region " InitComponent "

#End Region 'コンポーネント設定

#Region " RegCon "
    ''' <summary>
    ''' Reads the stored user name and license key with GetSetting, writes a placeholder name when
    ''' none is stored, and when the key is not one of two accepted strings offers the FrmPass
    ''' dialog; declining, or closing the dialog while RegComp is still not accepted, ends the whole
    ''' process with End.
    ''' </summary>
    Private Sub RegCon_beta()
        Dim Start_Pass As New FrmPass
        Dim UserName As String

        UserName = GetSetting("WorkPhotosys2", "Startup", "UserName", "")

        If UserName = "" Then
            SaveSetting("WorkPhotoSys2", "Startup", "UserName", "未登録")
        End If

        RegComp = GetSetting("WorkPhotosys2", "Startup", "RegComp", "")

        ' Both inequalities must hold, so the check passes only when RegComp equals one of the two
        ' literals exactly.
        If RegComp <> "405-1005186" And RegComp <> "186-86-1005-405" Then
            SaveSetting("WorkPhotoSys2", "Startup", "RegComp", "未登録")
            Select Case MsgBox("このプログラムの実行にはサクサク！工事写真メーカー２のライセンスキー登録が必要です。" + vbCrLf _
                                + vbCrLf + "今すぐライセンスキーの入力をしますか？", MsgBoxStyle.YesNo + MsgBoxStyle.Information)
                Case MsgBoxResult.Yes
                    Start_Pass.ShowDialog()
                    Start_Pass.Dispose()
                    ' RegComp is read again after the modal dialog closes, so only a change made
                    ' to this shared field during the dialog lets the program go on.
                    If RegComp <> "405-1005186" And RegComp <> "186-86-1005-405" Then
                        End
                    End If
                Case MsgBoxResult.No
                    End
            End Select
            ' Reached only after a Yes whose dialog left RegComp at an accepted value.
            Exit Sub
        End If

    End Sub

#End Region

#Region " File_List "

    ''' <summary>
    ''' Shows a notice when the key already matches; otherwise opens the same FrmPass dialog used at
    ''' startup, which is disposed after ShowDialog because a modal form is not disposed when it
    ''' closes.
    ''' </summary>
    Private Sub MenuItem27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem27.Click
        If RegComp = "405-1005186" Or RegComp = "186-86-1005-405" Then
            MsgBox("ライセンスキーはすでに登録済みです。", MsgBoxStyle.Information, "ライセンス入力")

        Else
            Dim Start_Pass As New FrmPass
            Start_Pass.ShowDialog()
            Start_Pass.Dispose()

        End If

    End Sub


    Private Sub MenuItem29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem29.Click
        Dim Start_about As New FrmAbout
        Start_about.ShowDialog()
        Start_about.Dispose()

    End Sub


    ''' <summary>
    ''' Enter in the site-information boxes moves focus around a fixed ring: NoYear, Kou, Title,
    ''' Place, Address, Year1, Month1, Date1, Year2, Month2, Date2, CoName, then back to NoYear;
    ''' Handled stops the carriage return from reaching the box.
    ''' </summary>
    Private Sub TxtNoYear_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtNoYear.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
            TxtKou.Focus()
        End If
    End Sub

    Private Sub TxtKou_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtKou.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
            TxtTitle.Focus()
        End If
    End Sub

    Private Sub Txttitle_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtTitle.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
            TxtPlace.Focus()
        End If

    End Sub

    Private Sub TxtPlace_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtPlace.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
            TxtAddress.Focus()
        End If

    End Sub

    Private Sub TxtAddress_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtAddress.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
            TxtYear1.Focus()
        End If

    End Sub

    Private Sub TxtYear1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtYear1.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
            TxtMonth1.Focus()
        End If
    End Sub

    Private Sub TxtMonth1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtMonth1.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
            TxtDate1.Focus()
        End If
    End Sub

    Private Sub TxtDate1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtDate1.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
            TxtYear2.Focus()
        End If
    End Sub

    Private Sub TxtYear2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtYear2.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
            TxtMonth2.Focus()
        End If

    End Sub

    Private Sub TxtMonth2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtMonth2.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
            TxtDate2.Focus()
        End If

    End Sub
    Private Sub TxtDate2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtDate2.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
            TxtCoName.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Closes the ring by sending focus back to the first box.
    ''' </summary>
    Private Sub TxtConame_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtCoName.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
            TxtNoYear.Focus()
        End If

    End Sub


    ''' <summary>
    ''' The three photo-title boxes form their own ring, 1 to 2 to 3 and back to 1.
    ''' </summary>
    Private Sub txtPhotoTitle1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPhotoTitle1.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
            txtPhotoTitle2.Focus()
        End If

    End Sub

    Private Sub txtPhotoTitle2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPhotoTitle2.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
            txtPhotoTitle3.Focus()
        End If

    End Sub
    Private Sub txtPhotoTitle3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPhotoTitle3.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
            txtPhotoTitle1.Focus()
        End If

    End Sub


#End Region

#Region " Printpreview "

    ''' <summary>
    ''' Resets the print range to pages 1 through MaxPage and PrtPage to 1, copies the page-number
    ''' options into shared fields, sets the paper, and shows the preview, which prints through
    ''' PrtDocPage.
    ''' </summary>
    Private Sub Printpreview()
        'プレビュー印刷
        Dim Kind As Printing.PaperKind

        LastPrtPage = MaxPage
        startPrtPage = 1
        PrtPage = 1

        ' The six slot strings of page 1 concatenate to empty only when every one is empty;
        ' together with LastPrtPage = 1 this means a one-page document with nothing on it, so no
        ' preview opens.
        If FilePath(1, 1) & FilePath(2, 1) & FilePath(0, 1) & TextData(1, 1) & TextData(2, 1) & TextData(0, 1) = "" And LastPrtPage = 1 Then
            MsgBox("メインページに印刷データがありません。", MsgBoxStyle.Information, "印刷データ確認")
        Else

            Me.Refresh()

            If RdbPrintYes.Checked = True Then
                D_PagePrint = True
            Else
                D_PagePrint = False
            End If
            ' CShort raises an exception here when txtStartPage does not hold a number; text "3"
            ' gives a count start of 3.
            D_CountStart = CShort(txtStartPage.Text)

            'ページ設定
            If D_PrintSize = "A4" Then
                'デフォルトをA4に設定
                Dim s As Printing.PaperSize
                Me.PrtDocPage.DefaultPageSettings.Landscape = False
                'A4用紙を用意する
                Kind = Printing.PaperKind.A4
                ' The loop keeps the last listed size of the wanted kind; when the printer lists
                ' none, the previous paper size stays in place.
                For Each s In Me.PrtDocPage.PrinterSettings.PaperSizes
                    If s.Kind = Kind Then
                        Me.PrtDocPage.DefaultPageSettings.PaperSize = s
                    End If
                Next s
            Else
                'デフォルトをA3に設定
                Dim s As Printing.PaperSize
                'A3用紙を用意する
                Kind = Printing.PaperKind.A3
                For Each s In Me.PrtDocPage.PrinterSettings.PaperSizes
                    If s.Kind = Kind Then
                        Me.PrtDocPage.DefaultPageSettings.PaperSize = s
                    End If
                Next s
                ' A3 pages are printed landscape, A4 pages portrait.
                Me.PrtDocPage.DefaultPageSettings.Landscape = True
            End If

            PrtPreviewDoc.Text = "印刷プレビュー"
            PrtPreviewDoc.Icon = Me.Icon
            PrtPreviewDoc.WindowState = FormWindowState.Maximized
            ' Mono's preview leaves its own print controller on the document, so later prints would
            ' draw into a preview; the one it had is put back, as .NET on Windows does itself.
            Dim Controller As Printing.PrintController = PrtDocPage.PrintController
            PrtPreviewDoc.ShowDialog()
            PrtDocPage.PrintController = Controller
            ' ImgCache follows every preview and print in this file.
            ImgCache()
        End If

    End Sub

    ''' <summary>
    ''' Previews the cover page with the same paper rules as Printpreview, but only when at least
    ''' one site-information box has text.
    ''' </summary>
    Private Sub Coverpreview()
        'カバーページのプレビュー
        Dim Kind As Printing.PaperKind

        ' The twelve boxes concatenate to empty only when all are empty, so text in any one box
        ' allows the preview.
        If TxtAddress.Text & TxtCoName.Text & TxtDate1.Text & TxtDate2.Text & TxtMonth1.Text & TxtMonth2.Text & _
        TxtPlace.Text & TxtTitle.Text & TxtYear1.Text & TxtYear2.Text & TxtNoYear.Text & TxtKou.Text = "" Then
            MsgBox("現場情報が入力されていません。", MsgBoxStyle.Information, "プレビューデータ確認")

        Else
            ' The print controller is put back after the preview, as in Printpreview.
            Dim Controller As Printing.PrintController = PrtCoverPage.PrintController

            'ページ設定
            If D_PrintSize = "A4" Then
                'デフォルトをA4に設定
                Dim s As Printing.PaperSize
                'A4用紙を用意する
                Kind = Printing.PaperKind.A4
                For Each s In Me.PrtCoverPage.PrinterSettings.PaperSizes
                    If s.Kind = Kind Then
                        Me.PrtCoverPage.DefaultPageSettings.PaperSize = s
                    End If
                Next s
                Me.PrtCoverPage.DefaultPageSettings.Landscape = False
                PrtPreviewCover.Icon = Me.Icon
                PrtPreviewCover.WindowState = FormWindowState.Maximized
                PrtPreviewCover.Text = "メインページの印刷プレビュー"
                PrtPreviewCover.ShowDialog()

            Else
                'デフォルトをA3に設定
                Dim s As Printing.PaperSize
                'A3用紙を用意する
                Kind = Printing.PaperKind.A3
                For Each s In Me.PrtCoverPage.PrinterSettings.PaperSizes
                    If s.Kind = Kind Then
                        Me.PrtCoverPage.DefaultPageSettings.PaperSize = s
                    End If
                Next s
                Me.PrtCoverPage.DefaultPageSettings.Landscape = True
                PrtPreviewCover.Icon = Me.Icon
                PrtPreviewCover.WindowState = FormWindowState.Maximized
                PrtPreviewCover.Text = "メインページの印刷プレビュー"
                PrtPreviewCover.ShowDialog()
            End If
            ' Restored after both branches so a later print of the cover does not draw into the
            ' preview.
            PrtCoverPage.PrintController = Controller

            ImgCache()
        End If


    End Sub


    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Coverpreview()

    End Sub

    Private Sub MenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem11.Click
        Printpreview()

    End Sub

#End Region


#Region " FilePrint "

    ''' <summary>
    ''' Prints the cover and photo pages to one printer: drops an empty cover, marks empty photo
    ''' pages with LastPrtPage = 0, picks the printer, checks A3 support, then prints PrtPage_bu
    ''' passes.
    ''' </summary>
    Private Sub FilePrint()
        'ファイル印刷
        Dim Kind As Printing.PaperKind
        Dim i As Short
        Dim w As Printing.PaperSize
        Dim Kind2 As Printing.PaperKind
        Dim s As Printing.PaperSize
        Dim F As Printing.PaperSize
        Dim F2 As Printing.PaperSize

        ' CoverPrint is a shared field, so clearing it here also affects later print jobs until
        ' something sets it again.
        If TxtAddress.Text & TxtCoName.Text & TxtDate1.Text & TxtDate2.Text & TxtMonth1.Text & TxtMonth2.Text & _
        TxtPlace.Text & TxtTitle.Text & TxtYear1.Text & TxtYear2.Text & TxtNoYear.Text & TxtKou.Text = "" And CoverPrint = True Then
            MsgBox("現場情報が未入力の為、表紙は出力されません。", MsgBoxStyle.Information, "印刷データ確認")
            CoverPrint = False
        End If

        ' Setting LastPrtPage to 0 makes the loop below skip PrtDocPage; the cover can still
        ' print.
        If FilePath(1, 1) & FilePath(2, 1) & FilePath(0, 1) & TextData(1, 1) & TextData(2, 1) & TextData(0, 1) = "" And LastPrtPage = 1 Then
            MsgBox("メインページに印刷データがありません。", MsgBoxStyle.Information, "印刷データ確認")
            LastPrtPage = 0
        End If

        Me.Refresh()

        'プリンター選択
        ' Until FrmPrint picks a printer (toolbar "print all" first), the default printer prints;
        ' Mono takes a printer name of Nothing as no printer at all.
        If PrinterN Is Nothing Then PrinterN = Me.PrtDocPage.PrinterSettings.PrinterName
        ' Both documents are sent to the same printer.
        Me.PrtCoverPage.PrinterSettings.PrinterName = PrinterN
        Me.PrtDocPage.PrinterSettings.PrinterName = PrinterN

        SupA3 = False

        ' The list is refilled for the printer of this job.
        listPaper.Items.Clear()
        ' The list is rebuilt from PrtDocPage's paper sizes only, so A3 support is judged by that
        ' document's printer.
        For Each w In Me.PrtDocPage.PrinterSettings.PaperSizes
            listPaper.Items.Add(w.Kind)
        Next

        For i = 0 To listPaper.Items.Count - 1
            ' The list items hold PaperKind values, and 8 is PaperKind.A3, so any listed A3 size
            ' sets SupA3.
            If listPaper.Items(i) = 8 Then
                SupA3 = True
            End If
        Next

        'A3が選択されているがプリンタがA3をサポートしていない時の処理
        If D_PrintSize = "A3" And SupA3 = False Then
            ' Yes switches the shared D_PrintSize to A4 for this and later jobs; No returns before
            ' anything prints.
            Select Case MsgBox("選択されたプリンターがA3用紙をサポートしていません。A4用紙で出力しますか？", MsgBoxStyle.YesNo + MsgBoxStyle.Information, "用紙設定エラー")

                Case MsgBoxResult.Yes
                    D_PrintSize = "A4"
                Case MsgBoxResult.No
                    Exit Sub
            End Select

        End If

        ' Each pass prints the cover if still wanted and then the photo pages; a PrtPage_bu of
        ' zero or less prints nothing.
        For i = 1 To PrtPage_bu

            If CoverPrint = True Then

                If D_PrintSize = "A4" Then
                    'デフォルトをA4に設定
                    'A4用紙を用意する
                    Kind = Printing.PaperKind.A4
                    For Each s In Me.PrtCoverPage.PrinterSettings.PaperSizes
                        If s.Kind = Kind Then
                            Me.PrtCoverPage.DefaultPageSettings.PaperSize = s
                        End If
                    Next s
                    Me.PrtCoverPage.DefaultPageSettings.Landscape = False
                Else
                    'デフォルトをA3に設定
                    'A3用紙を用意する
                    Kind2 = Printing.PaperKind.A3
                    For Each F In Me.PrtCoverPage.PrinterSettings.PaperSizes
                        If F.Kind = Kind2 Then
                            Me.PrtCoverPage.DefaultPageSettings.PaperSize = F
                        End If
                    Next F
                    Me.PrtCoverPage.DefaultPageSettings.Landscape = True
                End If

                ' Print runs the whole cover job before the photo pages are set up.
                PrtCoverPage.Print()
            End If

            If LastPrtPage <> 0 Then

                If D_PrintSize = "A4" Then
                    'デフォルトをA4に設定
                    'A4用紙を用意する
                    Kind = Printing.PaperKind.A4
                    For Each s In Me.PrtDocPage.PrinterSettings.PaperSizes
                        If s.Kind = Kind Then
                            Me.PrtDocPage.DefaultPageSettings.PaperSize = s
                        End If
                    Next s
                    Me.PrtDocPage.DefaultPageSettings.Landscape = False
                Else
                    'デフォルトをA3に設定
                    'A3用紙を用意する
                    Kind2 = Printing.PaperKind.A3
                    For Each F2 In Me.PrtDocPage.PrinterSettings.PaperSizes
                        If F2.Kind = Kind2 Then
                            Me.PrtDocPage.DefaultPageSettings.PaperSize = F2
                        End If
                    Next F2
                    Me.PrtDocPage.DefaultPageSettings.Landscape = True
                End If

                PrtDocPage.Print()
            End If

            ' PrtPage goes back to startPrtPage so the next pass starts its pages over rather than
            ' where the last one stopped.
            PrtPage = startPrtPage

        Next

        ImgCache()

    End Sub
#End Region

#Region " ListView "

    Private Sub LstFile_ItemDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles LstFile.ItemDrag
        ' The dragged data is a single path string built from the folder box and the focused
        ' item's text with the platform's separator.
        Dragpath = TxtFilePath.Text & System.IO.Path.DirectorySeparatorChar & LstFile.FocusedItem.Text
        LstFile.DoDragDrop(Dragpath, DragDropEffects.Copy Or DragDropEffects.Move Or DragDropEffects.Scroll)

    End Sub
#End Region

#Region " MenuItem25_Click "

    Private Sub MenuItem25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem25.Click
        ' Opens the help file named by HelpProvider1 at its default topic.
        Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic)

    End Sub

#End Region

#Region " Imgins "


    ''' <summary>
    ''' Makes slot 2 of the current Page empty by moving every later item forward one slot, carrying
    ''' the last item of each page onto slot 0 of the next. Example: Page 1 and MaxPage 2, both
    ''' three-slot, holding A B C and D E F, become A B _, C D E, F, and MaxPage becomes 3. The
    ''' arrays need room for page MaxPage + 1.
    ''' </summary>
    Private Sub Imgins()

        Dim i As Short
        Dim k As Short
        Dim k2 As Short

        ' Pages are walked from the last down so each page moves its items before the page before
        ' it overwrites its slot 0.
        For i = MaxPage To Page + 1 Step -1

            ' A layout of 0 uses three slots (0 to 2); any other layout is handled as a two-slot
            ' page (0 and 1).
            If PageLayout(i) = 0 Then

                FilePath(0, i + 1) = FilePath(2, i)
                TextData(0, i + 1) = TextData(2, i)
                PhotoTitle(0, i + 1) = PhotoTitle(2, i)
                PhotoTurn(0, i + 1) = PhotoTurn(2, i)
                FileSize(0, i + 1) = FileSize(2, i)

                ' TextTmp holds eight strings per slot, copied one by one.
                For k = 0 To 7
                    TextTmp(k, 0, i + 1) = TextTmp(k, 2, i)
                Next k

                ' Slot 1 is copied into slot 2 before slot 0 is copied into slot 1, so no value is
                ' overwritten before it moves; slot 0 is filled afterwards by the previous page's
                ' pass.
                For k = 1 To 0 Step -1
                    FilePath(k + 1, i) = FilePath(k, i)
                    TextData(k + 1, i) = TextData(k, i)
                    PhotoTitle(k + 1, i) = PhotoTitle(k, i)
                    PhotoTurn(k + 1, i) = PhotoTurn(k, i)
                    FileSize(k + 1, i) = FileSize(k, i)

                    For k2 = 0 To 7
                        TextTmp(k2, k + 1, i) = TextTmp(k2, k, i)
                    Next k2

                Next k
            Else
                ' On a two-slot page slot 1 spills to the next page and slot 0 moves up to slot 1.
                FilePath(0, i + 1) = FilePath(1, i)
                TextData(0, i + 1) = TextData(1, i)
                PhotoTitle(0, i + 1) = PhotoTitle(1, i)
                PhotoTurn(0, i + 1) = PhotoTurn(1, i)
                FileSize(0, i + 1) = FileSize(1, i)

                For k = 0 To 7
                    TextTmp(k, 0, i + 1) = TextTmp(k, 1, i)
                Next k

                FilePath(1, i) = FilePath(0, i)
                TextData(1, i) = TextData(0, i)
                PhotoTitle(1, i) = PhotoTitle(0, i)
                PhotoTurn(1, i) = PhotoTurn(0, i)
                FileSize(1, i) = FileSize(0, i)

                For k = 0 To 7
                    TextTmp(k, 1, i) = TextTmp(k, 0, i)
                Next k

            End If

        Next i

        ' The current page spills slot 2 whatever its layout, so the freed slot is always slot 2.
        FilePath(0, Page + 1) = FilePath(2, Page)
        TextData(0, Page + 1) = TextData(2, Page)
        PhotoTitle(0, Page + 1) = PhotoTitle(2, Page)
        PhotoTurn(0, Page + 1) = PhotoTurn(2, Page)
        FileSize(0, Page + 1) = FileSize(2, Page)

        For k = 0 To 7
            TextTmp(k, 0, Page + 1) = TextTmp(k, 2, Page)
        Next k

        FilePath(2, Page) = ""
        TextData(2, Page) = ""
        PhotoTitle(2, Page) = ""
        ' PhotoTurn is numeric and is cleared to 0 instead of an empty string.
        PhotoTurn(2, Page) = 0
        FileSize(2, Page) = ""

        For k = 0 To 7
            TextTmp(k, 2, Page) = ""
        Next k

        ' MaxPage grows only when the overflow page received a path, text or title; PhotoTurn and
        ' FileSize are not checked.
        If FilePath(0, MaxPage + 1) <> "" Or TextData(0, MaxPage + 1) <> "" Or PhotoTitle(0, MaxPage + 1) <> "" Then
            MaxPage = MaxPage + 1
        End If

        PageRefresh()

    End Sub

#End Region

End Class 'プログラムここまで
