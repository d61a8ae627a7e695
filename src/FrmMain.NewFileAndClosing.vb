' Handles the album's new, open, save, exit and toolbar commands, tracks unsaved edits, and stores
' settings in setup.ini when the form closes. ChangeTag holds "変更" while there are unsaved edits:
' the TextChanged handlers set it and NewFile clears it. NewFile and the Closing handler both
' offer to save through FileUpdate, which signals a cancelled save through Cxl, and the caller
' resets that flag. On closing, setup.ini is read line by line in a fixed order and then rewritten
' in the same order, with the window geometry appended, so both sequences must stay in step.
' RegCon keeps a trial count and end date in the registry.
Option Strict Off
Option Explicit On
Imports System.Drawing.Printing

Partial Public Class FrmMain
	Inherits System.Windows.Forms.Form
    '新規作成メニュー
    Private Sub NewFile()
        ' Resets to a blank untitled album: after an optional save prompt it empties the photo,
        ' text and size arrays for pages 1 to 50 and slots 0 to 2, refills the header boxes from
        ' the D_ defaults, resets the per-slot line counts and redraws.
        Dim ret As Integer

        ' Cancel, or cancelling the save after Yes, leaves everything as it is. Otherwise Yes and
        ' No both go on to clear the album.
        If ChangeTag = "変更" Then
            ret = MsgBox(PathName & " の内容は変更されています。" & vbCrLf & "変更を保存しますか？", vbQuestion + vbYesNoCancel)
            '       保存しますか?
            Select Case ret
                Case MsgBoxResult.Yes

                    FileUpdate()                '上書き保存
                    ' FileUpdate sets Cxl when the user backs out of saving, so the album is kept;
                    ' the flag is reset here so a later check does not see it again.
                    If Cxl = True Then
                        Cxl = False
                        Exit Sub
                    End If

                Case MsgBoxResult.No
                Case MsgBoxResult.Cancel
                    Exit Sub
            End Select
        End If
        ' Pages are counted from 1, so a blank album is one page long rather than zero.
        Page = 1            'ページ総数のクリア
        MaxPage = 1
        Dim pagecount As Short
        Dim imgcount As Short

        ' Example: 50 pages times 3 slots gives 150 slots, and each has eight TextTmp rows (0 to
        ' 7), so 1,200 TextTmp entries are emptied.
        For pagecount = 1 To 50
            For imgcount = 0 To 2
                FilePath(imgcount, pagecount) = ""
                TextData(imgcount, pagecount) = ""
                PhotoTitle(imgcount, pagecount) = ""
                PhotoTurn(imgcount, pagecount) = 0
                FileSize(imgcount, pagecount) = ""
                MamePath(imgcount, pagecount) = ""
                MameTurn(imgcount, pagecount) = 0
                MameSize(imgcount, pagecount) = ""
                Mamezu(imgcount, pagecount) = 0
                Dim rowcount As Short
                For rowcount = 0 To 7
                    TextTmp(rowcount, imgcount, pagecount) = ""
                Next rowcount
            Next imgcount
            PageLayout(pagecount) = 0
        Next pagecount

        With Me
            .TxtNoYear.Text = ""
            .TxtKou.Text = ""
            .TxtTitle.Text = ""
            .TxtPlace.Text = ""
            .TxtAddress.Text = ""
            ' Unlike the other header boxes, the company name is refilled with the saved default
            ' rather than blanked.
            .TxtCoName.Text = D_CoName
            .TxtYear1.Text = ""
            .TxtYear2.Text = ""
            .TxtMonth1.Text = ""
            .TxtMonth2.Text = ""
            .TxtDate1.Text = ""
            .TxtDate2.Text = ""
            .TxtCom.Text = ""
        End With

        ' Each lbl/txt pair below gets the same D_ default value, so the label and the editable
        ' box agree on a new album.
        lblD_Title.Text = D_Title
        txtTitle2.Text = D_Title
        lblD_KouNo.Text = D_KouNo
        txtKouNo.Text = D_KouNo
        txtNendo.Text = D_Nendo
        lblD_KouName.Text = D_KouName
        txtKouName.Text = D_KouName
        lblD_KouKasyo.Text = D_KouKasyo
        txtKouKasyo.Text = D_KouKasyo
        lblD_KouAdd.Text = D_KouAdd
        txtKouAdd.Text = D_KouAdd
        lblD_Kouki.Text = D_Kouki
        txtKouki.Text = D_Kouki
        lblD_Chaku.Text = D_Chaku
        txtChaku.Text = D_Chaku

        lblD_Shun.Text = D_Shun
        txtShun.Text = D_Shun
        lblD_Sekou.Text = D_Sekou
        txtSekou.Text = D_Sekou

        txtNengo.Text = D_Nengo
        ' D_CountStart is numeric and is shown here as text; the print-all toolbar case reads it
        ' back with CShort.
        txtStartPage.Text = CStr(D_CountStart)
        If D_PagePrint = False Then
            RdbPrintNo.Checked = True
        Else
            RdbPrintYes.Checked = True
        End If

        Dim linebunce As Short
        Dim pagebunce As Short
        ' TextLine runs from page 0 to 51, wider than the 1 to 50 cleared above, and every entry
        ' is set to 8, the same count as the TextTmp rows 0 to 7.
        For pagebunce = 0 To 51
            For linebunce = 0 To 2
                TextLine(linebunce, pagebunce) = 8
            Next
        Next

        PathName = "（無題）"
        ' Must come after the text boxes are reset, because assigning their Text can fire the
        ' TextChanged handlers below, which mark the album as changed again.
        ChangeTag = ""
        ' The title has no trailing "  *", and the TextChanged handlers add that mark back after
        ' the next edit.
        Me.Text = Reflection.Assembly.GetExecutingAssembly.GetName.Name & " - " & PathName
        ' LayoutChange and then PageRefresh redraw page 1 from the emptied arrays.
        LayoutChange()
        PageRefresh()
    End Sub
    '工事写真帳を開く
    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem6.Click
        FileOpen_Sub()
    End Sub
    '上書き保存

    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem8.Click
        FileUpdate()
        ' Clears any cancel flag left by FileUpdate, so that the next save prompt in NewFile or
        ' the Closing handler does not read a stale value.
        Cxl = False
    End Sub
    '終了ボタン
    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem14.Click
        ' Close raises the Closing handler below, which can still cancel the exit.
        Me.Close()
    End Sub
    'アプリケーションの初期設定の保存
    Private Sub FrmMain_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Asks to save in the same way as NewFile, setting e.Cancel when the user cancels. It then
        ' reads setup.ini into the D_ settings and writes them back together with the current
        ' window position, size and maximized state.
        Dim ret As Integer
        Dim Rec As String
        Dim comment2 As String

        If ChangeTag = "変更" Then
            ret = MsgBox(PathName & " の内容は変更されています。" & vbCrLf & "変更を保存しますか？", vbQuestion + vbYesNoCancel)
            '       保存しますか?
            Select Case ret
                Case MsgBoxResult.Yes
                    FileUpdate()                '上書き保存
                    If Cxl = True Then
                        Cxl = False
                        ' A save that was backed out of keeps the form open.
                        e.Cancel = True
                    End If
                    '       キャンセルされたら終了を中止
                Case MsgBoxResult.No
                Case MsgBoxResult.Cancel
                    e.Cancel = True
            End Select

        End If
        ' This part runs whether or not e.Cancel was set, so setup.ini is rewritten even when
        ' closing is called off. The file must be in the startup folder and must have at least as
        ' many lines as are read here.
        Dim infile As Short = FreeFile()
        FileOpen(infile, Application.StartupPath & "\setup.ini", OpenMode.Input)
        ' The first line is a version string; it is read and discarded, and the write below puts a
        ' fixed literal in its place.
        Rec = LineInput(infile)
        'バージョン情報取得
        Rec = LineInput(infile)
        ' These reads take one value per line, in exactly the order of the PrintLine calls below;
        ' CBool and CShort raise an error if a line does not parse.
        D_Path = Rec
        Rec = LineInput(infile)
        D_CoName = Rec
        Rec = LineInput(infile)
        D_PagePrint = CBool(Rec)
        Rec = LineInput(infile)
        D_Blank = CBool(Rec)
        Rec = LineInput(infile)
        D_Yohaku = Rec
        Rec = LineInput(infile)
        D_CountStart = CShort(Rec)
        Rec = LineInput(infile)
        D_PrintSize = Rec
        Rec = LineInput(infile)
        D_PhotoStyle = CShort(Rec)
        Rec = LineInput(infile)
        D_PhotoLine = CShort(Rec)
        Rec = LineInput(infile)
        D_TextStyle = Rec
        Rec = LineInput(infile)
        D_TextLine = Rec
        Rec = LineInput(infile)
        D_CoverP = Rec
        Rec = LineInput(infile)
        D_Title = Rec
        Rec = LineInput(infile)
        D_KouNo = Rec
        Rec = LineInput(infile)
        D_Nendo = Rec
        Rec = LineInput(infile)
        D_Kou = Rec
        Rec = LineInput(infile)
        D_Dai = Rec
        Rec = LineInput(infile)
        D_Gou = Rec
        Rec = LineInput(infile)
        D_KouName = Rec
        Rec = LineInput(infile)
        D_KouKasyo = Rec
        Rec = LineInput(infile)
        D_KouAdd = Rec
        Rec = LineInput(infile)
        D_Kouki = Rec
        Rec = LineInput(infile)
        D_Chaku = Rec
        Rec = LineInput(infile)
        D_Shun = Rec
        Rec = LineInput(infile)
        D_Sekou = Rec
        Rec = LineInput(infile)
        D_Nengo = Rec
        Rec = LineInput(infile)
        D_CoverF = Rec
        Rec = LineInput(infile)
        D_CoverText = Rec
        Rec = LineInput(infile)
        D_TitleF = Rec
        Rec = LineInput(infile)
        D_TitleK = CShort(Rec)
        Rec = LineInput(infile)
        D_TextF = Rec
        ' Multi-line comment text is stored as plain lines ended by a marker line. The loop joins
        ' lines with vbCrLf until it meets the marker, e.g. "A", "B", marker gives "A" & vbCrLf &
        ' "B" & vbCrLf.
        Do
            Rec = LineInput(infile)
            If Rec = "コメント終了サイン" Then Exit Do
            comment2 = comment2 + Rec + vbCrLf
        Loop While Rec <> "コメント終了サイン"
        ' Drops the trailing vbCrLf: in the example the 6 characters become the 4 characters "A" &
        ' vbCrLf & "B".
        comment2 = Microsoft.VisualBasic.Left(comment2, Len(comment2) - 2)
        D_Text1 = comment2
        ' Emptied so that the second comment block does not start with the first block's text.
        comment2 = ""
        Do
            Rec = LineInput(infile)
            If Rec = "コメント終了サイン" Then Exit Do
            comment2 = comment2 + Rec + vbCrLf
        Loop While Rec <> "コメント終了サイン"
        comment2 = Microsoft.VisualBasic.Left(comment2, Len(comment2) - 2)
        D_Text2 = comment2

        comment2 = ""
        ' These five lines hold the window X, Y, width, height and maximized flag from the last
        ' close; they are skipped because fresh values are taken from the form below.
        Rec = LineInput(infile)
        Rec = LineInput(infile)
        Rec = LineInput(infile)
        Rec = LineInput(infile)
        Rec = LineInput(infile)

        FileClose(infile)
        ' The geometry is captured before the file is reopened for output, so the five trailing
        ' lines record the form as it is at close.
        LocateX = CShort(Me.Location.X)
        LocateY = CShort(Me.Location.Y)
        WindowW = CShort(Me.Width)
        WindowH = CShort(Me.Height)
        If WindowState = FormWindowState.Maximized Then
            W_Max = True
        Else
            W_Max = False
        End If
        ' Output mode empties setup.ini before writing, so every value read above has to be
        ' written back here or it is lost.
        Dim outfile As Short = FreeFile()
        FileOpen(outfile, Application.StartupPath & "\setup.ini", OpenMode.Output)
        ' The version line is always this literal, not the value that was read.
        PrintLine(outfile, "3.0.4")
        PrintLine(outfile, D_Path)
        PrintLine(outfile, D_CoName)
        PrintLine(outfile, D_PagePrint)
        PrintLine(outfile, D_Blank)
        PrintLine(outfile, D_Yohaku)
        PrintLine(outfile, D_CountStart)
        PrintLine(outfile, D_PrintSize)
        PrintLine(outfile, D_PhotoStyle)
        PrintLine(outfile, D_PhotoLine)
        PrintLine(outfile, D_TextStyle)
        PrintLine(outfile, D_TextLine)
        PrintLine(outfile, D_CoverP)
        PrintLine(outfile, D_Title)
        PrintLine(outfile, D_KouNo)
        PrintLine(outfile, D_Nendo)
        PrintLine(outfile, D_Kou)
        PrintLine(outfile, D_Dai)
        PrintLine(outfile, D_Gou)
        PrintLine(outfile, D_KouName)
        PrintLine(outfile, D_KouKasyo)
        PrintLine(outfile, D_KouAdd)
        PrintLine(outfile, D_Kouki)
        PrintLine(outfile, D_Chaku)
        PrintLine(outfile, D_Shun)
        PrintLine(outfile, D_Sekou)
        PrintLine(outfile, D_Nengo)
        PrintLine(outfile, D_CoverF)
        PrintLine(outfile, D_CoverText)
        PrintLine(outfile, D_TitleF)
        PrintLine(outfile, D_TitleK)
        PrintLine(outfile, D_TextF)
        PrintLine(outfile, D_Text1)
        ' The marker after each comment block is what the read loops above use to find where a
        ' multi-line block ends.
        PrintLine(outfile, "コメント終了サイン")
        PrintLine(outfile, D_Text2)
        PrintLine(outfile, "コメント終了サイン")
        PrintLine(outfile, LocateX)
        PrintLine(outfile, LocateY)
        PrintLine(outfile, WindowW)
        PrintLine(outfile, WindowH)
        PrintLine(outfile, W_Max)
        FileClose(outfile)

    End Sub
    '新規作成

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        NewFile()
    End Sub

    ''' <summary>
    ''' Each TextChanged handler marks the album as modified and adds "  *" to the title bar;
    ''' NewFile and saving through FileUpdate are where the mark is expected to be cleared.
    ''' </summary>
    Private Sub TxtAddress_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtAddress.TextChanged
        ChangeTag = "変更"
        Me.Text = Reflection.Assembly.GetExecutingAssembly.GetName.Name & " - " & PathName & "  *"
    End Sub

    Private Sub TxtCom_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCom.TextChanged
        ChangeTag = "変更"
        Me.Text = Reflection.Assembly.GetExecutingAssembly.GetName.Name & " - " & PathName & "  *"
    End Sub

    Private Sub TxtCoName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCoName.TextChanged
        ChangeTag = "変更"
        Me.Text = Reflection.Assembly.GetExecutingAssembly.GetName.Name & " - " & PathName & "  *"
    End Sub

    Private Sub TxtDate1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtDate1.TextChanged
        ChangeTag = "変更"
        Me.Text = Reflection.Assembly.GetExecutingAssembly.GetName.Name & " - " & PathName & "  *"
    End Sub

    Private Sub TxtDate2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtDate2.TextChanged
        ChangeTag = "変更"
        Me.Text = Reflection.Assembly.GetExecutingAssembly.GetName.Name & " - " & PathName & "  *"
    End Sub
    Private Sub TxtKou_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtKou.TextChanged
        ChangeTag = "変更"
        Me.Text = Reflection.Assembly.GetExecutingAssembly.GetName.Name & " - " & PathName & "  *"

    End Sub

    Private Sub TxtMonth1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtMonth1.TextChanged
        ChangeTag = "変更"
        Me.Text = Reflection.Assembly.GetExecutingAssembly.GetName.Name & " - " & PathName & "  *"
    End Sub

    Private Sub TxtMonth2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtMonth2.TextChanged
        ChangeTag = "変更"
        Me.Text = Reflection.Assembly.GetExecutingAssembly.GetName.Name & " - " & PathName & "  *"
    End Sub

    Private Sub TxtNoYear_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtNoYear.TextChanged
        ChangeTag = "変更"
        Me.Text = Reflection.Assembly.GetExecutingAssembly.GetName.Name & " - " & PathName & "  *"
    End Sub

    Private Sub TxtPlace_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtPlace.TextChanged
        ChangeTag = "変更"
        Me.Text = Reflection.Assembly.GetExecutingAssembly.GetName.Name & " - " & PathName & "  *"
    End Sub

    Private Sub TxtTitle_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtTitle.TextChanged
        ChangeTag = "変更"
        Me.Text = Reflection.Assembly.GetExecutingAssembly.GetName.Name & " - " & PathName & "  *"
    End Sub

    Private Sub TxtYear1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtYear1.TextChanged
        ChangeTag = "変更"
        Me.Text = Reflection.Assembly.GetExecutingAssembly.GetName.Name & " - " & PathName & "  *"
    End Sub

    Private Sub TxtYear2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtYear2.TextChanged
        ChangeTag = "変更"
        Me.Text = Reflection.Assembly.GetExecutingAssembly.GetName.Name & " - " & PathName & "  *"
    End Sub

    ''' <summary>
    ''' Buttons are dispatched by their position in ToolBar1.Buttons, so inserting or moving a
    ''' button shifts every case. Positions 0, 4, 8, 10, 12 and 19 do nothing here.
    ''' </summary>
    Private Sub ToolBar1_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        Dim buttonno As Integer
        buttonno = ToolBar1.Buttons.IndexOf(e.Button)
        Select Case buttonno
            Case 1              '新規作成
                NewFile()
            Case 2              '工事帳を開く
                FileOpen_Sub()
            Case 3              '上書き保存
                FileUpdate()
                Cxl = False
            Case 5              '表紙プレビュー
                Coverpreview()
            Case 6              '写真帳印刷
                Printpreview()
            Case 7              '全ページ印刷
                ' Print-all takes its colour setting from the printer defaults, includes the cover
                ' and prints pages 1 to MaxPage. CShort raises an error if txtStartPage does not
                ' hold a number.
                PageColor = PrtDocPage.PrinterSettings.DefaultPageSettings.Color
                CoverPrint = True
                startPrtPage = 1
                LastPrtPage = MaxPage
                PrtPage = 1
                PrtPage_bu = 1
                D_CountStart = CShort(txtStartPage.Text)
                FilePrint()
            Case 9              '設定
                Setupdia()
            Case 11             '連番
                Autonumber()
            Case 13             '先頭ページへ
                TopPage()
            Case 14             '10ページ戻る
                ' Example: Page 15 gives 5. Page 11 or Page 8 gives 11 - 10 = 1 or -2, neither
                ' above 1, so Page becomes 1.
                If Page - 10 > 1 Then
                    Page = CShort(Page - 10)
                Else
                    Page = 1
                End If
                Bar.Panels.Item(0).Text = "ページ移動中..."
                ' The navigation buttons are disabled and the form is repainted so the status text
                ' shows while LayoutChange, ImgCache and PageRefresh rebuild the page.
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
                LayoutChange()
                ImgCache()
                PageRefresh()

                Bar.Panels.Item(0).Text = ""
            Case 15             '1ページ戻る
                PageBack()
            Case 16             '1ページ進む
                NextPage()
            Case 17             '10ページ進む
                ' Example with MaxPage 20: Page 3 gives 13, while Page 15 gives 25, which is not
                ' below 20, so Page stops at 20.
                If Page + 10 < MaxPage Then
                    Page = CShort(Page + 10)
                Else
                    Page = CShort(MaxPage)
                End If
                Bar.Panels.Item(0).Text = "ページ移動中..."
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
                ChangePage = True

                LayoutChange()
                ImgCache()
                PageRefresh()

                Bar.Panels.Item(0).Text = ""
            Case 18             '最終ページへ
                LastPage()
            Case 20             '枠小さく
                ' A maximized window is first restored to 1024 by 746, and then the width toggles
                ' between 665 and 1024. So a click while maximized ends at 665 wide, scrolled to
                ' the top left with the toolbar focused.
                If Me.WindowState = FormWindowState.Maximized Then
                    Me.WindowState = FormWindowState.Normal
                    Me.Width = 1024
                    Me.Height = 746
                End If
                If Me.Width = 665 Then
                    Me.Width = 1024
                ElseIf Me.Width <> 665 Then
                    Me.Width = 665
                    Me.AutoScrollPosition = New System.Drawing.Point(0, 0)
                    Me.ToolBar1.Focus()
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Checks the trial state under "WorkPhotosys3"/"Startup". If RegComp matches either of two
    ''' fixed keys it returns at once. Otherwise it stores "未登録", counts this launch and, once the
    ''' end date has passed or the count exceeds 50, ends the program unless RegComp matches after
    ''' the FrmPass dialog.
    ''' </summary>
    Private Sub RegCon()
        Dim pass As FrmPass
        pass = New FrmPass
        Dim Regname As String
        Dim endday As Date
        Dim Limitday As Short
        Regname = GetSetting("WorkPhotosys3", "Startup", "UserName", "")
        If Regname = "" Then
            ' A first run stores a placeholder user name.
            SaveSetting("WorkPhotosys3", "Startup", "UserName", "未登録")
        End If
        RegComp = GetSetting("WorkPhotosys3", "Startup", "RegComp", "")
        If RegComp = "405-1005186" Or RegComp = "186-86-1005-405" Then Exit Sub
        SaveSetting("WorkPhotosys3", "Startup", "RegComp", "未登録")
' If the EndDate setting is missing, CDate of "" fails and control jumps to OverDay. OverDay
' stores a date 31 days after today, and Resume retries this same line, which then parses.
On Error GoTo OverDay
        endday = CDate(GetSetting("WorkPhotosys3", "Startup", "EndDate", ""))
On Error GoTo OverDay_Limit
        ' A missing or unreadable count jumps to OverDay_Limit, which stores 0. Resume rereads it,
        ' so the first counted launch becomes 1.
        Limitday = CShort(GetSetting("WorkPhotosys3", "Startup", "Limit", ""))
        Limitday = Limitday + 1
        SaveSetting("WorkPhotosys3", "Startup", "Limit", CStr(Limitday))
        ' Example: a count of 50 still runs and reports 0 launches left; the next launch reaches
        ' 51 and counts as expired.
        If endday < Today Or Limitday > 50 Then
            MsgBox("試用期間が終わりました。ライセンスキーを入力してください。")
            pass.ShowDialog()
            pass.Dispose()
            ' If the dialog did not leave a matching RegComp, End stops the whole application at
            ' once.
            If RegComp = "405-1005186" Or RegComp = "186-86-1005-405" Then Exit Sub
            End
        Else
            Dim result As Object = MsgBox("このプログラムの試用期限は " & CStr(endday) & " 、" & vbCrLf & "もしくはあと " & CStr(50 - Limitday) & " 回まで起動できます。" & vbCrLf & vbCrLf & "今すぐライセンスキーの入力をしますか？", MsgBoxStyle.YesNo Or MsgBoxStyle.Question)
            Select Case result
                Case MsgBoxResult.Yes
                    pass.ShowDialog()
                    pass.Dispose()
                Case MsgBoxResult.No
                    Exit Sub
            End Select
        End If
        ' Returning here keeps normal flow out of the error handlers below.
        Exit Sub
OverDay:
            ' Today.ToOADate + 31 moves the date forward by 31 days; it is stored as a string so
            ' the CDate above can read it back after Resume.
            SaveSetting("WorkPhotosys3", "Startup", "EndDate", CStr(DateTime.FromOADate(Today.ToOADate + 31)))
            Resume
OverDay_Limit:
            SaveSetting("WorkPhotosys3", "Startup", "Limit", CStr(0))
            Resume

    End Sub


End Class
