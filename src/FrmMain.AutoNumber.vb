' Handles the start-page box and the auto-numbering menu command on the main form. Start-page
' edits flag the document as changed and force the value into 1 to 32767. Auto-numbering shows
' FrmAutoNum modally, then redraws the main form and the work page.
Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    Private Sub txtStartPage_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtStartPage.TextChanged
        ChangeTag = "変更"

        ' 上部にファイル名表示
        Me.Text = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name & " - " & PathName & "  *"

        ' 開始ページの表示
        If txtStartPage.Text = "" Then txtStartPage.Text = "1"
        ' Each reset to "1" raises TextChanged again, and that second pass finds "1" valid and
        ' stops.
        If IsNumeric(txtStartPage.Text) = False Then txtStartPage.Text = "1"
        ' Above 32767 the print's CShort would overflow.
        If IsNumeric(txtStartPage.Text) And (CDbl(txtStartPage.Text) <= 0 Or CDbl(txtStartPage.Text) > 32767) Then
            txtStartPage.Text = "1"

        End If

    End Sub

    Private Sub MenuItem16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem16.Click

        ' 自動採番
        Autonumber()

    End Sub

    Private Sub Autonumber()
        Dim NewF As New FrmAutoNum

        NewF.ShowDialog()
        NewF.Dispose()
        Me.Refresh()        ' メインの再表示

        ' ワークページの再表示
        PageRefresh()

    End Sub

End Class
