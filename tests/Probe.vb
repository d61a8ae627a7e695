Public Class Probe
    <Fact>
    Public Sub StartShowsMainWindow()
        Dim f = Ui.Start()
        Console.WriteLine(String.Join(vbLf, Ui.Seen))
        Console.WriteLine(f.Text & " " & Application.StartupPath)
        Assert.True(f.Visible)
        f.Dispose()
    End Sub
End Class
