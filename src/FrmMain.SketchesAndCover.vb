' Resets the cover fields, lays out the text guide lines and up to three picture slots for the
' current page, loads images into thumbnails, copies the cover fields into preview labels, and
' marks the document as changed after edits. Per-page arrays such as TextLine, PageLayout, Mamezu,
' MamePath, MameTurn and MameSize are indexed by the form-level Page. The slot index lives in the
' form-level Btn_No, which must be set before MameImgred runs because that routine reads it.
' PreviewPath carries a path from the drag and double-click handlers into MameDragOpen or
' FrmPreview. Edits set ChangeTag to "変更" and add "  *" to the window title.
Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form


#Region " タイトル画面での処理 "

    ' 基本情報::初期状態に戻す
    Private Sub btnReset_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReset.Click
        ' Each assignment whose text differs from the current text raises that box's TextChanged
        ' handler, so a reset also marks the document changed and re-applies the length caps
        ' below.
        txtTitle2.Text = D_Title
        txtKouNo.Text = D_KouNo
        txtNendo.Text = D_Nendo
        txtKouName.Text = D_KouName
        txtKouKasyo.Text = D_KouKasyo
        txtKouAdd.Text = D_KouAdd
        txtKouki.Text = D_Kouki
        txtChaku.Text = D_Chaku
        txtShun.Text = D_Shun
        txtSekou.Text = D_Sekou
        txtNengo.Text = D_Nengo
    End Sub

#End Region

#Region " 文字入力画面での処理 "
    ' 文字枠を初期化
    Private Sub TextLayout()
        Dim I As Short

        ' Only rows 5 to 7 of the three guide sets are hidden here. Rows 0 to 4 are moved and
        ' shown again by whichever layout routine runs below.
        For I = 5 To 7
            Line1(I).Visible = False
            Line2(I).Visible = False
            Line3(I).Visible = False
            TxtLabel1(I).Visible = False
            TxtLabel2(I).Visible = False
            TxtLabel3(I).Visible = False
        Next

        ' Re-applies the unsaved marker to the title, so redrawing a page does not drop the "*".
        If ChangeTag = "変更" Then
            Me.Text = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name & " - " & PathName & "  *"
        End If

        ' PageLayout values 0 to 3 pick a routine. Any other value skips positioning, so rows 0 to
        ' 4 keep their last state.
        Select Case PageLayout(Page)
            Case 0 : TextLayout1()

            Case 1 : TextLayout2()

            Case 2 : TextLayout3()

            Case 3 : TextLayout4()
        End Select

    End Sub

    ' 文字枠　レイアウト
    '　レイアウト1：標準(写真1,2,3)
    Private Sub TextLayout1()
        Dim I As Short = 0
        Dim Add_Top As Short
        Dim Add_Space As Short
        Dim Top As Short

        ' 文字枠1
        Add_Top = 85 + (8 - TextLine(0, Page)) * 4
        ' With N = TextLine(0, Page), rows start 4 px lower per missing line and the gap shrinks
        ' to match, so the last row stays near 232. For N = 8 the tops are 85, 106 … 232. For N =
        ' 5 they start at 97 with a gap of CShort(33.75) = 34: 97, 131, 165, 199, 233. An N of 1
        ' makes the divisor zero, and converting the infinite quotient to Short throws.
        Add_Space = CShort((147 - (8 - TextLine(0, Page)) * 4) / (TextLine(0, Page) - 1))
        For Top = Add_Top To 233 Step Add_Space
            Line1(I).Top = Top
            Line1(I).Visible = True
            TxtLabel1(I).Top = Top - 17
            TxtLabel1(I).Visible = True
            I = I + 1
        Next

        ' 文字枠2
        I = 0
        ' The formula is the same as the first block, shifted down by 216 px, with the loop end at
        ' 449.
        Add_Top = 301 + (8 - TextLine(1, Page)) * 4
        Add_Space = CShort((147 - (8 - TextLine(1, Page)) * 4) / (TextLine(1, Page) - 1))
        For Top = Add_Top To 449 Step Add_Space
            Line2(I).Top = Top
            Line2(I).Visible = True
            TxtLabel2(I).Top = Top - 17
            TxtLabel2(I).Visible = True
            I = I + 1
        Next

        '文字枠3
        I = 0
        ' The third block is again 216 px lower, with its loop end at 665.
        Add_Top = 517 + (8 - TextLine(2, Page)) * 4
        Add_Space = CShort((147 - (8 - TextLine(2, Page)) * 4) / (TextLine(2, Page) - 1))
        For Top = Add_Top To 665 Step Add_Space
            Line3(I).Top = Top
            Line3(I).Visible = True
            TxtLabel3(I).Top = Top - 17
            TxtLabel3(I).Visible = True
            I = I + 1
        Next
    End Sub

    '　レイアウト2：写真1,2
    Private Sub TextLayout2()
        Dim I As Short = 0
        Dim Add_Top As Short
        Dim Add_Space As Short
        Dim Top As Short

        ' 文字枠1
        Add_Top = 122 + (8 - TextLine(0, Page)) * 4
        ' Layout 2 places two blocks only: 122 to 270 and 434 to 582. The third guide set is
        ' neither positioned nor shown here.
        Add_Space = CShort((147 - (8 - TextLine(0, Page)) * 4) / (TextLine(0, Page) - 1))
        For Top = Add_Top To 270 Step Add_Space
            Line1(I).Top = Top
            Line1(I).Visible = True
            TxtLabel1(I).Top = Top - 17
            TxtLabel1(I).Visible = True
            I = I + 1
        Next

        ' 文字枠2
        I = 0
        Add_Top = 434 + (8 - TextLine(1, Page)) * 4
        Add_Space = CShort((147 - (8 - TextLine(1, Page)) * 4) / (TextLine(1, Page) - 1))
        For Top = Add_Top To 582 Step Add_Space
            Line2(I).Top = Top
            Line2(I).Visible = True
            TxtLabel2(I).Top = Top - 17
            TxtLabel2(I).Visible = True
            I = I + 1
        Next

    End Sub

    '　レイアウト3：写真1,2
    Private Sub TextLayout3()
        Dim I As Short = 0
        Dim Add_Top As Short
        Dim Add_Space As Short
        Dim Top As Short

        ' 文字枠1
        Add_Top = 125 + (8 - TextLine(0, Page)) * 4
        ' Layout 3 is layout 2 with the first block starting 3 px lower, at 125 to 273.
        Add_Space = CShort((147 - (8 - TextLine(0, Page)) * 4) / (TextLine(0, Page) - 1))
        For Top = Add_Top To 273 Step Add_Space
            Line1(I).Top = Top
            Line1(I).Visible = True
            TxtLabel1(I).Top = Top - 17
            TxtLabel1(I).Visible = True
            I = I + 1
        Next

        ' 文字枠2
        I = 0
        Add_Top = 434 + (8 - TextLine(1, Page)) * 4
        Add_Space = CShort((147 - (8 - TextLine(1, Page)) * 4) / (TextLine(1, Page) - 1))
        For Top = Add_Top To 582 Step Add_Space
            Line2(I).Top = Top
            Line2(I).Visible = True
            TxtLabel2(I).Top = Top - 17
            TxtLabel2(I).Visible = True
            I = I + 1
        Next

    End Sub

    '　レイアウト4：写真1,2
    Private Sub TextLayout4()
        Dim I As Short = 0
        Dim Add_Top As Short
        Dim Add_Space As Short
        Dim Top As Short

        ' 文字枠1
        Add_Top = 122 + (8 - TextLine(0, Page)) * 4
        Add_Space = CShort((147 - (8 - TextLine(0, Page)) * 4) / (TextLine(0, Page) - 1))
        For Top = Add_Top To 270 Step Add_Space
            Line1(I).Top = Top
            Line1(I).Visible = True
            TxtLabel1(I).Top = Top - 17
            TxtLabel1(I).Visible = True
            I = I + 1
        Next

        ' 文字枠2
        I = 0
        ' Layout 4 moves the second block down to 477 to 625.
        Add_Top = 477 + (8 - TextLine(1, Page)) * 4
        Add_Space = CShort((147 - (8 - TextLine(1, Page)) * 4) / (TextLine(1, Page) - 1))
        For Top = Add_Top To 625 Step Add_Space
            Line2(I).Top = Top
            Line2(I).Visible = True
            TxtLabel2(I).Top = Top - 17
            TxtLabel2(I).Visible = True
            I = I + 1
        Next

    End Sub
#End Region

#Region " イメージ貼り付け画面での処理 "

    ' イメージ枠を初期化
    Private Sub MameChange()
        ' Positions and shows or hides the boxes first, then loads a thumbnail for each slot that
        ' has a path. Btn_No is set before each MameImgred call because that routine reads the
        ' slot from it.
        Select Case PageLayout(Page)
            Case 0 : MameLayout1()

            Case 1 : MameLayout2()

            Case 2 : MameLayout3()

            Case 3 : MameLayout4()
        End Select

        If MamePath(0, Page) <> "" Then
            Btn_No = 0
            MameImgred()
            ' If loading failed, MametmpImg(0) is Nothing, so the box is cleared rather than left
            ' showing an older picture.
            PctMame1.Image = MametmpImg(0)
            ' The "0,0" format groups digits in thousands with the current culture's separator, so
            ' 1234567 becomes 1,234,567. A file that failed to load has had its path cleared.
            If MamePath(0, Page) <> "" Then MameSize(0, Page) = Format(FileLen(MamePath(0, Page)), "0,0")
        Else
            ' An empty path clears the box. Visibility is set separately by the layout routine
            ' from Mamezu.
            PctMame1.Image = Nothing
        End If

        If MamePath(1, Page) <> "" Then
            Btn_No = 1
            MameImgred()
            PctMame2.Image = MametmpImg(1)
            ' Same pattern as slot 1: the size text is refreshed only while the path survives the
            ' load.
            If MamePath(1, Page) <> "" Then MameSize(1, Page) = Format(FileLen(MamePath(1, Page)), "0,0")
        Else
            PctMame2.Image = Nothing
        End If

        If MamePath(2, Page) <> "" Then
            Btn_No = 2
            MameImgred()
            PctMame3.Image = MametmpImg(2)
            If MamePath(2, Page) <> "" Then MameSize(2, Page) = Format(FileLen(MamePath(2, Page)), "0,0")
        Else
            PctMame3.Image = Nothing
        End If
    End Sub

    ' 写真枠　レイアウト
    '　レイアウト1：標準(写真1,2,3)
    Private Sub MameLayout1()
        ' A zero in Mamezu hides the slot. Otherwise the box is moved to fixed coordinates for
        ' this layout.
        If Mamezu(0, Page) = 0 Then
            PctMame1.Visible = False
        Else
            PctMame1.Top = 160
            PctMame1.Left = 253
            PctMame1.Visible = True
        End If

        If Mamezu(1, Page) = 0 Then
            PctMame2.Visible = False
        Else
            PctMame2.Top = 376
            PctMame2.Left = 253
            PctMame2.Visible = True
        End If

        If Mamezu(2, Page) = 0 Then
            PctMame3.Visible = False
        Else
            ' Slot 3 is shown without being moved, so it keeps whatever position it already has.
            PctMame3.Visible = True
        End If
    End Sub

    '　レイアウト2：写真1,2
    Private Sub MameLayout2()
        If Mamezu(0, Page) = 0 Then
            PctMame1.Visible = False
        Else
            PctMame1.Top = 248
            PctMame1.Left = 213
            PctMame1.Visible = True
        End If

        If Mamezu(1, Page) = 0 Then
            PctMame2.Visible = False
        Else
            PctMame2.Top = 560
            PctMame2.Left = 213
            PctMame2.Visible = True
        End If

        ' The two-picture layouts hide the third box whatever Mamezu(2, Page) holds.
        PctMame3.Visible = False
    End Sub

    '　レイアウト3：写真1,2
    Private Sub MameLayout3()
        If Mamezu(0, Page) = 0 Then
            PctMame1.Visible = False
        Else
            ' Layout 3 differs from layout 2 only in the first box, which is at top 200, left 253.
            PctMame1.Top = 200
            PctMame1.Left = 253
            PctMame1.Visible = True
        End If

        If Mamezu(1, Page) = 0 Then
            PctMame2.Visible = False
        Else
            PctMame2.Top = 560
            PctMame2.Left = 213
            PctMame2.Visible = True
        End If

        PctMame3.Visible = False
    End Sub

    '  レイアウト4：写真1,2
    Private Sub MameLayout4()
        If Mamezu(0, Page) = 0 Then
            PctMame1.Visible = False
        Else
            PctMame1.Top = 248
            PctMame1.Left = 213
            PctMame1.Visible = True
        End If

        If Mamezu(1, Page) = 0 Then
            PctMame2.Visible = False
        Else
            ' Layout 4 differs from layout 2 only in the second box, which is at top 552, left
            ' 253.
            PctMame2.Top = 552
            PctMame2.Left = 253
            PctMame2.Visible = True
        End If

        PctMame3.Visible = False
    End Sub

    ' ドラッグ＆ドロップイベント
    Private Sub PctMame1_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles PctMame1.DragDrop

        ' A non-empty Dragpath takes precedence over the dropped data. It is cleared so the next
        ' drop reads the file list. From a multi-file drop, only the first file is used.
        If Dragpath <> "" Then
            PreviewPath = Dragpath
            Dragpath = ""
        Else
            PreviewPath = e.Data.GetData(DataFormats.FileDrop)(0)
        End If

        Btn_No = 0
        MameDragOpen()
    End Sub

    Private Sub PctMame1_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles PctMame1.DragEnter
        ' Copy is allowed for a file drop or a pending Dragpath. Otherwise the effect stays at its
        ' default and the box refuses the drop.
        If e.Data.GetDataPresent(DataFormats.FileDrop) = True Then
            e.Effect = DragDropEffects.Copy
        ElseIf Dragpath <> "" Then
            e.Effect = DragDropEffects.Copy
        End If
    End Sub

    Private Sub PctMame2_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles PctMame2.DragDrop

        If Dragpath <> "" Then
            PreviewPath = Dragpath
            Dragpath = ""
        Else
            PreviewPath = e.Data.GetData(DataFormats.FileDrop)(0)
        End If

        Btn_No = 1
        MameDragOpen()
    End Sub

    Private Sub PctMame2_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles PctMame2.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) = True Then
            e.Effect = DragDropEffects.Copy
        ElseIf Dragpath <> "" Then
            e.Effect = DragDropEffects.Copy
        End If
    End Sub

    Private Sub PctMame3_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles PctMame3.DragDrop

        If Dragpath <> "" Then
            PreviewPath = Dragpath
            Dragpath = ""
        Else
            PreviewPath = e.Data.GetData(DataFormats.FileDrop)(0)
        End If

        Btn_No = 2
        MameDragOpen()
    End Sub

    Private Sub PctMame3_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles PctMame3.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) = True Then
            e.Effect = DragDropEffects.Copy
        ElseIf Dragpath <> "" Then
            e.Effect = DragDropEffects.Copy
        End If
    End Sub

    ' ドラッグ＆ドロップでのイメージファイル読み込み
    Public Sub MameDragOpen()

        ' Confirmation is asked only when the slot already holds a different path. Dropping the
        ' same file again skips both the prompt and the change flag, but the image is still
        ' reloaded. Me.Activate brings the window forward, since the drag may come from another
        ' application.
        If MamePath(Btn_No, Page) <> "" And MamePath(Btn_No, Page) <> PreviewPath Then
            Me.Activate()

            If MsgBox("読み込み済みのイメージを上書きしてもよろしいですか？", _
                    MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo, "イメージ " & Btn_No + 1 & " 上書き確認") = MsgBoxResult.No Then
                Exit Sub
            End If
        End If

        ' 変更タグ
        If MamePath(Btn_No, Page) <> PreviewPath Then
            ChangeTag = "変更"
            Me.Text = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name & " - " & PathName & "  *"
        End If

        ' The path is stored before loading. If MameImgred fails, it clears the path again, yet
        ' ChangeTag stays set.
        MamePath(Btn_No, Page) = PreviewPath

        MameImgred()
        PageRefresh()
    End Sub

    ' 全イメージの読み込み
    Private Sub MameImgCache()
        ' The form-level Btn_No serves as the loop counter, so it is left at 3 when the loop ends.
        ImgExist()

        For Btn_No = 0 To 2
            If MamePath(Btn_No, Page) <> "" Then
                MameImgred()
            End If
        Next

        FindCxl = False
    End Sub

    ''' <summary>
    ''' Loads MamePath(Btn_No, Page), rotates it by MameTurn quarter turns clockwise, and stores a
    ''' copy that fits 107 x 80 in MametmpImg(Btn_No).
    ''' </summary>
    Private Sub MameImgred()
        Try
            Dim Tmpimg As Bitmap
            Dim BaseRatio As Single

            ' イメージ読み込み
            Tmpimg = New Bitmap(MamePath(Btn_No, Page))

            ' 回転
            Select Case MameTurn(Btn_No, Page)
                Case 0 : Tmpimg.RotateFlip(RotateFlipType.RotateNoneFlipNone)
                Case 1 : Tmpimg.RotateFlip(RotateFlipType.Rotate90FlipNone)
                Case 2 : Tmpimg.RotateFlip(RotateFlipType.Rotate180FlipNone)
                Case 3 : Tmpimg.RotateFlip(RotateFlipType.Rotate270FlipNone)
            End Select

            ' 表示用に縮小
            BaseRatio = Tmpimg.Width / Tmpimg.Height() ' 縮小倍率
            If BaseRatio >= 1.33 Then
                MametmpImg(Btn_No) = New Bitmap(Tmpimg, 107, 107 / BaseRatio)
            Else
                MametmpImg(Btn_No) = New Bitmap(Tmpimg, 80 * BaseRatio, 80)
            End If

            ' データ破棄
            Tmpimg.Dispose()

        Catch ex As System.Exception
            Me.Activate()
            MsgBox("未対応の形式です。", MsgBoxStyle.Exclamation + MsgBoxStyle.MsgBoxSetForeground, "読み込みエラー")

            ' Any exception ends up here, not only an unreadable format. Clearing the path and the
            ' picture makes every caller treat the slot as empty.
            MamePath(Btn_No, Page) = ""
            MametmpImg(Btn_No) = Nothing
        End Try

    End Sub

    ' ビューワー表示
    Private Sub PctMame1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PctMame1.DoubleClick
        ' The path reaches the viewer through PreviewPath, which must be set before the dialog
        ' opens. The dialog is disposed explicitly, because a form closed after ShowDialog is only
        ' hidden. An empty slot ignores the double-click.
        If MamePath(0, Page) <> "" Then
            PreviewPath = MamePath(0, Page)
            Dim Viewer As New FrmPreview
            Viewer.ShowDialog()
            Viewer.Dispose()
        End If
    End Sub

    Private Sub PctMame2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PctMame2.DoubleClick
        If MamePath(1, Page) <> "" Then
            PreviewPath = MamePath(1, Page)
            Dim Viewer As New FrmPreview
            Viewer.ShowDialog()
            Viewer.Dispose()
        End If
    End Sub

    Private Sub PctMame3_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PctMame3.DoubleClick
        If MamePath(2, Page) <> "" Then
            PreviewPath = MamePath(2, Page)
            Dim Viewer As New FrmPreview
            Viewer.ShowDialog()
            Viewer.Dispose()
        End If
    End Sub
#End Region

#Region " プレビュー処理 "

    ''' <summary>
    ''' Copies the cover fields into their preview labels each time the tab control is clicked. The
    ''' title field is not copied. The era field feeds three labels.
    ''' </summary>
    Private Sub TabCon_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabCon.Click
        Me.L_KouNo.Text = txtKouNo.Text
        Me.L_Nendo.Text = txtNendo.Text
        Me.L_Chaku.Text = txtChaku.Text
        Me.L_KouAdd.Text = txtKouAdd.Text
        Me.L_KouKasyo.Text = txtKouKasyo.Text
        Me.L_Kouki.Text = txtKouki.Text
        Me.L_KouName.Text = txtKouName.Text

        'nengo
        Me.L_Nengo1.Text = txtNengo.Text
        Me.L_Nengo2.Text = txtNengo.Text
        Me.L_Nengo3.Text = txtNengo.Text

        Me.L_Sekou.Text = txtSekou.Text
        Me.L_Shun.Text = txtShun.Text

    End Sub

#End Region

#Region " その他　イベント "

    ''' <summary>
    ''' Setting Text inside its own handler raises TextChanged once more. On that second pass the
    ''' length is within the cap, so the recursion stops. This field keeps 8 characters, counted by
    ''' Len.
    ''' </summary>
    Private Sub txtTitle2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTitle2.TextChanged
        ChangeTag = "変更"

        ' ファイル名に変更箇所を記載
        Me.Text = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name & " - " & PathName & "  *"

        If Len(txtTitle2.Text) > 8 Then
            txtTitle2.Text = Microsoft.VisualBasic.Left(txtTitle2.Text, 8)
        End If

    End Sub

    Private Sub txtKouNo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtKouNo.TextChanged

        ChangeTag = "変更"

        ' ファイル名に変更箇所を記載
        Me.Text = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name & " - " & PathName & "  *"

        ' The work number is capped at 5 characters. The other fields below use the same
        ' mark-then-truncate pattern with their own caps.
        If Len(txtKouNo.Text) > 5 Then
            txtKouNo.Text = Microsoft.VisualBasic.Left(txtKouNo.Text, 5)
        End If

    End Sub

    Private Sub txtNendo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNendo.TextChanged
        ChangeTag = "変更"

        ' ファイル名に変更箇所を記載
        Me.Text = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name & " - " & PathName & "  *"

        ' The fiscal-year field keeps 2 characters, as the era field does further down.
        If Len(txtNendo.Text) > 2 Then
            txtNendo.Text = Microsoft.VisualBasic.Left(txtNendo.Text, 2)
        End If
    End Sub

    Private Sub txtKouName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtKouName.TextChanged
        ChangeTag = "変更"

        ' ファイル名に変更箇所を記載
        Me.Text = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name & " - " & PathName & "  *"

        If Len(txtKouName.Text) > 5 Then
            txtKouName.Text = Microsoft.VisualBasic.Left(txtKouName.Text, 5)
        End If
    End Sub

    Private Sub txtKouKasyo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtKouKasyo.TextChanged
        ChangeTag = "変更"

        ' ファイル名に変更箇所を記載
        Me.Text = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name & " - " & PathName & "  *"

        If Len(txtKouKasyo.Text) > 5 Then
            txtKouKasyo.Text = Microsoft.VisualBasic.Left(txtKouKasyo.Text, 5)
        End If
    End Sub

    Private Sub txtKouAdd_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtKouAdd.TextChanged
        ChangeTag = "変更"

        ' ファイル名に変更箇所を記載
        Me.Text = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name & " - " & PathName & "  *"

        If Len(txtKouAdd.Text) > 5 Then
            txtKouAdd.Text = Microsoft.VisualBasic.Left(txtKouAdd.Text, 5)
        End If
    End Sub

    Private Sub txtKouki_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtKouki.TextChanged
        ChangeTag = "変更"

        ' ファイル名に変更箇所を記載
        Me.Text = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name & " - " & PathName & "  *"

        If Len(txtKouki.Text) > 5 Then
            txtKouki.Text = Microsoft.VisualBasic.Left(txtKouki.Text, 5)
        End If
    End Sub

    Private Sub txtChaku_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtChaku.TextChanged
        ChangeTag = "変更"

        ' ファイル名に変更箇所を記載
        Me.Text = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name & " - " & PathName & "  *"

        If Len(txtChaku.Text) > 5 Then
            txtChaku.Text = Microsoft.VisualBasic.Left(txtChaku.Text, 5)
        End If
    End Sub

    Private Sub txtShun_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtShun.TextChanged
        ChangeTag = "変更"

        ' ファイル名に変更箇所を記載
        Me.Text = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name & " - " & PathName & "  *"

        If Len(txtShun.Text) > 5 Then
            txtShun.Text = Microsoft.VisualBasic.Left(txtShun.Text, 5)
        End If
    End Sub

    Private Sub txtSekou_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSekou.TextChanged
        ChangeTag = "変更"

        ' ファイル名に変更箇所を記載
        Me.Text = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name & " - " & PathName & "  *"

        If Len(txtSekou.Text) > 5 Then
            txtSekou.Text = Microsoft.VisualBasic.Left(txtSekou.Text, 5)
        End If
    End Sub

    Private Sub txtNengo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNengo.TextChanged
        ChangeTag = "変更"

        ' ファイル名に変更箇所を記載
        Me.Text = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name & " - " & PathName & "  *"

        If Len(txtNengo.Text) > 2 Then
            txtNengo.Text = Microsoft.VisualBasic.Left(txtNengo.Text, 2)
        End If

    End Sub

    ' 写真台帳にする
    Private Sub RdbPrintYes_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RdbPrintYes.CheckedChanged
        ' CheckedChanged fires when the button is unchecked as well as when it is checked, so
        ' either change marks the document as edited.
        ChangeTag = "変更"

        ' ファイル名に変更箇所を記載
        Me.Text = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name & " - " & PathName & "  *"
    End Sub

#End Region


End Class
