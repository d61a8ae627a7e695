''' <summary>Jobs 2, 3, 4 and 26: a new album, saving and opening, and a missing photo.</summary>
Public Class AlbumTests

    <Fact>
    Public Sub NewAlbumAnsweredNoClearsEverything()
        Dim f = Ui.Album("a.jpg")
        Ui.Put(f, 0, "a.jpg")
        f.BtnNext.PerformClick()
        ' D_CoName holds the stored company name, and the text box is edited to differ from it;
        ' after the reset the box must show the stored value, not the edit.
        MdlMain.D_CoName = "山田建設"
        f.TxtCoName.Text = "別の会社"
        ' Answering No to the save prompt discards the changes. n marks where this command's
        ' dialogs start in Ui.Seen, so Ui.Seen(n) is the prompt itself.
        Ui.Expect(Ui.Press(DialogResult.No))
        Dim n = Ui.Seen.Count
        f.MenuItem5.PerformClick()

        Assert.Contains("変更を保存しますか？", Ui.Seen(n))
        Assert.Equal(1, MdlMain.MaxPage)
        Assert.Equal(1, MdlMain.Page)
        Assert.Equal("", MdlMain.FilePath(0, 1))
        Assert.Null(f.PctPhoto1.Image)
        Assert.EndsWith(" - （無題）", f.Text)
        Assert.Equal("山田建設", f.TxtCoName.Text)
        Ui.Done(f)
    End Sub

    <Fact>
    Public Sub SavedAlbumKeepsRelativePathsAndOpensAgain()
        ' The photos sit in an img folder under the album's folder, so their saved paths can be
        ' relative. p+2.jpg has a '+' in its name and other dimensions, so both must survive the
        ' save and reopen.
        Dim root = Ui.TempDir()
        Dim img = Path.Combine(root, "img")
        Directory.CreateDirectory(img)
        Ui.Photo(img, "p1.jpg")
        Ui.Photo(img, "p+2.jpg", 300, 400)
        Dim album = Path.Combine(root, "現場.wpf")
        Dim f = Ui.Start()
        Ui.List(f, img)
        Ui.Put(f, 0, "p1.jpg")
        f.txtPhotoTitle1.Text = "基礎配筋"
        Ui.Expect(Sub(d)
                      ' The caption dialog is given a bare line feed between its two lines; after
                      ' reopening, TextData holds CR LF instead.
                      Ui.Find(Of TextBox)(d, "TxtWord").Text = "配筋検査" & vbLf & "かぶり厚さ確認"
                      Ui.Press("OK")(d)
                  End Sub)
        f.BtnText1.PerformClick()
        f.BtnNext.PerformClick()
        Ui.Put(f, 1, "p+2.jpg")
        f.TxtTitle.Text = "新築工事"
        Ui.Expect(Ui.ChooseFile(album))
        f.MenuItem9.PerformClick()

        Assert.Equal(album, MdlMain.PathName)
        Assert.DoesNotContain("*", f.Text)
        Dim lines = File.ReadAllLines(album)
        Assert.Equal("ファイルチェック：wpf3", lines(0))
        ' Index 0 holds the format header with the 3 suffix. The two photo paths sit four lines
        ' apart, at indexes 17 and 21, relative to the album's folder with forward slashes, and
        ' the '+' is kept as is.
        Assert.Equal("img/p1.jpg", lines(17))
        Assert.Equal("img/p+2.jpg", lines(21))

        ' A new album empties the slot, so the values checked next can only come from reading the
        ' file.
        f.MenuItem5.PerformClick()
        Assert.Equal("", MdlMain.FilePath(0, 1))
        Ui.Expect(Ui.ChooseFile(album))
        f.MenuItem6.PerformClick()

        Assert.Equal(2, MdlMain.MaxPage)
        Assert.Equal(Path.Combine(img, "p1.jpg"), MdlMain.FilePath(0, 1))
        Assert.Equal(Path.Combine(img, "p+2.jpg"), MdlMain.FilePath(1, 2))
        Assert.NotNull(f.PctPhoto1.Image)
        Assert.Equal("基礎配筋", f.txtPhotoTitle1.Text)
        Assert.Equal("配筋検査" & vbCrLf & "かぶり厚さ確認", MdlMain.TextData(0, 1))
        ' TextTmp holds the caption split by line index; the third entry is empty because only two
        ' lines were typed.
        Assert.Equal({"配筋検査", "かぶり厚さ確認", ""}, {MdlMain.TextTmp(0, 0, 1), MdlMain.TextTmp(1, 0, 1), MdlMain.TextTmp(2, 0, 1)})
        Assert.Equal("新築工事", f.TxtTitle.Text)
        Ui.Done(f)
    End Sub

    <Fact>
    Public Sub CancellingTheSaveKeepsTheAlbumOpen()
        Dim f = Ui.Start()
        f.TxtTitle.Text = "新築工事"
        For Each item In {f.MenuItem6, f.MenuItem5}
            ' Yes to the save prompt and then Cancel on the next dialog must leave the album
            ' untouched: exactly two dialogs appear, and the shared Cxl flag ends False.
            Ui.Expect(Ui.Press(DialogResult.Yes), Ui.Press(DialogResult.Cancel))
            Dim n = Ui.Seen.Count
            item.PerformClick()
            Assert.Equal(n + 2, Ui.Seen.Count)
            Assert.Equal("新築工事", f.TxtTitle.Text)
            Assert.False(MdlMain.Cxl)
        Next
        Ui.Done(f)
    End Sub

    <Fact>
    Public Sub OldFileLeavesNoSketchOrLineCountOfTheAlbumBefore()
        Dim old = Path.Combine(Ui.TempDir(), "old.wpf")
        Dim caption = {"", "コメント終了サイン"}
        ' Builds a file in the older format: a header without the 3 suffix, a page count of 1,
        ' then blank lines and caption blocks ending in the end marker, written in the system
        ' default encoding.
        File.WriteAllLines(old, {"ファイルチェック：wpf", "1"}.Concat(Enumerable.Repeat("", 13)).Concat(caption).Concat(Enumerable.Repeat("", 3)).Concat(Enumerable.Repeat(caption, 3).SelectMany(Function(c) c)), Text.Encoding.Default)
        Dim f = Ui.Start()
        ' The sketch path and a line count of 5 are left over from the album before; loading the
        ' old file must clear the sketch and set the count to 8.
        MdlMain.MamePath(0, 1) = Ui.Photo(Ui.TempDir(), "sketch.bmp")
        MdlMain.TextLine(0, 1) = 5
        Ui.Expect(Ui.ChooseFile(old))
        f.MenuItem6.PerformClick()
        Assert.Equal("", MdlMain.MamePath(0, 1))
        Assert.Equal(8, MdlMain.TextLine(0, 1))
        Ui.Done(f)
    End Sub

    <Fact>
    Public Sub FileOfAnotherKindIsRefused()
        Dim other = Path.Combine(Ui.TempDir(), "memo.wpf")
        File.WriteAllText(other, "memo" & vbCrLf)
        Dim f = Ui.Start()
        ' The chooser is Seen(n), so the refusal for a file without the expected header is the
        ' next dialog.
        Ui.Expect(Ui.ChooseFile(other), Ui.Press(DialogResult.OK))
        Dim n = Ui.Seen.Count
        f.MenuItem6.PerformClick()
        Assert.Contains("ファイル形式が異なるため読み込みできません", Ui.Seen(n + 1))
        Ui.Done(f)
    End Sub

    <Fact>
    Public Sub MissingPhotoIsFoundByNameInTheSearchRoot()
        Dim root = Ui.TempDir()
        Dim img = Path.Combine(root, "img")
        Directory.CreateDirectory(img)
        Ui.Photo(img, "p1.jpg")
        Dim album = Path.Combine(root, "a.wpf")
        Dim f = Ui.Start()
        Ui.List(f, img)
        Ui.Put(f, 0, "p1.jpg")
        MdlMain.PathName = album
        ' PathName is preset so saving writes a.wpf with no chooser. The folder is then moved one
        ' level deeper, so the stored photo path no longer exists.
        f.MenuItem8.PerformClick()
        Dim moved = Path.Combine(root, "移動", "写真")
        Directory.CreateDirectory(Path.GetDirectoryName(moved))
        Directory.Move(img, moved)
        ' Walked first, a file whose name holds the photo's name must not be taken for it.
        Directory.CreateDirectory(Path.Combine(moved, "他"))
        File.Copy(Path.Combine(moved, "p1.jpg"), Path.Combine(moved, "他", "ap1.jpg"))
        f.MenuItem5.PerformClick()

        ' On opening, the missing photo brings up a search dialog; its root is set to the moved
        ' folder and Button1 starts the search.
        Ui.Expect(Ui.ChooseFile(album),
                  Sub(d)
                      Ui.Find(Of TextBox)(d, "DirectoriesTextBox").Text = moved
                      Ui.Press("Button1")(d)
                  End Sub,
                  Ui.Press(DialogResult.OK))
        Dim n = Ui.Seen.Count
        f.MenuItem6.PerformClick()

        ' The dialogs are the chooser, the search dialog and then the result at n + 2. The slot
        ' must point at the exact name, not at ap1.jpg.
        Assert.Contains("最適なファイルが見つかりました。", Ui.Seen(n + 2))
        Assert.Equal(Path.Combine(moved, "p1.jpg"), MdlMain.FilePath(0, 1))
        Assert.NotNull(f.PctPhoto1.Image)
        Ui.Done(f)
    End Sub

    <Fact>
    Public Sub SearchHitThatIsNoPictureLeavesThePathAsItWas()
        Dim root = Ui.TempDir()
        Dim photo = Ui.Photo(root, "p1.jpg")
        Dim album = Path.Combine(root, "a.wpf")
        Dim f = Ui.Start()
        Ui.List(f, root)
        Ui.Put(f, 0, "p1.jpg")
        MdlMain.PathName = album
        f.MenuItem8.PerformClick()
        File.Delete(photo)
        Dim other = Ui.TempDir()
        ' The original photo is gone and a same-named file that is not an image waits in another
        ' folder, so the search finds a hit that cannot be loaded.
        File.WriteAllText(Path.Combine(other, "p1.jpg"), "not a picture")
        f.MenuItem5.PerformClick()

        Dim kept As String = Nothing
        ' Yes accepts the hit, and the unsupported-format message is the fourth dialog. The form
        ' after it records the slot's path at that moment and is then closed.
        Ui.Expect(Ui.ChooseFile(album),
                  Sub(d)
                      Ui.Find(Of TextBox)(d, "DirectoriesTextBox").Text = other
                      Ui.Press("Button1")(d)
                  End Sub,
                  Ui.Press(DialogResult.Yes),
                  Ui.Press(DialogResult.OK),
                  Sub(d)
                      kept = MdlMain.FilePath(0, 1)
                      d.Close()
                  End Sub,
                  Ui.Press(DialogResult.OK))
        Dim n = Ui.Seen.Count
        f.MenuItem6.PerformClick()

        Assert.Contains("未対応の形式です。", Ui.Seen(n + 3))
        Assert.Equal(photo, kept)
        Ui.Done(f)
    End Sub

    <Fact>
    Public Sub SearchFollowsNoLinkBackToAParentAndStopsWhenCancelled()
        Dim root = Path.Combine(Ui.TempDir(), "写真")
        Directory.CreateDirectory(root)
        Ui.Photo(root, "p1.jpg")
        ' The ln command makes a symbolic link named up that points back to the parent. The index
        ' must not follow it, so p1.jpg is listed exactly once.
        Process.Start("ln", "-s .. """ & Path.Combine(root, "up") & """").WaitForExit()
        Dim index As New IndexDirectory(Path.Combine(Ui.TempDir(), "index.txt"))
        index.CreateIndexFile(root)
        Assert.Equal({Path.Combine(root, "p1.jpg")}, index.GetFiles("p1.jpg").ToArray())

        ' With Cxl set, indexing stops and leaves an empty index file. Cxl is shared module state,
        ' so it is reset before the assertion and cannot leak into other tests.
        MdlMain.Cxl = True
        index.CreateIndexFile(root)
        MdlMain.Cxl = False
        Assert.Empty(File.ReadAllLines(index.IndexFilePath))
    End Sub

End Class
