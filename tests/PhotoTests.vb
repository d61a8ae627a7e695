''' <summary>Jobs 5 to 12: the photo list, the photo slots, preview, turns, captions, titles and insets.</summary>
Public Class PhotoTests

    <Fact>
    Public Sub FolderListsPhotosWithThumbnailsInEachIconView()
        Dim dir = Ui.TempDir()
        ' Three readable photos, a text file and a text file named .jpg; the asserts show listing
        ' goes by extension, so b2.jpg is listed and d.txt is not.
        Ui.Photo(dir, "a.jpg")
        Ui.Photo(dir, "b.jpg")
        Ui.Photo(dir, "c.bmp")
        File.WriteAllText(Path.Combine(dir, "d.txt"), "memo")
        File.WriteAllText(Path.Combine(dir, "b2.jpg"), "not a photo")
        Dim f = Ui.Start()
        f.TxtFilePath.Text = dir
        ' Each thumbnail size must give the large-icon view and one image-list entry per listed
        ' file, the unreadable b2.jpg included; names are sorted because order is not what is
        ' checked.
        For Each r In {f.RdoImageS, f.RdoImageL, f.RdoImageM}
            r.PerformClick()
            Assert.Equal(View.LargeIcon, f.LstFile.View)
            Assert.Equal({"a.jpg", "b.jpg", "b2.jpg", "c.bmp"}, f.LstFile.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text).OrderBy(Function(t) t).ToArray())
            Assert.Equal(4, f.ImgView.Images.Count)
        Next
        ' Names only switches to the list view, empties the image list and hides TxtImage.
        f.RdoImageN.PerformClick()
        Assert.Equal(View.List, f.LstFile.View)
        Assert.Equal(4, f.LstFile.Items.Count)
        Assert.Equal(0, f.ImgView.Images.Count)
        Assert.False(f.TxtImage.Visible)
        Ui.Done(f)
    End Sub

    <Fact>
    Public Sub ImageButtonPutsThePhotoOnThePage()
        Dim f = Ui.Album("a.jpg")
        ' broken.jpg is written after Album listed the folder, so the folder is listed again; with
        ' nothing selected yet the slot button is disabled.
        File.WriteAllText(Path.Combine(f.TxtFilePath.Text, "broken.jpg"), "not a photo")
        Ui.List(f, f.TxtFilePath.Text)
        Assert.False(f.BtnImage1.Enabled)
        Ui.Put(f, 0, "a.jpg")

        ' FilePath is indexed by zero-based slot and one-based page; the caption ending in two
        ' spaces and a star marks unsaved changes.
        Assert.Equal(Path.Combine(f.TxtFilePath.Text, "a.jpg"), MdlMain.FilePath(0, 1))
        Assert.NotNull(f.PctPhoto1.Image)
        Assert.True(f.BtnView1.Enabled)
        Assert.EndsWith("  *", f.Text)

        ' The queued OK answers the format message; n is taken before the Put, so Seen(n) is that
        ' message, and slot 1 stays empty.
        Ui.Expect(Ui.Press(DialogResult.OK))
        Dim n = Ui.Seen.Count
        Ui.Put(f, 1, "broken.jpg")
        Assert.Contains("未対応の形式です。", Ui.Seen(n))
        Assert.Equal("", MdlMain.FilePath(1, 1))
        Assert.Null(f.PctPhoto2.Image)
        Ui.Done(f)
    End Sub

    <Fact>
    Public Sub PreviewFitsThePhotoToItsBox()
        Dim dir = Ui.TempDir()
        Ui.Photo(dir, "wide.jpg", 2000, 1000)
        Dim f = Ui.Start()
        Ui.List(f, dir)
        Ui.Pick(f, "wide.jpg")
        Dim shown As Size
        ' The size is read inside the answer, while the modal preview is still open; 2000 by 1000
        ' fitted to 720 wide keeps 2:1, so 360 high.
        Ui.Expect(Sub(d)
                      shown = Ui.Find(Of PictureBox)(d, "ImgPhoto").Image.Size
                      Ui.Press("閉じる")(d)
                  End Sub)
        f.BtnPreview.PerformClick()
        Assert.Equal(New Size(720, 360), shown)
        Ui.Done(f)
    End Sub

    <Fact>
    Public Sub TurnShowsALandscapePhotoUpright()
        Dim f = Ui.Album("a.jpg", "b.jpg")
        Ui.Put(f, 0, "a.jpg")
        Assert.True(f.PctPhoto1.Image.Width > f.PctPhoto1.Image.Height)
        f.BtnTurn1.PerformClick()
        Assert.Equal(1, MdlMain.PhotoTurn(0, 1))
        Assert.True(f.PctPhoto1.Image.Height > f.PctPhoto1.Image.Width)
        ' Another photo put into the turned slot starts unturned.
        Ui.Expect(Ui.Press(DialogResult.Yes))
        ' Putting into the filled slot opens one dialog, answered by the queued Yes.
        Ui.Put(f, 0, "b.jpg")
        Assert.Equal(0, MdlMain.PhotoTurn(0, 1))
        Assert.True(f.PctPhoto1.Image.Width > f.PctPhoto1.Image.Height)
        ' One turn and three more make four, bringing the count back to 0; the 400 by 300 photo is
        ' then drawn at 280 by 210, both sides scaled by 0.7.
        f.BtnTurn1.PerformClick()
        For i = 1 To 3
            f.BtnTurn1.PerformClick()
        Next
        Assert.Equal(0, MdlMain.PhotoTurn(0, 1))
        Assert.Equal(New Size(280, 210), f.PctPhoto1.Image.Size)
        Ui.Done(f)
    End Sub

    <Fact>
    Public Sub DeletingImageTwoPullsTheNextImagesForward()
        Dim f = Ui.Album("a.jpg", "b.jpg", "c.jpg", "d.jpg", "e.jpg")
        ' Page 1 gets a, b, c and page 2 gets d, e; the test then goes back to page 1.
        Ui.Put(f, 0, "a.jpg")
        Ui.Put(f, 1, "b.jpg")
        Ui.Put(f, 2, "c.jpg")
        f.BtnNext.PerformClick()
        Ui.Put(f, 0, "d.jpg")
        Ui.Put(f, 1, "e.jpg")
        f.BtnBack.PerformClick()
        ' The first answer picks delete in the slot dialog, the second confirms it with Yes.
        Ui.Expect(Sub(d)
                      Ui.Find(Of RadioButton)(d, "RdbDel").Checked = True
                      Ui.Press("OK")(d)
                  End Sub,
                  Ui.Press(DialogResult.Yes))
        f.BtnDel2.PerformClick()

        ' Appending "" turns a Nothing path into an empty name. Removing b shifts each later photo
        ' back one slot across the page break: c to slot 1, d to slot 2, e to slot 0 of page 2,
        ' leaving slot 1 of page 2 empty.
        Dim name = Function(slot As Integer, page As Integer) Path.GetFileName(MdlMain.FilePath(slot, page) & "")
        Assert.Equal({"a.jpg", "c.jpg", "d.jpg", "e.jpg", ""}, {name(0, 1), name(1, 1), name(2, 1), name(0, 2), name(1, 2)})
        Assert.NotNull(f.PctPhoto3.Image)
        Ui.Done(f)
    End Sub

    <Fact>
    Public Sub CaptionIsSplitIntoPrintLines()
        Dim f = Ui.Start()
        ' Forty full-width characters do not fit one print line, so the second typed line is
        ' spread over several stored lines.
        Dim wide = New String("あ"c, 40)
        Ui.Expect(Sub(d)
                      Ui.Find(Of TextBox)(d, "TxtWord").Text = "短い行" & vbLf & wide
                      Ui.Find(Of RadioButton)(d, "rdbLine6").Checked = True
                      Ui.Press("OK")(d)
                  End Sub)
        f.BtnText1.PerformClick()

        ' TextTmp holds lines by line, slot and page; the rest lines joined give back the whole
        ' typed line, so the split loses nothing.
        Dim lines = Enumerable.Range(0, 8).Select(Function(i) MdlMain.TextTmp(i, 0, 1)).ToArray()
        Assert.Equal("短い行", lines(0))
        Assert.InRange(lines(1).Length, 1, 39)
        Assert.Equal(wide, String.Concat(lines.Skip(1)))
        ' Six lines sets TextLine, shows six rules under caption block 1, and the labels show
        ' exactly the stored lines.
        Assert.Equal(6, MdlMain.TextLine(0, 1))
        Assert.Equal(6, Ui.Rules(f, 1).Length)
        Assert.Equal(lines, Ui.Field(Of Label())(f, "TxtLabel1").Select(Function(l) l.Text).ToArray())

        ' Picking eight lines and then cancelling must leave six.
        Ui.Expect(Sub(d)
                      Ui.Find(Of RadioButton)(d, "rdbLine8").Checked = True
                      Ui.Press("キャンセル")(d)
                  End Sub)
        f.BtnText1.PerformClick()
        Assert.Equal(6, MdlMain.TextLine(0, 1))
        Ui.Done(f)
    End Sub

    <Fact>
    Public Sub TitleIsKeptForItsSlotAndPage()
        Dim f = Ui.Album("a.jpg")
        Ui.Put(f, 0, "a.jpg")
        ' The title stored for slot 1 on page 1 is blank on the next page and comes back on
        ' return.
        f.txtPhotoTitle2.Text = "配筋状況"
        f.BtnNext.PerformClick()
        Assert.Equal("", f.txtPhotoTitle2.Text)
        f.BtnBack.PerformClick()
        Assert.Equal("配筋状況", f.txtPhotoTitle2.Text)
        Assert.Equal("配筋状況", MdlMain.PhotoTitle(1, 1))
        Ui.Done(f)
    End Sub

    <Fact>
    Public Sub SketchDroppedOnTheInsetIsShown()
        Dim sketch = Ui.Photo(Ui.TempDir(), "sketch.bmp", 200, 150)
        Dim f = Ui.Start()
        ' The inset box stays hidden until the text dialog turns it on.
        Assert.False(f.PctMame1.Visible)
        Ui.Expect(Sub(d)
                      Ui.Find(Of RadioButton)(d, "rdbMameYes").Checked = True
                      Ui.Press("OK")(d)
                  End Sub)
        f.BtnText1.PerformClick()
        Assert.True(f.PctMame1.Visible)
        Dim data As New DataObject(DataFormats.FileDrop, New String() {sketch})
        ' The drop handler is called directly with a file-drop payload; the 200 by 150 sketch is
        ' fitted to 80 high, and 200 × 80 / 150 is 106.7, shown as 107.
        Ui.Invoke(f.PctMame1, "OnDragDrop", New DragEventArgs(data, 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))

        Assert.Equal(sketch, MdlMain.MamePath(0, 1))
        Assert.Equal(New Size(107, 80), f.PctMame1.Image.Size)

        Dim text As New DataObject(DataFormats.Text, "memo")
        ' Plain text dragged over the inset or the photo box gets no drop effect.
        For Each box In {f.PctMame1, f.PctPhoto1}
            Dim enter As New DragEventArgs(text, 0, 0, 0, DragDropEffects.Copy, DragDropEffects.None)
            Ui.Invoke(box, "OnDragEnter", enter)
            Assert.Equal(DragDropEffects.None, enter.Effect)
        Next

        ' With the sketch now text, reading it after the dialog's OK fails: Seen(n) is the dialog,
        ' Seen(n + 1) the format message, and the inset path and image are cleared.
        File.WriteAllText(sketch, "not a picture")
        Ui.Expect(Ui.Press("OK"), Ui.Press(DialogResult.OK))
        Dim n = Ui.Seen.Count
        f.BtnText1.PerformClick()
        Assert.Contains("未対応の形式です。", Ui.Seen(n + 1))
        Assert.Equal("", MdlMain.MamePath(0, 1))
        Assert.Null(f.PctMame1.Image)
        Ui.Done(f)
    End Sub

End Class
