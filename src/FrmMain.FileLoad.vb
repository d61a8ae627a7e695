' Loads a saved photo album from the file at PathName into the form's page arrays and header
' fields, then refreshes the display. The first line picks one of three line-based layouts, and
' each is read strictly in order with LineInput, so fields must appear in exactly the order and
' count read here. Free-text blocks end with a sentinel line. The photo data lives in form-level
' arrays indexed by slot 0-2 and page. Once those arrays and Page/MaxPage are set, ImgExist,
' ImgCache, LayoutChange and PageRefresh are called, so PathName must hold the path before the
' call.
Imports System.IO

Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナで生成されたコード "

#End Region

    Private Sub FileLoad()
        Dim myPage, J, I As Short, FileNo As Short
        ' Temp1 starts as Nothing, which the & operator treats as an empty string when the first
        ' comment block is joined.
        Dim IsExcel, Temp, Temp1, BasePath As String

        Bar.Panels(0).Text = "ファイルロード中．．．   "
        Page = 1
        MaxPage = 1
        ' Clearing runs before the format check, so a rejected file still leaves the album empty.
        ' Only pages 1-50 are cleared, and index 0 keeps its old values. Sketches and line counts
        ' are cleared too, since the oldest format carries neither.
        For J = 1 To 50
            For I = 0 To 2
                FilePath(I, J) = ""
                TextData(I, J) = ""
                PhotoTitle(I, J) = ""
                PhotoTurn(I, J) = 0
                FileSize(I, J) = ""
                MamePath(I, J) = ""
                MameTurn(I, J) = 0
                MameSize(I, J) = ""
                Mamezu(I, J) = 0
                TextLine(I, J) = 8
                For myPage = 0 To 7
                    TextTmp(myPage, I, J) = ""
                Next myPage
            Next I
            PageLayout(J) = 0
        Next J
        ' Refresh repaints the form, so the cleared state shows while the file is read.
        Refresh()

        'ファイルロードはここから
        FileNo = FreeFile()
        ' Opening for Input throws if PathName does not name an existing file.
        FileOpen(FileNo, PathName, OpenMode.Input)

        ' The first line is a format marker, and only the three markers tested below are accepted.
        IsExcel = LineInput(FileNo)
        '新バージョン
        If IsExcel = "ファイルチェック：wpf" Then
            ' In the oldest layout the stored page count comes first and includes page 0, which is
            ' why MaxPage is reduced by one after the header.
            Temp = LineInput(FileNo)
            MaxPage = CShort(Temp)
            Temp = LineInput(FileNo)
            TxtNoYear.Text = Temp
            Temp = LineInput(FileNo)
            TxtKou.Text = Temp
            Temp = LineInput(FileNo)
            ' The next line is appended to TxtKou together with D_Kou, D_Dai and D_Gou with no
            ' blank check, unlike the wpf2 branch.
            TxtKou.Text = TxtKou.Text & " " & D_Kou & "　　" & D_Dai & " " & Temp & " " & D_Gou
            Temp = LineInput(FileNo)
            TxtTitle.Text = Temp
            Temp = LineInput(FileNo)
            TxtPlace.Text = Temp
            Temp = LineInput(FileNo)
            TxtAddress.Text = Temp
            Temp = LineInput(FileNo)
            TxtCoName.Text = Temp
            Temp = LineInput(FileNo)
            TxtYear1.Text = Temp
            Temp = LineInput(FileNo)
            TxtYear2.Text = Temp
            Temp = LineInput(FileNo)
            TxtMonth1.Text = Temp
            Temp = LineInput(FileNo)
            TxtMonth2.Text = Temp
            Temp = LineInput(FileNo)
            TxtDate1.Text = Temp
            Temp = LineInput(FileNo)
            TxtDate2.Text = Temp
            ' Comment lines are collected with a CRLF after each until the sentinel line, which is
            ' not kept, and the Left call then drops the final CRLF.
            Do
                Temp = LineInput(FileNo)
                If Temp = "コメント終了サイン" Then Exit Do
                Temp1 = Temp1 & Temp & vbCrLf
            Loop Until Temp = "コメント終了サイン"
            Temp1 = Microsoft.VisualBasic.Left(Temp1, Len(Temp1) - 2)
            TxtCom.Text = Temp1
            ' For example, a stored count of 5 gives MaxPage 4, so paths and texts are read for
            ' pages 0 to 4: five pages of three slots each.
            MaxPage = CShort(MaxPage - 1)

            For J = 0 To MaxPage
                For I = 0 To 2
                    Temp = LineInput(FileNo)
                    FilePath(I, J) = Temp
                Next I
            Next J

            Temp1 = ""
            For J = 0 To MaxPage
                For I = 0 To 2
Loop1:
                    ' Each slot's text is one block of lines closed by the sentinel. The GoTo
                    ' repeats the read for the same slot until the sentinel appears, and the next
                    ' slot starts on the line after it.
                    Temp = LineInput(FileNo)
                    If Temp <> "コメント終了サイン" Then
                        Temp1 = Temp1 & Temp & vbCrLf
                        If Temp <> "コメント終了サイン" Then GoTo Loop1
                    End If
                    Temp1 = Microsoft.VisualBasic.Left(Temp1, Len(Temp1) - 2)
                    TextData(I, J) = Temp1
                    Temp1 = ""
                Next I
            Next J
            ' After this close FileNo no longer names a file, so the progress loop below reuses it
            ' as the page counter.
            FileClose(CInt(FileNo))

            'ファイルロードの時進行状況をバーで表示
            For FileNo = 1 To MaxPage
                ' For example, with MaxPage 4, page 2 shows 50% ( 2ページ / 4ページ ). Page 0 is never
                ' wrapped here because the loop starts at 1.
                Bar.Panels(0).Text = "ファイルロード中．．．   " & CStr(Int(FileNo / MaxPage * 100)) & "%　( " & CStr(FileNo) & "ページ / " & CStr(MaxPage) & "ページ )"
                'コメントの変換
                Btn_No = 0
                Do
                    ' This layout stores only raw text, so it is wrapped here into the eight rows
                    ' of TextTmp. The appended CRLF makes the last line end like the others.
                    Temp = TextData(Btn_No, FileNo) & vbCrLf
                    For J = 0 To 7
                        For I = 1 To Len(Temp)
                            LblText1_0.Text = Microsoft.VisualBasic.Left(Temp, I - 1)
                            ' A row ends at the first CRLF or once the prefix reaches width 262.
                            ' For example, for "AB"+CRLF+"C"+CRLF (7 characters), I=3 finds the
                            ' CRLF, the row becomes "AB", and Right keeps the last 3 characters,
                            ' "C"+CRLF, skipping the break itself.
                            If InStr(Temp, vbCrLf) = I Then
                                TextTmp(J, Btn_No, FileNo) = Microsoft.VisualBasic.Left(Temp, I - 1)
                                Temp = Microsoft.VisualBasic.Right(Temp, Len(Temp) - (I + 1))
                                Exit For
                            ElseIf LblText1_0.Size.Width >= 262 Then
                                TextTmp(J, Btn_No, FileNo) = Microsoft.VisualBasic.Left(Temp, I - 1)
                                Temp = Microsoft.VisualBasic.Right(Temp, Len(Temp) - (I - 1))
                                Exit For
                            End If
                        Next I
                    Next J
                    Btn_No = CShort(Btn_No + 1)
                Loop Until Btn_No > 2
            Next FileNo
            LblText1_0.Text = ""

        ElseIf IsExcel = "ファイルチェック：wpf2" Or IsExcel = "ファイルチェック：wpf3" Then

            ' In wpf2 and wpf3, MaxPage is taken as stored with no reduction, and every page list
            ' is read for a fixed 50 pages. wpf2 has one more header line after TxtKou, and only
            ' wpf3 carries the cover fields, line positions and sketch data after the page
            ' layouts.
            Temp = LineInput(FileNo)
            MaxPage = CShort(Temp)
            Temp = LineInput(FileNo)
            TxtNoYear.Text = Temp
            Temp = LineInput(FileNo)
            TxtKou.Text = Temp

            If IsExcel = "ファイルチェック：wpf2" Then
                '工事のデフォルト設定があれば追加
                If TxtKou.Text <> "" Then TxtKou.Text = TxtKou.Text & " " & D_Kou & "　　"
                ' The wpf2 suffixes are added only for nonblank values, so empty entries leave
                ' TxtKou unchanged.
                Temp = LineInput(FileNo)
                If Temp <> "" Then TxtKou.Text = TxtKou.Text & D_Dai & " " & Temp & " " & D_Gou
            End If

            Temp = LineInput(FileNo)
            TxtTitle.Text = Temp
            Temp = LineInput(FileNo)
            TxtPlace.Text = Temp
            Temp = LineInput(FileNo)
            TxtAddress.Text = Temp
            Temp = LineInput(FileNo)
            TxtCoName.Text = Temp
            Temp = LineInput(FileNo)
            TxtYear1.Text = Temp
            Temp = LineInput(FileNo)
            TxtYear2.Text = Temp
            Temp = LineInput(FileNo)
            TxtMonth1.Text = Temp
            Temp = LineInput(FileNo)
            TxtMonth2.Text = Temp
            Temp = LineInput(FileNo)
            TxtDate1.Text = Temp
            Temp = LineInput(FileNo)
            TxtDate2.Text = Temp
            Temp = LineInput(FileNo)

            ' This line is the path the album was saved from. BasePath ends up holding that saved
            ' path in both branches, so the relative photo paths below resolve against the old
            ' location.
            OldPathName = Temp
            If OldPathName <> PathName Then
                BasePath = OldPathName                 '旧ファイル名
            Else
                BasePath = PathName
            End If

            Do
                Temp = LineInput(FileNo)
                If Temp = "コメント終了サイン" Then Exit Do
                Temp1 = Temp1 & Temp & vbCrLf
            Loop Until Temp = "コメント終了サイン"
            Temp1 = Microsoft.VisualBasic.Left(Temp1, Len(Temp1) - 2)
            TxtCom.Text = Temp1

            'ファイルのパスの取得
            Dim myuri1 As New System.Uri(BasePath)
            ' myuri1 is built from BasePath, so the saved path must be absolute: a blank or
            ' relative line makes the Uri constructor throw.
            Dim myuri2 As System.Uri
            For J = 1 To 50
                For I = 0 To 2
                    Temp = LineInput(FileNo)
                    If Temp <> "" Then
                        ' A relative entry is resolved against the folder of the base file.
                        ' LocalPath turns the URI back into a file path, already unescaped, and
                        ' "/" becomes the path separator. An empty line means an empty slot.
                        myuri2 = New System.Uri(myuri1, Temp)
                        FilePath(I, J) = myuri2.LocalPath
                        FilePath(I, J) = FilePath(I, J).Replace("/", System.IO.Path.DirectorySeparatorChar)
                    Else
                        FilePath(I, J) = ""
                    End If
                Next I
            Next J

            Temp1 = ""
            ' Text blocks use the same sentinel-terminated form as the oldest layout, one block
            ' for each of the 150 slots.
            For J = 1 To 50
                For I = 0 To 2
Loop2:
                    Temp = LineInput(FileNo)
                    If Temp <> "コメント終了サイン" Then
                        Temp1 = Temp1 & Temp & vbCrLf
                        If Temp <> "コメント終了サイン" Then GoTo Loop2
                    End If
                    Temp1 = Microsoft.VisualBasic.Left(Temp1, Len(Temp1) - 2)
                    TextData(I, J) = Temp1
                    Temp1 = ""
                Next I
            Next J

            ' These are the eight already-wrapped rows per slot, so no width measuring is needed
            ' for these layouts.
            For J = 1 To 50
                For I = 0 To 2
                    For myPage = 0 To 7
                        Temp = LineInput(FileNo)
                        TextTmp(myPage, I, J) = Temp
                    Next myPage
                Next I
            Next J

            For J = 1 To 50
                For I = 0 To 2
                    Temp = LineInput(FileNo)
                    PhotoTitle(I, J) = Temp
                Next I
            Next J
            For J = 1 To 50
                For I = 0 To 2
                    Temp = LineInput(FileNo)
                    ' Turn values, like the layout and sketch numbers below, go through CShort, so
                    ' a blank or non-numeric line throws and stops the load.
                    PhotoTurn(I, J) = CShort(Temp)
                Next I
            Next J
            For J = 1 To 50
                For I = 0 To 2
                    Temp = LineInput(FileNo)
                    FileSize(I, J) = Temp
                Next I
            Next J
            For J = 1 To 50
                Temp = LineInput(FileNo)
                PageLayout(J) = CShort(Temp)
            Next J

            '豆図初期化
            For J = 0 To 51
                ' TextLine is reset to 8 for pages 0 to 51, a wider range than the 1-50 of the
                ' other lists, so wpf2 files, which carry no line positions, still get a value.
                For I = 0 To 2
                    TextLine(I, J) = 8
                Next I
            Next J
            For J = 1 To 50
                For I = 0 To 2
                    ' Sketch data is cleared again, so wpf2 files, which have none, leave these
                    ' slots empty.
                    MamePath(I, J) = ""
                    MameTurn(I, J) = 0
                    MameSize(I, J) = ""
                    Mamezu(I, J) = 0
                Next I
            Next J
            'ファイルチェック：wpf3の場合はﾃﾞﾌｫﾙﾄ情報は読み込まない（ver2.0.2以降の仕様）
            If IsExcel = "ファイルチェック：wpf3" Then
                ' wpf3 stores these cover fields in the file, so the D_ defaults are not used. The
                ' two print flags are Boolean text read through CBool.
                Temp = LineInput(FileNo)
                txtTitle2.Text = Temp
                Temp = LineInput(FileNo)
                txtKouNo.Text = Temp
                Temp = LineInput(FileNo)
                txtNendo.Text = Temp
                Temp = LineInput(FileNo)
                txtKouName.Text = Temp
                Temp = LineInput(FileNo)
                txtKouKasyo.Text = Temp
                Temp = LineInput(FileNo)
                txtKouAdd.Text = Temp
                Temp = LineInput(FileNo)
                txtKouki.Text = Temp
                Temp = LineInput(FileNo)
                txtChaku.Text = Temp
                Temp = LineInput(FileNo)
                txtShun.Text = Temp
                Temp = LineInput(FileNo)
                txtSekou.Text = Temp
                Temp = LineInput(FileNo)
                txtNengo.Text = Temp
                Temp = LineInput(FileNo)
                txtStartPage.Text = Temp
                Temp = LineInput(FileNo)
                RdbPrintNo.Checked = CBool(Temp)
                Temp = LineInput(FileNo)
                RdbPrintYes.Checked = CBool(Temp)

                '豆図位置
                For J = 1 To 50
                    For I = 0 To 2
                        Temp = LineInput(FileNo)
                        TextLine(I, J) = CShort(Temp)
                    Next I
                Next J

                '豆図のファイルロード
                For J = 1 To 50
                    For I = 0 To 2
                        Temp = LineInput(FileNo)
                        If Temp <> "" Then
                            ' Sketch paths resolve against the same saved location as the photo
                            ' paths.
                            myuri2 = New System.Uri(myuri1, Temp)
                            MamePath(I, J) = myuri2.LocalPath
                            MamePath(I, J) = MamePath(I, J).Replace("/", System.IO.Path.DirectorySeparatorChar)
                        Else
                            MamePath(I, J) = ""
                        End If
                    Next I
                Next J
                For J = 1 To 50
                    For I = 0 To 2
                        Temp = LineInput(FileNo)
                        MameTurn(I, J) = CShort(Temp)
                    Next I
                Next J
                For J = 1 To 50
                    For I = 0 To 2
                        Temp = LineInput(FileNo)
                        MameSize(I, J) = Temp
                    Next I
                Next J
                For J = 1 To 50
                    For I = 0 To 2
                        Temp = LineInput(FileNo)
                        Mamezu(I, J) = CShort(Temp)
                    Next I
                Next J
            Else '（ver2.0.2以降の仕様）以前のファイルの場合初期情報を読み込む
                ' Older files lack these fields, so both the default labels and the editable boxes
                ' take the D_ values, and only one print button is set, chosen from D_PagePrint.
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
                txtStartPage.Text = CStr(D_CountStart)
                If D_PagePrint = False Then
                    RdbPrintNo.Checked = True
                Else
                    RdbPrintYes.Checked = True
                End If
            End If

            FileClose(CInt(FileNo))

            'ファイルチェック：wpf3の場合はﾃﾞﾌｫﾙﾄ情報は読み込まれないので’ファイルチェック：wpfから読み込む
            FileNo = FreeFile()
            FileOpen(FileNo, PathName, OpenMode.Input)
            ' The file is opened a second time to read the first photo path again. The lines
            ' skipped run from the marker through the saved path: 15 for wpf3, and 16 for wpf2
            ' with its extra header line.
            If IsExcel = "ファイルチェック：wpf2" Then
                'デフォルト情報は読み込まない
                For J = 1 To 16
                    Temp = LineInput(FileNo)
                Next J
            Else
                For J = 1 To 15
                    Temp = LineInput(FileNo)
                Next J
            End If

            ' The comment block is read again only to move past it to the path list.
            Do
                Temp = LineInput(FileNo)
                If Temp = "コメント終了サイン" Then Exit Do
                Temp1 = Temp1 & Temp & vbCrLf
            Loop Until Temp = "コメント終了サイン"
            Temp1 = Microsoft.VisualBasic.Left(Temp1, Len(Temp1) - 2)

            myuri1 = New System.Uri(PathName)
            ' This is the first photo path of page 1, now resolved against the file's current
            ' location instead of the saved one. FindPath becomes its folder with a trailing separator.
            ' It keeps its previous value when that slot is empty.
            Temp = LineInput(FileNo)
            If Temp <> "" Then
                myuri2 = New System.Uri(myuri1, Temp)
                FindPath = myuri2.LocalPath
                FindPath = FindPath.Replace("/", System.IO.Path.DirectorySeparatorChar)
                FindPath = System.IO.Path.GetDirectoryName(FindPath) & System.IO.Path.DirectorySeparatorChar
            End If

            FileClose(CInt(FileNo))

        Else
            ' An unknown marker leaves Page and MaxPage at 1 and hides the status bar, and none of
            ' the display refresh below runs.
            FileClose(CInt(FileNo))
            MsgBox("ファイル形式が異なるため読み込みできません", , "読み込みエラー")
            Bar.Visible = False
            Exit Sub
        End If

        '　直接書き込まれたラベルの変更
        L_KouNo.Text = txtKouNo.Text
        ' The L_ labels mirror the text boxes, whichever branch filled them.
        L_Nendo.Text = txtNendo.Text
        L_Chaku.Text = txtChaku.Text
        L_KouAdd.Text = txtKouAdd.Text
        L_KouKasyo.Text = txtKouKasyo.Text
        L_Kouki.Text = txtKouki.Text
        L_KouName.Text = txtKouName.Text
        L_Nengo1.Text = txtNengo.Text
        L_Nengo2.Text = txtNengo.Text
        L_Nengo3.Text = txtNengo.Text
        L_Sekou.Text = txtSekou.Text
        L_Shun.Text = txtShun.Text

        Me.Text = Reflection.Assembly.GetExecutingAssembly().GetName().Name & " - " & PathName
        ChangeTag = ""

        Me.Text = Reflection.Assembly.GetExecutingAssembly().GetName().Name & " - " & PathName

        ' 表紙以降の画像の確認
        For Page = 1 To MaxPage
            ' The loop runs over the form-level Page, so ImgExist is called once with Page set to
            ' each of 1 to MaxPage. Page 0 of the oldest layout is not checked.
            Call ImgExist()
        Next Page
        '豆図のキャンセルフラグが立った場合
        If MameCxl = True Then MsgBox("保存場所が変わったため、読み込みに失敗した豆図データがあります。" & vbCr & vbCr & "再度豆図データを取り込んでください。", , "豆図読み込みエラー")
        ' Both cancel flags are reset after the message, so a later load starts with them cleared.
        MameCxl = False
        FindCxl = False
        ' Page goes back to 1 because the check loop leaves it at MaxPage + 1. ChangePage is set
        ' before ImgCache, LayoutChange and PageRefresh are called in that order.
        Page = 1
        ChangePage = True
        Call ImgCache()
        Screen.Visible = True
        LayoutChange()
        PageRefresh()
        Bar.Panels(0).Text = ""
    End Sub

End Class
