''' <summary>Jobs 17 and 27: the settings dialog and the album details.</summary>
Public Class SettingsTests

    <Fact>
    Public Sub SettingsAreWrittenAndReadAtTheNextStart()
        Dim f = Ui.Start()
        Ui.Expect(Sub(d)
                      Ui.Find(Of TextBox)(d, "txtD_CoName").Text = "山田建設"
                      ' A dash typed into either count box is refused and the box shows 1 again.
                      Ui.Find(Of RadioButton)(d, "rdbA3").Checked = True
                      For Each name In {"cmbP_L", "cmbT_L"}
                          Dim count = Ui.Find(Of ComboBox)(d, name)
                          count.Text = "-"
                          Assert.Equal("1", count.Text)
                      Next
                      Ui.Press("OK")(d)
                  End Sub)
        f.MenuItem24.PerformClick()
        Ui.AllAnswered()
        Ui.Done(f)
        Assert.Equal("山田建設", File.ReadAllLines(Ui.SetupIni)(2))

        f = Ui.Start(keepSetup:=True)
        Assert.Equal("山田建設", f.TxtCoName.Text)
        Assert.Equal("A3", MdlMain.D_PrintSize)
        Ui.Done(f)
    End Sub

    <Fact>
    Public Sub AlbumDetailsKeepTheirLimitsAndFillTheCoverLabels()
        Dim f = Ui.Start()
        ' The details tab caps the number at five characters and the era at two and marks the
        ' album changed; Reset restores the defaults, and a tab click copies the details into the
        ' cover labels.
        f.TabCon.SelectedIndex = 2
        f.txtKouNo.Text = "A-1234"
        Assert.Equal("A-123", f.txtKouNo.Text)
        f.txtNengo.Text = "令和元"
        Assert.Equal("令和", f.txtNengo.Text)
        Assert.EndsWith("  *", f.Text)
        f.btnReset.PerformClick()
        Assert.Equal("工事番号", f.txtKouNo.Text)
        Assert.Equal("平成", f.txtNengo.Text)
        f.txtKouName.Text = "道路"
        Ui.Invoke(f.TabCon, "OnClick", EventArgs.Empty)
        Assert.Equal("道路", f.L_KouName.Text)
        Assert.Equal("工事番号", f.L_KouNo.Text)
        Ui.Done(f)
    End Sub

End Class
