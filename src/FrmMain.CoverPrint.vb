' Checks that the current page's image paths still point at existing files, and prints a
' fixed-layout cover sheet. ImgExist walks the three slots of the current Page in FilePath and
' MamePath. A missing file is repointed to the same name under FindPath when it exists there;
' otherwise the slot is cleared or the user is asked through PhotoOpenEr. The cover print handler
' draws a frame, rules and the form's text boxes at fixed millimetre positions, using the label
' LblText1_0 to measure long texts and pick a smaller font. A separate handler sets colour for
' each page of PrtDocPage.
Imports System.Drawing.Printing
Imports System.IO
Imports System.Reflection

Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Repairs the paths of the three image slots of the current Page. A path is only touched when
    ''' it is non-empty and its file is missing. FindPath is joined to the bare file name by plain
    ''' concatenation, so it needs a trailing directory separator to find anything.
    ''' </summary>
    Private Sub ImgExist()
        For Btn_No = 0 To 2
            If FilePath(Btn_No, Page) <> "" Then
                If Not File.Exists(FilePath(Btn_No, Page)) Then
                    If FindPath <> "" Then
                        If File.Exists(FindPath & System.IO.Path.GetFileName(FilePath(Btn_No, Page))) Then
                            FilePath(Btn_No, Page) = FindPath & System.IO.Path.GetFileName(FilePath(Btn_No, Page))
                            ' Marks the data as modified, and the title text built next shows the
                            ' same state with a trailing asterisk.
                            ChangeTag = "変更"
                            Me.Text = Assembly.GetExecutingAssembly().GetName().Name & " - " & PathName & "  *"
                        Else
                            ' FindCxl decides what happens to an unresolved main image. When True,
                            ' the slot is emptied along with its cached image in tmpImg. Otherwise
                            ' the PhotoOpenEr dialog is shown modally for each missing file, and
                            ' the form repaints after it closes.
                            If FindCxl = True Then
                                FilePath(Btn_No, Page) = ""
                                tmpImg(Btn_No) = Nothing
                            Else
                                Dim dialog As New PhotoOpenEr()
                                dialog.ShowDialog()
                                dialog.Dispose()
                                Me.Refresh()
                            End If
                        End If
                    Else
                        ' Without a FindPath there is nowhere to search, so the same FindCxl
                        ' choice is made straight away.
                        If FindCxl = True Then
                            FilePath(Btn_No, Page) = ""
                            tmpImg(Btn_No) = Nothing
                        Else
                            Dim dialog As New PhotoOpenEr()
                            dialog.ShowDialog()
                            dialog.Dispose()
                            Me.Refresh()
                        End If
                    End If
                End If
            End If
            ' The MamePath slot follows the same lookup but never prompts. An unresolved path is
            ' cleared and MameCxl is set to True; nothing here sets it back to False, so it stays
            ' True for the remaining slots.
            If MamePath(Btn_No, Page) <> "" Then
                If Not File.Exists(MamePath(Btn_No, Page)) Then
                    If FindPath <> "" Then
                        If File.Exists(FindPath & System.IO.Path.GetFileName(MamePath(Btn_No, Page))) Then
                            MamePath(Btn_No, Page) = FindPath & System.IO.Path.GetFileName(MamePath(Btn_No, Page))
                            ChangeTag = "変更"
                            Me.Text = Assembly.GetExecutingAssembly().GetName().Name & " - " & PathName & "  *"
                        Else
                            MamePath(Btn_No, Page) = ""
                            MameCxl = True
                        End If
                    Else
                        MamePath(Btn_No, Page) = ""
                        MameCxl = True
                    End If
                End If
            End If
        Next
    End Sub


#Region "印刷処理"
    ''' <summary>
    ''' Draws the cover sheet in millimetres. All positions are fixed, and only PLMargin moves them
    ''' horizontally.
    ''' </summary>
    Private Sub PrtCoverPage_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrtCoverPage.PrintPage
        Dim PLMargin As Short
        Dim fntFam As String
        Dim strTitle As Short
        Dim TitleFontSize As Short
        Dim lineAry(10) As String
        Dim TitleStr As String
        Dim CharIndex As Short
        Dim fontsize As Short
        Dim k As Short
        Dim TitleX As Short
        Dim j As Short

        e.Graphics.PageUnit = GraphicsUnit.Millimeter
        PLMargin = 0
        Dim pen As Pen = New Pen(Color.Black, 0.8)
        ' With an A3 sheet and D_CoverP = 1, every x coordinate gets 210 mm added, the width of an
        ' A4 page, so the cover lands on the right half of the 420 mm wide A3 sheet.
        If D_PrintSize = "A3" And D_CoverP = 1 Then
            PLMargin = 210
        End If
        ' The outer frame is 169 by 244 mm at 0.8 mm. It is followed by two 0.5 mm rules and six
        ' 0.2 mm rules that the text rows below are placed against.
        e.Graphics.DrawRectangle(pen, 21 + PLMargin, 24, 169, 244)
        pen.Width = 0.5
        e.Graphics.DrawLine(pen, 64 + PLMargin, 70, 155 + PLMargin, 70)
        e.Graphics.DrawLine(pen, 64 + PLMargin, 243, 180 + PLMargin, 243)
        pen.Width = 0.2
        e.Graphics.DrawLine(pen, 63 + PLMargin, 102, 180 + PLMargin, 102)
        e.Graphics.DrawLine(pen, 63 + PLMargin, 124, 180 + PLMargin, 124)
        e.Graphics.DrawLine(pen, 63 + PLMargin, 146, 180 + PLMargin, 146)
        e.Graphics.DrawLine(pen, 63 + PLMargin, 168, 180 + PLMargin, 168)
        e.Graphics.DrawLine(pen, 95 + PLMargin, 190, 180 + PLMargin, 190)
        e.Graphics.DrawLine(pen, 95 + PLMargin, 208, 180 + PLMargin, 208)


        ' This family is used for the title and the fixed fields, and it is swapped for
        ' D_CoverText further down.
        fntFam = D_CoverF

        ' Splits the title into single characters, one per element of lineAry, so each can be
        ' drawn at its own x position.
        TitleStr = txtTitle2.Text
        For k = 0 To Len(TitleStr) - 1
            lineAry(k) = Strings.Left(TitleStr, 1)
            TitleStr = Strings.Right(TitleStr, Len(TitleStr) - 1)
        Next
        CharIndex = 0
        ' Spreads the title characters evenly from 64 to 144 mm. For example, 4 characters give a
        ' step of 78 / 3 = 26, drawn at 64, 90, 116 and 142. The loop variable is a Short, so the
        ' step is rounded to whole millimetres. A single character is drawn at 64.
        For TitleX = 64 + PLMargin To 144 + PLMargin Step (78 / Math.Max(Len(txtTitle2.Text) - 1, 1))
            e.Graphics.DrawString(lineAry(CharIndex), New Font(fntFam, 24), _
                    Brushes.Black, TitleX, 60)
            CharIndex = CharIndex + 1
        Next

        ' The 14 pt field texts are left-aligned at x 35, each a few millimetres above the rule of
        ' its row; for example, y 96 sits above the rule at 102.
        e.Graphics.DrawString(txtKouNo.Text, New Font(fntFam, 14), _
                    Brushes.Black, 35 + PLMargin, 96)
        e.Graphics.DrawString(txtKouName.Text, New Font(fntFam, 14), _
                    Brushes.Black, 35 + PLMargin, 118)
        e.Graphics.DrawString(txtKouKasyo.Text, New Font(fntFam, 14), _
                    Brushes.Black, 35 + PLMargin, 140)
        e.Graphics.DrawString(txtKouAdd.Text, New Font(fntFam, 14), _
                    Brushes.Black, 35 + PLMargin, 162)
        e.Graphics.DrawString(txtKouki.Text, New Font(fntFam, 14), _
                    Brushes.Black, 35 + PLMargin, 184)

        e.Graphics.DrawString(txtSekou.Text, New Font(fntFam, 14), _
                    Brushes.Black, 35 + PLMargin, 237)

        ' Two date rows share one layout, at y 185 and y 203: a label at x 70, txtNengo at x 105,
        ' and the year, month and day characters at x 131, 153 and 174. The numbers themselves are
        ' drawn later, right-aligned before these characters.
        e.Graphics.DrawString(txtChaku.Text, New Font(fntFam, 12), _
                    Brushes.Black, 70 + PLMargin, 185)
        e.Graphics.DrawString(txtNengo.Text, New Font(fntFam, 12), _
                    Brushes.Black, 105 + PLMargin, 185)
        e.Graphics.DrawString("年", New Font(fntFam, 12), _
                    Brushes.Black, 131 + PLMargin, 185)
        e.Graphics.DrawString("月", New Font(fntFam, 12), _
                    Brushes.Black, 153 + PLMargin, 185)
        e.Graphics.DrawString("日", New Font(fntFam, 12), _
                    Brushes.Black, 174 + PLMargin, 185)

        e.Graphics.DrawString(txtShun.Text, New Font(fntFam, 12), _
                    Brushes.Black, 70 + PLMargin, 203)
        e.Graphics.DrawString(txtNengo.Text, New Font(fntFam, 12), _
                    Brushes.Black, 105 + PLMargin, 203)
        e.Graphics.DrawString("年", New Font(fntFam, 12), _
                    Brushes.Black, 131 + PLMargin, 203)
        e.Graphics.DrawString("月", New Font(fntFam, 12), _
                    Brushes.Black, 153 + PLMargin, 203)
        e.Graphics.DrawString("日", New Font(fntFam, 12), _
                    Brushes.Black, 174 + PLMargin, 203)

        e.Graphics.DrawString(txtNengo.Text, New Font(fntFam, 12), _
                    Brushes.Black, 69 + PLMargin, 96)
        e.Graphics.DrawString(txtNendo.Text, New Font(fntFam, 12), _
                    Brushes.Black, 96 + PLMargin, 96)

        ' From here on all text, including the date numbers, uses D_CoverText. LblText1_0 serves
        ' as a measuring tool: its Width is read back after each text change to choose the print
        ' size.
        fntFam = D_CoverText
        LblText1_0.Font = New Font(fntFam, 12)
        LblText1_0.Text = TxtCoName.Text '会社名
        ' Despite its name, fontsize is not a size but a 0 or 1 mm downward shift added to the y
        ' position.
        fontsize = 0
        If LblText1_0.Width < 330 Then
            TitleFontSize = 16
        Else
            ' Shrinks the font 1 pt for every 33 px beyond 330, down to 1 pt. For example, width
            ' 396 gives 16 - 66 / 33 = 14 pt. Above 450 px the text also drops 1 mm to stay on its
            ' line.
            TitleFontSize = Math.Max(16 - (LblText1_0.Width - 330) / 33, 1)
            If LblText1_0.Width > 450 Then
                fontsize = 1
            End If
        End If
        e.Graphics.DrawString(TxtCoName.Text, New Font(fntFam, TitleFontSize), _
                    Brushes.Black, 63 + PLMargin, 236 + fontsize)

        LblText1_0.Text = TxtTitle.Text
        fontsize = 0
        If LblText1_0.Width < 330 Then
            TitleFontSize = 16
        Else
            ' This uses the same fit rule as the company name. The Double result is converted to a
            ' Short with rounding to even; for example, width 346 gives 15.52 and prints at 16 pt,
            ' while 363 gives exactly 15.
            TitleFontSize = Math.Max(16 - (LblText1_0.Width - 330) / 33, 1)
            If LblText1_0.Width > 450 Then
                fontsize = 1
            End If
        End If
        e.Graphics.DrawString(TxtTitle.Text, New Font(fntFam, TitleFontSize), _
                    Brushes.Black, 63 + PLMargin, 117 + fontsize)


        LblText1_0.Text = TxtPlace.Text
        fontsize = 0
        If LblText1_0.Width < 330 Then
            TitleFontSize = 16
        Else
            TitleFontSize = Math.Max(16 - (LblText1_0.Width - 330) / 33, 1)
            If LblText1_0.Width > 450 Then
                fontsize = 1
            End If
        End If
        e.Graphics.DrawString(TxtPlace.Text, New Font(fntFam, TitleFontSize), _
                    Brushes.Black, 63 + PLMargin, 139 + fontsize)


        LblText1_0.Text = TxtAddress.Text
        fontsize = 0
        If LblText1_0.Width < 330 Then
            TitleFontSize = 16
        Else
            TitleFontSize = Math.Max(16 - (LblText1_0.Width - 330) / 33, 1)
            If LblText1_0.Width > 450 Then
                fontsize = 1
            End If
        End If
        e.Graphics.DrawString(TxtAddress.Text, New Font(fntFam, TitleFontSize), _
                    Brushes.Black, 63 + PLMargin, 161 + fontsize)

        ' TxtKou uses a shorter box. Its font starts shrinking at 200 px and loses 1 pt per 20 px,
        ' so width 240 gives 16 - 40 / 20 = 14 pt, with the 1 mm drop above 260 px.
        LblText1_0.Text = TxtKou.Text
        fontsize = 0
        If LblText1_0.Width < 200 Then
            TitleFontSize = 16
        Else
            TitleFontSize = Math.Max(16 - (LblText1_0.Width - 200) / 20, 1)
            If LblText1_0.Width > 260 Then
                fontsize = 1
            End If
        End If
        e.Graphics.DrawString(TxtKou.Text, New Font(fntFam, TitleFontSize), _
                    Brushes.Black, 108 + PLMargin, 95 + fontsize)

        ' Leaves the measuring label with empty text and a fixed 12 pt font instead of the cover
        ' font.
        LblText1_0.Text = ""
        LblText1_0.Font = New Font("ＭＳ ゴシック", 12)

        ' Right-aligns each number against its anchor. The loop runs Len + 1 times and subtracts
        ' 2.5 mm each time, and because strTitle is a Short every step rounds to even. From 127, a
        ' two-character year goes 124.5 to 124, 121.5 to 122 and 119.5 to 120, and is drawn at
        ' 120; an empty text is drawn at 124.
        strTitle = 127 + PLMargin
        For j = 0 To Len(TxtYear1.Text)
            strTitle = strTitle - 2.5
        Next
        e.Graphics.DrawString(TxtYear1.Text, New Font(fntFam, 16), _
                    Brushes.Black, strTitle, 184)
        strTitle = 127 + PLMargin
        For j = 0 To Len(TxtYear2.Text)
            strTitle = strTitle - 2.5
        Next
        e.Graphics.DrawString(TxtYear2.Text, New Font(fntFam, 16), _
                    Brushes.Black, strTitle, 202)
        ' From an even anchor such as 148, each step lands on an even number, so the shift is
        ' exactly 2 mm per iteration; two characters give 146, 144 and 142.
        strTitle = 148 + PLMargin
        For j = 0 To Len(TxtMonth1.Text)
            strTitle = strTitle - 2.5
        Next
        e.Graphics.DrawString(TxtMonth1.Text, New Font(fntFam, 16), _
                    Brushes.Black, strTitle, 184)
        strTitle = 148 + PLMargin
        For j = 0 To Len(TxtMonth2.Text)
            strTitle = strTitle - 2.5
        Next
        e.Graphics.DrawString(TxtMonth2.Text, New Font(fntFam, 16), _
                    Brushes.Black, strTitle, 202)

        ' Day numbers are anchored at 170, just left of the day character at 174.
        strTitle = 170 + PLMargin
        For j = 0 To Len(TxtDate1.Text)
            strTitle = strTitle - 2.5
        Next
        e.Graphics.DrawString(TxtDate1.Text, New Font(fntFam, 16), _
                    Brushes.Black, strTitle, 184)
        strTitle = 170 + PLMargin
        For j = 0 To Len(TxtDate2.Text)
            strTitle = strTitle - 2.5
        Next
        e.Graphics.DrawString(TxtDate2.Text, New Font(fntFam, 16), _
                    Brushes.Black, strTitle, 202)

        ' TxtNoYear gets the same right-alignment at anchor 92 on the y 95 row, ahead of txtNendo
        ' at x 96.
        strTitle = 92 + PLMargin
        For j = 0 To Len(TxtNoYear.Text)
            strTitle = strTitle - 2.5
        Next
        e.Graphics.DrawString(TxtNoYear.Text, New Font(fntFam, 16), _
                    Brushes.Black, strTitle, 95)
    End Sub

    ''' <summary>
    ''' Runs before each page of PrtDocPage is printed, not for the cover document. PageColor is
    ''' only applied when the printer reports colour support; otherwise the page keeps its existing
    ''' colour setting.
    ''' </summary>
    Private Sub PrtDocPage_QueryPageSettings(ByVal sender As Object, ByVal e As System.Drawing.Printing.QueryPageSettingsEventArgs) Handles PrtDocPage.QueryPageSettings
        Dim settings As PageSettings = e.PageSettings

        If settings.PrinterSettings.SupportsColor Then
            settings.Color = PageColor
        End If
    End Sub


#End Region


End Class
