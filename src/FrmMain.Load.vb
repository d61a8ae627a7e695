' Handles the main form's Load event by building the ruled lines, caption labels and frames of
' three stacked text blocks in code, then reading setup.ini line by line, in a fixed order, into
' the D_ fields and window-geometry fields. If opening or parsing the file fails, the Catch calls
' Setupini, reopens the same path and reads it again with an identical sequence. The loaded values
' then fill the form's labels and text boxes. Next come the FrmAboutStart dialog, RegCon and, when
' a command-line path was given, FileLoad. Finally the stored position, size and maximized state
' are applied. The ini values must be read before any of these later steps use them.
Option Strict Off
Option Explicit On


Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

#Region "メインフォーム生成"
    'メインフォームのライン類

    ' ラベルビューのオプション設定

#End Region

#Region "フォームロード、オープニング"
    ' フォームロード時の処理
    Private Sub FrmMain_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' スクリーンラベルで各オブジェクトをその後からフォーム上にコピーします

        ' 横ラインです

        Screen.Width = 648
        ' The fixed Screen size is set before the runtime controls are placed, and Screen stays
        ' visible only while the form is being built.
        Screen.Height = 640
        Invalidate()
        Dim i As Integer
        ' Eight 1-pixel black rules, 21 px apart, make up the first block: i=0 gives Top 85 and
        ' i=7 gives Top 232. Each rule starts at Left 381 and is 245 px wide, which leaves a 2 px
        ' inset inside the frame created further down (Left 379, width 249).
        For i = 0 To 7
            Line1(i) = New Label
            Controls.Add(Line1(i))
            Line1(i).Top = 85 + (21 * i)
            Line1(i).Left = 381
            Line1(i).Width = 245
            Line1(i).Height = 1
            Line1(i).BackColor = System.Drawing.Color.Black
        Next
        ' The second block repeats the first block's layout shifted down 216 px (85+216=301),
        ' which matches the frame offset of 216*i.
        For i = 0 To 7
            Line2(i) = New Label
            Controls.Add(Line2(i))
            Line2(i).Top = 301 + (21 * i)
            Line2(i).Left = 381
            Line2(i).Width = 245
            Line2(i).Height = 1
            Line2(i).BackColor = System.Drawing.Color.Black
        Next
        ' The third block is shifted by 2*216 from the first, so its rules run from Top 517 to
        ' 517+147=664.
        For i = 0 To 7
            Line3(i) = New Label
            Controls.Add(Line3(i))
            Line3(i).Top = 517 + (21 * i)
            Line3(i).Left = 381
            Line3(i).Width = 245
            Line3(i).Height = 1
            Line3(i).BackColor = System.Drawing.Color.Black
        Next
        ' 文字補助ラインです
        For i = 0 To 7
            ' Each caption label sits 17 px above its rule (68 versus 85). AutoSize lets the label
            ' grow past its initial width of 10 to fit its text.
            TxtLabel1(i) = New Label
            Controls.Add(TxtLabel1(i))
            TxtLabel1(i).Top = 68 + (21 * i)
            TxtLabel1(i).Left = 380
            TxtLabel1(i).Width = 10
            TxtLabel1(i).Height = 16
            TxtLabel1(i).AutoSize = True
            TxtLabel1(i).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.0!)
        Next
        For i = 0 To 7
            TxtLabel2(i) = New Label
            Controls.Add(TxtLabel2(i))
            TxtLabel2(i).Top = 283 + (21 * i)
            TxtLabel2(i).Left = 380
            TxtLabel2(i).Width = 10
            TxtLabel2(i).Height = 16
            TxtLabel2(i).AutoSize = True
            TxtLabel2(i).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.0!)
        Next
        For i = 0 To 7
            TxtLabel3(i) = New Label
            Controls.Add(TxtLabel3(i))
            TxtLabel3(i).Top = 499 + (21 * i)
            TxtLabel3(i).Left = 380
            TxtLabel3(i).Width = 10
            TxtLabel3(i).Height = 16
            TxtLabel3(i).AutoSize = True
            TxtLabel3(i).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.0!)
        Next

        ' 外枠のラインです
        For i = 0 To 2
            ' Three bordered frames are placed at Tops 64, 280 and 496. Each is 171 px high, so
            ' the first frame ends at 235, just below its last rule at 232.
            TxtBox(i) = New Label
            Controls.Add(TxtBox(i))
            TxtBox(i).Top = 64 + (216 * i)
            TxtBox(i).Left = 379
            TxtBox(i).Width = 249
            TxtBox(i).Height = 171
            TxtBox(i).BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Next
        ' フォームを再描画
        Refresh()
        ' Screen is shown while the layout is built and hidden again after the settings are
        ' loaded, before the startup dialog opens.
        Screen.Visible = True
        ' コマンドライン引数を変数に格納
        PathName = Command()

        ' 始めのレイアウトを入れる
        Page = 1
        ' 最初のページレイアウトを０にセット
        MaxPage = 1
        ' Page and MaxPage both start at 1, so the initial layout value 0 is stored in
        ' PageLayout(1).
        PageLayout(Page) = 0
        ' １ページに一枚貼り
        NowLayout = 1
        ' フォームにドロップを許可
        PctPhoto1.AllowDrop = True
        ' Drops are enabled on all six picture controls, the three PctPhoto and the three PctMame.
        PctPhoto2.AllowDrop = True
        PctPhoto3.AllowDrop = True
        PctMame1.AllowDrop = True
        PctMame2.AllowDrop = True
        PctMame3.AllowDrop = True

        ' タイトルに現在のファイル名を表示
        Text = Reflection.Assembly.GetExecutingAssembly.GetName.Name + " - " + PathName

        ' ****************************************************************************
        ' 設定値を読み込み
        Dim FileNum As Short
        Dim FileString As String
        Dim c As Short
        Dim j As Short
        Dim comm As String


        ' ファイルが存在するか？
        Try
            ' If the file cannot be opened, Setupini is called but FileNum is left unopened. The
            ' first LineInput in the next Try then fails, which sends control to its Catch.
            FileNum = FreeFile()
            FileOpen(FileNum, Application.StartupPath & "\setup.ini", OpenMode.Input)
        Catch ex As Exception
            Setupini()
        End Try


        ' Iniファイル読み込み処理
        Try
            ' 参照先ファイルパス
            FileString = LineInput(FileNum)
            ' The first line of the file is read and discarded, and D_Path comes from the second
            ' line. The reads below depend on the exact line order written to setup.ini.
            FileString = LineInput(FileNum)
            D_Path = FileString
            ' 工事写真会社名
            FileString = LineInput(FileNum)
            D_CoName = FileString
            ' 印刷時ページ枚数をつける
            FileString = LineInput(FileNum)
            ' CBool accepts "True"/"False" or numeric text. Any other text throws, which abandons
            ' this pass and falls through to the Catch that rebuilds the file.
            D_PagePrint = CBool(FileString)
            ' 空白ページは生成しない
            FileString = LineInput(FileNum)
            D_Blank = CBool(FileString)
            ' 与白ページは黒塗り
            FileString = LineInput(FileNum)
            D_Yohaku = FileString
            ' 作図開始ページ番号
            FileString = LineInput(FileNum)
            ' CShort throws on non-numeric text, and on values outside -32768 to 32767, for
            ' example 40000. Either case sends control to the Catch.
            D_CountStart = CShort(FileString)
            ' 印刷用紙サイズ
            FileString = LineInput(FileNum)
            D_PrintSize = FileString
            ' 写真まわりのスタイル
            FileString = LineInput(FileNum)
            D_PhotoStyle = CShort(FileString)
            ' 写真まわり線幅
            FileString = LineInput(FileNum)
            D_PhotoLine = CShort(FileString)
            ' 連続台帳スタイル
            FileString = LineInput(FileNum)
            D_TextStyle = FileString
            ' 連続台帳行数
            FileString = LineInput(FileNum)
            D_TextLine = FileString
            ' 表紙に写真を置くか？
            FileString = LineInput(FileNum)
            D_CoverP = FileString
            ' 表紙タイトル
            FileString = LineInput(FileNum)
            D_Title = FileString
            ' 工事No
            FileString = LineInput(FileNum)
            D_KouNo = FileString
            ' 年度
            FileString = LineInput(FileNum)
            D_Nendo = FileString
            ' 工事名称
            FileString = LineInput(FileNum)
            D_Kou = FileString
            ' （大項目）
            FileString = LineInput(FileNum)
            D_Dai = FileString
            ' （号項目）
            FileString = LineInput(FileNum)
            D_Gou = FileString
            '工事名
            FileString = LineInput(FileNum)
            D_KouName = FileString
            ' 工事場所
            FileString = LineInput(FileNum)
            D_KouKasyo = FileString
            ' 工事住所
            FileString = LineInput(FileNum)
            D_KouAdd = FileString
            ' 工期
            FileString = LineInput(FileNum)
            D_Kouki = FileString
            ' 着手時期
            FileString = LineInput(FileNum)
            D_Chaku = FileString
            ' 竣工時期
            FileString = LineInput(FileNum)
            D_Shun = FileString
            ' 施工者名
            FileString = LineInput(FileNum)
            D_Sekou = FileString
            ' 年号参照オプション
            FileString = LineInput(FileNum)
            D_Nengo = FileString
            ' 表紙フォント
            FileString = LineInput(FileNum)
            D_CoverF = FileString
            ' 表紙フォント
            FileString = LineInput(FileNum)
            D_CoverText = FileString
            ' フォント
            FileString = LineInput(FileNum)
            D_TitleF = FileString

            ' フォントの太さ
            FileString = LineInput(FileNum)
            ' D_TitleK is the only font field converted to a number. The other font fields are
            ' kept as strings and checked for length after the file is closed.
            D_TitleK = CShort(FileString)

            ' フォント
            FileString = LineInput(FileNum)
            D_TextF = FileString

            ' 連続台帳文字列
            Do
                ' A multi-line block continues until a line exactly equal to the marker string. If
                ' the file ends before the marker, LineInput throws at end of file and control
                ' goes to the Catch.
                FileString = LineInput(FileNum)
                If FileString = "コメント終了サイン" Then Exit Do
                ' Each line gets a CRLF appended, and the final two characters are cut off
                ' afterwards. For example, lines "A" and "B" build "A"+CRLF+"B"+CRLF (6 chars),
                ' and Left(…,4) gives "A"+CRLF+"B". At least one line must come before the marker,
                ' or Left receives a length of -2 and throws.
                comm = comm & FileString & vbCrLf
            Loop Until FileString = "コメント終了サイン"
            ' 最後につく改行コードを除去
            comm = Strings.Left(comm, Len(comm) - 2)
            D_Text1 = comm

            ' 連続台帳所見
            comm = ""
            ' comm is cleared first so that the second block does not append to the first. It is
            ' parsed with the same marker and trimming rules.
            Do
                FileString = LineInput(FileNum)
                If FileString = "コメント終了サイン" Then Exit Do
                comm = comm & FileString & vbCrLf
            Loop Until FileString = "コメント終了サイン"
            ' 最後につく改行コードを除去
            comm = Strings.Left(comm, Len(comm) - 2)
            D_Text2 = comm
            ' 変数の初期化
            comm = ""

            ' フォームの座標Ｘ
            FileString = LineInput(FileNum)
            ' The position and size values are read as Short and stored. They are applied to the
            ' form only at the end of the handler, after RegCon and FileLoad have run.
            LocateX = CShort(FileString)
            ' フォームの座標Ｙ
            FileString = LineInput(FileNum)
            LocateY = CShort(FileString)
            ' フォームのサイズＷ
            FileString = LineInput(FileNum)
            WindowW = CShort(FileString)
            ' フォームのサイズＨ
            FileString = LineInput(FileNum)
            WindowH = CShort(FileString)
            ' フォーム最大化してるか？
            FileString = LineInput(FileNum)
            W_Max = CBool(FileString)

            ' On success the file is closed here, and it is closed again after End Try.
            FileClose(FileNum)
        Catch
            ' Any error in the first pass lands here. The file is closed, default contents are
            ' written through Setupini, and the file is reopened for a full second read.
            FileClose(FileNum)
            ' デフォルトファイルを生成
            Setupini()
            ' ファイルが存在するか？
            FileNum = FreeFile()
            ' This second pass is not wrapped in its own Try, so an error while reopening or
            ' parsing the rebuilt file leaves the Load handler as an exception.
            FileOpen(FileNum, Application.StartupPath & "\setup.ini", OpenMode.Input)
            ' 一行目は日付

            ' 参照先ファイルパス
            FileString = LineInput(FileNum)
            ' The same field order as the first pass is used: one discarded line, then D_Path.
            FileString = LineInput(FileNum)
            D_Path = FileString
            ' 工事写真会社名
            FileString = LineInput(FileNum)
            D_CoName = FileString
            ' 印刷時ページ枚数をつける
            FileString = LineInput(FileNum)
            D_PagePrint = CBool(FileString)
            ' 空白ページは生成しない
            FileString = LineInput(FileNum)
            D_Blank = CBool(FileString)
            ' 与白ページは黒塗り
            FileString = LineInput(FileNum)
            D_Yohaku = FileString
            ' 作図開始ページ番号
            FileString = LineInput(FileNum)
            D_CountStart = CShort(FileString)
            ' 印刷用紙サイズ
            FileString = LineInput(FileNum)
            D_PrintSize = FileString
            ' 写真まわりのスタイル
            FileString = LineInput(FileNum)
            D_PhotoStyle = CShort(FileString)
            ' 写真まわり線幅
            FileString = LineInput(FileNum)
            D_PhotoLine = CShort(FileString)
            ' 連続台帳スタイル
            FileString = LineInput(FileNum)
            D_TextStyle = FileString
            ' 連続台帳行数
            FileString = LineInput(FileNum)
            D_TextLine = FileString
            ' 表紙に写真を置くか？
            FileString = LineInput(FileNum)
            D_CoverP = FileString
            ' 表紙タイトル
            FileString = LineInput(FileNum)
            D_Title = FileString
            ' 工事No
            FileString = LineInput(FileNum)
            D_KouNo = FileString
            ' 年度
            FileString = LineInput(FileNum)
            D_Nendo = FileString
            ' 工事名称
            FileString = LineInput(FileNum)
            D_Kou = FileString
            ' （大項目）
            FileString = LineInput(FileNum)
            D_Dai = FileString
            ' （号項目）
            FileString = LineInput(FileNum)
            D_Gou = FileString
            '工事名
            FileString = LineInput(FileNum)
            D_KouName = FileString
            ' 工事場所
            FileString = LineInput(FileNum)
            D_KouKasyo = FileString
            ' 工事住所
            FileString = LineInput(FileNum)
            D_KouAdd = FileString
            ' 工期
            FileString = LineInput(FileNum)
            D_Kouki = FileString
            ' 着手時期
            FileString = LineInput(FileNum)
            D_Chaku = FileString
            ' 竣工時期
            FileString = LineInput(FileNum)
            D_Shun = FileString
            ' 施工者名
            FileString = LineInput(FileNum)
            D_Sekou = FileString
            ' 年号参照オプション
            FileString = LineInput(FileNum)
            D_Nengo = FileString
            ' 表紙フォント
            FileString = LineInput(FileNum)
            D_CoverF = FileString
            ' 表紙フォント
            FileString = LineInput(FileNum)
            D_CoverText = FileString
            ' フォント
            FileString = LineInput(FileNum)
            D_TitleF = FileString

            ' フォントの太さ
            FileString = LineInput(FileNum)
            D_TitleK = CShort(FileString)

            ' フォント
            FileString = LineInput(FileNum)
            D_TextF = FileString

            ' 連続台帳文字列
            Do
                ' In this pass comm is not cleared before the first block, so whatever was
                ' collected before the earlier failure is still in it.
                FileString = LineInput(FileNum)
                If FileString = "コメント終了サイン" Then Exit Do
                comm = comm & FileString & vbCrLf
            Loop Until FileString = "コメント終了サイン"
            ' 最後につく改行コードを除去
            comm = Strings.Left(comm, Len(comm) - 2)
            D_Text1 = comm

            ' 連続台帳所見
            comm = ""
            Do
                FileString = LineInput(FileNum)
                If FileString = "コメント終了サイン" Then Exit Do
                comm = comm & FileString & vbCrLf
            Loop Until FileString = "コメント終了サイン"
            ' 最後につく改行コードを除去
            comm = Strings.Left(comm, Len(comm) - 2)
            D_Text2 = comm
            ' 変数の初期化
            comm = ""

            ' フォームの座標Ｘ
            FileString = LineInput(FileNum)
            LocateX = CShort(FileString)
            ' フォームの座標Ｙ
            FileString = LineInput(FileNum)
            LocateY = CShort(FileString)
            ' フォームのサイズＷ
            FileString = LineInput(FileNum)
            WindowW = CShort(FileString)
            ' フォームのサイズＨ
            FileString = LineInput(FileNum)
            WindowH = CShort(FileString)
            ' フォーム最大化してるか？
            FileString = LineInput(FileNum)
            W_Max = CBool(FileString)

        End Try

        ' This closes the handle opened by whichever pass ran last.
        FileClose(FileNum)

        ' フォント選択が空（あり得ない）なら、自動代入
        If Len(D_CoverF) < 3 Then D_CoverF = "ＭＳ ゴシック"
        ' A font name shorter than 3 characters is replaced by a fixed font. This covers an empty
        ' line, where Len returns 0.
        If Len(D_CoverText) < 3 Then D_CoverText = "ＭＳ 明朝"
        If Len(D_TitleF) < 3 Then D_TitleF = "ＭＳ ゴシック"
        If Len(D_TextF) < 3 Then D_TextF = "ＭＳ 明朝"

        ' 各設定項目に反映
        TxtCoName.Text = D_CoName
        ' Settings are copied into controls only after both passes, so the controls always show
        ' the values from whichever file was finally read.
        TxtFilePath.Text = D_Path
        L_KouNo.Text = D_KouNo
        L_Nendo.Text = D_Nendo
        ' 連続台帳項目
        L_Chaku.Text = D_Chaku
        L_KouAdd.Text = D_KouAdd
        L_KouKasyo.Text = D_KouKasyo
        L_Kouki.Text = D_Kouki
        L_KouName.Text = D_KouName
        ' A single D_Nengo value fills three labels here and txtNengo below.
        L_Nengo1.Text = D_Nengo
        L_Nengo2.Text = D_Nengo
        L_Nengo3.Text = D_Nengo
        L_Sekou.Text = D_Sekou
        L_Shun.Text = D_Shun

        ' 工事台帳項目
        lblD_Title.Text = D_Title
        ' Most project fields go both to a display label and to an edit box, so the two start with
        ' identical text.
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

        ' 開始ページ番号の設定
        txtStartPage.Text = CStr(D_CountStart)
        ' ページ数を印刷に含める
        If D_PagePrint = True Then
            ' Exactly one of the two radio buttons is checked, based on D_PagePrint.
            RdbPrintYes.Checked = True
        Else
            RdbPrintNo.Checked = True
        End If

        ' データ参照先が記録されていれば、、、
        If D_Path <> "" Then

            ' When a data path is stored, the image list is refreshed. The three image buttons,
            ' the preview button and context-menu items 0 to 4 are then disabled, so CtxFilelist
            ' needs at least five items.
            ImgListRefresh()

            BtnImage1.Enabled = False
            BtnImage2.Enabled = False
            BtnImage3.Enabled = False
            BtnPreview.Enabled = False

            For j = 0 To 4
                CtxFilelist.MenuItems(j).Enabled = False
            Next

        Else
            ' With no stored path, the prompt text box is shown instead and the buttons keep their
            ' designer state.
            TxtImage.Visible = True
            TxtImage.Text = "画像データの参照先を指定してください。"
        End If

        ' All 52×3 = 156 entries of TextLine are set to 8, for rows i 0–51 and columns c 0–2.
        For i = 0 To 51
            For c = 0 To 2
                TextLine(c, i) = 8
            Next
        Next

        ' Screen is hidden before the modal dialog opens.
        Screen.Visible = False
        ' タグ変数の初期化
        ChangeTag = ""
        Me.Text = Reflection.Assembly.GetExecutingAssembly.GetName.Name & " - " & PathName
        ' ShowDialog blocks until the dialog is closed, and only then does Load continue and
        ' dispose the dialog.
        Dim frm As New FrmAboutStart
        frm.ShowDialog()
        frm.Dispose()
        ' レジストリから直前の終了位置に表示
        RegCon()
        Me.Refresh()

        ' コマンドライン引数があれば、、、
        If PathName <> "" Then
            ' A quoted command-line argument is unwrapped by dropping its last and then its first
            ' character, for example "\"a b.dat\"" becomes "a b.dat". Only the first character is
            ' checked, so the last character is removed whether or not it is a quote.
            If Strings.Left(PathName, 1) = """" Then
                PathName = Strings.Left(PathName, Len(PathName) - 1)
                PathName = Strings.Right(PathName, Len(PathName) - 1)
            End If
            ' The file is loaded using the unquoted path. Without an argument, PathName becomes
            ' the untitled label, and the title set at the end shows that label.
            FileLoad()
        Else
            PathName = "（無題）"
        End If

        ' Location and size come from the ini values and are assigned after RegCon and FileLoad,
        ' so these are the values the form ends with from this handler.
        Me.Location = New Point(LocateX, LocateY)
        Me.AutoScroll = True
        Me.Width = WindowW
        Me.Height = WindowH

        ' When the saved state is maximized, the form is maximized and Width/Height are then set
        ' to 1024×744, in place of the stored WindowW and WindowH.
        If W_Max = True Then
            Me.WindowState = FormWindowState.Maximized
            Me.Width = 1024
            Me.Height = 744
        End If


        ' タグ変数の初期化
        ChangeTag = ""
        ' アセンブリ内のファイル名をオブジェクト化してからNameプロパティをセットする
        Me.Text = Reflection.Assembly.GetExecutingAssembly.GetName.Name & " - " & PathName


    End Sub


#End Region


End Class
