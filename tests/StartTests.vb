''' <summary>Jobs 1 and 21 to 25: the start, the trial and key dialog, about, help, window width, exit.</summary>
Public Class StartTests

    <Fact>
    Public Sub MainStartsWithDefaultsAndTheCaptionGrid()
        ' With no setup.ini and fresh shared state, Main shows the splash and the trial notice,
        ' answered No.
        File.Delete(Ui.SetupIni)
        Ui.Reset()
        Dim title As String = Nothing, rules, boxes As Integer, hint As String = Nothing, ini As String() = Nothing
        Ui.Expect(Ui.Press(DialogResult.No))
        ' Main blocks in its message loop, so the window is read from the idle callback, which
        ' also closes it to let Main return.
        Ui.WhenIdle(Sub()
                        Dim f = Application.OpenForms.OfType(Of FrmMain)().Single()
                        title = f.Text
                        ' The caption grid: 24 shown rules 1 pixel high and 245 wide, and 3
                        ' bordered boxes 249 wide.
                        rules = Ui.AllControls(f).OfType(Of Label)().Count(Function(l) l.Height = 1 AndAlso l.Width = 245 AndAlso l.Visible)
                        boxes = Ui.AllControls(f).OfType(Of Label)().Count(Function(l) l.BorderStyle = BorderStyle.FixedSingle AndAlso l.Width = 249)
                        hint = f.TxtImage.Text
                        ini = File.ReadAllLines(Ui.SetupIni)
                        Ui.ReleaseDialogs()
                        f.Close()
                    End Sub)
        FrmMain.Main()

        Assert.Contains("FrmAboutStart", Ui.Seen)
        Assert.EndsWith(" - （無題）", title)
        Assert.Equal(24, rules)
        Assert.Equal(3, boxes)
        Assert.Equal("画像データの参照先を指定してください。", hint)
        ' The first start writes a 41-line setup.ini whose first eight lines are the defaults.
        Assert.Equal({"3.0.4", "", "", "True", "False", "余白", "1", "A4"}, ini.Take(8).ToArray())
        Assert.Equal(41, ini.Length)
    End Sub

    <Fact>
    Public Sub BadSetupLineFallsBackToDefaults()
        Dim f = Ui.Start()
        Ui.Done(f)
        Dim ini = File.ReadAllLines(Ui.SetupIni)
        ini(1) = "/photos"
        ini(3) = "perhaps"
        File.WriteAllLines(Ui.SetupIni, ini)

        f = Ui.Start(keepSetup:=True)
        Assert.Equal("", f.TxtFilePath.Text)
        Assert.True(MdlMain.D_PagePrint)
        Assert.Equal("True", File.ReadAllLines(Ui.SetupIni)(3))
        Ui.Done(f)
    End Sub

    <Fact>
    Public Sub TrialNoticeAndKeyDialogRefuseEmptyAndWrongKeys()
        ' The notice from the run's first start counts 49 starts left.
        Assert.Contains("あと 49 回まで起動できます。", Ui.TrialNotice)
        Dim f = Ui.Start()
        Dim keyAfterWrong As String = Nothing, pass As Form = Nothing
        ' Answer 1 presses OK with an empty key, answer 2 dismisses that message, answer 3 gets
        ' the key dialog again and enters a wrong key, answer 4 dismisses that message; so Seen(n
        ' + 1) and Seen(n + 3) are the two messages.
        Ui.Expect(Sub(d)
                      pass = d
                      Ui.Press("BtnOK")(d)
                  End Sub,
                  Ui.Press(DialogResult.OK),
                  Sub(d)
                      Ui.Find(Of TextBox)(d, "TxtPass").Text = "123-4567890"
                      Ui.Find(Of TextBox)(d, "TxtName").Text = "試験"
                      Ui.Press("BtnOK")(d)
                      ' Read after the wrong-key message is dismissed: the key box has been
                      ' cleared.
                      keyAfterWrong = Ui.Find(Of TextBox)(d, "TxtPass").Text
                      Ui.Press("BtnCxl")(d)
                  End Sub,
                  Ui.Press(DialogResult.OK))
        Dim n = Ui.Seen.Count
        f.MenuItem27.PerformClick()

        Ui.AllAnswered()
        Assert.Contains("ライセンスキーを入力してください。", Ui.Seen(n + 1))
        Assert.Contains("ライセンスキーが違います。", Ui.Seen(n + 3))
        Assert.Equal("", keyAfterWrong)
        Assert.NotEqual("405-1005186", MdlMain.RegComp)
        ' Cancelling closes and disposes the key dialog.
        Assert.True(pass.IsDisposed)
        Ui.Done(f)
    End Sub

    <Fact>
    Public Sub AboutShowsTheProgramName()
        Dim f = Ui.Start()
        Dim name As String = Nothing
        Ui.Expect(Sub(d)
                      name = Ui.Find(Of Label)(d, "LblName").Text
                      Ui.Press("OK")(d)
                  End Sub)
        f.MenuItem29.PerformClick()
        Assert.Equal(GetType(FrmMain).Assembly.GetName().Name, name)
        Ui.Done(f)
    End Sub

    <Fact>
    Public Sub HelpFileShipsBesideTheProgram()
        Dim f = Ui.Start()
        ' The help namespace names a file beside the program; the menu opens it with no dialog to
        ' answer.
        Assert.True(File.Exists(Path.Combine(Application.StartupPath, f.HelpProvider1.HelpNamespace)))
        f.MenuItem25.PerformClick()
        Ui.Done(f)
    End Sub

    <Fact>
    Public Sub ToolbarSwitchesNarrowAndWide()
        Dim f = Ui.Start()
        ' Toolbar button 20 toggles the window between 1024 and 665 wide.
        Assert.Equal(1024, f.Width)
        Ui.Tool(f, 20)
        Assert.Equal(665, f.Width)
        Ui.Tool(f, 20)
        Assert.Equal(1024, f.Width)
        Ui.Done(f)
    End Sub

    <Fact>
    Public Sub ExitAsksToSaveAndKeepsTheWindowPlace()
        Dim f = Ui.Start()
        f.TxtTitle.Text = "新築工事"
        f.Location = New Point(30, 40)
        ' Dialogs are released before exit so the closing window owns none; the save question is
        ' answered No.
        Ui.Expect(Ui.Press(DialogResult.No))
        Dim n = Ui.Seen.Count
        Ui.ReleaseDialogs()
        f.MenuItem14.PerformClick()

        Assert.Contains("変更を保存しますか？", Ui.Seen(n))
        Assert.True(f.IsDisposed)
        Dim ini = File.ReadAllLines(Ui.SetupIni)
        ' The last five lines of setup.ini keep left 30, top 40, width 1024, height 746, then
        ' False.
        Assert.Equal({"30", "40", "1024", "746", "False"}, ini.Skip(ini.Length - 5).Select(Function(l) l.Trim()).ToArray())
    End Sub

End Class
