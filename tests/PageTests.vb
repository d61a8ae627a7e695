''' <summary>Jobs 13 to 16: page navigation, layout, page delete and auto-numbering, and the rules under them.</summary>
Public Class PageTests

    ''' <summary>
    ''' Picks a radio button by name in the next dialog and confirms with OK. The layout and
    ''' page-delete dialogs both use it.
    ''' </summary>
    Private Shared Function Layout(ByVal choice As String) As Action(Of Form)
        Return Sub(d)
                   Ui.Find(Of RadioButton)(d, choice).Checked = True
                   Ui.Press("OK")(d)
               End Sub
    End Function

    <Fact>
    Public Sub NextMakesAPageOnlyAfterAFilledOne()
        Dim f = Ui.Album("a.jpg")
        ' Next stays disabled while the current page is empty, so no run of blank pages can be
        ' made.
        Assert.False(f.BtnNext.Enabled)
        Ui.Put(f, 0, "a.jpg")
        Assert.True(f.BtnNext.Enabled)
        f.BtnNext.PerformClick()
        Assert.Equal(2, MdlMain.Page)
        Assert.Equal(2, MdlMain.MaxPage)
        Assert.Equal("Page 2/ 2", f.LblPage.Text)
        Assert.False(f.BtnNext.Enabled)
        Assert.True(f.BtnTop.Enabled)
        ' Toolbar button 14 returns to page 1, where Back is disabled and the first page's photo
        ' is shown again.
        Ui.Tool(f, 14)
        Assert.Equal(1, MdlMain.Page)
        Assert.False(f.BtnBack.Enabled)
        Assert.NotNull(f.PctPhoto1.Image)
        Ui.Done(f)
    End Sub

    <Fact>
    Public Sub TwoPhotoLayoutMovesImageThreeToTheNextPage()
        Dim f = Ui.Album("a.jpg", "b.jpg", "c.jpg")
        Ui.Put(f, 0, "a.jpg")
        Ui.Put(f, 1, "b.jpg")
        Ui.Put(f, 2, "c.jpg")
        Ui.Expect(Layout("RdoLay1"), Ui.Press(DialogResult.Yes))
        f.BtnLayout.PerformClick()

        ' Layout 1 holds two photos, so c.jpg spills from slot 2 of page 1 into slot 0 of a new
        ' page 2.
        Assert.Equal(1, MdlMain.PageLayout(1))
        Assert.Equal(2, MdlMain.MaxPage)
        Assert.Equal("", MdlMain.FilePath(2, 1))
        Assert.Equal("c.jpg", Path.GetFileName(MdlMain.FilePath(0, 2)))
        Assert.False(f.PctPhoto3.Visible)
        Assert.Equal(New Size(208, 280), f.PctPhoto1.Size)

        ' Cancelling or closing the layout dialog after changing the choice must leave the page's
        ' layout as it was.
        Ui.Expect(Sub(d)
                      Ui.Find(Of RadioButton)(d, "RdoLay2").Checked = True
                      Ui.Press("キャンセル")(d)
                  End Sub)
        f.BtnLayout.PerformClick()
        Assert.Equal(1, MdlMain.PageLayout(1))
        Ui.Expect(Sub(d)
                      Ui.Find(Of RadioButton)(d, "RdoLay2").Checked = True
                      d.Close()
                  End Sub)
        f.BtnLayout.PerformClick()
        Assert.Equal(1, MdlMain.PageLayout(1))
        Ui.Done(f)
    End Sub

    <Fact>
    Public Sub DeletingPageTwoMovesPageThreeUp()
        Dim f = Ui.Album("a.jpg", "b.jpg", "c.jpg")
        Ui.Put(f, 0, "a.jpg")
        f.BtnNext.PerformClick()
        Ui.Put(f, 0, "b.jpg")
        f.BtnNext.PerformClick()
        Ui.Put(f, 0, "c.jpg")
        f.BtnBack.PerformClick()
        ' After Back, page 2 is the current page and is deleted; c.jpg moves from page 3 to page
        ' 2, and the count drops to 2.
        Ui.Expect(Layout("RdbDel"), Ui.Press(DialogResult.Yes))
        f.BtnPageDel.PerformClick()

        Assert.Equal(2, MdlMain.MaxPage)
        Assert.Equal("c.jpg", Path.GetFileName(MdlMain.FilePath(0, 2)))
        Assert.Equal("Page 2/ 2", f.LblPage.Text)
        Ui.Done(f)
    End Sub

    <Fact>
    Public Sub AutoNumberRunsAcrossPagesByLayout()
        Dim f = Ui.Album("a.jpg")
        Ui.Put(f, 0, "a.jpg")
        f.BtnNext.PerformClick()
        ' Only page 2 is switched to two photos, so numbering runs 1 to 3 on page 1 and 4 to 5 on
        ' page 2.
        Ui.Expect(Layout("RdoLay1"))
        f.BtnLayout.PerformClick()
        Dim dialog As Form = Nothing
        Ui.Expect(Sub(d)
                      dialog = d
                      Ui.Find(Of TextBox)(d, "txtMae").Text = "No."
                      Ui.Find(Of TextBox)(d, "txtAto").Text = "-"
                      Ui.Press("OK")(d)
                  End Sub,
                  Ui.Press(DialogResult.Yes))
        f.MenuItem16.PerformClick()

        Dim titles = {MdlMain.PhotoTitle(0, 1), MdlMain.PhotoTitle(1, 1), MdlMain.PhotoTitle(2, 1), MdlMain.PhotoTitle(0, 2), MdlMain.PhotoTitle(1, 2), MdlMain.PhotoTitle(2, 2) & ""}
        ' Numbers are written as full-width digits between the prefix and suffix. The unused third
        ' slot on page 2 stays empty, and & "" turns Nothing into "".
        Assert.Equal({"No.１-", "No.２-", "No.３-", "No.４-", "No.５-", ""}, titles)
        Assert.Equal("No.４-", f.txtPhotoTitle1.Text)
        ' The numbering dialog must be disposed, not just hidden, once OK is pressed.
        Assert.True(dialog.IsDisposed)
        Ui.Done(f)
    End Sub

    <Fact>
    Public Sub CaptionRowsFollowTheLineCountInEveryLayout()
        Dim f = Ui.Start()
        For layoutNo = 0 To 3
            For count = 5 To 8
                MdlMain.PageLayout(1) = CShort(layoutNo)
                For slot = 0 To 2
                    MdlMain.TextLine(slot, 1) = CShort(count)
                Next
                Ui.Invoke(f, "LayoutChange")
                Ui.Invoke(f, "TextLayout")
                Dim boxes = Ui.Field(Of Label())(f, "TxtBox")
                ' Layout 0 has three caption blocks and the others two. In every layout each block
                ' needs one rule per caption line, all within its label's vertical span.
                For block = 1 To If(layoutNo = 0, 3, 2)
                    Dim rows = Ui.Rules(f, block)
                    Assert.Equal(count, rows.Length)
                    Dim box = boxes(block - 1)
                    Assert.All(rows, Sub(r) Assert.InRange(r.Top, box.Top, box.Bottom))
                Next
                ' Block 3 draws rules only in layout 0; otherwise it must have none.
                Assert.Equal(If(layoutNo = 0, count, 0), Ui.Rules(f, 3).Length)
            Next
        Next
        Ui.Done(f)
    End Sub

    <Fact>
    Public Sub InsertedSlotAddsAPageOnlyWhenTheSpillHoldsSomething()
        Dim f = Ui.Album("a.jpg", "b.jpg", "c.jpg", "d.jpg")
        Ui.Put(f, 0, "a.jpg")
        Ui.Put(f, 2, "c.jpg")
        f.BtnNext.PerformClick()
        Ui.Put(f, 0, "d.jpg")
        f.BtnBack.PerformClick()
        ' On page 1, c.jpg in slot 2 no longer fits and moves to page 2, pushing d.jpg to slot 1.
        ' Page 2's last slot was empty, so nothing spills and no page 3 is made.
        Ui.Expect(Layout("RdoLay2"), Ui.Press(DialogResult.Yes))
        f.BtnLayout.PerformClick()

        Assert.Equal(2, MdlMain.MaxPage)
        Dim page2 = Enumerable.Range(0, 3).Select(Function(s) Path.GetFileName(MdlMain.FilePath(s, 2) & "")).ToArray()
        Assert.Equal({"c.jpg", "d.jpg", ""}, page2)
        Assert.Equal("", MdlMain.FilePath(0, 3) & "")
        Ui.Done(f)
    End Sub

End Class
