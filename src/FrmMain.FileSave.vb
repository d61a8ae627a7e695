' Covers the main form's per-slot image redraw, photo title and text entry, page deletion, and
' saving or opening a project file. Each page has three slots, selected through the shared Btn_No
' and Page values and stored in two-dimensional arrays indexed (slot, page). Cxl flags a cancelled
' step, and the caller that reads it resets it. ChangeTag "変更" marks unsaved changes, which page
' deletion sets and a save clears. A save writes the project as lines in a fixed order for 50
' pages and 3 slots, storing file paths relative to the project file.
Imports System.Drawing.Printing


Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form


#Region "イメージ適応 (全体)"
    ' イメージの描画呼び出し
    Private Sub Imgred()
        ' Picks ImgSizeY or ImgSizeT from the slot in Btn_No and the page's layout code. For
        ' example, slot 1 on a layout-3 page uses ImgSizeY, but on a layout-2 page it uses
        ' ImgSizeT. Slot 2 always uses ImgSizeY, and any other Btn_No draws nothing.
        Try
            Select Case Btn_No
                Case 0
                    If PageLayout(Page) = 0 Or PageLayout(Page) = 2 Then
                        ImgSizeY()
                    Else
                        ImgSizeT()
                    End If
                Case 1
                    If PageLayout(Page) = 0 Or PageLayout(Page) = 3 Then
                        ImgSizeY()
                    Else
                        ImgSizeT()
                    End If
                Case 2
                    ImgSizeY()
            End Select
        Catch ex As Exception
            ' Any exception while drawing shows the warning and clears that slot's path, so the
            ' page stops referring to the file.
            Me.Activate()
            MsgBox("未対応の形式です。", MsgBoxStyle.MsgBoxSetForeground + MsgBoxStyle.Exclamation, "読み込みエラー")
            FilePath(Btn_No, Page) = ""
        End Try

    End Sub

    ' キャッシュ保持用イメージ
    Private Sub ImgCache()
        ImgExist()
        ' Btn_No is the shared field that Imgred reads, so the loop counter itself selects the
        ' slot. After the loop it is left at 3. Slots with an empty path are skipped.
        For Btn_No = 0 To 2 Step 1
            If FilePath(Btn_No, Page) <> "" Then
                Imgred()
            End If
        Next Btn_No
        FindCxl = False
    End Sub


#End Region

#Region "ラベル変更イベント"
    
    Private Sub txtPhotoTitle1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPhotoTitle1.TextChanged
        ' TextChanged also fires when code assigns the box's text, so loading a page's titles
        ' writes the same values straight back into PhotoTitle.
        PhotoTitle(0, Page) = txtPhotoTitle1.Text
    End Sub

    Private Sub txtPhotoTitle2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPhotoTitle2.TextChanged
        PhotoTitle(1, Page) = txtPhotoTitle2.Text
    End Sub

    Private Sub txtPhotoTitle3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPhotoTitle3.TextChanged
        PhotoTitle(2, Page) = txtPhotoTitle3.Text
    End Sub
#End Region

#Region "文字列の入力"
    Private Sub Text1()
        ' The three Text routines differ only in the slot number placed in Btn_No before the modal
        ' editor opens. Afterwards the form is repainted and the page refreshed.
        Btn_No = 0
        Dim dlg As New FrmTextEdit
        dlg.ShowDialog()
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here
        ' explicitly.
        dlg.Dispose()
        Me.Refresh()
        PageRefresh()
    End Sub
    Private Sub Text2()
        Btn_No = 1
        Dim dlg As New FrmTextEdit
        dlg.ShowDialog()
        dlg.Dispose()
        Me.Refresh()
        PageRefresh()
    End Sub
    Private Sub Text3()
        Btn_No = 2
        Dim dlg As New FrmTextEdit
        dlg.ShowDialog()
        dlg.Dispose()
        Me.Refresh()
        PageRefresh()
    End Sub

    Private Sub BtnText1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnText1.Click
        Text1()
    End Sub
    Private Sub BtnText2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnText2.Click
        Text2()
    End Sub
    Private Sub BtnText3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnText3.Click
        Text3()
    End Sub
#End Region

#Region "ページ削除処理"
    Private Sub BtnPageDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPageDel.Click
        PageDel()
    End Sub
    Private Sub PageDel()
        ' The layout is captured before the dialog, so LayoutChange runs only if the dialog
        ' changed this page's layout.
        NowLayout = PageLayout(Page)
        ' Concatenating the three paths and three texts gives an empty string only when all six
        ' are empty. So this branch is taken when the page holds any content.
        If FilePath(0, Page) & FilePath(1, Page) & FilePath(2, Page) & TextData(0, Page) & TextData(1, Page) & TextData(2, Page) <> "" Then
            Dim dlg As New FrmPageDel
            dlg.ShowDialog()
            dlg.Dispose()
            Me.Refresh()
            Screen.Visible = True
            ChangePage = True
            If NowLayout <> PageLayout(Page) Then
                LayoutChange()
            End If
            ImgCache()
            PageRefresh()
        Else
            ' Inside this Else the page is already known to be empty, so the test reduces to Page
            ' <> MaxPage. An empty page that is not the last one can still be deleted.
            If FilePath(0, Page) & FilePath(1, Page) & FilePath(2, Page) & TextData(0, Page) & TextData(1, Page) & TextData(2, Page) = "" And Page <> MaxPage Then
                Dim dlg As New FrmPageDel
                dlg.ShowDialog()
                dlg.Dispose()
                Me.Refresh()
                Screen.Visible = True
                ChangePage = True
                If NowLayout <> PageLayout(Page) Then
                    LayoutChange()
                End If
                ImgCache()
                PageRefresh()
            Else
                ' An empty last page is not deleted, so nothing has changed.
                Cxl = True
            End If
        End If


        ' 変更サイン
        If Cxl = False Then
            ' The asterisk after the path in the title bar shows unsaved changes until a save
            ' rewrites the title.
            ChangeTag = "変更"
            Me.Text = Reflection.Assembly.GetExecutingAssembly().GetName().Name & " - " & PathName & "  *"
        Else
            Cxl = False
        End If
    End Sub

#End Region

#Region "上書き保存機能"
    Private Sub FileNewSave()
        With SaveFileDialog1
            .Filter = FileFilter
            ' An untitled project suggests the title field's text as the file name. Otherwise the
            ' current path is offered.
            If PathName = "（無題）" Then
                .FileName = TxtTitle.Text
            Else
                .FileName = PathName
            End If
            Select Case .ShowDialog()
                Case Windows.Forms.DialogResult.Cancel
                    ' Only Cancel stops the save. Cxl tells FileUpdate's callers, such as
                    ' FileOpen_Sub, to abandon what they were doing.
                    Cxl = True
                    Exit Sub
            End Select
            PathName = .FileName
        End With

        Me.Text = Reflection.Assembly.GetExecutingAssembly().GetName().Name & " - " & PathName
        FileSave(PathName)
    End Sub

    Private Sub FileSave(ByRef tmpPathName As String)
        Dim f2, i As Short
        Dim tmpURI, NewURI As System.Uri
        Dim n As Short

        ' FreeFile returns an unused file number, and Output mode creates the file or truncates an
        ' existing one.
        f2 = FreeFile()
        FileOpen(f2, tmpPathName, OpenMode.Output)


        ' The sequence of PrintLine calls is the file format, so inserting, removing or moving a
        ' line shifts every value after it.
        PrintLine(f2, "ファイルチェック：wpf3")
        PrintLine(f2, MaxPage)

        PrintLine(f2, TxtNoYear.Text)       ' 年
        PrintLine(f2, TxtKou.Text)          ' 工事名
        PrintLine(f2, TxtTitle.Text)        ' 題名
        PrintLine(f2, TxtPlace.Text)        ' 場所
        PrintLine(f2, TxtAddress.Text)      ' 住所
        PrintLine(f2, TxtCoName.Text)       ' 会社名
        PrintLine(f2, TxtYear1.Text)        ' 年期間
        PrintLine(f2, TxtYear2.Text)
        PrintLine(f2, TxtMonth1.Text)       ' 月期間
        PrintLine(f2, TxtMonth2.Text)
        PrintLine(f2, TxtDate1.Text)        ' 日期間
        PrintLine(f2, TxtDate2.Text)
        PrintLine(f2, PathName)
        PrintLine(f2, TxtCom.Text)           ' コメント
        ' This marker line closes the comment field, so its end can be found however many lines
        ' the text spans.
        PrintLine(f2, "コメント終了サイン") ' コメント終了サイン

        ' Relative paths are computed against PathName, not against the parameter. The callers in
        ' this file pass PathName.
        tmpURI = New System.Uri(PathName)

        'イメージ保存
        For i = 1 To 50 Step 1
            For n = 0 To 2 Step 1
                ' An empty slot still writes a blank line, so each of the 150 entries (50 pages ×
                ' 3 slots) keeps its position.
                If FilePath(n, i) <> "" Then
                    ' 相対パスに変換
                    NewURI = New System.Uri(tmpURI, FilePath(n, i)) ' 相対パスを指定。
                    ' Combining the base Uri with an absolute path yields that path, and
                    ' MakeRelative then expresses it from the project file's folder. For example,
                    ' a project at C:\a\p saved with image C:\a\img\x.jpg records img/x.jpg.
                    PrintLine(f2, tmpURI.MakeRelative(NewURI))      ' 一括で行わないと変換されない。
                Else
                    PrintLine(f2, "")
                End If
            Next n
        Next i

        'テキスト保存
        For i = 1 To 50 Step 1
            For n = 0 To 2 Step 1
                PrintLine(f2, TextData(n, i))
                ' Each slot's text is followed by its own end marker, giving 300 lines for this
                ' section.
                PrintLine(f2, "コメント終了サイン") ' コメント終了サイン
            Next n
        Next i

        'テキストデータ座標保存
        For i = 1 To 50 Step 1
            For n = 0 To 2 Step 1
                For c As Short = 0 To 7 Step 1
                    ' Eight coordinate values are written per slot, giving 50 × 3 × 8 = 1200
                    ' lines.
                    PrintLine(f2, TextTmp(c, n, i))
                Next c
            Next n
        Next i

        ' 写真タイトルデータ保存
        For i = 1 To 50 Step 1
            For n = 0 To 2 Step 1
                PrintLine(f2, PhotoTitle(n, i))
            Next n
        Next i

        ' ラベル向き情報
        For i = 1 To 50 Step 1
            For n = 0 To 2 Step 1
                PrintLine(f2, PhotoTurn(n, i))
            Next n
        Next i

        ' ラベルサイズ情報
        For i = 1 To 50 Step 1
            For n = 0 To 2 Step 1
                PrintLine(f2, FileSize(n, i))
            Next n
        Next i

        ' レイアウト情報
        For i = 1 To 50 Step 1
            ' Layout is per page rather than per slot, so this section has 50 lines.
            PrintLine(f2, PageLayout(i))
        Next i

        PrintLine(f2, txtTitle2.Text)       'タイトル
        PrintLine(f2, txtKouNo.Text)        'No
        PrintLine(f2, txtNendo.Text)        '年度
        PrintLine(f2, txtKouName.Text)      '工事名称
        PrintLine(f2, txtKouKasyo.Text)
        PrintLine(f2, txtKouAdd.Text)
        PrintLine(f2, txtKouki.Text)        '工期
        PrintLine(f2, txtChaku.Text)        '着手
        PrintLine(f2, txtShun.Text)         '竣工
        PrintLine(f2, txtSekou.Text)        '施工
        PrintLine(f2, txtNengo.Text)        '年号
        PrintLine(f2, txtStartPage.Text)    '新規開始ページ
        ' Both radio buttons' states are written, one line each.
        PrintLine(f2, RdbPrintNo.Checked)   '印刷方式
        PrintLine(f2, RdbPrintYes.Checked)  '印刷方式
        ' テキスト行数情報
        For i = 1 To 50 Step 1
            For n = 0 To 2 Step 1
                PrintLine(f2, TextLine(n, i))
            Next n
        Next i

        '図面イメージ保存
        For i = 1 To 50 Step 1
            For n = 0 To 2 Step 1
                ' Drawing paths use the same relative conversion and blank-line placeholders as
                ' the image paths.
                If MamePath(n, i) <> "" Then
                    ' 相対パスに変換
                    NewURI = New System.Uri(tmpURI, MamePath(n, i)) ' 相対パスを指定。
                    PrintLine(f2, tmpURI.MakeRelative(NewURI))      ' 一括で行わないと変換されない。
                Else
                    PrintLine(f2, "")
                End If
            Next n
        Next i

        ' 図面向き情報
        For i = 1 To 50 Step 1
            For n = 0 To 2 Step 1
                PrintLine(f2, MameTurn(n, i))
            Next n
        Next i

        ' 図面サイズ情報
        For i = 1 To 50 Step 1
            For n = 0 To 2 Step 1
                PrintLine(f2, MameSize(n, i))
            Next n
        Next i

        ' 図面図面座標値情報
        For i = 1 To 50 Step 1
            For n = 0 To 2 Step 1
                PrintLine(f2, Mamezu(n, i))
            Next n
        Next i

        ' After the file is closed, the change flag is cleared and the title is rewritten without
        ' the asterisk.
        FileClose(f2)
        ChangeTag = ""
        Me.Text = Reflection.Assembly.GetExecutingAssembly().GetName().Name & " - " & PathName
    End Sub

    Private Sub MenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem9.Click
        FileNewSave()
        ' Only the callers that go on after a save read Cxl, so a cancelled save clears it here.
        Cxl = False
    End Sub

    Private Sub FileUpdate()
        ' An untitled project goes through the Save As dialog. A named project is overwritten
        ' without asking.
        If PathName = "（無題）" Then
            FileNewSave()
        Else
            FileSave(PathName)
        End If
    End Sub

    Private Sub FileOpen_Sub()
        Dim s As Short
        If ChangeTag = "変更" Then
            s = MsgBox(MdlMain.PathName & " の内容は変更されています。" & vbCrLf & "変更を保存しますか？", MsgBoxStyle.YesNoCancel + MsgBoxStyle.Question, Nothing)
            ' On Yes the project is saved, on No the changes are discarded, and on Cancel the open
            ' is aborted before any dialog appears. Cancelling the save aborts the open too.
            If s = MsgBoxResult.Yes Then
                FileUpdate()
                ' Cxl is set here only when the Save As dialog was cancelled. It is reset before
                ' leaving so later operations start clean.
                If Cxl = True Then
                    Cxl = False
                    Exit Sub
                End If
            ElseIf s = MsgBoxResult.Cancel Then
                Exit Sub
            End If
        End If

        With OpenFileDialog1
            .Filter = FileFilter
            Select Case .ShowDialog()
                Case Windows.Forms.DialogResult.Cancel
                    Exit Sub
                Case Else
                    ' PathName is replaced before FileLoad runs, so the load reads the newly
                    ' chosen path.
                    PathName = .FileName
            End Select
        End With

        FileLoad()

    End Sub


#End Region

End Class
