''' <summary>
''' Dialog that clears, deletes or inserts page Page in the shared per-page arrays, which are
''' indexed by slot 0 to 2 and page number, with MaxPage as the last used page. Clear blanks the
''' page in place, delete blanks it and shifts later pages up, and insert shifts pages from Page
''' onward down and blanks Page. Every destructive choice asks for confirmation first, and Cancel
''' sets Cxl and closes.
''' </summary>
Public Class FrmPageDel

    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    Private Sub BtnCxl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCxl.Click
        ' Cxl is set only by this button, and OK leaves it at whatever value it held.
        Cxl = True
        Me.Close()

    End Sub

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        Dim N, i, j As Short

        If RdbCrear.Checked = True Then
            ' Only a Yes answer goes on; any other answer leaves the page and ChangeTag
            ' untouched.
            If MsgBox("一度消去を実行すると元に戻せません" & Chr(13) & Chr(13) & "実行してもよろしいですか？", MsgBoxStyle.YesNo Or MsgBoxStyle.Exclamation, "確認") <> MsgBoxResult.Yes Then
                Exit Sub
            End If
            ' Clear resets the page's three slots but, unlike delete and insert, keeps PageLayout
            ' and FileSize.
            For i = 0 To 2
                FilePath(i, Page) = ""
                TextData(i, Page) = ""
                PhotoTitle(i, Page) = ""
                PhotoTurn(i, Page) = 0
                MamePath(i, Page) = ""
                MameTurn(i, Page) = 0
                MameSize(i, Page) = ""
                Mamezu(i, Page) = 0
                ' A blank slot gets TextLine 8 and eight empty TextTmp entries (j 0 to 7), the
                ' same reset used in every branch.
                TextLine(i, Page) = 8
                For j = 0 To 7
                    TextTmp(j, i, Page) = ""
                Next j
            Next i

        ElseIf RdbDel.Checked = True Then

            If MsgBox("一度削除を実行すると元に戻せません" & Chr(13) & Chr(13) & "実行してもよろしいですか？", MsgBoxStyle.YesNo Or MsgBoxStyle.Exclamation, "確認") <> MsgBoxResult.Yes Then
                Exit Sub
            End If
            For i = 0 To 2

                FilePath(i, Page) = ""
                TextData(i, Page) = ""
                PhotoTitle(i, Page) = ""
                PhotoTurn(i, Page) = 0
                PageLayout(Page) = 0
                FileSize(i, Page) = ""
                MamePath(i, Page) = ""
                MameTurn(i, Page) = 0
                MameSize(i, Page) = ""
                Mamezu(i, Page) = 0
                TextLine(i, Page) = 8
                For j = 0 To 7
                    TextTmp(j, i, Page) = ""
                Next j
            Next i

            ' When the last page is deleted it is only blanked and MaxPage stays the same;
            ' otherwise the shift below overwrites the blanked page anyway.
            If Page <> MaxPage Then
                ' Pulls each later page up by one in ascending order, so each source is read
                ' before it is overwritten. Example: MaxPage 5 and Page 2 copy pages 3, 4 and 5
                ' into 2, 3 and 4.
                For N = Page To MaxPage - 1
                    For i = 0 To 2

                        FilePath(i, N) = FilePath(i, N + 1)
                        TextData(i, N) = TextData(i, N + 1)
                        PhotoTitle(i, N) = PhotoTitle(i, N + 1)
                        PhotoTurn(i, N) = PhotoTurn(i, N + 1)
                        PageLayout(N) = PageLayout(N + 1)
                        FileSize(i, N) = FileSize(i, N + 1)
                        MamePath(i, N) = MamePath(i, N + 1)
                        MameTurn(i, N) = MameTurn(i, N + 1)
                        MameSize(i, N) = MameSize(i, N + 1)
                        Mamezu(i, N) = Mamezu(i, N + 1)
                        TextLine(i, N) = TextLine(i, N + 1)
                        For j = 0 To 7
                            TextTmp(j, i, N) = TextTmp(j, i, N + 1)
                        Next j
                    Next i
                Next N

                ' The old last page now duplicates the page before it, so it is blanked before
                ' MaxPage drops from 5 to 4.
                For i = 0 To 2

                    FilePath(i, MaxPage) = ""
                    TextData(i, MaxPage) = ""
                    PhotoTitle(i, MaxPage) = ""
                    PhotoTurn(i, MaxPage) = 0
                    PageLayout(MaxPage) = 0
                    FileSize(i, MaxPage) = ""
                    MamePath(i, MaxPage) = ""
                    MameTurn(i, MaxPage) = 0
                    MameSize(i, MaxPage) = ""
                    Mamezu(i, MaxPage) = 0
                    TextLine(i, MaxPage) = 8
                    For j = 0 To 7
                        TextTmp(j, i, MaxPage) = ""
                    Next j
                Next i

                MaxPage -= 1

            End If
        ElseIf RdbIns.Checked = True Then

            ' At 50 pages the last one is discarded: lowering MaxPage to 49 stops the shift before
            ' page 50 is pushed to 51, and the increment below brings MaxPage back to 50.
            If MaxPage = 50 Then
                If MsgBox("作成済みのページが最大数に達している為、ページを挿入すると５０ページ目のデータが消去されます。" & Chr(13) & Chr(13) & "５０ページ目を消去してページを挿入してもよろしいですか？", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, "ページ挿入確認") <> MsgBoxResult.Ok Then
                    Exit Sub
                Else
                    MaxPage = 49
                End If
            End If

            ' Pushes pages down by one in descending order, so nothing is overwritten before it is
            ' copied. Example: MaxPage 5 and Page 2 copy 5 to 6, 4 to 5, 3 to 4 and 2 to 3.
            For N = MaxPage To Page Step -1
                For i = 0 To 2

                    FilePath(i, N + 1) = FilePath(i, N)
                    TextData(i, N + 1) = TextData(i, N)
                    PhotoTitle(i, N + 1) = PhotoTitle(i, N)
                    PhotoTurn(i, N + 1) = PhotoTurn(i, N)
                    PageLayout(N + 1) = PageLayout(N)
                    FileSize(i, N + 1) = FileSize(i, N)
                    MamePath(i, N + 1) = MamePath(i, N)
                    MameTurn(i, N + 1) = MameTurn(i, N)
                    MameSize(i, N + 1) = MameSize(i, N)
                    Mamezu(i, N + 1) = Mamezu(i, N)
                    TextLine(i, N + 1) = TextLine(i, N)
                    For j = 0 To 7
                        TextTmp(j, i, N + 1) = TextTmp(j, i, N)
                    Next j
                Next i
            Next N

            ' Page still holds its old content, now also at Page + 1, so it is blanked to become
            ' the new empty page.
            For i = 0 To 2

                FilePath(i, Page) = ""
                TextData(i, Page) = ""
                PhotoTitle(i, Page) = ""
                PhotoTurn(i, Page) = 0
                PageLayout(Page) = 0
                FileSize(i, Page) = ""
                MamePath(i, Page) = ""
                MameTurn(i, Page) = 0
                MameSize(i, Page) = ""
                Mamezu(i, Page) = 0
                TextLine(i, Page) = 8
                For j = 0 To 7
                    TextTmp(j, i, Page) = ""
                Next j
            Next i

            MaxPage += 1

        End If

        ' Reached after a completed operation or when no option is checked, because every declined
        ' confirmation exits earlier.
        ChangeTag = "変更"
        Me.Close()
    End Sub

    Private Sub FrmPageDel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
