' Writes a default settings file, switches the photo list between a plain list and three thumbnail
' sizes, fills that list from a chosen folder with a progress display that can be cancelled, and
' moves the page's photo and text controls into one of four layouts. The folder button and the
' size radio buttons both lead into ImgListRefresh, which reads the folder from TxtFilePath and
' fills LstFile and ImgView together. Esc sets the shared Cxl flag, which ImgListRefresh checks
' after each file. The layout button opens FrmLayout and compares PageLayout(Page) with NowLayout.
' When the page leaves layout 0, it settles what happens to the third image's data, then runs
' LayoutChange, ImgCache and PageRefresh in that order.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class FrmMain
	Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナで生成されたコード "

#End Region
    ''' <summary>
    ''' OpenMode.Output creates or truncates setup.ini in the startup folder, so any earlier
    ''' settings there are replaced. Each value is identified only by its line position, one value
    ''' per line, so a reader of the file depends on this exact order and count.
    ''' </summary>
    Private Sub Setupini()
        Dim FileNum As Short

        ' FreeFile returns a file number not currently in use, so this handle cannot clash with
        ' another open file.
        FileNum = FreeFile()
        FileOpen(FileNum, Application.StartupPath & "\setup.ini", OpenMode.Output)
        PrintLine(FileNum, "3.0.4") 'バージョン
        PrintLine(FileNum, "") 'フォルダ
        PrintLine(FileNum, "") 'ファイル名
        ' D_PagePrint and D_Blank are written as their current values, while every other line is a
        ' fixed default.
        PrintLine(FileNum, D_PagePrint) 'ページ設定
        PrintLine(FileNum, D_Blank) '余白単位
        PrintLine(FileNum, "余白") '余白
        PrintLine(FileNum, "1") '"使用プリンタ"
        PrintLine(FileNum, "A4") '"選択用紙"
        PrintLine(FileNum, "1") '"選択ビン"
        PrintLine(FileNum, "1") '"ヘッダー"
        PrintLine(FileNum, "1") '"イメージ"
        PrintLine(FileNum, "1") '"コメント"
        PrintLine(FileNum, "1") '"タイトル"
        PrintLine(FileNum, "工事写真報告書") '"タイトル"
        PrintLine(FileNum, "工事番号") '"工事番号"
        PrintLine(FileNum, "年度") '"年度"
        PrintLine(FileNum, "工") '"工"
        PrintLine(FileNum, "第") '"第"
        PrintLine(FileNum, "号") '"号"
        PrintLine(FileNum, "工 事 名") '"工事名"
        PrintLine(FileNum, "工事箇所") '"工事箇所"
        PrintLine(FileNum, "工事住所") '"工事住所"
        PrintLine(FileNum, "工　　期") '"工期"
        PrintLine(FileNum, "着　　手") '"着手"
        PrintLine(FileNum, "竣　　工") '"竣工"
        PrintLine(FileNum, "工事施工者") '"工事施工者"
        PrintLine(FileNum, "平成") '"平成"
        PrintLine(FileNum, "ＭＳ ゴシック") '"タイトルフォント"
        PrintLine(FileNum, "ＭＳ 明朝") '"報告書フォント"
        PrintLine(FileNum, "ＭＳ ゴシック") '"ヘッダーフォント"
        PrintLine(FileNum, "1") '"ヘッダーフォントサイズ"
        PrintLine(FileNum, "ＭＳ 明朝") '"ヘッダーフォント"
        PrintLine(FileNum, "") '"表題フォント"
        PrintLine(FileNum, "コメント終了サイン") '"表題終了サイン"
        PrintLine(FileNum, "") '"コメントフォント"
        PrintLine(FileNum, "コメント終了サイン") '"コメント終了サイン"
        PrintLine(FileNum, "0") '"インデントトップ"
        PrintLine(FileNum, "0") '"インデント左"
        PrintLine(FileNum, "1024") '"用紙枚数"
        PrintLine(FileNum, "746") '"ページ枚数"
        PrintLine(FileNum, "0") 'モノクロ情報
        FileClose(FileNum)


    End Sub

    ''' <summary>
    ''' CheckedChanged also fires on the button that becomes unchecked, so each handler acts only
    ''' for the newly checked one and the list is rebuilt once. In list view no ImageSize is set,
    ''' because ImgListRefresh makes no thumbnails while this button is checked.
    ''' </summary>
    Private Sub RdoImageN_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles RdoImageN.CheckedChanged
        If RdoImageN.Checked Then
            LstFile.View = View.List
            ImgListRefresh()
        End If
    End Sub

    Private Sub RdoImageS_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles RdoImageS.CheckedChanged
        If RdoImageS.Checked Then
            ' The small, medium and large sizes, 37x28, 75x56 and 200x150, all keep roughly the
            ' 4:3 shape of the 200x150 thumbnails that ImgListRefresh builds.
            ImgView.ImageSize = New Size(37, 28)
            LstFile.View = View.LargeIcon
            ImgListRefresh()
        End If
    End Sub

    Private Sub RdoImageM_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles RdoImageM.CheckedChanged
        If RdoImageM.Checked Then
            ImgView.ImageSize = New Size(75, 56)
            LstFile.View = View.LargeIcon
            ImgListRefresh()
        End If
    End Sub

    Private Sub RdoImageL_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles RdoImageL.CheckedChanged
        If RdoImageL.Checked Then
            ImgView.ImageSize = New Size(200, 150)
            LstFile.View = View.LargeIcon
            ImgListRefresh()
        End If
    End Sub

    Private Sub BtnFolder_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BtnFolder.Click

        Dim Cnt As Short

        FolderBrowserDialog1.ShowNewFolderButton = False

        'ダイアログボックスを表示状態にする
        FolderBrowserDialog1.SelectedPath = TxtFilePath.Text
        Try
            ' Any result other than Cancel is taken as a chosen folder.
            If Not FolderBrowserDialog1.ShowDialog() = DialogResult.Cancel Then

                ' Repaints the form where the dialog was before the listing, which can take a
                ' while, starts.
                Refresh()

                TxtFilePath.Text = FolderBrowserDialog1.SelectedPath

                ImgListRefresh()

                ' The list has just been rebuilt with nothing selected, so the image buttons, the
                ' preview button and context menu items 0 to 4 stay off until
                ' LstFile_SelectedIndexChanged turns them on again.
                BtnImage1.Enabled = False
                BtnImage2.Enabled = False
                BtnImage3.Enabled = False
                BtnPreview.Enabled = False
                For Cnt = 0 To 4
                    CtxFilelist.MenuItems(Cnt).Enabled = False
                Next Cnt

            End If
        Catch e As Exception
            ' Any exception that escapes, for example from a folder path DirectoryInfo cannot
            ' accept, skips the cleanup at the end of ImgListRefresh. This handler therefore
            ' restores the cursor, GroupBox1 and Cxl itself and clears the path.
            MsgBox("指定したフォルダへのアクセスが拒否されました。", MsgBoxStyle.Critical, "アクセスエラー")
            Cursor.Current = Cursors.Default
            GroupBox1.Enabled = True
            Cxl = False
            TxtFilePath.Text = ""
        End Try

    End Sub
    ''' <summary>
    ''' Runs two passes over the folder. The first only counts matching files into FileCount for the
    ''' progress percentage, and the second adds the items, and unless list view is chosen, their
    ''' thumbnails.
    ''' </summary>
    Private Sub ImgListRefresh()

        Dim Ext As String
        Dim FileCount As Short
        Dim sourceBMP As Bitmap
        Dim destBMP As Bitmap
        Dim Item As System.Windows.Forms.ListViewItem

        LstFile.Clear()
        ImgView.Images.Clear()

        Dim Folder As New System.IO.DirectoryInfo(TxtFilePath.Text & "\")

        Cursor.Current = Cursors.WaitCursor
        GroupBox1.Enabled = False
        Cxl = False
        TxtImage.Visible = False

        Try
            For Each PhotoFile As System.IO.FileInfo In Folder.GetFiles()
                ' The extension test uses the last four characters in lower case, so "A.JPG" gives
                ' ".jpg", and "b.jpeg" gives "jpeg", which is why "jpeg" appears without a dot.
                Ext = VB.Right(PhotoFile.Name, 4).ToLower
                If Ext = ".jpg" Or Ext = "jpeg" Or Ext = ".bmp" Or Ext = ".gif" Or Ext = ".ico" Then
                    ' The image index equals the item's position, so item n shows ImgView image n
                    ' only as long as items and thumbnails are added one for one, in the same
                    ' order.
                    Item = New ListViewItem(PhotoFile.Name, LstFile.Items.Count)
                    LstFile.Items.Add(Item)
                End If
            Next
            FileCount = LstFile.Items.Count
            ' Only the count from the first pass is kept; the items are added again in the second
            ' pass.
            LstFile.Items.Clear()
            For Each PhotoFile As System.IO.FileInfo In Folder.GetFiles()
                Ext = VB.Right(PhotoFile.Name, 4).ToLower
                If Ext = ".jpg" Or Ext = "jpeg" Or Ext = ".bmp" Or Ext = ".gif" Or Ext = ".ico" Then
                    Item = New ListViewItem(PhotoFile.Name, LstFile.Items.Count)
                    LstFile.Items.Add(Item)
                    If RdoImageN.Checked = False Then
                        ' A file that does not load as a picture gets a blank thumbnail, so the
                        ' listing goes on and the later items keep their own thumbnails.
                        Try
                            sourceBMP = New Bitmap(TxtFilePath.Text & System.IO.Path.DirectorySeparatorChar & PhotoFile.Name)
                        Catch ex As ArgumentException
                            sourceBMP = New Bitmap(200, 150)
                        End Try
                        ' Every thumbnail is stretched to 200x150 whatever the shape of the source
                        ' picture.
                        destBMP = New Bitmap(sourceBMP, New Size(200, 150))
                        ' The ImageList may draw from the bitmap it was given later on, so destBMP
                        ' is not disposed here; Images.Clear releases it at the next listing.
                        ImgView.Images.Add(destBMP)
                        ' Disposing the source bitmap releases the picture file as soon as its
                        ' thumbnail exists.
                        sourceBMP.Dispose()
                        ' The percentage is rounded down. With 3 of 12 files done, Int(3 / 12 *
                        ' 100) gives "25% ( 3 / 12 )".
                        Bar.Panels(0).Text = "一覧作成中．．．   " & VB.Int(LstFile.Items.Count / FileCount * 100) & "%　( " & LstFile.Items.Count & " / " & FileCount & " )　　【ESC】キーで中断できます。"
                    End If
                    ' DoEvents lets the form process Esc, which sets Cxl, so cancelling takes
                    ' effect after the file being handled.
                    System.Windows.Forms.Application.DoEvents()
                    LstFile.Update()
                    If Cxl Then Exit For
                End If
            Next
        Catch Err As Exception
        End Try

        ' An empty folder, or one with no matching files, shows a message in place of the list.
        If LstFile.Items.Count = 0 Then
            TxtImage.Visible = True
            TxtImage.Text = "画像データがありません"
        Else
            TxtImage.Visible = False
        End If

        Bar.Panels(0).Text = ""
        Cursor.Current = Cursors.Default
        System.Windows.Forms.Application.DoEvents()
        GroupBox1.Enabled = True
        ' Cxl is reset so that an Esc pressed during this listing does not stop the next one at
        ' its first file.
        Cxl = False

    End Sub

    Private Sub FrmMain_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Chr(27) is Esc; this only asks ImgListRefresh to stop after its current file.
        If eventArgs.KeyChar = Chr(27) Then Cxl = True
    End Sub

    Private Sub BtnLayout_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BtnLayout.Click
        LayoutMenu()
    End Sub
    ''' <summary>
    ''' NowLayout keeps the page's layout from before the dialog, and PageLayout(Page) is compared
    ''' with it afterwards. Every Cancel path below puts NowLayout back and exits before anything is
    ''' redrawn.
    ''' </summary>
    Private Sub LayoutMenu()
        Dim Answer As MsgBoxResult
        Dim Cnt As Short
        Dim Lp As Short

        NowLayout = PageLayout(Page)

        Dim Frm As New FrmLayout
        ' The close box, like Cancel and Escape, leaves the layout as it was.
        If Frm.ShowDialog() = DialogResult.Cancel Then PageLayout(Page) = NowLayout
        Frm.Dispose()
        Refresh()
        ' Only layout 0 shows the third image, index 2 and PctPhoto3, so its data needs handling
        ' only when the page moves from 0 to another layout.
        If Not PageLayout(Page) = NowLayout Then
            ' On page 50, with a photo path in image 3, the only choice offered is to erase it.
            ' After OK all three fields are empty, so the question below is not asked again.
            If NowLayout = 0 And Not PageLayout(Page) = 0 And Not FilePath(2, Page) = "" And Page = 50 Then
                Answer = MsgBox("イメージ３に読み込み済みの写真データもしくはテキストデータがあります。" & vbCr & vbCr & "イメージ３の消去してもよろしいですか？", MsgBoxStyle.OkCancel Or MsgBoxStyle.Exclamation, "レイアウト変更確認")
                If Answer = MsgBoxResult.Cancel Then
                    PageLayout(Page) = NowLayout
                    Exit Sub
                ElseIf Answer = MsgBoxResult.Ok Then
                    FilePath(2, Page) = ""
                    TextData(2, Page) = ""
                    PhotoTitle(2, Page) = ""
                    For Cnt = 0 To 7
                        TextTmp(Cnt, 2, Page) = ""
                    Next Cnt
                    PctPhoto3.Image = Nothing
                End If
            End If
            ' Asks when any of image 3's photo path, text or title is set.
            If (NowLayout = 0 And Not PageLayout(Page) = 0 And Not FilePath(2, Page) = "") Or (NowLayout = 0 And Not PageLayout(Page) = 0 And Not TextData(2, Page) = "") Or (NowLayout = 0 And Not PageLayout(Page) = 0 And Not PhotoTitle(2, Page) = "") Then
                Answer = MsgBox("イメージ３に読み込み済みの写真データもしくはテキストデータがあります。" & vbCr & vbCr & "イメージ３の情報を次ページのイメージ１へ挿入しますか？" & vbCr & "（いいえを選択した場合、イメージ３の情報は消去されます）", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Exclamation, "レイアウト変更確認")
                If Answer = MsgBoxResult.Cancel Then
                    PageLayout(Page) = NowLayout
                    Exit Sub
                ElseIf Answer = MsgBoxResult.Yes Then
                    ' Each pair of three fields is joined only to test whether that image of page
                    ' 50 holds any data at all.
                    Dim No2 As String = FilePath(2, 50) & TextData(2, 50) & PhotoTitle(2, 50)
                    Dim No1 As String = FilePath(1, 50) & TextData(1, 50) & PhotoTitle(1, 50)

                    ' The last image of page 50 is image 3, index 2, in layout 0, and image 2,
                    ' index 1, in any other layout. That slot is cleared below, after
                    ' confirmation, before Imgins is called.
                    If Not No2 = "" Or (Not PageLayout(50) = 0 And Not No1 = "") Then

                        If Not MsgBox("50ページ目最後のイメージにデータが存在する為、イメージを挿入すると50ページ目最後のイメージが消去されます。" & vbCr & vbCr & "50ページ目最後のイメージを消去して挿入を続けてもよろしいですか？", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, "イメージ挿入確認") = MsgBoxResult.Ok Then
                            PageLayout(Page) = NowLayout
                            Exit Sub
                        End If
                        ' Picks the index of that last image. For example, page 50 in layout 2
                        ' gives Cnt = 1, so image 2's fields are cleared.
                        If PageLayout(50) = 0 Then
                            Cnt = 2
                        Else
                            Cnt = 1
                        End If
                        FilePath(Cnt, 50) = ""
                        TextData(Cnt, 50) = ""
                        PhotoTitle(Cnt, 50) = ""
                        PhotoTurn(Cnt, 50) = 0
                        FileSize(Cnt, 50) = ""

                        For Lp = 0 To 7
                            TextTmp(Lp, Cnt, 50) = ""
                        Next Lp
                    End If

                    Imgins()

                ElseIf Answer = MsgBoxResult.No Then
                    FilePath(2, Page) = ""
                    TextData(2, Page) = ""
                    PhotoTitle(2, Page) = ""
                    For Cnt = 0 To 7
                        TextTmp(Cnt, 2, Page) = ""
                    Next Cnt
                    PctPhoto3.Image = Nothing
                End If
            End If
            ' Saving the new layout as current keeps a later call from treating this change as
            ' pending.
            NowLayout = PageLayout(Page)

            ' Marks the document as changed and adds " *" to the title bar.
            ChangeTag = "変更"
            Me.Text = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name & " - " & PathName & "  *"
            Screen.Visible = True
            ' The controls are placed for the new layout before ImgCache and PageRefresh run.
            LayoutChange()
            ImgCache()
            PageRefresh()
        End If

    End Sub
    ''' <summary>
    ''' AutoScroll is off while the controls move and on again afterwards, so the scroll area comes
    ''' from the final positions. A PageLayout value outside 0 to 3 leaves every control where it
    ''' was.
    ''' </summary>
    Private Sub LayoutChange()

        Me.AutoScroll = False
        Select Case PageLayout(Page)
            Case 0
                Layout1()
            Case 1
                Layout2()
            Case 2
                Layout3()
            Case 3
                Layout4()
        End Select
        Me.AutoScroll = True

    End Sub
    Private Sub Layout1()
        Dim Lp As Short

        'タイトル上画像位置
        Panel3.Visible = True
        txtPhotoTitle3.Visible = True

        For Lp = 0 To 7
            Line3(Lp).Visible = True
            TxtLabel3(Lp).Visible = True
        Next
        TxtBox(2).Visible = True

        Panel1.Top = 32
        With PctPhoto1
            .Width = 280
            .Height = 208
            .Left = 80
            .Top = 32
        End With
        txtPhotoTitle1.Top = 37

        Panel2.Top = 248
        With PctPhoto2
            .Width = 280
            .Height = 208
            .Left = 80
            .Top = 248
        End With
        txtPhotoTitle2.Top = 253

        TxtBox(0).Top = 64
        TxtBox(1).Top = 280

        For Lp = 0 To 7
            Line1(Lp).Top = 85 + 21 * Lp
            Line2(Lp).Top = 301 + 21 * Lp
            TxtLabel1(Lp).Top = 68 + 21 * Lp
            TxtLabel2(Lp).Top = 283 + 21 * Lp
        Next
    End Sub
    Private Sub Layout2()
        Dim Lp As Short

        'タイトル上画像位置
        Panel3.Visible = False
        txtPhotoTitle3.Visible = False

        For Lp = 0 To 7
            Line3(Lp).Visible = False
            TxtLabel3(Lp).Visible = False
        Next
        TxtBox(2).Visible = False

        Panel1.Top = 48
        With PctPhoto1
            .Width = 208
            .Height = 280
            .Left = 112
            .Top = 48
        End With
        txtPhotoTitle1.Top = 74

        Panel2.Top = 360
        With PctPhoto2
            .Width = 208
            .Height = 280
            .Left = 112
            .Top = 360
        End With
        txtPhotoTitle2.Top = 386

        TxtBox(0).Top = 101
        TxtBox(1).Top = 413

        For Lp = 0 To 7
            Line1(Lp).Top = 122 + 21 * Lp
            Line2(Lp).Top = 434 + 21 * Lp
            TxtLabel1(Lp).Top = 105 + 21 * Lp
            TxtLabel2(Lp).Top = 417 + 21 * Lp
        Next

    End Sub
    ''' <summary>
    ''' Layout 2 puts a landscape image 1 at 72 above a portrait image 2 at 360, using the same
    ''' offsets as the other layouts for each shape.
    ''' </summary>
    Private Sub Layout3()
        Dim Lp As Short

        'タイトル上画像位置
        Panel3.Visible = False
        txtPhotoTitle3.Visible = False

        For Lp = 0 To 7
            Line3(Lp).Visible = False
            TxtLabel3(Lp).Visible = False
        Next
        TxtBox(2).Visible = False

        Panel1.Top = 72
        With PctPhoto1
            .Width = 280
            .Height = 208
            .Left = 80
            .Top = 72
        End With
        txtPhotoTitle1.Top = 77

        Panel2.Top = 360
        With PctPhoto2
            .Width = 208
            .Height = 280
            .Left = 112
            .Top = 360
        End With
        txtPhotoTitle2.Top = 386

        TxtBox(0).Top = 104
        TxtBox(1).Top = 413

        For Lp = 0 To 7
            Line1(Lp).Top = 125 + 21 * Lp
            Line2(Lp).Top = 434 + 21 * Lp
            TxtLabel1(Lp).Top = 108 + 21 * Lp
            TxtLabel2(Lp).Top = 417 + 21 * Lp
        Next

    End Sub
    ''' <summary>
    ''' Layout 3 puts a portrait image 1 at 48 above a landscape image 2 at 424, whose lines start
    ''' at 477, 53 below it.
    ''' </summary>
    Private Sub Layout4()
        Dim Lp As Short

        'タイトル上画像位置
        Panel3.Visible = False
        txtPhotoTitle3.Visible = False

        For Lp = 0 To 7
            Line3(Lp).Visible = False
            TxtLabel3(Lp).Visible = False
        Next
        TxtBox(2).Visible = False

        Panel1.Top = 48
        With PctPhoto1
            .Width = 208
            .Height = 280
            .Left = 112
            .Top = 48
        End With
        txtPhotoTitle1.Top = 74

        Panel2.Top = 424
        With PctPhoto2
            .Width = 280
            .Height = 208
            .Left = 80
            .Top = 424
        End With
        txtPhotoTitle2.Top = 429

        TxtBox(0).Top = 101
        TxtBox(1).Top = 456

        For Lp = 0 To 7
            Line1(Lp).Top = 122 + 21 * Lp
            Line2(Lp).Top = 477 + 21 * Lp
            TxtLabel1(Lp).Top = 105 + 21 * Lp
            TxtLabel2(Lp).Top = 459 + 21 * Lp
        Next

    End Sub

    ''' <summary>
    ''' Fires on any change of selection, and turns on the buttons and menu items that a folder
    ''' change turned off.
    ''' </summary>
    Private Sub LstFile_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LstFile.SelectedIndexChanged
        Dim Cnt As Short

        BtnImage1.Enabled = True
        BtnImage2.Enabled = True
        BtnImage3.Enabled = True
        BtnPreview.Enabled = True
        For Cnt = 0 To 4
            CtxFilelist.MenuItems(Cnt).Enabled = True
        Next Cnt

    End Sub

    Private Sub LstFile_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LstFile.DoubleClick
        PhotoPreview1()
    End Sub

End Class
