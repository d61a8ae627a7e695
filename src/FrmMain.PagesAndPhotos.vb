' Manages a photo album form that shows three photo slots per page, up to page 50: loading,
' dropping, turning, clearing and previewing the photo in a slot, and moving between pages. The
' methods share form-level state. btn_No picks the slot that PhotoOpen, DragOpen, ImgTurn,
' ImageDel and the two sizing methods act on. Page and MaxPage pick the page, and FilePath,
' PhotoTurn, PhotoTitle and TextTmp hold each slot's data per page. Edits store the new state,
' call Imgred or ImgCache, mark the title with "  *", and end in PageRefresh. Page moves disable
' the navigation buttons, run ImgCache, call LayoutChange only when the two pages' PageLayout
' values differ, and then call PageRefresh.
Imports System.Drawing.Printing

Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Redraws the current page from the per-page arrays and sets every button's state.
    ''' tmpImg(0..2) must already hold the scaled images for this page, so ImgCache or Imgred has to
    ''' run first.
    ''' </summary>
    Private Sub PageRefresh()
        Dim i As Short


        '表示更新処理中は紙が表示されていないようにする
        Screen.Visible = True

        '縦スクロールバーを消す
        AutoScroll = False

        '現在のページ数表示
        LblPage.Text = "Page " & Page & "/ " & MaxPage
        'ラベルボタンの状態を変更
        TextLayout()
        'ボタン初期化
        MameChange()

        ' ページをめくった時
        'イメージ1の処理
        If Not FilePath(0, Page) = "" Then
            ' A slot with a path shows whatever tmpImg holds for that slot. Its size is read from
            ' disk on every refresh, so FileLen needs the file to still exist at the stored path.
            ' Format "0,0" adds digit grouping, so 1234567 bytes becomes "1,234,567".
            PctPhoto1.Image = tmpImg(0)
            'ファイルサイズ
            FileSize(0, Page) = Format(FileLen(FilePath(0, Page)), "0,0")
        Else
            ' An empty path clears the picture without reading tmpImg, so an old cached image for
            ' a cleared slot is never shown.
            PctPhoto1.Image = Nothing
        End If

        'イメージ2の処理
        If Not FilePath(1, Page) = "" Then
            PctPhoto2.Image = tmpImg(1)
            FileSize(1, Page) = Format(FileLen(FilePath(1, Page)), "0,0")
        Else
            PctPhoto2.Image = Nothing
        End If

        'イメージ3の処理
        If Not FilePath(2, Page) = "" Then
            PctPhoto3.Image = tmpImg(2)
            FileSize(2, Page) = Format(FileLen(FilePath(2, Page)), "0,0")
        Else
            PctPhoto3.Image = Nothing
        End If

        'ページ移動の終了
        ChangePage = False

        'タイトルの最新化

        txtPhotoTitle1.Text = PhotoTitle(0, Page)
        txtPhotoTitle2.Text = PhotoTitle(1, Page)
        txtPhotoTitle3.Text = PhotoTitle(2, Page)

        ' TextTmp is indexed as (row, slot, page), unlike FilePath, which is (slot, page). Each
        ' slot gets eight rows, 0 through 7.
        For i = 0 To 7
            TxtLabel1(i).Text = TextTmp(i, 0, Page)
            TxtLabel2(i).Text = TextTmp(i, 1, Page)
            TxtLabel3(i).Text = TextTmp(i, 2, Page)
        Next

        'イメージボタンの状態
        If FilePath(0, Page) = "" Then
            ' View and Turn are only usable when the slot has a path. BtnView1 relies on this,
            ' since its handler does not check for an empty path.
            BtnView1.Enabled = False
            BtnTurn1.Enabled = False
        Else
            BtnView1.Enabled = True
            BtnTurn1.Enabled = True
        End If

        If FilePath(1, Page) = "" Then
            BtnView2.Enabled = False
            BtnTurn2.Enabled = False
        Else
            BtnView2.Enabled = True
            BtnTurn2.Enabled = True
        End If

        If FilePath(2, Page) = "" Then
            BtnView3.Enabled = False
            BtnTurn3.Enabled = False
        Else
            BtnView3.Enabled = True
            BtnTurn3.Enabled = True
        End If

        '処理途中に画面を引っ張る不具合修正
        Application.DoEvents()

        '１ページ目の時
        If Page = 1 Then
            ' Nothing lies before page 1, so every backward button is switched off there.
            BtnBack.Enabled = False
            BtnTop.Enabled = False

            BtnBackpage.Enabled = False
            BtnToppage.Enabled = False
            BtnBack10.Enabled = False
        Else
            BtnBack.Enabled = True
            BtnTop.Enabled = True

            BtnBackpage.Enabled = True
            BtnToppage.Enabled = True
            BtnBack10.Enabled = True
        End If

        '空白のページの時
        If FilePath(0, Page) & FilePath(1, Page) & FilePath(2, Page) = "" And
            TextData(0, Page) & TextData(1, Page) & TextData(2, Page) = "" And
            MaxPage = Page Then

            ' The forward buttons are switched off only when this is the last page and all three
            ' paths and all three TextData entries are empty. Each concatenation is empty only if
            ' all its parts are empty. So an empty last page cannot be stepped past, while a last
            ' page with any content can be, which makes NextPage add a page.
            BtnNext.Enabled = False
            BtnLast.Enabled = False

            BtnNextpage.Enabled = False
            BtnNext10.Enabled = False

            BtnLastpage.Enabled = False
        Else
            BtnNext.Enabled = True
            BtnLast.Enabled = True

            BtnNextpage.Enabled = True
            BtnNext10.Enabled = True

            BtnLastpage.Enabled = True
        End If

        ' This runs after the block above and overrides any enabling it did. Page 50 is the same
        ' ceiling that NextPage checks.
        If Page = 50 Then
            BtnLast.Enabled = False
            BtnNext.Enabled = False

            BtnNextpage.Enabled = False
            BtnNext10.Enabled = False

            BtnLastpage.Enabled = False
        End If

        '最終ページのとき
        If Page = MaxPage Then
            ' On a last page that has content, Next stays enabled but Last, Next10 and Lastpage do
            ' not. For example, with MaxPage 3 and a photo on page 3, Next moves to page 4 and
            ' NextPage raises MaxPage to 4.
            BtnLast.Enabled = False
            BtnNext10.Enabled = False

            BtnLastpage.Enabled = False
        End If

        '最終ページのページ削除
        If FilePath(0, Page) & FilePath(1, Page) & FilePath(2, Page) = "" And
            TextData(0, Page) & TextData(1, Page) & TextData(2, Page) = "" And
            MaxPage = Page Then
            ' Page delete uses the same test as the forward buttons, so only an empty last page
            ' cannot be deleted.
            BtnPageDel.Enabled = False
        Else
            BtnPageDel.Enabled = True
        End If

        '処理完了後に紙を表示
        Screen.Visible = False

        '縦スクロールバーを表示
        AutoScroll = True

    End Sub

    'プレビュー（イメージ1の共通処理）
    Private Sub PhotoPreview1()
        ' The path is the folder in TxtFilePath joined to the item focused in LstFile, so a
        ' focused item must exist. A form opened with ShowDialog is not disposed when it closes,
        ' which is why Dispose is called explicitly.
        PreviewPath = TxtFilePath.Text & System.IO.Path.DirectorySeparatorChar & LstFile.FocusedItem.Text

        Dim Frmpv As New FrmPreview()
        Frmpv.ShowDialog()
        Frmpv.Dispose()
    End Sub

    ''' <summary>
    ''' Puts the focused list file into slot btn_No on the current page. Confirmation is asked only
    ''' when the slot already holds a different path. Picking the same file again skips the question
    ''' but still resets its turn count to 0.
    ''' </summary>
    Private Sub PhotoOpen()
        Dim tmp As MsgBoxResult

        ' And evaluates both sides, so LstFile.FocusedItem is read even when the slot is empty.
        If Not FilePath(btn_No, Page) = "" And Not FilePath(btn_No, Page) = TxtFilePath.Text & System.IO.Path.DirectorySeparatorChar & LstFile.FocusedItem.Text Then
            Activate()
            tmp = MsgBox("読み込み済みのイメージを上書きしてもよろしいですか？", MsgBoxStyle.YesNo Or MsgBoxStyle.Exclamation, "イメージ " & (btn_No + 1) & " 上書き確認")
            If tmp = MsgBoxResult.No Then Exit Sub
        End If

        FilePath(btn_No, Page) = TxtFilePath.Text & System.IO.Path.DirectorySeparatorChar & LstFile.FocusedItem.Text

        ' The turn count is reset before Imgred, so the new photo is sized in its stored
        ' orientation.
        PhotoTurn(btn_No, Page) = 0
        Imgred()

        ChangeTag = "変更"
        ' The window title becomes the assembly name, " - ", PathName and "  *", which marks
        ' unsaved changes, as the other edit paths also do.
        Me.Text = Reflection.Assembly.GetExecutingAssembly.GetName.Name & " - " & PathName & "  *"

        PageRefresh()

    End Sub

    'イメージ1～３の項目をプレビュー
    Private Sub BtnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPreview.Click
        PhotoPreview1()
    End Sub

    Private Sub MenuItem34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem34.Click
        PhotoPreview1()
    End Sub

    Private Sub BtnImage1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnImage1.Click
        ' btn_No must be set before PhotoOpen, since that method and the sizing methods read it to
        ' choose the slot. Each image button and menu item below does the same with its own slot
        ' number.
        btn_No = 0
        PhotoOpen()
    End Sub

    Private Sub BtnImage2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnImage2.Click
        btn_No = 1
        PhotoOpen()
    End Sub

    Private Sub BtnImage3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnImage3.Click
        btn_No = 2
        PhotoOpen()
    End Sub

    Private Sub MenuItem30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem30.Click
        btn_No = 0
        PhotoOpen()
    End Sub

    Private Sub MenuItem31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem31.Click
        btn_No = 1
        PhotoOpen()
    End Sub

    Private Sub MenuItem32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem32.Click
        btn_No = 2
        PhotoOpen()
    End Sub

    'PRINTボタンの場合
    Private Sub MenuItem12_Click(ByVal sender As System.Object, _
                                 ByVal e As System.EventArgs) Handles MenuItem12.Click

        ' The colour setting is taken from the default page settings of PrtDocPage's printer
        ' before the print dialog opens.
        PageColor = PrtDocPage.PrinterSettings.DefaultPageSettings.Color

        If RdbPrintYes.Checked = True Then
            D_PagePrint = True
        Else
            D_PagePrint = False
        End If
        ' txtStartPage must hold a whole number in Short range, or CShort throws before the dialog
        ' is shown.
        D_CountStart = CShort(txtStartPage.Text)

        Dim FrmPrint As New FrmPrint()
        FrmPrint.ShowDialog()
        FrmPrint.Dispose()
        Me.Refresh()

        'キャンセルボタンが押されていない場合
        If Cxl = False Then
            ' Cxl is read after the dialog has closed. FilePrint runs only when the flag is False.
            FilePrint()

        End If

    End Sub

    Private Sub MenuItem24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem24.Click
        Setupdia()

    End Sub

    ''' <summary>
    ''' After the setup dialog closes, the company name and image folder are filled from D_CoName
    ''' and D_Path only if their boxes are empty, so text the user typed there is kept. The header
    ''' labels and txtNengo are always overwritten with the current D_ values.
    ''' </summary>
    Private Sub Setupdia()
        'フォームを表示
        Dim FrmDialog As New FrmSetup()
        FrmDialog.ShowDialog()
        FrmDialog.Dispose()

        'TxtCoNameが空白なら
        If TxtCoName.Text = "" Then
            TxtCoName.Text = D_CoName   '会社名 
        End If

        If TxtFilePath.Text = "" Then
            TxtFilePath.Text = D_Path     'イメージファイルのパス
        End If

        lblD_Title.Text = D_Title             '工事写真帳のタイトル
        lblD_KouNo.Text = D_KouNo             '工事番号（任意）
        lblD_KouName.Text = D_KouName         '工事名
        lblD_KouKasyo.Text = D_KouKasyo       '工事箇所
        lblD_KouAdd.Text = D_KouAdd           '工事施工個所の地名地番
        lblD_Kouki.Text = D_Kouki             '工期
        lblD_Chaku.Text = D_Chaku             '着手年月
        lblD_Shun.Text = D_Shun               '竣工年月
        lblD_Sekou.Text = D_Sekou             '施工者
        txtNengo.Text = D_Nengo                '和暦年号

    End Sub

    'VIEW

    Private Sub BtnView1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnView1.Click
        ' There is no empty-path check here because PageRefresh disables this button when the slot
        ' is empty.
        PreviewPath = FilePath(0, Page)

        Dim Frmpv As New FrmPreview()
        Frmpv.ShowDialog()
        Frmpv.Dispose()
    End Sub

    Private Sub PctPhoto1_DoubleClick(ByVal sender As Object, _
                                      ByVal e As System.EventArgs) Handles PctPhoto1.DoubleClick
        ' A picture box has no disabled state set by PageRefresh, so the double-click handler
        ' tests the path itself before opening the preview.
        If FilePath(0, Page) = "" Then Exit Sub
        PreviewPath = FilePath(0, Page)

        Dim Frmpv As New FrmPreview()
        Frmpv.ShowDialog()
        Frmpv.Dispose()
    End Sub

    Private Sub BtnView2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnView2.Click
        PreviewPath = FilePath(1, Page)

        Dim Frmpv As New FrmPreview()
        Frmpv.ShowDialog()
        Frmpv.Dispose()
    End Sub

    Private Sub PctPhoto2_DoubleClick(ByVal sender As Object, _
                                      ByVal e As System.EventArgs) Handles PctPhoto2.DoubleClick
        If FilePath(1, Page) = "" Then Exit Sub
        PreviewPath = FilePath(1, Page)

        Dim Frmpv As New FrmPreview()
        Frmpv.ShowDialog()
        Frmpv.Dispose()
    End Sub

    Private Sub BtnView3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnView3.Click
        PreviewPath = FilePath(2, Page)

        Dim Frmpv As New FrmPreview()
        Frmpv.ShowDialog()
        Frmpv.Dispose()
    End Sub

    Private Sub PctPhoto3_DoubleClick(ByVal sender As Object, _
                                      ByVal e As System.EventArgs) Handles PctPhoto3.DoubleClick
        If FilePath(2, Page) = "" Then Exit Sub
        PreviewPath = FilePath(2, Page)

        Dim Frmpv As New FrmPreview()
        Frmpv.ShowDialog()
        Frmpv.Dispose()
    End Sub

    ''' <summary>
    ''' Clearing a slot empties only its path. PhotoTurn and tmpImg are left as they are, and
    ''' PageRefresh shows nothing for the slot because its path is empty.
    ''' </summary>
    Private Sub ImageDel()
        Dim tmp As MsgBoxResult
        tmp = MsgBox("読み込み済みのイメージを削除しますか？", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, "イメージ" & btn_No + 1 & " 削除")

        If tmp = MsgBoxResult.Ok Then

            FilePath(btn_No, Page) = ""

            '状態タグに
            ChangeTag = "変更"
            Me.Text = Reflection.Assembly.GetExecutingAssembly.GetName.Name & " - " & PathName & "  *"

            PageRefresh()

        End If
    End Sub

    ''' <summary>
    ''' btn_No is set before FrmImgDel is shown. After the dialog, Cxl decides whether the images
    ''' are cached again and the document is marked changed.
    ''' </summary>
    Private Sub BtnDel1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDel1.Click
        btn_No = 0

        'フォームを表示
        Dim FrmImgDelDia As New FrmImgDel()
        FrmImgDelDia.ShowDialog()
        FrmImgDelDia.Dispose()
        ' The form is repainted where the dialog was before the slower ImgCache and refresh run.
        Me.Refresh()

        'キャンセルボタンが押されていない場合
        If Cxl = False Then
            'イメージの再キャッシュ
            ImgCache()
            PageRefresh()

            ChangeTag = "変更"
            Me.Text = Reflection.Assembly.GetExecutingAssembly.GetName.Name & " - " & PathName & "  *"

        Else
            ' On cancel the flag is set back to False, so the cancel does not affect the next
            ' place that reads Cxl.
            Cxl = False

        End If

    End Sub

    Private Sub BtnDel2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDel2.Click
        btn_No = 1

        'フォームを表示
        Dim FrmImgDelDia As New FrmImgDel()
        FrmImgDelDia.ShowDialog()
        FrmImgDelDia.Dispose()
        Me.Refresh()

        'キャンセルボタンが押されていない場合
        If Cxl = False Then
            'イメージの再キャッシュ
            ImgCache()
            PageRefresh()

            ChangeTag = "変更"
            Me.Text = Reflection.Assembly.GetExecutingAssembly.GetName.Name & " - " & PathName & "  *"

        Else
            Cxl = False

        End If

    End Sub

    Private Sub BtnDel3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDel3.Click
        btn_No = 2

        'フォームを表示
        Dim FrmImgDelDia As New FrmImgDel()
        FrmImgDelDia.ShowDialog()
        FrmImgDelDia.Dispose()
        Me.Refresh()

        'キャンセルボタンが押されていない場合
        If Cxl = False Then
            'イメージの再キャッシュ
            ImgCache()
            PageRefresh()

            ChangeTag = "変更"
            Me.Text = Reflection.Assembly.GetExecutingAssembly.GetName.Name & " - " & PathName & "  *"

        Else
            Cxl = False

        End If
    End Sub

    ''' <summary>
    ''' Each click adds one quarter turn, stored as a count per slot and page that the sizing
    ''' methods map to a RotateFlipType.
    ''' </summary>
    Private Sub ImgTurn()
        '反転ボタンをクリックした時の処理


        '反転(回転)回数を登録
        If PhotoTurn(btn_No, Page) = 3 Then
            ' The count wraps from 3 back to 0, so it always stays in the range 0 to 3 that the
            ' sizing methods' Select Case handles.
            PhotoTurn(btn_No, Page) = 0
        Else
            PhotoTurn(btn_No, Page) += 1
        End If

        Imgred()

        ChangeTag = "変更" 'ファイル変更タグ

        Me.Text = Reflection.Assembly.GetExecutingAssembly.GetName.Name & " - " & PathName & "  *"

        PageRefresh()

    End Sub

    Private Sub BtnTurn1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTurn1.Click
        btn_No = 0
        ImgTurn()
    End Sub

    Private Sub BtnTurn2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTurn2.Click
        btn_No = 1
        ImgTurn()
    End Sub

    Private Sub BtnTurn3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTurn3.Click
        btn_No = 2
        ImgTurn()
    End Sub

    Private Sub BtnTop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTop.Click
        TopPage()
    End Sub

    Private Sub TopPage()
        Dim tmp As Short

        ' The old page number is kept so that its layout can be compared with page 1's layout.
        tmp = Page
        '１ページ目へ

        Page = 1
        ' Every navigation button is disabled before the refresh, so clicks made while the page
        ' loads are ignored. PageRefresh enables them again.
        Bar.Panels.Item(0).Text = "ページ移動中..."

        BtnBack.Enabled = False
        BtnTop.Enabled = False

        BtnNext.Enabled = False
        BtnLast.Enabled = False

        BtnNextpage.Enabled = False
        BtnNext10.Enabled = False
        BtnLastpage.Enabled = False
        BtnBackpage.Enabled = False
        BtnToppage.Enabled = False
        BtnBack10.Enabled = False

        Me.Refresh()

        'ページ移動中タグ
        ChangePage = True

        ' Images are cached before LayoutChange and PageRefresh because both draw from tmpImg.
        ImgCache()
        Screen.Visible = True

        ' LayoutChange runs only when the page being left and the page being entered have
        ' different PageLayout values.
        If PageLayout(tmp) <> PageLayout(Page) Then
            LayoutChange()
        End If

        PageRefresh()

        Bar.Panels.Item(0).Text = ""

    End Sub

    Private Sub BtnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBack.Click
        PageBack()
    End Sub

    Private Sub PageBack()
        '前のページへ
        If Page = 1 Then Exit Sub

        ' There is no page below 1. The button is already disabled there, and this guard covers
        ' any other caller.
        Page = Page - 1
        Bar.Panels.Item(0).Text = "ページ移動中..."

        BtnBack.Enabled = False
        BtnTop.Enabled = False

        BtnNext.Enabled = False
        BtnLast.Enabled = False

        BtnNextpage.Enabled = False
        BtnNext10.Enabled = False
        BtnLastpage.Enabled = False
        BtnBackpage.Enabled = False
        BtnToppage.Enabled = False
        BtnBack10.Enabled = False

        Me.Refresh()

        'ページ移動中タグ
        ChangePage = True


        ImgCache()

        Screen.Visible = True

        ' After stepping back, the page just left is Page + 1, so its layout is compared with the
        ' new page's.
        If PageLayout(Page) <> PageLayout(Page + 1) Then
            LayoutChange()
        End If

        PageRefresh()

        Bar.Panels.Item(0).Text = ""

    End Sub

    Private Sub BtnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNext.Click
        NextPage()
    End Sub

    Private Sub NextPage()

        ' 後のページに
        If Page = 50 Then Exit Sub

        ' Stepping past the last page creates a page. For example, with Page and MaxPage both 5,
        ' both become 6.
        Page = Page + 1
        Bar.Panels.Item(0).Text = "ページ移動中..."

        '後のページにあったら
        If MaxPage < Page Then MaxPage = Page

        BtnBack.Enabled = False
        BtnTop.Enabled = False

        BtnNext.Enabled = False
        BtnLast.Enabled = False

        BtnNextpage.Enabled = False
        BtnNext10.Enabled = False
        BtnLastpage.Enabled = False
        BtnBackpage.Enabled = False
        BtnToppage.Enabled = False
        BtnBack10.Enabled = False

        Me.Refresh()

        'ページ移動中タグ
        ChangePage = True

        ImgCache()

        Screen.Visible = True

        ' After stepping forward, the page just left is Page - 1.
        If PageLayout(Page) <> PageLayout(Page - 1) Then
            LayoutChange()
        End If
        PageRefresh()

        Bar.Panels.Item(0).Text = ""

    End Sub

    Private Sub BtnLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLast.Click
        LastPage()

    End Sub

    Private Sub LastPage()
        Dim tmp As Short

        '最終ページへ

        tmp = Page
        ' The old page is saved in tmp first, so the layout test compares it with MaxPage.
        Page = MaxPage
        Bar.Panels.Item(0).Text = "ページ移動中..."

        BtnBack.Enabled = False
        BtnTop.Enabled = False

        BtnNext.Enabled = False
        BtnLast.Enabled = False

        BtnNextpage.Enabled = False
        BtnNext10.Enabled = False
        BtnLastpage.Enabled = False
        BtnBackpage.Enabled = False
        BtnToppage.Enabled = False
        BtnBack10.Enabled = False

        Me.Refresh()

        ChangePage = True

        ImgCache()

        Screen.Visible = True

        If PageLayout(tmp) <> PageLayout(MaxPage) Then
            LayoutChange()
        End If
        PageRefresh()

        Bar.Panels.Item(0).Text = ""
    End Sub


    Private Sub PctPhoto1_DragDrop(ByVal sender As Object, _
                                    ByVal e As System.Windows.Forms.DragEventArgs) Handles PctPhoto1.DragDrop
        Dim Data As Object
        Dim a(0) As Object

        ' A path in Dragpath is used first and then cleared, so a later drop from outside the
        ' program reads the real drop data. Otherwise the first entry of the FileDrop list is
        ' used, and any other dropped files are ignored.
        If Not Dragpath = "" Then
            PreviewPath = Dragpath
            Dragpath = "" '初期化
        Else
            Data = e.Data.GetData(DataFormats.FileDrop)
            a(0) = 0
            ' Data is late-bound, and a(0) holds the index 0, so this reads element 0 of the
            ' dropped file list.
            PreviewPath = Data(a(0))

        End If

        btn_No = 0
        DragOpen()

    End Sub

    Private Sub PctPhoto1_DragEnter(ByVal sender As Object, _
                                ByVal e As System.Windows.Forms.DragEventArgs) Handles PctPhoto1.DragEnter
        ' Copy is allowed for a file list, or for a drag from the file list, which sets Dragpath.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        ElseIf Dragpath <> "" Then
            e.Effect = DragDropEffects.Copy
        End If

    End Sub

    Private Sub PctPhoto2_DragDrop(ByVal sender As Object, _
                                   ByVal e As System.Windows.Forms.DragEventArgs) Handles PctPhoto2.DragDrop

        Dim Data As Object
        Dim a(0) As Object

        If Not Dragpath = "" Then
            PreviewPath = Dragpath
            Dragpath = "" '初期化

        Else
            Data = e.Data.GetData(DataFormats.FileDrop)
            a(0) = 0
            PreviewPath = Data(a(0))

        End If

        btn_No = 1
        DragOpen()
    End Sub

    Private Sub PctPhoto2_DragEnter(ByVal sender As Object, _
                                    ByVal e As System.Windows.Forms.DragEventArgs) Handles PctPhoto2.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        ElseIf Dragpath <> "" Then
            e.Effect = DragDropEffects.Copy
        End If

    End Sub

    Private Sub PctPhoto3_DragDrop(ByVal sender As Object, _
                                    ByVal e As System.Windows.Forms.DragEventArgs) Handles PctPhoto3.DragDrop

        Dim Data As Object
        Dim a(0) As Object

        If Not Dragpath = "" Then
            PreviewPath = Dragpath
            Dragpath = "" '初期化

        Else
            Data = e.Data.GetData(DataFormats.FileDrop)
            a(0) = 0
            PreviewPath = Data(a(0))

        End If

        btn_No = 2
        DragOpen()
    End Sub

    Private Sub PctPhoto3_DragEnter(ByVal sender As Object, _
                                    ByVal e As System.Windows.Forms.DragEventArgs) Handles PctPhoto3.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        ElseIf Dragpath <> "" Then
            e.Effect = DragDropEffects.Copy
        End If

    End Sub

    ''' <summary>
    ''' Works like PhotoOpen but takes its path from PreviewPath. The turn count is reset and the
    ''' document marked changed only when the path differs, so dropping the same file again keeps
    ''' its rotation. Imgred and PageRefresh run in both cases.
    ''' </summary>
    Public Sub DragOpen()
        Dim tmp As MsgBoxResult
        ' The overwrite question appears only when the slot is occupied by a different path. A No
        ' answer leaves the slot and its turn count untouched.
        If Not FilePath(btn_No, Page) = "" And Not FilePath(btn_No, Page) = PreviewPath Then
            Activate()
            tmp = MsgBox("読み込み済みのイメージを上書きしてもよろしいですか？", MsgBoxStyle.YesNo Or MsgBoxStyle.Exclamation, "イメージ " & (btn_No + 1) & " 上書き確認")
            If tmp = MsgBoxResult.No Then Exit Sub
        End If

        '前と中身が異なる場合にはイメージ変更による状態保存必要
        If Not FilePath(btn_No, Page) = PreviewPath Then
            ChangeTag = "変更"
            ' A new photo starts unturned, as in PhotoOpen.
            PhotoTurn(btn_No, Page) = 0

            Me.Text = Reflection.Assembly.GetExecutingAssembly.GetName.Name & " - " & PathName & "  *"
        End If

        FilePath(btn_No, Page) = PreviewPath

        Imgred()
        PageRefresh()

    End Sub

    Private Sub ImgSizeY()
        Dim myImg As System.Drawing.Bitmap
        Dim Kakudai As Single

        ' Bitmap built from a file path keeps the file open until Dispose, which is why myImg is
        ' disposed once the scaled copy exists.
        myImg = New System.Drawing.Bitmap(FilePath(btn_No, Page))

        '回転するか否か
        Select Case PhotoTurn(btn_No, Page)
            Case 0
                myImg.RotateFlip(System.Drawing.RotateFlipType.RotateNoneFlipNone)
            Case 1
                myImg.RotateFlip(System.Drawing.RotateFlipType.Rotate90FlipNone)
            Case 2
                myImg.RotateFlip(System.Drawing.RotateFlipType.Rotate180FlipNone)
            Case 3
                myImg.RotateFlip(System.Drawing.RotateFlipType.Rotate270FlipNone)
        End Select

        ' Rotation comes before the ratio, so a count of 1 or 3 swaps width and height. A
        ' landscape photo turned once is sized as portrait.
        Kakudai = myImg.Width / myImg.Height

        ' The result fits a 280 by 208 box, and 1.33 is close to 280/208. A 4000x3000 photo gives
        ' a ratio near 1.333 and a size of 280 x 210. A 3000x4000 photo gives 0.75 and a size of
        ' 156 x 208. The Single sizes are converted to whole pixels when the Bitmap is made.
        If Kakudai >= 1.33 Then
            '横長
            tmpImg(btn_No) = New Bitmap(myImg, 280, 280 / Kakudai)
        Else
            '縦長
            tmpImg(btn_No) = New Bitmap(myImg, 208 * Kakudai, 208)
        End If

        myImg.Dispose()

    End Sub

    ''' <summary>
    ''' Mirrors ImgSizeY for a 208 wide by 280 tall box, with 0.74 close to 208/280. A 3000x4000
    ''' photo gives 0.75 and a size of 208 x 277, a 4000x3000 photo gives 208 x 156, and a 2000x4000
    ''' photo gives 0.5 and a size of 140 x 280.
    ''' </summary>
    Private Sub ImgSizeT()
        Dim myImg As System.Drawing.Bitmap
        Dim Kakudai As Single

        myImg = New System.Drawing.Bitmap(FilePath(btn_No, Page))

        '回転するか否か
        Select Case PhotoTurn(btn_No, Page)
            Case 0
                myImg.RotateFlip(System.Drawing.RotateFlipType.RotateNoneFlipNone)
            Case 1
                myImg.RotateFlip(System.Drawing.RotateFlipType.Rotate90FlipNone)
            Case 2
                myImg.RotateFlip(System.Drawing.RotateFlipType.Rotate180FlipNone)
            Case 3
                myImg.RotateFlip(System.Drawing.RotateFlipType.Rotate270FlipNone)
        End Select

        Kakudai = myImg.Width / myImg.Height

        If Kakudai >= 0.74 Then
            '横長
            tmpImg(btn_No) = New Bitmap(myImg, 208, 208 / Kakudai)
        Else
            '縦長
            tmpImg(btn_No) = New Bitmap(myImg, 280 * Kakudai, 280)
        End If

        ' Only the full-size bitmap is released here. The scaled copy stays in tmpImg for
        ' PageRefresh to show.
        myImg.Dispose()

    End Sub

End Class
