Imports System.Drawing.Printing

''' <summary>Jobs 18 to 20: the cover and album previews and printing, and the page drawing they rest on.</summary>
Public Class PrintTests

    ''' <summary>Counts the pages a document draws until it ends.</summary>
    Private Class Pages
        ''' <summary>
        ''' Goes up on each PrintPage the watched document raises.
        ''' </summary>
        Public Count As Integer
        ''' <summary>
        ''' Set by EndPrint, which lets Await stop before its time limit.
        ''' </summary>
        Public Ended As Boolean
        Public Sub New(ByVal doc As PrintDocument)
            AddHandler doc.PrintPage, Sub(s, e) Count += 1
            AddHandler doc.EndPrint, Sub(s, e) Ended = True
        End Sub
        ''' <summary>
        ''' Pumps messages while it waits so the window's events keep running; on timeout it returns
        ''' the pages seen so far, so a test fails on the count instead of hanging.
        ''' </summary>
        Public Function Await(ByVal seconds As Integer) As Integer
            Dim until = Now.AddSeconds(seconds)
            While Not Ended AndAlso Now < until
                Application.DoEvents()
                Threading.Thread.Sleep(20)
            End While
            Return Count
        End Function
    End Class

    ''' <summary>A preview dialog's answer: wait until its pages are drawn, then close it.</summary>
    Private Shared Function Preview(ByVal pages As Pages) As Action(Of Form)
        ' The answer waits inside the preview until printing ends, then closes it so the menu
        ' click returns.
        Return Sub(d)
                   pages.Await(30)
                   d.Close()
               End Sub
    End Function

    ''' <summary>The PDF files the PDF printer has written, once there are at least this many or time is up.</summary>
    Private Shared Function Pdfs(Optional ByVal atLeast As Integer = 0) As Integer
        ' The PDF printer's output folder comes from PDF_DIR; a missing folder counts as zero
        ' files.
        Dim pdfDir = Environment.GetEnvironmentVariable("PDF_DIR")
        Dim until = Now.AddSeconds(30)
        Do
            Dim count = If(Directory.Exists(pdfDir), Directory.GetFiles(pdfDir).Length, 0)
            ' With atLeast 0 the first count returns at once; otherwise it polls every 200 ms for
            ' up to 30 s and returns the last count, so a short count fails the assert with the
            ' real number.
            If count >= atLeast OrElse Now > until Then Return count
            Threading.Thread.Sleep(200)
        Loop
    End Function

    ''' <summary>
    ''' Each pass puts a.jpg in slot 0 with a numbered title and moves on, so after n pages the
    ''' album stands on an empty page n + 1.
    ''' </summary>
    Private Shared Function FilledAlbum(ByVal pageCount As Integer) As FrmMain
        Dim f = Ui.Album("a.jpg")
        For p = 1 To pageCount
            Ui.Put(f, 0, "a.jpg")
            f.txtPhotoTitle1.Text = "写真" & p
            f.BtnNext.PerformClick()
        Next
        Return f
    End Function

    <Fact>
    Public Sub CoverPreviewDrawsOnePageAndNeedsTheSiteFields()
        Dim f = Ui.Start()
        Ui.Expect(Ui.Press(DialogResult.OK))
        Dim n = Ui.Seen.Count
        ' Without site fields the cover preview shows the missing-field message, read as Seen(n).
        f.MenuItem2.PerformClick()
        Assert.Contains("現場情報が入力されていません。", Ui.Seen(n))

        f.TxtTitle.Text = "市道改良工事"
        f.TxtYear1.Text = "6"
        f.TxtCoName.Text = "山田建設"
        ' With title, year and company filled, the cover draws exactly one page.
        Dim pages As New Pages(f.PrtCoverPage)
        Ui.Expect(Preview(pages))
        f.MenuItem2.PerformClick()
        Assert.Equal(1, pages.Count)
        Ui.Done(f)
    End Sub

    <Fact>
    Public Sub AlbumPreviewDrawsEachPageButAnEmptyLastOne()
        Dim f = FilledAlbum(3)
        ' Three filled pages plus the empty one the loop ended on make 4; the preview leaves out
        ' the empty last page.
        Assert.Equal(4, MdlMain.MaxPage)
        Dim pages As New Pages(f.PrtDocPage)
        Ui.Expect(Preview(pages))
        Ui.Tool(f, 6)
        Assert.Equal(3, pages.Count)
        Ui.Done(f)
    End Sub

    <Fact>
    Public Sub PrintDialogPrintsThisPageToThePrinterAfterAPreview()
        Dim f = FilledAlbum(3)
        ' Back on page 3, the last filled one; a preview is shown before printing.
        f.BtnBack.PerformClick()
        Ui.Expect(Preview(New Pages(f.PrtDocPage)))
        Ui.Tool(f, 6)
        Dim before = Pdfs()
        Dim pages As New Pages(f.PrtDocPage)
        Ui.Expect(Sub(d)
                      ' Printing the current page draws one page, records 3 as the first printed
                      ' page and adds one PDF.
                      Ui.Find(Of RadioButton)(d, "RdbNow").Checked = True
                      Ui.Press("BtnOK")(d)
                  End Sub)
        f.MenuItem12.PerformClick()
        Assert.Equal(1, pages.Await(30))
        Assert.Equal(3, MdlMain.startPrtPage)
        Assert.Equal(before + 1, Pdfs(before + 1))

        ' The dialog shows the album's start page; one typed there numbers the printed pages.
        f.txtStartPage.Text = "5"
        Dim shown As String = Nothing
        pages = New Pages(f.PrtDocPage)
        ' The dialog opens showing the album's 5; typing 10 sets D_CountStart to 10 but leaves the
        ' album's box at 5. The range 2 to 3 draws two pages and is kept in startPrtPage and
        ' LastPrtPage.
        Ui.Expect(Sub(d)
                      shown = Ui.Find(Of TextBox)(d, "txtStartPage").Text
                      Ui.Find(Of TextBox)(d, "txtStartPage").Text = "10"
                      Ui.Find(Of RadioButton)(d, "RdbSitei").Checked = True
                      Ui.Find(Of NumericUpDown)(d, "numLpage").Value = 3
                      Ui.Find(Of NumericUpDown)(d, "numSPage").Value = 2
                      Ui.Find(Of RadioButton)(d, "RdbA4").Checked = True
                      Ui.Press("BtnOK")(d)
                  End Sub)
        f.MenuItem12.PerformClick()
        Assert.Equal(2, pages.Await(30))
        Assert.Equal({2, 3}, {MdlMain.startPrtPage, MdlMain.LastPrtPage})
        Assert.Equal("5", shown)
        Assert.Equal(10, MdlMain.D_CountStart)
        Assert.Equal("5", f.txtStartPage.Text)
        Ui.Done(f)
    End Sub

    <Fact>
    Public Sub ToolbarPrintsTheCoverAndAllPagesOnTheDefaultPrinterAfterACoverPreview()
        Dim f = FilledAlbum(2)
        f.TxtTitle.Text = "市道改良工事"
        ' Toolbar button 5 previews the cover; button 7 then prints the cover once and both filled
        ' pages, one PDF per document, two in all.
        Ui.Expect(Preview(New Pages(f.PrtCoverPage)))
        Ui.Tool(f, 5)
        Dim before = Pdfs()
        Dim cover As New Pages(f.PrtCoverPage), pages As New Pages(f.PrtDocPage)
        Ui.Tool(f, 7)
        Assert.Equal(1, cover.Await(30))
        Assert.Equal(2, pages.Await(30))
        Assert.Equal(before + 2, Pdfs(before + 2))
        Ui.Done(f)
    End Sub

    <Fact>
    Public Sub A3OnAPrinterWithoutA3AsksFirst()
        Dim f = FilledAlbum(1)
        Dim pages As New Pages(f.PrtDocPage)
        ' The print dialog picks A3, OK takes the note that no cover is printed, and No answers
        ' the A3 message; with that, no page is drawn.
        Ui.Expect(Sub(d)
                      Ui.Find(Of RadioButton)(d, "rdbA3").Checked = True
                      Ui.Press("BtnOK")(d)
                  End Sub,
                  Ui.Press(DialogResult.OK),
                  Ui.Press(DialogResult.No))
        Dim n = Ui.Seen.Count
        ' As a job on a printer with A3 leaves the list.
        f.listPaper.Items.Add(PaperKind.A3)
        f.MenuItem12.PerformClick()
        Assert.Contains("表紙は出力されません", Ui.Seen(n + 1))
        Assert.Contains("A3用紙をサポートしていません", Ui.Seen(n + 2))
        Assert.Equal(0, pages.Count)
        Ui.Done(f)
    End Sub

    <Fact>
    Public Sub EveryLayoutDrawsAPageWithItsNumber()
        Dim f = Ui.Start()
        ' Numbering starts at 5, so page 3 carries 5 + 3 - 1 = 7, drawn as "- 7 -"; the
        ' 60-character title and the inset flag are drawn in every layout 0 to 3.
        MdlMain.D_CountStart = 5
        MdlMain.TextData(0, 3) = "説明"
        MdlMain.D_PagePrint = True
        MdlMain.PhotoTitle(0, 3) = New String("あ"c, 60)
        For layoutNo = 0 To 3
            MdlMain.PageLayout(3) = CShort(layoutNo)
            ' Set again on each pass, so each layout starts from the same page state.
            MdlMain.Mamezu(0, 3) = 1
            MdlMain.PrtPage = 3
            MdlMain.LastPrtPage = 3
            Using page = Draw(Sub(g) Ui.Invoke(f.PrtDocPage, "OnPrintPage", New PrintPageEventArgs(g, Rectangle.Empty, Rectangle.Empty, New PageSettings()))),
                  expected = Draw(Sub(g) g.DrawString("- 7 -", New Font(MdlMain.D_TextF, 10), Brushes.Black, 185, 277))
                ' The expected number is drawn alone on a blank page; every pixel it darkens (red
                ' below 128) must match the printed page, so the number lands at 185, 277 mm in
                ' the text font whatever the layout.
                Dim ink = Enumerable.Range(0, expected.Width * expected.Height).Select(Function(i) New Point(i Mod expected.Width, i \ expected.Width)).Where(Function(p) expected.GetPixel(p.X, p.Y).R < 128).ToList()
                Assert.NotEmpty(ink)
                Assert.All(ink, Sub(p) Assert.Equal(expected.GetPixel(p.X, p.Y), page.GetPixel(p.X, p.Y)))
            End Using
        Next
        Ui.Done(f)
    End Sub

    <Fact>
    Public Sub UnreadableSketchLeavesItsBoxEmpty()
        Dim f = Ui.Start()
        Dim dir = Ui.TempDir()
        MdlMain.FilePath(0, 1) = Ui.Photo(dir, "a.jpg")
        MdlMain.Mamezu(0, 1) = 1
        MdlMain.MamePath(0, 1) = Path.Combine(dir, "b.bmp")
        File.WriteAllText(MdlMain.MamePath(0, 1), "not a picture")
        MdlMain.PrtPage = 1
        MdlMain.LastPrtPage = 1
        Using page = Draw(Sub(g) Ui.Invoke(f.PrtDocPage, "OnPrintPage", New PrintPageEventArgs(g, Rectangle.Empty, Rectangle.Empty, New PageSettings())))
            ' Drawing carries on past the unreadable sketch: the first probed pixel is inked, the
            ' second stays white.
            Assert.NotEqual(Color.White.ToArgb(), page.GetPixel(283, 185).ToArgb())
            Assert.Equal(Color.White.ToArgb(), page.GetPixel(635, 291).ToArgb())
        End Using
        Ui.Done(f)
    End Sub

    <Fact>
    Public Sub CoverDrawsAOneCharacterTitleAndALongConstructionName()
        Dim f = Ui.Start()
        f.txtTitle2.Text = "表"
        f.TxtKou.Text = New String("工"c, 40)
        ' The cover must draw without throwing for a one-character title and a 40-character name,
        ' leaving LblText1_0 empty.
        Using page = Draw(Sub(g) Ui.Invoke(f.PrtCoverPage, "OnPrintPage", New PrintPageEventArgs(g, Rectangle.Empty, Rectangle.Empty, New PageSettings())))
        End Using
        Assert.Equal("", f.LblText1_0.Text)
        Ui.Done(f)
    End Sub

    ''' <summary>An A4 page at 96 dpi, drawn in millimetres as the print handlers draw it.</summary>
    Private Shared Function Draw(ByVal paint As Action(Of Graphics)) As Bitmap
        ' 794 by 1123 pixels is 210 by 297 mm at 96 dpi (210 / 25.4 × 96 is 793.7), so millimetre
        ' coordinates land as on paper.
        Dim b As New Bitmap(794, 1123)
        Using g = Graphics.FromImage(b)
            g.Clear(Color.White)
            g.PageUnit = GraphicsUnit.Millimeter
            paint(g)
        End Using
        Return b
    End Function

End Class
