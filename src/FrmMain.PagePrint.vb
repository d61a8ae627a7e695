' Draws printed photo sheets in millimetres, one PrintPage call per sheet. Each page gets up to
' three photo frames with scaled and turned pictures, titles sized to fit, ruled text lines and
' optional small inset pictures, placed according to PageLayout(PrtPage). An A3 sheet carries two
' consecutive pages side by side, at horizontal offsets 0 and 200 mm; any other size carries one.
' PrtPage is read at entry and only advanced here, so the caller sets it and LastPrtPage before
' printing starts. tmpImg holds the scaled bitmaps of the half being drawn, and LblText1_0 serves
' as a width gauge for titles.
Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    '-印刷ドキュメントイベント-----------------------------------------------------------------------------------------------------
    Private Sub PrtDocPage_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrtDocPage.PrintPage
        ' From here on every coordinate, size and pen width is in millimetres. Font sizes stay in
        ' points, because the Font constructors used here take points by default.
        e.Graphics.PageUnit = System.Drawing.GraphicsUnit.Millimeter

        '印刷ペン設定
        Dim pen As New System.Drawing.Pen(System.Drawing.Color.Black, 0.1)
        ' t serves two loops: the ruled-line positions in mm, then the photo slot index. i walks
        ' the stored lines of one text block and is reset to 0 after each block. tFontSize and
        ' nWidth hold, per title slot, the point size and a 0 or 1 mm downward shift.
        Dim i As Int16, cFont As String, t As Int32, tFontSize(2) As Int16, tString As String, Xp As Single, Yp As Single, w As Single
        ' X is the horizontal offset of the half being drawn: 0 for the left or only page, 200 for
        ' the right page of an A3 sheet. Yn is the position of the first ruled line of a text
        ' block.
        Dim Yn As Int16, nWidth(2) As Int16, X As Int16

        ' Runs at most twice. X = 0 draws the current page and X = 200 draws the following page on
        ' the right half of an A3 sheet. The non-A3 path leaves through Exit For after the first
        ' pass, and the A3 path leaves through Exit Sub once no further page remains.
        For X = 0 To 200 Step 200
            ' A page counts as empty only when all three photo paths and all three text fields are
            ' empty strings. Inset paths and titles are not part of this test.
            tString = FilePath(0, PrtPage) & FilePath(1, PrtPage) & FilePath(2, PrtPage) & TextData(1, PrtPage) & TextData(2, PrtPage) & TextData(0, PrtPage)
            ' An empty last page is not drawn. The handler returns without setting HasMorePages,
            ' so printing ends; on the right half of an A3 sheet this leaves that side blank.
            If tString = "" And PrtPage = LastPrtPage Then Exit Sub

            '項目名-----------------------------------------------------------------------------------------------------------------------
            LblText1_0.Text = PhotoTitle(0, PrtPage)
            ' nWidth is cleared for each title before the test, so a shift from the previous half
            ' or page never carries over to a short title.
            nWidth(0) = 0
            ' LblText1_0 serves as a ruler: its Width after the title is set is taken as the
            ' title's width in pixels. Titles narrower than 275 print at 10 pt. Wider titles lose
            ' one point per 25 pixels, down to 1 pt, rounded to a whole point when stored in the
            ' Int16. Examples: 300 gives 9 pt and 325 gives 8 pt. Above 315 the title is also
            ' lowered 1 mm so the smaller text stays near its rule.
            If LblText1_0.Width < 275 Then
                tFontSize(0) = 10
            Else
                tFontSize(0) = Math.Max(10 - ((LblText1_0.Width - 275) / 25), 1)
                If LblText1_0.Width > 315 Then nWidth(0) = 1
            End If
            ' The same width test repeats for slots 1 and 2. Layouts 1 to 3 print only slots 0 and
            ' 1, so there tFontSize(2) is computed but not used.
            LblText1_0.Text = PhotoTitle(1, PrtPage)
            nWidth(1) = 0
            If LblText1_0.Width < 275 Then
                tFontSize(1) = 10
            Else
                tFontSize(1) = Math.Max(10 - ((LblText1_0.Width - 275) / 25), 1)
                If LblText1_0.Width > 315 Then nWidth(1) = 1
            End If
            LblText1_0.Text = PhotoTitle(2, PrtPage)
            nWidth(2) = 0
            If LblText1_0.Width < 275 Then
                tFontSize(2) = 10
            Else
                tFontSize(2) = Math.Max(10 - ((LblText1_0.Width - 275) / 25), 1)
                If LblText1_0.Width > 315 Then nWidth(2) = 1
            End If
            ' The gauge label is emptied once the three measurements are taken.
            LblText1_0.Text = ""

            ' PageLayout(PrtPage) picks one of four fixed arrangements. 0 stacks three landscape
            ' frames of 122 x 88 mm at a 91 mm pitch; 1 stacks two portrait frames of 88 x 122 mm
            ' at a 128 mm pitch; 2 puts a landscape frame above a portrait one; 3 puts a portrait
            ' frame above a landscape one. Any other value draws nothing for this half except the
            ' page number.
            Select Case PageLayout(PrtPage)
                Case 0
                    '基本２×３
                    cFont = D_TitleF
                    ' D_TitleK chooses the title style: 1 regular, 2 italic, 3 bold, 4 bold
                    ' italic. Any other value prints no titles. Each title starts at 139 mm
                    ' across, about 5 mm above its rule, and is lowered by nWidth when it was
                    ' shrunk.
                    Select Case D_TitleK
                        Case 1
                            e.Graphics.DrawString(PhotoTitle(0, PrtPage), New Font(cFont, CSng(tFontSize(0)), System.Drawing.FontStyle.Regular), System.Drawing.Brushes.Black, 139 + X, 12 + nWidth(0))
                            e.Graphics.DrawString(PhotoTitle(1, PrtPage), New Font(cFont, CSng(tFontSize(1)), System.Drawing.FontStyle.Regular), System.Drawing.Brushes.Black, 139 + X, 103 + nWidth(1))
                            e.Graphics.DrawString(PhotoTitle(2, PrtPage), New Font(cFont, CSng(tFontSize(2)), System.Drawing.FontStyle.Regular), System.Drawing.Brushes.Black, 139 + X, 194 + nWidth(2))
                        Case 2
                            e.Graphics.DrawString(PhotoTitle(0, PrtPage), New Font(cFont, CSng(tFontSize(0)), System.Drawing.FontStyle.Italic), System.Drawing.Brushes.Black, 139 + X, 12 + nWidth(0))
                            e.Graphics.DrawString(PhotoTitle(1, PrtPage), New Font(cFont, CSng(tFontSize(1)), System.Drawing.FontStyle.Italic), System.Drawing.Brushes.Black, 139 + X, 103 + nWidth(1))
                            e.Graphics.DrawString(PhotoTitle(2, PrtPage), New Font(cFont, CSng(tFontSize(2)), System.Drawing.FontStyle.Italic), System.Drawing.Brushes.Black, 139 + X, 194 + nWidth(2))
                        Case 3
                            e.Graphics.DrawString(PhotoTitle(0, PrtPage), New Font(cFont, CSng(tFontSize(0)), System.Drawing.FontStyle.Bold), System.Drawing.Brushes.Black, 139 + X, 12 + nWidth(0))
                            e.Graphics.DrawString(PhotoTitle(1, PrtPage), New Font(cFont, CSng(tFontSize(1)), System.Drawing.FontStyle.Bold), System.Drawing.Brushes.Black, 139 + X, 103 + nWidth(1))
                            e.Graphics.DrawString(PhotoTitle(2, PrtPage), New Font(cFont, CSng(tFontSize(2)), System.Drawing.FontStyle.Bold), System.Drawing.Brushes.Black, 139 + X, 194 + nWidth(2))
                        Case 4
                            e.Graphics.DrawString(PhotoTitle(0, PrtPage), New Font(cFont, CSng(tFontSize(0)), System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.Brushes.Black, 139 + X, 12 + nWidth(0))
                            e.Graphics.DrawString(PhotoTitle(1, PrtPage), New Font(cFont, CSng(tFontSize(1)), System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.Brushes.Black, 139 + X, 103 + nWidth(1))
                            e.Graphics.DrawString(PhotoTitle(2, PrtPage), New Font(cFont, CSng(tFontSize(2)), System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.Brushes.Black, 139 + X, 194 + nWidth(2))
                    End Select

                    ' The rule pen follows D_TextLine. 0 gives a white pen of width 0, which
                    ' leaves no visible mark on white paper, and each step adds 0.2 mm, so 3 gives
                    ' a 0.6 mm black line. This pen draws the title rules and then every ruled
                    ' text line.
                    If D_TextLine = 0 Then
                        '罫線(上)白色を設定する
                        pen.Color = System.Drawing.Color.White
                    Else
                        '罫線(上)黒色を設定する
                        pen.Color = System.Drawing.Color.Black
                    End If
                    '罫線(上)線の種類を設定する（前段で定義済み）
                    pen.Width = D_TextLine * 0.2
                    '点線を設定する
                    Select Case D_TextStyle
                        ' D_TextStyle values 1 to 4 map to solid, dotted, dashed and dash-dot. Any
                        ' other value keeps the pen's current dash style: the solid default on
                        ' first use, and afterwards whatever the previous setting left.
                        Case 1
                            pen.DashStyle = System.Drawing.Drawing2D.DashStyle.Solid
                        Case 2
                            pen.DashStyle = System.Drawing.Drawing2D.DashStyle.Dot
                        Case 3
                            pen.DashStyle = System.Drawing.Drawing2D.DashStyle.Dash
                        Case 4
                            pen.DashStyle = System.Drawing.Drawing2D.DashStyle.DashDot
                    End Select
                    '罫線（上）を引く
                    e.Graphics.DrawLine(pen, 139 + X, 17, 198 + X, 17)
                    '罫線（中）を引く
                    e.Graphics.DrawLine(pen, 139 + X, 108, 198 + X, 108)
                    '罫線（下）を引く
                    e.Graphics.DrawLine(pen, 139 + X, 199, 198 + X, 199)

                    '工事写真用文字タイトル（上）
                    cFont = D_TextF
                    ' Text block under the first title. Yp starts as the lowest line position, 84
                    ' mm, or 65 mm when Mamezu(0) is 1, so the lines stop above the inset box that
                    ' begins at 61 mm.
                    Yp = 84
                    If Mamezu(0, PrtPage) = 1 Then Yp = 65
                    ' The first line moves down 1 mm for each line fewer than 8 in TextLine, and
                    ' up 5 mm when the inset is shown.
                    Yn = 28 - (Mamezu(0, PrtPage) * 5) + (8 - TextLine(0, PrtPage))
                    ' w spreads TextLine lines between the first and last positions. Because t is
                    ' an Int32, the For statement rounds w to whole millimetres. Example with 8
                    ' lines and no inset: w = 54 / 7 = 7.71, step 8, lines at 28, 36 … 84, eight
                    ' in all. With 6 lines: Yn = 30, w = 52 / 5 = 10.4, step 10, lines at 30 … 80,
                    ' six in all.
                    w = ((Yp - 30 - (8 - TextLine(0, PrtPage))) / (TextLine(0, PrtPage) - 1))
                    ' The end bound also moves up 5 mm when the inset is shown. Example with 8
                    ' lines and the inset: Yp = 65, Yn = 23, w = 35 / 7 = 5, end 60, lines at 23,
                    ' 28 … 58, again eight.
                    Yp = Yp - (Mamezu(0, PrtPage) * 5)
                    ' Each pass rules one line across 139 to 198 mm and writes the i-th stored
                    ' line of slot 0 above it.
                    For t = Yn To Yp Step w
                        e.Graphics.DrawLine(pen, 139 + X, t, 198 + X, t)
                        ' The text sits 5 mm above its rule, or 4 mm when the inset is shown, at a
                        ' fixed 10 pt in D_TextF.
                        e.Graphics.DrawString(TextTmp(i, 0, PrtPage), New Font(cFont, 10), System.Drawing.Brushes.Black, 139 + X, t - 5 + Mamezu(0, PrtPage))
                        i = i + 1
                    Next
                    ' i is cleared so the next block starts from its own first stored line.
                    i = 0
                    '工事写真用文字タイトル（中）
                    Yp = 175
                    ' The second block uses the same formula shifted 91 mm down, the frame pitch
                    ' of this layout: 175 vs 84, 119 vs 28, 121 vs 30, and the inset limit 156 vs
                    ' 65.
                    If Mamezu(1, PrtPage) = 1 Then Yp = 156
                    Yn = 119 - (Mamezu(1, PrtPage) * 5) + (8 - TextLine(1, PrtPage))
                    w = ((Yp - 121 - (8 - TextLine(1, PrtPage))) / (TextLine(1, PrtPage) - 1))
                    Yp = Yp - (Mamezu(1, PrtPage) * 5)
                    For t = Yn To Yp Step w
                        e.Graphics.DrawLine(pen, 139 + X, t, 198 + X, t)
                        e.Graphics.DrawString(TextTmp(i, 1, PrtPage), New Font(cFont, 10), System.Drawing.Brushes.Black, 139 + X, t - 5 + Mamezu(1, PrtPage))
                        i = i + 1
                    Next
                    i = 0
                    '工事写真用文字タイトル（下）
                    Yp = 266
                    ' The third block sits a further 91 mm down: 266, 210 and 212, with the inset
                    ' limit at 247.
                    If Mamezu(2, PrtPage) = 1 Then Yp = 247
                    Yn = 210 - (Mamezu(2, PrtPage) * 5) + (8 - TextLine(2, PrtPage))
                    w = ((Yp - 212 - (8 - TextLine(2, PrtPage))) / (TextLine(2, PrtPage) - 1))
                    Yp = Yp - (Mamezu(2, PrtPage) * 5)
                    For t = Yn To Yp Step w
                        e.Graphics.DrawLine(pen, 139 + X, t, 198 + X, t)
                        e.Graphics.DrawString(TextTmp(i, 2, PrtPage), New Font(cFont, 10), System.Drawing.Brushes.Black, 139 + X, t - 5 + Mamezu(2, PrtPage))
                        i = i + 1
                    Next
                    i = 0

                    ' From here on, any statement that fails, such as opening a photo file that
                    ' cannot be read, is skipped by the Resume Next at ErrOut1, and drawing
                    ' carries on with the next statement. The handler stays in force for the rest
                    ' of the procedure, including the right half of an A3 sheet. tmpImg is cleared
                    ' before each load, so a file that cannot be read leaves its box empty rather
                    ' than drawing the picture held before.
                    On Error GoTo ErrOut1
                    '写真の印刷
                    For t = 0 To 2
                        '枠線設定------------------------------------------------------------------------------------------------------------------------
                        If D_PhotoLine = 0 Then
                            '罫線(上)白色を設定する
                            pen.Color = System.Drawing.Color.White
                        Else
                            '罫線(上)黒色を設定する
                            pen.Color = System.Drawing.Color.Black
                        End If
                        '罫線(上)線の種類を設定する（前段で定義済み）
                        pen.Width = D_PhotoLine * 0.2
                        ' The frame pen follows D_PhotoLine and D_PhotoStyle in the same way the
                        ' rule pen follows D_TextLine and D_TextStyle. The settings do not change
                        ' inside the loop, so every frame is drawn alike, and the pen keeps them
                        ' afterwards for the inset boxes.
                        Select Case D_PhotoStyle
                            Case 1
                                '点線を設定する
                                pen.DashStyle = System.Drawing.Drawing2D.DashStyle.Solid
                            Case 2
                                '点線を設定する
                                pen.DashStyle = System.Drawing.Drawing2D.DashStyle.Dot
                            Case 3
                                '点線を設定する
                                pen.DashStyle = System.Drawing.Drawing2D.DashStyle.Dash
                            Case 4
                                '点線を設定する
                                pen.DashStyle = System.Drawing.Drawing2D.DashStyle.DashDot
                        End Select
                        '長方形を描画する(ペン,左上のX座標,左上のY座標,幅,高さ)
                        e.Graphics.DrawRectangle(pen, 14 + X, 5 + (t * 91), 122, 88)
                        ' Frame t spans 14 to 136 mm across and 5 + 91t to 93 + 91t mm down. A
                        ' non-empty path fills it with the photo. An empty path prints the
                        ' D_Yohaku text in 12 pt dim gray in D_TextF, the font last put in cFont,
                        ' when D_Blank is True; otherwise the frame stays empty.
                        If FilePath(t, PrtPage) <> "" Then
                            '写真の表示
                            tmpImg(t) = Nothing
                            ' The file is opened only to make a reduced copy, and it is disposed
                            ' right after copying.
                            Dim bmptmp As New Bitmap(FilePath(t, PrtPage))
                            ' The copy is 800 pixels wide, with its height scaled to keep the
                            ' aspect ratio and rounded to whole pixels. Example: 4000 x 3000
                            ' becomes 800 x 600.
                            tmpImg(t) = New Bitmap(bmptmp, 800, 800 / (bmptmp.Width / bmptmp.Height))
                            bmptmp.Dispose()
                            '角度が入っていた場合の処理
                            Select Case PhotoTurn(t, PrtPage)
                                ' PhotoTurn turns the copy clockwise in quarter turns, 0 to 3;
                                ' other values leave it as loaded. A 90 or 270 degree turn swaps
                                ' width and height, which is why the ratio below is read after
                                ' turning.
                                Case 0
                                    tmpImg(t).RotateFlip(RotateFlipType.RotateNoneFlipNone)  ' 回転しない
                                Case 1
                                    tmpImg(t).RotateFlip(RotateFlipType.Rotate90FlipNone)  ' 時計回り90度
                                Case 2
                                    tmpImg(t).RotateFlip(RotateFlipType.Rotate180FlipNone)  ' 時計回り180度
                                Case 3
                                    tmpImg(t).RotateFlip(RotateFlipType.Rotate270FlipNone)  ' 時計回り270度 
                            End Select

                            '写真(左上X, 左上Y)
                            Dim vRate As Single
                            ' vRate is width over height after turning. At 1.33 or more the
                            ' picture fills the 120 mm width, with its height shrunk by 0.955;
                            ' below 1.33 it is fitted to an 86 mm height. Example: 800 x 600 gives
                            ' 1.333, so 120 x 85.9 mm; the same picture turned to 600 x 800 gives
                            ' 0.75, so 67.5 x 86 mm.
                            vRate = (tmpImg(t).Width / tmpImg(t).Height)
                            If (vRate >= 1.33) Then
                                Xp = (120)       ' 幅設定
                                Yp = (Xp / vRate) * 0.955
                            Else
                                Xp = (90 * vRate)
                                Yp = (86)
                            End If
                            ' The picture is centred at 75 mm across and 49 + 91t mm down, the
                            ' centre of frame t, by taking half its size off the 60 and 43 mm
                            ' half-extents measured from just inside the frame edge.
                            e.Graphics.DrawImage(New Bitmap(tmpImg(t)), 15 + X + (60 - (Xp / 2)), 6 + (t * 91) + (43 - (Yp / 2)), Xp, Yp)
                        ElseIf D_Blank = True Then
                            '写真(左上X, 左上Y)
                            e.Graphics.DrawString(D_Yohaku, New Font(cFont, 12), System.Drawing.Brushes.DimGray, 68 + X, 46 + (t * 91))
                        End If
                    Next
                    ' The inset boxes follow. Mamezu(t) = 1 on its own draws the 46 x 32 mm box at
                    ' 145 mm across and 61 + 91t mm down with the frame pen. A picture goes in
                    ' only when MamePath(t) is also set, and it overwrites tmpImg(t), which held
                    ' the main photo already drawn.
                    On Error GoTo ErrOut1
                    For t = 0 To 2
                        If Mamezu(t, PrtPage) = 1 Then e.Graphics.DrawRectangle(pen, 145 + X, 61 + (t * 91), 46, 32)
                        If MamePath(t, PrtPage) <> "" And Mamezu(t, PrtPage) = 1 Then
                            '写真の表示
                            tmpImg(t) = Nothing
                            Dim bmptmp As New Bitmap(MamePath(t, PrtPage))
                            ' Insets are reduced to 640 pixels wide, keeping their ratio, before
                            ' MameTurn turns them in quarter turns as for the main photos.
                            tmpImg(t) = New Bitmap(bmptmp, 640, 640 / (bmptmp.Width / bmptmp.Height))
                            bmptmp.Dispose()
                            '角度が入っていた場合の処理
                            Select Case MameTurn(t, PrtPage)
                                Case 0
                                    tmpImg(t).RotateFlip(RotateFlipType.RotateNoneFlipNone)  ' 回転しない
                                Case 1
                                    tmpImg(t).RotateFlip(RotateFlipType.Rotate90FlipNone)  ' 時計回り90度
                                Case 2
                                    tmpImg(t).RotateFlip(RotateFlipType.Rotate180FlipNone)  ' 時計回り180度
                                Case 3
                                    tmpImg(t).RotateFlip(RotateFlipType.Rotate270FlipNone)  ' 時計回り270度 
                            End Select
                            '写真(左上X, 左上Y)
                            Dim vRate As Single
                            ' Inset fitting: pictures with a ratio of 1.33 or more take a 44.5 mm
                            ' width, with the height scaled and shrunk by 0.93; others take a 31
                            ' mm height. Example: 640 x 480 gives 44.5 x 31.0 mm, and turned to
                            ' 480 x 640 it gives 23.25 x 31 mm.
                            vRate = (tmpImg(t).Width / tmpImg(t).Height)
                            If (vRate >= 1.33) Then
                                Xp = (44.5)
                                Yp = (Xp / vRate) * 0.93
                            Else
                                Xp = (31 * vRate)
                                Yp = (31)
                            End If
                            ' The inset is centred at 168 mm across and 77 + 91t mm down, the
                            ' centre of its box.
                            e.Graphics.DrawImage(New Bitmap(tmpImg(t)), 146 + X + (22 - (Xp / 2)), 61 + (t * 91) + (16 - (Yp / 2)), Xp, Yp)
                        End If
                    Next
                ' Layout 1 has two portrait frames spanning 30 to 118 mm across, starting 16 +
                ' 128t mm down. Its titles at 39 and 167 mm are 128 mm apart, like the frames.
                Case 1
                    '４段２分割
                    cFont = D_TitleF
                    ' Only title slots 0 and 1 are printed in this layout.
                    Select Case D_TitleK
                        Case 1
                            e.Graphics.DrawString(PhotoTitle(0, PrtPage), New Font(cFont, CSng(tFontSize(0)), System.Drawing.FontStyle.Regular), System.Drawing.Brushes.Black, 139 + X, 39 + nWidth(0))
                            e.Graphics.DrawString(PhotoTitle(1, PrtPage), New Font(cFont, CSng(tFontSize(1)), System.Drawing.FontStyle.Regular), System.Drawing.Brushes.Black, 139 + X, 167 + nWidth(1))
                        Case 2
                            e.Graphics.DrawString(PhotoTitle(0, PrtPage), New Font(cFont, CSng(tFontSize(0)), System.Drawing.FontStyle.Italic), System.Drawing.Brushes.Black, 139 + X, 39 + nWidth(0))
                            e.Graphics.DrawString(PhotoTitle(1, PrtPage), New Font(cFont, CSng(tFontSize(1)), System.Drawing.FontStyle.Italic), System.Drawing.Brushes.Black, 139 + X, 167 + nWidth(1))
                        Case 3
                            e.Graphics.DrawString(PhotoTitle(0, PrtPage), New Font(cFont, CSng(tFontSize(0)), System.Drawing.FontStyle.Bold), System.Drawing.Brushes.Black, 139 + X, 39 + nWidth(0))
                            e.Graphics.DrawString(PhotoTitle(1, PrtPage), New Font(cFont, CSng(tFontSize(1)), System.Drawing.FontStyle.Bold), System.Drawing.Brushes.Black, 139 + X, 167 + nWidth(1))
                        Case 4
                            e.Graphics.DrawString(PhotoTitle(0, PrtPage), New Font(cFont, CSng(tFontSize(0)), System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.Brushes.Black, 139 + X, 39 + nWidth(0))
                            e.Graphics.DrawString(PhotoTitle(1, PrtPage), New Font(cFont, CSng(tFontSize(1)), System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.Brushes.Black, 139 + X, 167 + nWidth(1))
                    End Select

                    ' The rule pen is set as in layout 0, and only two rules are drawn, at 44 and
                    ' 172 mm.
                    If D_TextLine = 0 Then
                        '罫線(上)白色を設定する
                        pen.Color = System.Drawing.Color.White
                    Else
                        '罫線(上)黒色を設定する
                        pen.Color = System.Drawing.Color.Black
                    End If
                    '罫線(上)線の種類を設定する（前段で定義済み）
                    pen.Width = D_TextLine * 0.2
                    '点線を設定する
                    Select Case D_TextStyle
                        Case 1
                            pen.DashStyle = System.Drawing.Drawing2D.DashStyle.Solid
                        Case 2
                            pen.DashStyle = System.Drawing.Drawing2D.DashStyle.Dot
                        Case 3
                            pen.DashStyle = System.Drawing.Drawing2D.DashStyle.Dash
                        Case 4
                            pen.DashStyle = System.Drawing.Drawing2D.DashStyle.DashDot
                    End Select
                    '罫線（上）を引く
                    e.Graphics.DrawLine(pen, 139 + X, 44, 198 + X, 44)
                    '罫線（中）を引く
                    e.Graphics.DrawLine(pen, 139 + X, 172, 198 + X, 172)

                    '工事写真用文字タイトル（上）
                    cFont = D_TextF
                    ' The first text block uses the layout-0 formula moved 27 mm down: 111, 55 and
                    ' 57, with the inset limit at 92.
                    Yp = 111
                    If Mamezu(0, PrtPage) = 1 Then Yp = 92
                    Yn = 55 - (Mamezu(0, PrtPage) * 5) + (8 - TextLine(0, PrtPage))
                    w = ((Yp - 57 - (8 - TextLine(0, PrtPage))) / (TextLine(0, PrtPage) - 1))
                    Yp = Yp - (Mamezu(0, PrtPage) * 5)
                    For t = Yn To Yp Step w
                        e.Graphics.DrawLine(pen, 139 + X, t, 198 + X, t)
                        e.Graphics.DrawString(TextTmp(i, 0, PrtPage), New Font(cFont, 10), System.Drawing.Brushes.Black, 139 + X, t - 5 + Mamezu(0, PrtPage))
                        i = i + 1
                    Next
                    i = 0
                    '工事写真用文字タイトル（中）
                    Yp = 239
                    ' The second block lies 128 mm below the first (239, 183, 185, inset limit
                    ' 220), matching the frame pitch.
                    If Mamezu(1, PrtPage) = 1 Then Yp = 220
                    Yn = 183 - (Mamezu(1, PrtPage) * 5) + (8 - TextLine(1, PrtPage))
                    w = ((Yp - 185 - (8 - TextLine(1, PrtPage))) / (TextLine(1, PrtPage) - 1))
                    Yp = Yp - (Mamezu(1, PrtPage) * 5)
                    For t = Yn To Yp Step w
                        e.Graphics.DrawLine(pen, 139 + X, t, 198 + X, t)
                        e.Graphics.DrawString(TextTmp(i, 1, PrtPage), New Font(cFont, 10), System.Drawing.Brushes.Black, 139 + X, t - 5 + Mamezu(1, PrtPage))
                        i = i + 1
                    Next
                    i = 0

                    ' This puts the Resume Next handler in force for this layout's photos, as in
                    ' layout 0.
                    On Error GoTo ErrOut1
                    '写真の印刷
                    For t = 0 To 1
                        '枠線設定------------------------------------------------------------------------------------------------------------------------
                        If D_PhotoLine = 0 Then
                            '罫線(上)白色を設定する
                            pen.Color = System.Drawing.Color.White
                        Else
                            '罫線(上)黒色を設定する
                            pen.Color = System.Drawing.Color.Black
                        End If
                        '罫線(上)線の種類を設定する（前段で定義済み）
                        pen.Width = D_PhotoLine * 0.2
                        ' Frame pen settings are the same as in layout 0.
                        Select Case D_PhotoStyle
                            Case 1
                                '点線を設定する
                                pen.DashStyle = System.Drawing.Drawing2D.DashStyle.Solid
                            Case 2
                                '点線を設定する
                                pen.DashStyle = System.Drawing.Drawing2D.DashStyle.Dot
                            Case 3
                                '点線を設定する
                                pen.DashStyle = System.Drawing.Drawing2D.DashStyle.Dash
                            Case 4
                                '点線を設定する
                                pen.DashStyle = System.Drawing.Drawing2D.DashStyle.DashDot
                        End Select
                        '長方形を描画する(ペン,左上のX座標,左上のY座標,幅,高さ)
                        e.Graphics.DrawRectangle(pen, 30 + X, 16 + (t * 128), 88, 122)
                        ' Portrait frame t spans 30 to 118 mm across and 16 + 128t to 138 + 128t
                        ' mm down. When the frame is empty and D_Blank is True, the D_Yohaku text
                        ' goes at 73 + 128t mm.
                        If FilePath(t, PrtPage) <> "" Then
                            '写真の表示
                            tmpImg(t) = Nothing
                            Dim bmptmp As New Bitmap(FilePath(t, PrtPage))
                            ' The same 800-pixel reduction as in layout 0, before the quarter
                            ' turns from PhotoTurn.
                            tmpImg(t) = New Bitmap(bmptmp, 800, 800 / (bmptmp.Width / bmptmp.Height))
                            bmptmp.Dispose()
                            '角度が入っていた場合の処理
                            Select Case PhotoTurn(t, PrtPage)
                                Case 0
                                    tmpImg(t).RotateFlip(RotateFlipType.RotateNoneFlipNone)  ' 回転しない
                                Case 1
                                    tmpImg(t).RotateFlip(RotateFlipType.Rotate90FlipNone)  ' 時計回り90度
                                Case 2
                                    tmpImg(t).RotateFlip(RotateFlipType.Rotate180FlipNone)  ' 時計回り180度
                                Case 3
                                    tmpImg(t).RotateFlip(RotateFlipType.Rotate270FlipNone)  ' 時計回り270度 
                            End Select
                            '写真(左上X, 左上Y)
                            Dim vRate As Single
                            ' Portrait fitting: at a ratio of 0.75 or more the picture takes an 86
                            ' mm width and a 90 / vRate height; narrower pictures take a 120 mm
                            ' height and 0.955 of the matching width. Example: a 4000 x 3000 photo
                            ' turned 90 degrees is 600 x 800, ratio 0.75, so 86 x 120 mm; left
                            ' unturned it is 86 x 67.5 mm.
                            vRate = (tmpImg(t).Width / tmpImg(t).Height)
                            If (vRate >= 0.75) Then
                                Xp = (86)       ' 幅設定
                                Yp = 90 / vRate
                            Else
                                Xp = (120 * vRate) * 0.955
                                Yp = (120)
                            End If
                            ' The picture is centred at 74 mm across and 77 + 128t mm down, the
                            ' centre of the portrait frame.
                            e.Graphics.DrawImage(New Bitmap(tmpImg(t)), 31 + X + (43 - (Xp / 2)), 17 + (t * 128) + (60 - (Yp / 2)), Xp, Yp)
                        ElseIf D_Blank = True Then
                            '写真(左上X, 左上Y)
                            e.Graphics.DrawString(D_Yohaku, New Font(cFont, 12), System.Drawing.Brushes.DimGray, 68 + X, 73 + (t * 128))
                        End If
                    Next
                    ' Inset boxes for layout 1 sit at 88 + 128t mm, just below where a block
                    ' shortened for the inset ends.
                    On Error GoTo ErrOut1
                    For t = 0 To 1
                        If Mamezu(t, PrtPage) = 1 Then e.Graphics.DrawRectangle(pen, 145 + X, 88 + (t * 128), 46, 32)
                        If MamePath(t, PrtPage) <> "" And Mamezu(t, PrtPage) = 1 Then
                            '写真の表示
                            tmpImg(t) = Nothing
                            Dim bmptmp As New Bitmap(MamePath(t, PrtPage))
                            tmpImg(t) = New Bitmap(bmptmp, 640, 640 / (bmptmp.Width / bmptmp.Height))
                            bmptmp.Dispose()
                            '角度が入っていた場合の処理
                            Select Case MameTurn(t, PrtPage)
                                Case 0
                                    tmpImg(t).RotateFlip(RotateFlipType.RotateNoneFlipNone)  ' 回転しない
                                Case 1
                                    tmpImg(t).RotateFlip(RotateFlipType.Rotate90FlipNone)  ' 時計回り90度
                                Case 2
                                    tmpImg(t).RotateFlip(RotateFlipType.Rotate180FlipNone)  ' 時計回り180度
                                Case 3
                                    tmpImg(t).RotateFlip(RotateFlipType.Rotate270FlipNone)  ' 時計回り270度 
                            End Select
                            '写真(左上X, 左上Y)
                            Dim vRate As Single
                            ' Inset fitting is the same as in layout 0; the picture is centred at
                            ' 168 mm across and 104 + 128t mm down.
                            vRate = (tmpImg(t).Width / tmpImg(t).Height)
                            If (vRate >= 1.33) Then
                                Xp = (44.5)
                                Yp = (Xp / vRate) * 0.93
                            Else
                                Xp = (31 * vRate)
                                Yp = (31)
                            End If
                            e.Graphics.DrawImage(New Bitmap(tmpImg(t)), 146 + X + (22 - (Xp / 2)), 88 + (t * 128) + (16 - (Yp / 2)), Xp, Yp)
                        End If
                    Next
                ' Layout 2 has a landscape frame on top at 14, 15 (122 x 88) and a portrait frame
                ' below at 30, 144 (88 x 122). Titles sit at 22 and 167 mm, each 5 mm above its
                ' rule.
                Case 2
                    '２２段
                    cFont = D_TitleF
                    Select Case D_TitleK
                        Case 1
                            e.Graphics.DrawString(PhotoTitle(0, PrtPage), New Font(cFont, CSng(tFontSize(0)), System.Drawing.FontStyle.Regular), System.Drawing.Brushes.Black, 139 + X, 22 + nWidth(0))
                            e.Graphics.DrawString(PhotoTitle(1, PrtPage), New Font(cFont, CSng(tFontSize(1)), System.Drawing.FontStyle.Regular), System.Drawing.Brushes.Black, 139 + X, 167 + nWidth(1))
                        Case 2
                            e.Graphics.DrawString(PhotoTitle(0, PrtPage), New Font(cFont, CSng(tFontSize(0)), System.Drawing.FontStyle.Italic), System.Drawing.Brushes.Black, 139 + X, 22 + nWidth(0))
                            e.Graphics.DrawString(PhotoTitle(1, PrtPage), New Font(cFont, CSng(tFontSize(1)), System.Drawing.FontStyle.Italic), System.Drawing.Brushes.Black, 139 + X, 167 + nWidth(1))
                        Case 3
                            e.Graphics.DrawString(PhotoTitle(0, PrtPage), New Font(cFont, CSng(tFontSize(0)), System.Drawing.FontStyle.Bold), System.Drawing.Brushes.Black, 139 + X, 22 + nWidth(0))
                            e.Graphics.DrawString(PhotoTitle(1, PrtPage), New Font(cFont, CSng(tFontSize(1)), System.Drawing.FontStyle.Bold), System.Drawing.Brushes.Black, 139 + X, 167 + nWidth(1))
                        Case 4
                            e.Graphics.DrawString(PhotoTitle(0, PrtPage), New Font(cFont, CSng(tFontSize(0)), System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.Brushes.Black, 139 + X, 22 + nWidth(0))
                            e.Graphics.DrawString(PhotoTitle(1, PrtPage), New Font(cFont, CSng(tFontSize(1)), System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.Brushes.Black, 139 + X, 167 + nWidth(1))
                    End Select

                    ' The rule pen is set as in layout 0; the rules lie at 27 and 172 mm.
                    If D_TextLine = 0 Then
                        '罫線(上)白色を設定する
                        pen.Color = System.Drawing.Color.White
                    Else
                        '罫線(上)黒色を設定する
                        pen.Color = System.Drawing.Color.Black
                    End If
                    '罫線(上)線の種類を設定する（前段で定義済み）
                    pen.Width = D_TextLine * 0.2
                    '点線を設定する
                    Select Case D_TextStyle
                        Case 1
                            pen.DashStyle = System.Drawing.Drawing2D.DashStyle.Solid
                        Case 2
                            pen.DashStyle = System.Drawing.Drawing2D.DashStyle.Dot
                        Case 3
                            pen.DashStyle = System.Drawing.Drawing2D.DashStyle.Dash
                        Case 4
                            pen.DashStyle = System.Drawing.Drawing2D.DashStyle.DashDot
                    End Select
                    '罫線（上）を引く
                    e.Graphics.DrawLine(pen, 139 + X, 27, 198 + X, 27)
                    '罫線（中）を引く
                    e.Graphics.DrawLine(pen, 139 + X, 172, 198 + X, 172)

                    '工事写真用文字タイトル（上）
                    cFont = D_TextF
                    ' The upper block uses the layout-0 formula moved 10 mm down: 94, 38 and 40,
                    ' with the inset limit at 75. The lower block repeats layout 1's second block.
                    Yp = 94
                    If Mamezu(0, PrtPage) = 1 Then Yp = 75
                    Yn = 38 - (Mamezu(0, PrtPage) * 5) + (8 - TextLine(0, PrtPage))
                    w = ((Yp - 40 - (8 - TextLine(0, PrtPage))) / (TextLine(0, PrtPage) - 1))
                    Yp = Yp - (Mamezu(0, PrtPage) * 5)
                    For t = Yn To Yp Step w
                        e.Graphics.DrawLine(pen, 139 + X, t, 198 + X, t)
                        e.Graphics.DrawString(TextTmp(i, 0, PrtPage), New Font(cFont, 10), System.Drawing.Brushes.Black, 139 + X, t - 5 + Mamezu(0, PrtPage))
                        i = i + 1
                    Next
                    i = 0
                    '工事写真用文字タイトル（中）
                    Yp = 239
                    If Mamezu(1, PrtPage) = 1 Then Yp = 220
                    Yn = 183 - (Mamezu(1, PrtPage) * 5) + (8 - TextLine(1, PrtPage))
                    w = ((Yp - 185 - (8 - TextLine(1, PrtPage))) / (TextLine(1, PrtPage) - 1))
                    Yp = Yp - (Mamezu(1, PrtPage) * 5)
                    For t = Yn To Yp Step w
                        e.Graphics.DrawLine(pen, 139 + X, t, 198 + X, t)
                        e.Graphics.DrawString(TextTmp(i, 1, PrtPage), New Font(cFont, 10), System.Drawing.Brushes.Black, 139 + X, t - 5 + Mamezu(1, PrtPage))
                        i = i + 1
                    Next
                    i = 0

                    ' Here the frame pen is set once for both frames, and it then serves the inset
                    ' boxes too.
                    On Error GoTo ErrOut1
                    '写真の印刷
                    '枠線設定------------------------------------------------------------------------------------------------------------------------
                    If D_PhotoLine = 0 Then
                        '罫線(上)白色を設定する
                        pen.Color = System.Drawing.Color.White
                    Else
                        '罫線(上)黒色を設定する
                        pen.Color = System.Drawing.Color.Black
                    End If
                    '罫線(上)線の種類を設定する（前段で定義済み）
                    pen.Width = D_PhotoLine * 0.2
                    Select Case D_PhotoStyle
                        Case 1
                            '点線を設定する
                            pen.DashStyle = System.Drawing.Drawing2D.DashStyle.Solid
                        Case 2
                            '点線を設定する
                            pen.DashStyle = System.Drawing.Drawing2D.DashStyle.Dot
                        Case 3
                            '点線を設定する
                            pen.DashStyle = System.Drawing.Drawing2D.DashStyle.Dash
                        Case 4
                            '点線を設定する
                            pen.DashStyle = System.Drawing.Drawing2D.DashStyle.DashDot
                    End Select
                    '長方形を描画する(ペン,左上のX座標,左上のY座標,幅,高さ)
                    e.Graphics.DrawRectangle(pen, 14 + X, 15, 122, 88)
                    ' The lower frame is portrait, so slot 0 takes the landscape fit and slot 1
                    ' the portrait fit.
                    e.Graphics.DrawRectangle(pen, 30 + X, 144, 88, 122)
                    ' Slot 0 uses the landscape fit of layout 0 and is centred at 75 mm across and
                    ' 59 mm down; when it is empty, the D_Yohaku text goes at 56 mm.
                    If FilePath(0, PrtPage) <> "" Then
                        '写真の表示
                        tmpImg(0) = Nothing
                        Dim bmptmp As New Bitmap(FilePath(0, PrtPage))
                        tmpImg(0) = New Bitmap(bmptmp, 800, 800 / (bmptmp.Width / bmptmp.Height))
                        bmptmp.Dispose()
                        '角度が入っていた場合の処理
                        Select Case PhotoTurn(0, PrtPage)
                            Case 0
                                tmpImg(0).RotateFlip(RotateFlipType.RotateNoneFlipNone)  ' 回転しない
                            Case 1
                                tmpImg(0).RotateFlip(RotateFlipType.Rotate90FlipNone)  ' 時計回り90度
                            Case 2
                                tmpImg(0).RotateFlip(RotateFlipType.Rotate180FlipNone)  ' 時計回り180度
                            Case 3
                                tmpImg(0).RotateFlip(RotateFlipType.Rotate270FlipNone)  ' 時計回り270度 
                        End Select
                        '写真(左上X, 左上Y)
                        Dim vRate As Single
                        vRate = (tmpImg(0).Width / tmpImg(0).Height)
                        If (vRate >= 1.33) Then
                            Xp = (120)       ' 幅設定
                            Yp = (Xp / vRate) * 0.955
                        Else
                            Xp = (90 * vRate)
                            Yp = (86)
                        End If
                        e.Graphics.DrawImage(New Bitmap(tmpImg(0)), 15 + X + (60 - (Xp / 2)), 16 + (43 - (Yp / 2)), Xp, Yp)
                    ElseIf D_Blank = True Then
                        '写真(左上X, 左上Y)
                        e.Graphics.DrawString(D_Yohaku, New Font(cFont, 12), System.Drawing.Brushes.DimGray, 68 + X, 56)
                    End If
                    ' Slot 1 uses the portrait fit of layout 1 and is centred at 74 mm across and
                    ' 205 mm down; when it is empty, the D_Yohaku text goes at 201 mm.
                    If FilePath(1, PrtPage) <> "" Then
                        '写真の表示
                        tmpImg(1) = Nothing
                        Dim bmptmp As New Bitmap(FilePath(1, PrtPage))
                        tmpImg(1) = New Bitmap(bmptmp, 800, 800 / (bmptmp.Width / bmptmp.Height))
                        bmptmp.Dispose()
                        '角度が入っていた場合の処理
                        Select Case PhotoTurn(1, PrtPage)
                            Case 0
                                tmpImg(1).RotateFlip(RotateFlipType.RotateNoneFlipNone)  ' 回転しない
                            Case 1
                                tmpImg(1).RotateFlip(RotateFlipType.Rotate90FlipNone)  ' 時計回り90度
                            Case 2
                                tmpImg(1).RotateFlip(RotateFlipType.Rotate180FlipNone)  ' 時計回り180度
                            Case 3
                                tmpImg(1).RotateFlip(RotateFlipType.Rotate270FlipNone)  ' 時計回り270度 
                        End Select
                        '写真(左上X, 左上Y)
                        Dim vRate As Single
                        vRate = (tmpImg(1).Width / tmpImg(1).Height)
                        If (vRate >= 0.75) Then
                            Xp = (86)       ' 幅設定
                            Yp = 90 / vRate
                        Else
                            Xp = (120 * vRate) * 0.955
                            Yp = (120)
                        End If
                        e.Graphics.DrawImage(New Bitmap(tmpImg(1)), 31 + X + (43 - (Xp / 2)), 145 + (60 - (Yp / 2)), Xp, Yp)
                    ElseIf D_Blank = True Then
                        '写真(左上X, 左上Y)
                        e.Graphics.DrawString(D_Yohaku, New Font(cFont, 12), System.Drawing.Brushes.DimGray, 68 + X, 201)
                    End If

                    ' The handler is stated again before the insets; it is already in force from
                    ' above.
                    On Error GoTo ErrOut1

                    ' The inset boxes lie at 71 and 216 mm, below each text block, drawn with the
                    ' pen that still holds the frame settings.
                    If Mamezu(0, PrtPage) = 1 Then e.Graphics.DrawRectangle(pen, 145 + X, 71, 46, 32)
                    If MamePath(0, PrtPage) <> "" And Mamezu(0, PrtPage) = 1 Then
                        '写真の表示
                        tmpImg(0) = Nothing
                        Dim bmptmp As New Bitmap(MamePath(0, PrtPage))
                        tmpImg(0) = New Bitmap(bmptmp, 640, 640 / (bmptmp.Width / bmptmp.Height))
                        bmptmp.Dispose()
                        '角度が入っていた場合の処理
                        Select Case MameTurn(0, PrtPage)
                            Case 0
                                tmpImg(0).RotateFlip(RotateFlipType.RotateNoneFlipNone)  ' 回転しない
                            Case 1
                                tmpImg(0).RotateFlip(RotateFlipType.Rotate90FlipNone)  ' 時計回り90度
                            Case 2
                                tmpImg(0).RotateFlip(RotateFlipType.Rotate180FlipNone)  ' 時計回り180度
                            Case 3
                                tmpImg(0).RotateFlip(RotateFlipType.Rotate270FlipNone)  ' 時計回り270度 
                        End Select
                        '写真(左上X, 左上Y)
                        Dim vRate As Single
                        vRate = (tmpImg(0).Width / tmpImg(0).Height)
                        If (vRate >= 1.33) Then
                            Xp = (44.5)
                            Yp = (Xp / vRate) * 0.93
                        Else
                            Xp = (31 * vRate)
                            Yp = (31)
                        End If
                        ' The inset is centred at 168 mm across and 87 mm down.
                        e.Graphics.DrawImage(New Bitmap(tmpImg(0)), 146 + X + (22 - (Xp / 2)), 71 + (16 - (Yp / 2)), Xp, Yp)
                    End If
                    If Mamezu(1, PrtPage) = 1 Then e.Graphics.DrawRectangle(pen, 145 + X, 216, 46, 32)
                    If MamePath(1, PrtPage) <> "" And Mamezu(1, PrtPage) = 1 Then
                        '写真の表示
                        tmpImg(1) = Nothing
                        Dim bmptmp As New Bitmap(MamePath(1, PrtPage))
                        tmpImg(1) = New Bitmap(bmptmp, 640, 640 / (bmptmp.Width / bmptmp.Height))
                        bmptmp.Dispose()
                        '角度が入っていた場合の処理
                        Select Case MameTurn(1, PrtPage)
                            Case 0
                                tmpImg(1).RotateFlip(RotateFlipType.RotateNoneFlipNone)  ' 回転しない
                            Case 1
                                tmpImg(1).RotateFlip(RotateFlipType.Rotate90FlipNone)  ' 時計回り90度
                            Case 2
                                tmpImg(1).RotateFlip(RotateFlipType.Rotate180FlipNone)  ' 時計回り180度
                            Case 3
                                tmpImg(1).RotateFlip(RotateFlipType.Rotate270FlipNone)  ' 時計回り270度 
                        End Select
                        '写真(左上X, 左上Y)
                        Dim vRate As Single
                        vRate = (tmpImg(1).Width / tmpImg(1).Height)
                        If (vRate >= 1.33) Then
                            Xp = (44.5)
                            Yp = (Xp / vRate) * 0.93
                        Else
                            Xp = (31 * vRate)
                            Yp = (31)
                        End If
                        ' The inset is centred at 168 mm across and 232 mm down.
                        e.Graphics.DrawImage(New Bitmap(tmpImg(1)), 146 + X + (22 - (Xp / 2)), 216 + (16 - (Yp / 2)), Xp, Yp)
                    End If
                ' Layout 3 mirrors layout 2: a portrait frame on top at 30, 16 and a landscape
                ' frame below at 14, 177. Titles sit at 39 and 184 mm, with rules at 44 and 189.
                Case 3
                    '２２段
                    cFont = D_TitleF
                    Select Case D_TitleK
                        Case 1
                            e.Graphics.DrawString(PhotoTitle(0, PrtPage), New Font(cFont, CSng(tFontSize(0)), System.Drawing.FontStyle.Regular), System.Drawing.Brushes.Black, 139 + X, 39 + nWidth(0))
                            e.Graphics.DrawString(PhotoTitle(1, PrtPage), New Font(cFont, CSng(tFontSize(1)), System.Drawing.FontStyle.Regular), System.Drawing.Brushes.Black, 139 + X, 184 + nWidth(1))
                        Case 2
                            e.Graphics.DrawString(PhotoTitle(0, PrtPage), New Font(cFont, CSng(tFontSize(0)), System.Drawing.FontStyle.Italic), System.Drawing.Brushes.Black, 139 + X, 39 + nWidth(0))
                            e.Graphics.DrawString(PhotoTitle(1, PrtPage), New Font(cFont, CSng(tFontSize(1)), System.Drawing.FontStyle.Italic), System.Drawing.Brushes.Black, 139 + X, 184 + nWidth(1))
                        Case 3
                            e.Graphics.DrawString(PhotoTitle(0, PrtPage), New Font(cFont, CSng(tFontSize(0)), System.Drawing.FontStyle.Bold), System.Drawing.Brushes.Black, 139 + X, 39 + nWidth(0))
                            e.Graphics.DrawString(PhotoTitle(1, PrtPage), New Font(cFont, CSng(tFontSize(1)), System.Drawing.FontStyle.Bold), System.Drawing.Brushes.Black, 139 + X, 184 + nWidth(1))
                        Case 4
                            e.Graphics.DrawString(PhotoTitle(0, PrtPage), New Font(cFont, CSng(tFontSize(0)), System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.Brushes.Black, 139 + X, 39 + nWidth(0))
                            e.Graphics.DrawString(PhotoTitle(1, PrtPage), New Font(cFont, CSng(tFontSize(1)), System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.Brushes.Black, 139 + X, 184 + nWidth(1))
                    End Select

                    If D_TextLine = 0 Then
                        '罫線(上)白色を設定する
                        pen.Color = System.Drawing.Color.White
                    Else
                        '罫線(上)黒色を設定する
                        pen.Color = System.Drawing.Color.Black
                    End If
                    '罫線(上)線の種類を設定する（前段で定義済み）
                    pen.Width = D_TextLine * 0.2
                    '点線を設定する
                    Select Case D_TextStyle
                        Case 1
                            pen.DashStyle = System.Drawing.Drawing2D.DashStyle.Solid
                        Case 2
                            pen.DashStyle = System.Drawing.Drawing2D.DashStyle.Dot
                        Case 3
                            pen.DashStyle = System.Drawing.Drawing2D.DashStyle.Dash
                        Case 4
                            pen.DashStyle = System.Drawing.Drawing2D.DashStyle.DashDot
                    End Select
                    '罫線（上）を引く
                    e.Graphics.DrawLine(pen, 139 + X, 44, 198 + X, 44)
                    '罫線（中）を引く
                    e.Graphics.DrawLine(pen, 139 + X, 189, 198 + X, 189)

                    '工事写真用文字タイトル（上）
                    cFont = D_TextF
                    ' The upper block matches layout 1 (111, 55, 57, inset limit 92). The lower
                    ' block sits 17 mm below layout 1's second block: 256, 200 and 202, with the
                    ' inset limit at 237.
                    Yp = 111
                    If Mamezu(0, PrtPage) = 1 Then Yp = 92
                    Yn = 55 - (Mamezu(0, PrtPage) * 5) + (8 - TextLine(0, PrtPage))
                    w = ((Yp - 57 - (8 - TextLine(0, PrtPage))) / (TextLine(0, PrtPage) - 1))
                    Yp = Yp - (Mamezu(0, PrtPage) * 5)
                    For t = Yn To Yp Step w
                        e.Graphics.DrawLine(pen, 139 + X, t, 198 + X, t)
                        e.Graphics.DrawString(TextTmp(i, 0, PrtPage), New Font(cFont, 10), System.Drawing.Brushes.Black, 139 + X, t - 5 + Mamezu(0, PrtPage))
                        i = i + 1
                    Next
                    i = 0
                    '工事写真用文字タイトル（中）
                    Yp = 256
                    If Mamezu(1, PrtPage) = 1 Then Yp = 237
                    Yn = 200 - (Mamezu(1, PrtPage) * 5) + (8 - TextLine(1, PrtPage))
                    w = ((Yp - 202 - (8 - TextLine(1, PrtPage))) / (TextLine(1, PrtPage) - 1))
                    Yp = Yp - (Mamezu(1, PrtPage) * 5)
                    For t = Yn To Yp Step w
                        e.Graphics.DrawLine(pen, 139 + X, t, 198 + X, t)
                        e.Graphics.DrawString(TextTmp(i, 1, PrtPage), New Font(cFont, 10), System.Drawing.Brushes.Black, 139 + X, t - 5 + Mamezu(1, PrtPage))
                        i = i + 1
                    Next
                    i = 0

                    ' The handler is in force, and the frame pen is set once for both frames, as
                    ' in layout 2.
                    On Error GoTo ErrOut1
                    '写真の印刷
                    '枠線設定------------------------------------------------------------------------------------------------------------------------
                    If D_PhotoLine = 0 Then
                        '罫線(上)白色を設定する
                        pen.Color = System.Drawing.Color.White
                    Else
                        '罫線(上)黒色を設定する
                        pen.Color = System.Drawing.Color.Black
                    End If
                    '罫線(上)線の種類を設定する（前段で定義済み）
                    pen.Width = D_PhotoLine * 0.2
                    Select Case D_PhotoStyle
                        Case 1
                            '点線を設定する
                            pen.DashStyle = System.Drawing.Drawing2D.DashStyle.Solid
                        Case 2
                            '点線を設定する
                            pen.DashStyle = System.Drawing.Drawing2D.DashStyle.Dot
                        Case 3
                            '点線を設定する
                            pen.DashStyle = System.Drawing.Drawing2D.DashStyle.Dash
                        Case 4
                            '点線を設定する
                            pen.DashStyle = System.Drawing.Drawing2D.DashStyle.DashDot
                    End Select
                    '長方形を描画する(ペン,左上のX座標,左上のY座標,幅,高さ)
                    e.Graphics.DrawRectangle(pen, 30 + X, 16, 88, 122)
                    ' Slot 0 takes the portrait fit and slot 1 the landscape fit, the reverse of
                    ' layout 2.
                    e.Graphics.DrawRectangle(pen, 14 + X, 177, 122, 88)
                    If FilePath(0, PrtPage) <> "" Then
                        '写真の表示
                        tmpImg(0) = Nothing
                        Dim bmptmp As New Bitmap(FilePath(0, PrtPage))
                        tmpImg(0) = New Bitmap(bmptmp, 800, 800 / (bmptmp.Width / bmptmp.Height))
                        bmptmp.Dispose()
                        '角度が入っていた場合の処理
                        Select Case PhotoTurn(0, PrtPage)
                            Case 0
                                tmpImg(0).RotateFlip(RotateFlipType.RotateNoneFlipNone)  ' 回転しない
                            Case 1
                                tmpImg(0).RotateFlip(RotateFlipType.Rotate90FlipNone)  ' 時計回り90度
                            Case 2
                                tmpImg(0).RotateFlip(RotateFlipType.Rotate180FlipNone)  ' 時計回り180度
                            Case 3
                                tmpImg(0).RotateFlip(RotateFlipType.Rotate270FlipNone)  ' 時計回り270度 
                        End Select
                        '写真(左上X, 左上Y)
                        Dim vRate As Single
                        vRate = (tmpImg(0).Width / tmpImg(0).Height)
                        If (vRate >= 0.75) Then
                            Xp = (86)       ' 幅設定
                            Yp = 90 / vRate
                        Else
                            Xp = (120 * vRate) * 0.955
                            Yp = (120)
                        End If
                        ' The picture is centred at 74 mm across and 77 mm down in the upper
                        ' portrait frame; when it is empty, the D_Yohaku text goes at 73 mm.
                        e.Graphics.DrawImage(New Bitmap(tmpImg(0)), 31 + X + (43 - (Xp / 2)), 17 + (60 - (Yp / 2)), Xp, Yp)
                    ElseIf D_Blank = True Then
                        '写真(左上X, 左上Y)
                        e.Graphics.DrawString(D_Yohaku, New Font(cFont, 12), System.Drawing.Brushes.DimGray, 68 + X, 73)
                    End If
                    If FilePath(1, PrtPage) <> "" Then
                        '写真の表示
                        tmpImg(1) = Nothing
                        Dim bmptmp As New Bitmap(FilePath(1, PrtPage))
                        tmpImg(1) = New Bitmap(bmptmp, 800, 800 / (bmptmp.Width / bmptmp.Height))
                        bmptmp.Dispose()
                        '角度が入っていた場合の処理
                        Select Case PhotoTurn(1, PrtPage)
                            Case 0
                                tmpImg(1).RotateFlip(RotateFlipType.RotateNoneFlipNone)  ' 回転しない
                            Case 1
                                tmpImg(1).RotateFlip(RotateFlipType.Rotate90FlipNone)  ' 時計回り90度
                            Case 2
                                tmpImg(1).RotateFlip(RotateFlipType.Rotate180FlipNone)  ' 時計回り180度
                            Case 3
                                tmpImg(1).RotateFlip(RotateFlipType.Rotate270FlipNone)  ' 時計回り270度 
                        End Select
                        '写真(左上X, 左上Y)
                        Dim vRate As Single
                        vRate = (tmpImg(1).Width / tmpImg(1).Height)
                        If (vRate >= 1.33) Then
                            Xp = (120)       ' 幅設定
                            Yp = (Xp / vRate) * 0.955
                        Else
                            Xp = (90 * vRate)
                            Yp = (86)
                        End If
                        ' The picture is centred at 75 mm across and 221 mm down in the lower
                        ' landscape frame; when it is empty, the D_Yohaku text goes at 218 mm.
                        e.Graphics.DrawImage(New Bitmap(tmpImg(1)), 15 + X + (60 - (Xp / 2)), 178 + (43 - (Yp / 2)), Xp, Yp)
                    ElseIf D_Blank = True Then
                        '写真(左上X, 左上Y)
                        e.Graphics.DrawString(D_Yohaku, New Font(cFont, 12), System.Drawing.Brushes.DimGray, 68 + X, 218)
                    End If

                    On Error GoTo ErrOut1

                    ' The inset boxes lie at 88 and 233 mm.
                    If Mamezu(0, PrtPage) = 1 Then e.Graphics.DrawRectangle(pen, 145 + X, 88, 46, 32)
                    If MamePath(0, PrtPage) <> "" And Mamezu(0, PrtPage) = 1 Then
                        '写真の表示
                        tmpImg(0) = Nothing
                        Dim bmptmp As New Bitmap(MamePath(0, PrtPage))
                        tmpImg(0) = New Bitmap(bmptmp, 640, 640 / (bmptmp.Width / bmptmp.Height))
                        bmptmp.Dispose()
                        '角度が入っていた場合の処理
                        Select Case MameTurn(0, PrtPage)
                            Case 0
                                tmpImg(0).RotateFlip(RotateFlipType.RotateNoneFlipNone)  ' 回転しない
                            Case 1
                                tmpImg(0).RotateFlip(RotateFlipType.Rotate90FlipNone)  ' 時計回り90度
                            Case 2
                                tmpImg(0).RotateFlip(RotateFlipType.Rotate180FlipNone)  ' 時計回り180度
                            Case 3
                                tmpImg(0).RotateFlip(RotateFlipType.Rotate270FlipNone)  ' 時計回り270度 
                        End Select
                        '写真(左上X, 左上Y)
                        Dim vRate As Single
                        vRate = (tmpImg(0).Width / tmpImg(0).Height)
                        If (vRate >= 1.33) Then
                            Xp = (44.5)
                            Yp = (Xp / vRate) * 0.93
                        Else
                            Xp = (31 * vRate)
                            Yp = (31)
                        End If
                        ' The inset is centred at 168 mm across and 104 mm down.
                        e.Graphics.DrawImage(New Bitmap(tmpImg(0)), 146 + X + (22 - (Xp / 2)), 88 + (16 - (Yp / 2)), Xp, Yp)
                    End If
                    If Mamezu(1, PrtPage) = 1 Then e.Graphics.DrawRectangle(pen, 145 + X, 233, 46, 32)
                    If MamePath(1, PrtPage) <> "" And Mamezu(1, PrtPage) = 1 Then
                        '写真の表示
                        tmpImg(1) = Nothing
                        Dim bmptmp As New Bitmap(MamePath(1, PrtPage))
                        tmpImg(1) = New Bitmap(bmptmp, 640, 640 / (bmptmp.Width / bmptmp.Height))
                        bmptmp.Dispose()
                        '角度が入っていた場合の処理
                        Select Case MameTurn(1, PrtPage)
                            Case 0
                                tmpImg(1).RotateFlip(RotateFlipType.RotateNoneFlipNone)  ' 回転しない
                            Case 1
                                tmpImg(1).RotateFlip(RotateFlipType.Rotate90FlipNone)  ' 時計回り90度
                            Case 2
                                tmpImg(1).RotateFlip(RotateFlipType.Rotate180FlipNone)  ' 時計回り180度
                            Case 3
                                tmpImg(1).RotateFlip(RotateFlipType.Rotate270FlipNone)  ' 時計回り270度 
                        End Select
                        '写真(左上X, 左上Y)
                        Dim vRate As Single
                        vRate = (tmpImg(1).Width / tmpImg(1).Height)
                        If (vRate >= 1.33) Then
                            Xp = (44.5)
                            Yp = (Xp / vRate) * 0.93
                        Else
                            Xp = (31 * vRate)
                            Yp = (31)
                        End If
                        ' The inset is centred at 168 mm across and 249 mm down.
                        e.Graphics.DrawImage(New Bitmap(tmpImg(1)), 146 + X + (22 - (Xp / 2)), 233 + (16 - (Yp / 2)), Xp, Yp)
                    End If

            End Select

            '------------------------------------------------------
            For t = 0 To 2
                ' This releases the bitmaps left in tmpImg by this half. A slot that had an inset
                ' drawn holds that inset, since the inset replaced the main photo in the same
                ' slot.
                tmpImg(t).Dispose()
            Next
            ' The page number is drawn on each half at 185 mm across and 277 mm down, whatever the
            ' layout.
            If D_PagePrint = True Then
                'ページ番号
                cFont = D_TextF
                ' The start page is the album's, or the one given in FrmPrint. Example: start page 5
                ' on PrtPage 3 prints "- 7 -".
                e.Graphics.DrawString("- " & D_CountStart + PrtPage - 1 & " -", New Font(cFont, 10), System.Drawing.Brushes.Black, 185 + X, 277)
            End If

            '最終頁以外の場合１を足す
            If PrtPage < LastPrtPage And D_PrintSize = "A3" Then
                ' On A3 with pages left, the code moves to the next page and lets the loop
                ' continue, so the X = 200 pass draws that page on the right half. After the right
                ' half, PrtPage is one past the page drawn, and the decrement after the loop takes
                ' it back.
                PrtPage = PrtPage + 1
            Else
                ' On A3 this branch means the page just drawn was the last one, so the handler
                ' returns without setting HasMorePages. With an odd page count the right half
                ' stays empty.
                If D_PrintSize = "A3" Then
                    Exit Sub
                End If
                ' Any other paper size prints one page per sheet: PrtPage is advanced and the loop
                ' ends. The decrement below cancels this step, and the test after it advances
                ' PrtPage again only when pages remain.
                PrtPage = PrtPage + 1
                Exit For
            End If
        Next
        ' This takes back the last increment, so PrtPage names the last page drawn on this sheet.
        ' Example on A3 with pages 1 to 4: the first call draws 1 and 2, leaves PrtPage at 3,
        ' steps back to 2, then moves to 3 and asks for more; the second call draws 3 and 4 and
        ' returns from the A3 branch.
        PrtPage = PrtPage - 1

        '印刷するページの設定を行う
        If PrtPage < LastPrtPage Then
            '処理が済んでない場合（最終頁以外の場合１を足す
            PrtPage = PrtPage + 1

            '次頁があればプレビュー展開
            tString = FilePath(1, PrtPage) & FilePath(2, PrtPage) & FilePath(0, PrtPage) & TextData(1, PrtPage) & TextData(2, PrtPage) & TextData(0, PrtPage)
            ' If the next page is the last one and has no photo paths or text, no further sheet is
            ' requested. Otherwise HasMorePages asks for another PrintPage call, which starts from
            ' this PrtPage.
            If tString = "" And PrtPage = LastPrtPage Then Exit Sub

            'プレビュー開始
            e.HasMorePages = True
        End If
        ' Normal exit, which keeps the flow from falling into the handler label below.
        Exit Sub
ErrOut1:
        ' Execution continues at the statement after the one that failed, so an unreadable file or
        ' a failed draw skips only that statement and the rest of the sheet is still drawn.
        Resume Next
    End Sub

End Class
