' Loads the shared MdlMain settings into the form's controls when it opens, lets the user edit
' them, and on OK copies every control value back into MdlMain and rewrites setup.ini beside the
' executable. The TextChanged handlers clamp lengths and numbers while the user types, so the
' conversions in BtnOK_Click receive text they can parse. The four font combo boxes are filled
' from the installed fonts and drawn by one shared handler that previews each name in its own
' typeface. The Tmp_ font fields copied at load are compared in BtnOK_Click to decide whether to
' warn that a font changed. Cancel only closes the form, but a folder picked with btnFolder has
' already been written into MdlMain.D_Path.
Imports System.Drawing.Text
Partial Public Class FrmSetup

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Closes without copying control values back, so MdlMain keeps what it held, except D_Path,
    ''' which btnFolder_Click sets directly.
    ''' </summary>
    Private Sub BtnCxl_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCxl.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Copies each MdlMain setting into its control. BtnOK_Click reads the same controls back, so a
    ''' control added here needs its matching line there and in the setup.ini output.
    ''' </summary>
    Private Sub FrmSetup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        txtD_path.Text = MdlMain.D_Path
        txtD_CoName.Text = MdlMain.D_CoName

        '印刷形式
        Select Case MdlMain.D_PhotoStyle
            ' Only values 1 to 4 check a button. Any other value leaves all four unchecked, and
            ' BtnOK_Click then saves 4 because its final Else catches that case.
            Case 1
                rdbP_J.Checked = True
            Case 2
                rdbP_T.Checked = True
            Case 3
                rdbP_H.Checked = True
            Case 4
                rdbP_I.Checked = True
        End Select

        '一ページ当たり印刷枚数
        cmbP_L.Text = MdlMain.D_PhotoLine

        'テキスト記載
        Select Case MdlMain.D_TextStyle
            ' D_TextStyle is matched against the text "1" to "4", while BtnOK_Click stores numbers
            ' into it. As with the photo style, an unmatched value checks nothing and is saved as
            ' 4.
            Case "1" '上
                rdbT_J.Checked = True
            Case "2" '下
                rdbT_T.Checked = True
            Case "3" 'なし
                rdbT_H.Checked = True
            Case "4" '右
                rdbT_I.Checked = True
        End Select

        '１ページ当たりの印刷枚数
        cmbT_L.Text = MdlMain.D_TextLine

        '印刷時ページ数記載
        If MdlMain.D_PagePrint = False Then
            ' Only a D_PagePrint of False selects "no"; any other value selects "yes".
            RdbPrintNo.Checked = True
        Else
            RdbPrintYes.Checked = True
        End If

        '自動空白
        If MdlMain.D_Blank = False Then
            rdbYohakuNo.Checked = True
        Else
            rdbYohakuYes.Checked = True
        End If

        '開始ページ数設定
        txtStartPage.Text = MdlMain.D_CountStart

        '自動空白МＭ
        txtYohaku.Text = MdlMain.D_Yohaku

        ' Only the exact text "A4" selects A4. Anything else, empty included, shows A3, and OK
        ' then saves "A3".
        If MdlMain.D_PrintSize = "A4" Then
            RdbA4.Checked = True
        Else
            rdbA3.Checked = True
        End If
        ' A value of 1 selects rdbC_R; any other value selects rdbC_L, which OK saves as 2.
        If MdlMain.D_CoverP = 1 Then
            rdbC_R.Checked = True
        Else
            rdbC_L.Checked = True
        End If

        '工事写真報告書（表題）
        txtTitle.Text = MdlMain.D_Title
        '着工日
        txtChaku.Text = MdlMain.D_Chaku
        '工事住所
        txtKouAdd.Text = MdlMain.D_KouAdd
        '工事箇所
        txtKouKasyo.Text = MdlMain.D_KouKasyo
        '工期
        txtKouki.Text = MdlMain.D_Kouki
        '工事名
        txtKouName.Text = MdlMain.D_KouName
        '工事番号
        txtKouNo.Text = MdlMain.D_KouNo
        '年度
        txtNendo.Text = MdlMain.D_Nendo
        '工
        txtKou.Text = MdlMain.D_Kou
        '第
        txtDai.Text = MdlMain.D_Dai
        '号
        txtGou.Text = MdlMain.D_Gou
        '年号
        txtNengou.Text = MdlMain.D_Nengo
        '工事施工者
        txtSekou.Text = MdlMain.D_Sekou
        '竣工日
        txtShun.Text = MdlMain.D_Shun

        ' The same rule holds as for the other groups: a value outside 1 to 4 checks nothing, and
        ' OK saves 4.
        Select Case MdlMain.D_TitleK
            Case 1
                Me.rdbS_K1.Checked = True
            Case 2
                Me.rdbS_K2.Checked = True
            Case 3
                Me.rdbS_K3.Checked = True
            Case 4
                Me.rdbS_K4.Checked = True
        End Select

        '表紙フォント
        ComboBox1.DropDownStyle = ComboBoxStyle.DropDownList '選択は自由だが、コンボ内に入力はできない
        ' DropDownList limits the shown text to listed font names, so the name ComboBox1_DrawItem
        ' passes to the Font constructor comes from the list.
        ComboBox2.DropDownStyle = ComboBoxStyle.DropDownList '選択は自由だが、コンボ内に入力はできない

        ComboBox3.DropDownStyle = ComboBoxStyle.DropDownList '選択は自由だが、コンボ内に入力はできない
        ComboBox4.DropDownStyle = ComboBoxStyle.DropDownList '選択は自由だが、コンボ内に入力はできない

        ' Owner drawing hands the painting of every item to ComboBox1_DrawItem, which renders each
        ' font name in that font.
        ComboBox1.DrawMode = DrawMode.OwnerDrawFixed '自分で描画するプロパティをセット
        ComboBox2.DrawMode = DrawMode.OwnerDrawFixed '自分で描画するプロパティをセット
        ComboBox3.DrawMode = DrawMode.OwnerDrawFixed '自分で描画するプロパティをセット
        ComboBox4.DrawMode = DrawMode.OwnerDrawFixed '自分で描画するプロパティをセット
        '項目の高さを設定する
        ComboBox1.ItemHeight = 20
        ' A fixed 20-pixel item gives ComboBox1_DrawItem a constant e.Bounds.Height for its
        ' vertical centering.
        ComboBox2.ItemHeight = 20
        ComboBox3.ItemHeight = 20
        ComboBox4.ItemHeight = 20
        'DrawItemイベントハンドラの追加
        AddHandler ComboBox1.DrawItem, _
             New System.Windows.Forms.DrawItemEventHandler(AddressOf Me.ComboBox1_DrawItem) '描画イベントのハンドラ
        ' All four combo boxes share one handler, which finds the box to draw from its sender
        ' argument.
        AddHandler ComboBox2.DrawItem, _
             New System.Windows.Forms.DrawItemEventHandler(AddressOf Me.ComboBox1_DrawItem) '描画イベントのハンドラ
        AddHandler ComboBox3.DrawItem, _
             New System.Windows.Forms.DrawItemEventHandler(AddressOf Me.ComboBox1_DrawItem) '描画イベントのハンドラ
        AddHandler ComboBox4.DrawItem, _
             New System.Windows.Forms.DrawItemEventHandler(AddressOf Me.ComboBox1_DrawItem) '描画イベントのハンドラ

        ' Families lists the fonts installed on this machine at load time, so the lists differ
        ' between computers.
        For Each Fa As FontFamily In
                    (New InstalledFontCollection).Families
            ' Only families with a Regular style are listed. ComboBox1_DrawItem builds its preview
            ' Font with the default style, and a family that lacks Regular could not be drawn that
            ' way.
            If Fa.IsStyleAvailable(FontStyle.Regular) Then
                ' Each family is added to all four lists in the same order, so an index below
                ' refers to the same name in every box.
                ComboBox1.Items.Add(Fa.Name)
                ComboBox2.Items.Add(Fa.Name)
                ComboBox3.Items.Add(Fa.Name)
                ComboBox4.Items.Add(Fa.Name)
            End If
        Next
        ' One loop over ComboBox1's count serves all four boxes because their lists are identical.
        ' With no fonts, the range 0 to -1 runs no pass. If a name appears twice, the later index
        ' wins, and a saved name that is not in the list leaves that box at index -1.
        For I As Short = 0 To CShort(ComboBox1.Items.Count - 1)
            If MdlMain.D_CoverF = ComboBox1.Items(I) Then
                ComboBox1.SelectedIndex = I
            End If
            If MdlMain.D_CoverText = ComboBox2.Items(I) Then
                ComboBox2.SelectedIndex = I
            End If
            If MdlMain.D_TitleF = ComboBox3.Items(I) Then
                ComboBox3.SelectedIndex = I
            End If
            If MdlMain.D_TextF = ComboBox4.Items(I) Then
                ComboBox4.SelectedIndex = I
            End If
        Next

        ' BtnOK_Click compares against these snapshots of the fonts as loaded to decide whether to
        ' show the font-change warning.
        Tmp_CoverF = MdlMain.D_CoverF
        Tmp_CoverText = MdlMain.D_CoverText
        Tmp_TitleF = MdlMain.D_TitleF
        Tmp_TextF = MdlMain.D_TextF

        txtWord1.Text = MdlMain.D_Text1
        txtWord2.Text = MdlMain.D_Text2
        ' The title bar shows the running assembly's name followed by the setup caption, so it
        ' follows whatever the built program is called.
        Me.Text = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name & "の初期設定"
    End Sub

    Private Sub btnFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFolder.Click
        ' The user can only pick folders that already exist.
        FolderBrowserDialog1.ShowNewFolderButton = False

        Try
            ' Any result except Cancel is accepted. The chosen path goes straight into
            ' MdlMain.D_Path, before OK is pressed and whether or not it ever is.
            If (FolderBrowserDialog1.ShowDialog() <> DialogResult.Cancel) Then
                Me.Refresh()
                MdlMain.D_Path = FolderBrowserDialog1.SelectedPath
                txtD_path.Text = MdlMain.D_Path
            End If

        Catch ex As Exception
            ' On an exception the path box is emptied, so pressing OK afterwards saves an empty
            ' D_Path. The cursor, GroupBox1 and Cxl are reset as well.
            MsgBox("指定したフォルダへのアクセスが拒否されました。", MsgBoxStyle.Critical, "アクセスエラー")
            Cursor.Current = Cursors.Default
            GroupBox1.Enabled = True
            Cxl = False
            txtD_path.Text = ""
        End Try

    End Sub

    ''' <summary>
    ''' Reads each control back into MdlMain in the same grouping as FrmSetup_Load, shows a warning
    ''' if a font changed, then rewrites setup.ini. The form stays open afterwards.
    ''' </summary>
    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click

        Dim Fout As Short, Fname As String
        MdlMain.D_Path = txtD_path.Text
        MdlMain.D_CoName = txtD_CoName.Text

        '印刷形式
        If rdbP_J.Checked = True Then
            ' The first checked button wins. When nothing is checked, control falls through to the
            ' Else and 4 is stored.
            MdlMain.D_PhotoStyle = 1
        ElseIf rdbP_T.Checked = True Then
            MdlMain.D_PhotoStyle = 2
        ElseIf rdbP_H.Checked = True Then
            MdlMain.D_PhotoStyle = 3
        Else
            MdlMain.D_PhotoStyle = 4
        End If

        '一ページ当たり印刷枚数
        MdlMain.D_PhotoLine = CShort(cmbP_L.Text)

        'テキスト記載
        If rdbT_J.Checked = True Then
            ' cmbP_L_TextChanged keeps the photo count converted just above numeric and between 0
            ' and 4, so CShort can parse it. A fraction such as 2.5 is rounded to the even 2.
            MdlMain.D_TextStyle = 1 '上
        ElseIf rdbT_T.Checked = True Then
            MdlMain.D_TextStyle = 2 '下
        ElseIf rdbT_H.Checked = True Then
            MdlMain.D_TextStyle = 3 'なし
        Else
            MdlMain.D_TextStyle = 4 '右
        End If

        '１ページ当たりの印刷枚数
        MdlMain.D_TextLine = cmbT_L.Text

        '印刷時ページ数記載
        If RdbPrintNo.Checked = True Then
            MdlMain.D_PagePrint = False
        Else
            MdlMain.D_PagePrint = True
        End If

        '自動空白
        If rdbYohakuNo.Checked = True Then
            MdlMain.D_Blank = False
        Else
            MdlMain.D_Blank = True
        End If

        '開始ページ数設定
        MdlMain.D_CountStart = CShort(txtStartPage.Text)

        '自動空白МＭ
        MdlMain.D_Yohaku = txtYohaku.Text

        ' txtStartPage_TextChanged keeps the start page converted above between 1 and 32767, which
        ' lets CShort accept it. D_Yohaku is stored as unconverted text.
        If RdbA4.Checked = True Then
            MdlMain.D_PrintSize = "A4"
        Else
            MdlMain.D_PrintSize = "A3"
        End If
        If rdbC_R.Checked = True Then
            MdlMain.D_CoverP = 1
        Else
            MdlMain.D_CoverP = 2
        End If

        '工事写真報告書（表題）
        MdlMain.D_Title = txtTitle.Text
        '着工日
        MdlMain.D_Chaku = txtChaku.Text
        '工事住所
        MdlMain.D_KouAdd = txtKouAdd.Text
        '工事箇所
        MdlMain.D_KouKasyo = txtKouKasyo.Text
        '工期
        MdlMain.D_Kouki = txtKouki.Text
        '工事名
        MdlMain.D_KouName = txtKouName.Text
        '工事番号
        MdlMain.D_KouNo = txtKouNo.Text
        '年度
        MdlMain.D_Nendo = txtNendo.Text
        '工
        MdlMain.D_Kou = txtKou.Text
        '第
        MdlMain.D_Dai = txtDai.Text
        '号
        MdlMain.D_Gou = txtGou.Text
        '年号
        MdlMain.D_Nengo = txtNengou.Text
        '工事施工者
        MdlMain.D_Sekou = txtSekou.Text
        '竣工日
        MdlMain.D_Shun = txtShun.Text

        If Me.rdbS_K1.Checked = True Then
            MdlMain.D_TitleK = 1
        ElseIf Me.rdbS_K2.Checked = True Then
            MdlMain.D_TitleK = 2
        ElseIf Me.rdbS_K3.Checked = True Then
            MdlMain.D_TitleK = 3
        Else
            MdlMain.D_TitleK = 4
        End If

        '表紙フォント
        ' A saved font that is no longer installed loads unselected, and keeps its name here.
        If ComboBox1.SelectedIndex >= 0 Then MdlMain.D_CoverF = CStr(ComboBox1.SelectedItem)
        If ComboBox2.SelectedIndex >= 0 Then MdlMain.D_CoverText = CStr(ComboBox2.SelectedItem)
        If ComboBox3.SelectedIndex >= 0 Then MdlMain.D_TitleF = CStr(ComboBox3.SelectedItem)
        If ComboBox4.SelectedIndex >= 0 Then MdlMain.D_TextF = CStr(ComboBox4.SelectedItem)

        ' Or evaluates all four comparisons, and any one name that differs from its load-time
        ' snapshot shows the warning once. An unselected box keeps its old name, so it never
        ' triggers the warning on its own.
        If MdlMain.D_CoverF <> Tmp_CoverF Or _
        MdlMain.D_CoverText <> Tmp_CoverText Or _
        MdlMain.D_TitleF <> Tmp_TitleF Or _
        MdlMain.D_TextF <> Tmp_TextF Then
            MsgBox("使用するフォントが変更されました。" & vbCr & vbCr & "設定したフォントと文字数の組み合わせによっては印刷のレイアウトが崩れる場合が" & vbCr & _
            "ありますので、印刷前にプレビュー表示でレイアウトをご確認ください。", MsgBoxStyle.OkOnly, "フォント変更時の注意")
        End If


        MdlMain.D_Text1 = txtWord1.Text
        MdlMain.D_Text2 = txtWord2.Text
        ' FreeFile returns an unused file number for the FileOpen, PrintLine and FileClose calls
        ' below.
        Fout = FreeFile()
        Fname = Application.StartupPath & "\setup.ini"

        ' Output mode creates the file or truncates an existing one, so every setting must be
        ' written again on each save.
        FileOpen(Fout, Fname, OpenMode.Output)
        PrintLine(Fout, "3.0.4") '将来的なバージョン間の判別のためソフト本体のバージョンを１行目に記載

        ' From here on, the line order is the file format. Each value occupies one line at a fixed
        ' position, so inserting or reordering a PrintLine shifts every later value for a reader
        ' that parses by position. Booleans are written as their text form and numbers as digits.
        PrintLine(Fout, MdlMain.D_Path)
        PrintLine(Fout, MdlMain.D_CoName)
        PrintLine(Fout, MdlMain.D_PagePrint)
        PrintLine(Fout, MdlMain.D_Blank)
        PrintLine(Fout, MdlMain.D_Yohaku)
        PrintLine(Fout, MdlMain.D_CountStart)
        PrintLine(Fout, MdlMain.D_PrintSize)
        PrintLine(Fout, MdlMain.D_PhotoStyle)
        PrintLine(Fout, MdlMain.D_PhotoLine)
        PrintLine(Fout, MdlMain.D_TextStyle)
        PrintLine(Fout, MdlMain.D_TextLine)
        PrintLine(Fout, MdlMain.D_CoverP)
        PrintLine(Fout, MdlMain.D_Title)
        PrintLine(Fout, MdlMain.D_KouNo)
        PrintLine(Fout, MdlMain.D_Nendo)
        PrintLine(Fout, MdlMain.D_Kou)
        PrintLine(Fout, MdlMain.D_Dai)
        PrintLine(Fout, MdlMain.D_Gou)
        PrintLine(Fout, MdlMain.D_KouName)
        PrintLine(Fout, MdlMain.D_KouKasyo)
        PrintLine(Fout, MdlMain.D_KouAdd)
        PrintLine(Fout, MdlMain.D_Kouki)
        PrintLine(Fout, MdlMain.D_Chaku)
        PrintLine(Fout, MdlMain.D_Shun)
        PrintLine(Fout, MdlMain.D_Sekou)
        PrintLine(Fout, MdlMain.D_Nengo)
        PrintLine(Fout, MdlMain.D_CoverF)
        PrintLine(Fout, MdlMain.D_CoverText)
        PrintLine(Fout, MdlMain.D_TitleF)
        PrintLine(Fout, MdlMain.D_TitleK)
        PrintLine(Fout, MdlMain.D_TextF)
        PrintLine(Fout, MdlMain.D_Text1)
        ' The fixed marker line follows each free text, so the end of that text can be found even
        ' when the box held line breaks and the text spans several lines.
        PrintLine(Fout, "コメント終了サイン")
        PrintLine(Fout, MdlMain.D_Text2)
        PrintLine(Fout, "コメント終了サイン")

        ' Window position, size and W_Max are written as MdlMain holds them now; this form never
        ' changes them.
        PrintLine(Fout, MdlMain.LocateX)
        PrintLine(Fout, MdlMain.LocateY)
        PrintLine(Fout, MdlMain.WindowW)
        PrintLine(Fout, MdlMain.WindowH)

        PrintLine(Fout, MdlMain.W_Max)

        FileClose(Fout)
    End Sub

    ''' <summary>
    ''' Each of these buttons resets one caption box to its default label, and that box's
    ''' TextChanged length limit then applies to the label too.
    ''' </summary>
    Private Sub btnNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNo.Click
        txtKouNo.Text = "工事番号"
    End Sub

    Private Sub btnName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnName.Click
        txtKouName.Text = "工 事 名"
    End Sub

    Private Sub btnKasyo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKasyo.Click
        txtKouKasyo.Text = "工事箇所"
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        txtKouAdd.Text = "工事住所"
    End Sub

    Private Sub btnKouki_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKouki.Click
        txtKouki.Text = "工　　期"
    End Sub

    Private Sub btnChaku_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChaku.Click
        txtChaku.Text = "着　　手"
    End Sub

    Private Sub btnShun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShun.Click
        txtShun.Text = "竣　　工"
    End Sub

    Private Sub btnSekou_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSekou.Click
        txtSekou.Text = "工事施工者"
    End Sub

    Private Sub btnNengou_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNengou.Click
        txtNengou.Text = "平成"
    End Sub

    Private Sub btnTitle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTitle.Click
        txtTitle.Text = "工事写真報告書"
    End Sub


    ''' <summary>
    ''' Paints one combo item, or the face of the closed box, by writing the font name in that same
    ''' font at the control's font size, centred vertically in the item. The background is drawn
    ''' first so the selection highlight sits under the text, and the focus rectangle is drawn last
    ''' so it sits on top.
    ''' </summary>
    Private Sub ComboBox1_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs)
        '背景の描画 ********重要
        e.DrawBackground()

        Dim tmpB As Object
        Dim cmb As ComboBox = CType(sender, ComboBox)
        Dim fnt As Font

        Dim nm As String

        '描画する文字列を決定する
        If e.Index > -1 Then
            ' e.Index is -1 when there is no item to draw, such as the closed face with nothing
            ' chosen. The control's own text, which may be empty, is drawn then.
            nm = cmb.Items(e.Index).ToString
        Else
            nm = cmb.Text
        End If

        '描画に使用するフォントを決定する
        '(サイズはコントロールのFontプロパティを使用)
        fnt = New System.Drawing.Font(nm, cmb.Font.Size)

        '描画に使用するブラシを決定する
        '(e.ForeColorを使用)
        tmpB = New System.Drawing.SolidBrush(e.ForeColor)

        '文字列描画時のY座標を計算（中央寄せにする)
        '(e.Bounds.Heightは項目の高さ)
        Dim y As Single = (e.Bounds.Height - _
                e.Graphics.MeasureString(nm, fnt).Height) / 2

        '文字列の描画
        '(e.Bounds.XとYは項目を描画するコントロールの描画開始点が自動的に入る)
        e.Graphics.DrawString(nm, fnt, tmpB, e.Bounds.X, e.Bounds.Y + y)

        'リソース開放
        fnt.Dispose()
        ' The font and brush are created anew for each item, so both are disposed here. For
        ' example, with an item 20 high and a measured text height of 14, the text was drawn 3
        ' pixels below the item's top.
        tmpB.Dispose()

        'フォーカス時の枠の描画 ********重要
        e.DrawFocusRectangle()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Fills the four short caption boxes at once; each label fits its box's limit of 2 or 1
        ' characters.
        txtNendo.Text = "年度"
        txtKou.Text = "工"
        txtDai.Text = "第"
        txtGou.Text = "号"
    End Sub

    Private Sub txtTitle_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTitle.TextChanged
        ' Len counts characters, not bytes, so a full-width character counts as one. Given
        ' "工事写真報告書の表題" (10 characters), the box keeps the first 8. Setting Text raises TextChanged
        ' again, and that pass finds 8 characters and stops.
        If Len(txtTitle.Text) > 8 Then
            txtTitle.Text = Strings.Left(txtTitle.Text, 8)
        End If
    End Sub

    Private Sub txtKouNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtKouNo.TextChanged
        ' The same truncation applies with a limit of 5. The following caption boxes also cap at
        ' 5, the year and era boxes cap at 2, and the three single-character boxes cap at 1.
        If Len(txtKouNo.Text) > 5 Then
            txtKouNo.Text = Strings.Left(txtKouNo.Text, 5)
        End If
    End Sub

    Private Sub txtNendo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNendo.TextChanged
        If Len(txtNendo.Text) > 2 Then
            txtNendo.Text = Strings.Left(txtNendo.Text, 2)
        End If
    End Sub

    Private Sub txtKou_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtKou.TextChanged
        If Len(txtKou.Text) > 1 Then
            txtKou.Text = Strings.Left(txtKou.Text, 1)
        End If
    End Sub

    Private Sub txtDai_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDai.TextChanged
        If Len(txtDai.Text) > 1 Then
            txtDai.Text = Strings.Left(txtDai.Text, 1)
        End If
    End Sub

    Private Sub txtGou_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtGou.TextChanged
        If Len(txtGou.Text) > 1 Then
            txtGou.Text = Strings.Left(txtGou.Text, 1)
        End If
    End Sub

    Private Sub txtKouName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtKouName.TextChanged
        If Len(txtKouName.Text) > 5 Then
            txtKouName.Text = Strings.Left(txtKouName.Text, 5)
        End If
    End Sub

    Private Sub txtKouKasyo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtKouKasyo.TextChanged
        If Len(txtKouKasyo.Text) > 5 Then
            txtKouKasyo.Text = Strings.Left(txtKouKasyo.Text, 5)
        End If
    End Sub

    Private Sub txtKouAdd_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtKouAdd.TextChanged
        If Len(txtKouAdd.Text) > 5 Then
            txtKouAdd.Text = Strings.Left(txtKouAdd.Text, 5)
        End If
    End Sub

    Private Sub txtKouki_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtKouki.TextChanged
        If Len(txtKouki.Text) > 5 Then
            txtKouki.Text = Strings.Left(txtKouki.Text, 5)
        End If
    End Sub

    Private Sub txtChaku_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtChaku.TextChanged
        If Len(txtChaku.Text) > 5 Then
            txtChaku.Text = Strings.Left(txtChaku.Text, 5)
        End If
    End Sub

    Private Sub txtShun_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtShun.TextChanged
        If Len(txtShun.Text) > 5 Then
            txtShun.Text = Strings.Left(txtShun.Text, 5)
        End If
    End Sub

    Private Sub txtSekou_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSekou.TextChanged
        If Len(txtSekou.Text) > 5 Then
            txtSekou.Text = Strings.Left(txtSekou.Text, 5)
        End If
    End Sub

    Private Sub txtNengou_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNengou.TextChanged
        If Len(txtNengou.Text) > 2 Then
            txtNengou.Text = Strings.Left(txtNengou.Text, 2)
        End If
    End Sub

    ''' <summary>
    ''' Keeps the count between 0 and 4, and an empty box or text that is not a number becomes "1";
    ''' for example, "7" becomes "4".
    ''' Setting Text here raises TextChanged again, and that second pass finds a value in range and
    ''' stops.
    ''' </summary>
    Private Sub cmbP_L_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbP_L.TextChanged
        If Not IsNumeric(cmbP_L.Text) Then
            cmbP_L.Text = "1"
        End If
        ' CDbl cannot fail here, because the check above has already replaced any non-numeric text
        ' with "1".
        If CDbl(cmbP_L.Text) < 0 Then
            cmbP_L.Text = 0
        End If
        If CDbl(cmbP_L.Text) > 4 Then
            cmbP_L.Text = 4
        End If
    End Sub

    ''' <summary>
    ''' Applies the same rules as cmbP_L_TextChanged to the text-count box: non-numeric text becomes
    ''' "1", and values are pulled into the range 0 to 4.
    ''' </summary>
    Private Sub cmbT_L_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbT_L.TextChanged
        If Not IsNumeric(cmbT_L.Text) Then
            cmbT_L.Text = "1"
        End If
        If CDbl(cmbT_L.Text) < 0 Then
            cmbT_L.Text = 0
        End If
        If CDbl(cmbT_L.Text) > 4 Then
            cmbT_L.Text = 4
        End If
    End Sub

    ''' <summary>
    ''' An empty box, non-numeric text, a value of 0 or less or one above 32767, which OK could not
    ''' convert with CShort, all become "1".
    ''' </summary>
    Private Sub txtStartPage_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtStartPage.TextChanged
        If txtStartPage.Text = "" Then
            txtStartPage.Text = "1"
        End If
        If Not IsNumeric(txtStartPage.Text) Then
            txtStartPage.Text = "1"
        End If
        ' And evaluates both sides, so CDbl always runs. It cannot fail, because the previous
        ' check has already replaced non-numeric text with "1". For example, "40000" exceeds 32767
        ' and becomes "1", and "0" becomes "1" too.
        If IsNumeric(txtStartPage.Text) = True And _
        (CDbl(txtStartPage.Text) <= 0 Or CDbl(txtStartPage.Text) > 32767) Then
            txtStartPage.Text = "1"
        End If
    End Sub

End Class
