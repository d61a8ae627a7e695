''' <summary>
''' Edits the caption text and print settings of one image entry, chosen by MdlMain.Btn_No and
''' MdlMain.Page, in shared MdlMain arrays. Load copies the entry's text, line count, rotation and
''' Mamezu flag into the controls. The line radio buttons write the line count back immediately,
''' while OK writes the text, Mamezu and rotation and then splits the text into at most eight lines
''' in TextTmp by measuring LblText's width. Cancel restores only the line count and ChangeTag saved
''' at load, because nothing else is written before OK.
''' </summary>
Public Class FrmTextEdit
    Inherits System.Windows.Forms.Form

    ' The line count and ChangeTag as the dialog found them. The line buttons write both at once,
    ' so Cancel puts them back.
    Private OldLine As Short
    Private OldTag As String

    Private Sub FrmTextEdit_Load(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles MyBase.Load
        TxtWord.Text = MdlMain.TextData(MdlMain.Btn_No, MdlMain.Page)
        ' The caption numbers images from one, so Btn_No 0 shows "イメージ1".
        Me.Text = "イメージ" & (MdlMain.Btn_No + 1) & " テキストエディタ"
        lblPrintLine.Text = "※" _
            & MdlMain.TextLine(MdlMain.Btn_No, MdlMain.Page) + 1 & "行目以降は印刷されません。"

        OldLine = MdlMain.TextLine(MdlMain.Btn_No, MdlMain.Page)
        OldTag = MdlMain.ChangeTag
        ' Only counts 5 to 8 check a button. Any other stored value leaves every line button
        ' unchecked.
        Select Case MdlMain.TextLine(MdlMain.Btn_No, MdlMain.Page)
            Case 8
                rdbLine8.Checked = True
            Case 7
                rdbLine7.Checked = True
            Case 6
                rdbLine6.Checked = True
            Case 5
                rdbLine5.Checked = True
        End Select

        ' Setting the line radio buttons above raises their CheckedChanged handlers, which set
        ' ChangeText to True and ChangeTag to changed. These resets must come after them, or merely
        ' opening the dialog would count as a change.
        MdlMain.ChangeText = False
        MdlMain.ChangeTag = OldTag


        ' Codes 0 to 3 match the 0, 90, 180 and 270 buttons, and OK maps them back the same way.
        ' Any other code checks nothing.
        Select Case MdlMain.MameTurn(MdlMain.Btn_No, MdlMain.Page)
            Case 0
                rdbMameTurn0.Checked = True
            Case 1
                rdbMameTurn90.Checked = True
            Case 2
                rdbMameTurn180.Checked = True
            Case 3
                rdbMameTurn270.Checked = True
        End Select


        ' Mamezu 0 checks rdbMameNon and 1 checks rdbMameYes.
        Select Case MdlMain.Mamezu(MdlMain.Btn_No, MdlMain.Page)
            Case 0
                rdbMameNon.Checked = True
            Case 1
                rdbMameYes.Checked = True
        End Select

    End Sub

    Private Sub BtnOK_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles BtnOK.Click

        Dim Temp_Text As String
        Dim Txt_Line As Short
        Dim a1 As Integer
        Dim a2 As Integer
        Dim a3 As Short


        ' The compare runs before line breaks are normalized. Text whose breaks differ only as
        ' vbLf versus vbCrLf therefore also sets ChangeTag.
        If MdlMain.TextData(MdlMain.Btn_No, MdlMain.Page) <> Me.TxtWord.Text Then
            MdlMain.ChangeTag = "変更"
        End If

        ' A typed line break is vbLf under Mono and vbCrLf on Windows; the caption keeps vbCrLf.
        MdlMain.TextData(MdlMain.Btn_No, MdlMain.Page) = Replace(Replace(Me.TxtWord.Text, vbCrLf, vbLf), vbLf, vbCrLf)

        '========================================================================
        '【行数が制限オーバーしている行を区切ります】
        '========================================================================
        'テンポラリーの初期化
        For a2 = 0 To 7
            ' All eight slots are cleared so lines from a longer earlier text do not survive when
            ' the new text yields fewer lines.
            MdlMain.TextTmp(a2, MdlMain.Btn_No, MdlMain.Page) = ""
        Next


        ' The added break makes the last line end in vbCrLf, so the break branch catches it. "ab"
        ' becomes "ab" & vbCrLf, and at a1 = 3 the first line is "ab".
        Temp_Text = MdlMain.TextData(MdlMain.Btn_No, MdlMain.Page) & vbCrLf

        ' Each pass puts the first a1-1 characters into LblText to measure their width. The first
        ' line ends at the first break or once that width passes 262.
        For a1 = 1 To Len(Temp_Text)            '文字数分繰り返し
            LblText.Text = Strings.Left(Temp_Text, a1 - 1)    '1行の中で改行までのテキストを所得
            ' The break test runs before the width test, so a break at position a1 wins even when
            ' the prefix is already too wide.
            If InStr(Temp_Text, "" & vbCrLf, vbBinaryCompare) = a1 Then
                MdlMain.TextTmp(0, MdlMain.Btn_No, MdlMain.Page) = Strings.Left(Temp_Text, a1 - 1)
                ' This drops the line and its two-character vbCrLf. For "ab" & vbCrLf & "cd" &
                ' vbCrLf (length 8), a1 = 3 keeps Right(8 - 4), which is "cd" & vbCrLf.
                Temp_Text = Strings.Right(Temp_Text, Len(Temp_Text) - (a1 + 1))
                Exit For
            Else
                ' This is a width wrap above 262 pixels, as on every line, with no break in the
                ' text.
                If Me.LblText.Size.Width > 262 Then
                    ' On a width wrap the stored line is the a1-1 measured characters, and no
                    ' break is removed.
                    MdlMain.TextTmp(0, MdlMain.Btn_No, MdlMain.Page) = Strings.Left(Temp_Text, a1 - 1)
                    ' The remainder starts at character a1, so nothing is dropped or repeated.
                    ' With length 10 and a1 = 6, Left gives characters 1 to 5 and Right gives 6 to
                    ' 10.
                    Temp_Text = Strings.Right(Temp_Text, Len(Temp_Text) - (a1 - 1))
                    Exit For
                End If
            End If
        Next

        ' The second line repeats the same steps on the remainder. If the remainder is empty, the
        ' loop does not run and the slot stays "".
        For a1 = 1 To Len(Temp_Text)
            LblText.Text = Strings.Left(Temp_Text, a1 - 1)
            If InStr(Temp_Text, "" & vbCrLf, vbBinaryCompare) = a1 Then
                MdlMain.TextTmp(1, MdlMain.Btn_No, MdlMain.Page) = Strings.Left(Temp_Text, a1 - 1)
                Temp_Text = Strings.Right(Temp_Text, Len(Temp_Text) - (a1 + 1))
                Exit For
            Else
                If Me.LblText.Size.Width > 262 Then
                    MdlMain.TextTmp(1, MdlMain.Btn_No, MdlMain.Page) = Strings.Left(Temp_Text, a1 - 1)
                    Temp_Text = Strings.Right(Temp_Text, Len(Temp_Text) - (a1 - 1))
                    Exit For
                End If
            End If
        Next

        ' The third line uses the same steps on what is left.
        For a1 = 1 To Len(Temp_Text)
            LblText.Text = Strings.Left(Temp_Text, a1 - 1)
            If InStr(Temp_Text, "" & vbCrLf, vbBinaryCompare) = a1 Then
                MdlMain.TextTmp(2, MdlMain.Btn_No, MdlMain.Page) = Strings.Left(Temp_Text, a1 - 1)
                Temp_Text = Strings.Right(Temp_Text, Len(Temp_Text) - (a1 + 1))
                Exit For
            Else
                If Me.LblText.Size.Width > 262 Then
                    MdlMain.TextTmp(2, MdlMain.Btn_No, MdlMain.Page) = Strings.Left(Temp_Text, a1 - 1)
                    Temp_Text = Strings.Right(Temp_Text, Len(Temp_Text) - (a1 - 1))
                    Exit For
                End If
            End If
        Next

        ' The fourth line uses the same steps on what is left.
        For a1 = 1 To Len(Temp_Text)
            LblText.Text = Strings.Left(Temp_Text, a1 - 1)
            If InStr(Temp_Text, "" & vbCrLf, vbBinaryCompare) = a1 Then
                MdlMain.TextTmp(3, MdlMain.Btn_No, MdlMain.Page) = Strings.Left(Temp_Text, a1 - 1)
                Temp_Text = Strings.Right(Temp_Text, Len(Temp_Text) - (a1 + 1))
                Exit For
            Else
                If Me.LblText.Size.Width > 262 Then
                    MdlMain.TextTmp(3, MdlMain.Btn_No, MdlMain.Page) = Strings.Left(Temp_Text, a1 - 1)
                    Temp_Text = Strings.Right(Temp_Text, Len(Temp_Text) - (a1 - 1))
                    Exit For
                End If
            End If
        Next

        ' The fifth line uses the same steps on what is left.
        For a1 = 1 To Len(Temp_Text)
            LblText.Text = Strings.Left(Temp_Text, a1 - 1)
            If InStr(Temp_Text, "" & vbCrLf, vbBinaryCompare) = a1 Then
                MdlMain.TextTmp(4, MdlMain.Btn_No, MdlMain.Page) = Strings.Left(Temp_Text, a1 - 1)
                Temp_Text = Strings.Right(Temp_Text, Len(Temp_Text) - (a1 + 1))
                Exit For
            Else
                If Me.LblText.Size.Width > 262 Then
                    MdlMain.TextTmp(4, MdlMain.Btn_No, MdlMain.Page) = Strings.Left(Temp_Text, a1 - 1)
                    Temp_Text = Strings.Right(Temp_Text, Len(Temp_Text) - (a1 - 1))
                    Exit For
                End If
            End If
        Next

        ' The sixth line uses the same steps on what is left.
        For a1 = 1 To Len(Temp_Text)
            LblText.Text = Strings.Left(Temp_Text, a1 - 1)
            If InStr(Temp_Text, "" & vbCrLf, vbBinaryCompare) = a1 Then
                MdlMain.TextTmp(5, MdlMain.Btn_No, MdlMain.Page) = Strings.Left(Temp_Text, a1 - 1)
                Temp_Text = Strings.Right(Temp_Text, Len(Temp_Text) - (a1 + 1))
                Exit For
            Else
                If Me.LblText.Size.Width > 262 Then
                    MdlMain.TextTmp(5, MdlMain.Btn_No, MdlMain.Page) = Strings.Left(Temp_Text, a1 - 1)
                    Temp_Text = Strings.Right(Temp_Text, Len(Temp_Text) - (a1 - 1))
                    Exit For
                End If
            End If
        Next

        ' The seventh line uses the same steps on what is left.
        For a1 = 1 To Len(Temp_Text)
            LblText.Text = Strings.Left(Temp_Text, a1 - 1)
            If InStr(Temp_Text, "" & vbCrLf, vbBinaryCompare) = a1 Then
                MdlMain.TextTmp(6, MdlMain.Btn_No, MdlMain.Page) = Strings.Left(Temp_Text, a1 - 1)
                Temp_Text = Strings.Right(Temp_Text, Len(Temp_Text) - (a1 + 1))
                Exit For
            Else
                If Me.LblText.Size.Width > 262 Then
                    MdlMain.TextTmp(6, MdlMain.Btn_No, MdlMain.Page) = Strings.Left(Temp_Text, a1 - 1)
                    Temp_Text = Strings.Right(Temp_Text, Len(Temp_Text) - (a1 - 1))
                    Exit For
                End If
            End If
        Next

        ' The eighth and last slot. Text past this line stays in Temp_Text and is stored nowhere.
        For a1 = 1 To Len(Temp_Text)
            LblText.Text = Strings.Left(Temp_Text, a1 - 1)
            If InStr(Temp_Text, "" & vbCrLf, vbBinaryCompare) = a1 Then
                MdlMain.TextTmp(7, MdlMain.Btn_No, MdlMain.Page) = Strings.Left(Temp_Text, a1 - 1)
                Temp_Text = Strings.Right(Temp_Text, Len(Temp_Text) - (a1 + 1))
                Exit For
            Else
                If Me.LblText.Size.Width > 262 Then
                    MdlMain.TextTmp(7, MdlMain.Btn_No, MdlMain.Page) = Strings.Left(Temp_Text, a1 - 1)
                    Temp_Text = Strings.Right(Temp_Text, Len(Temp_Text) - (a1 - 1))
                    Exit For
                End If
            End If
        Next


        'チェックがあった場合、全データのテキスト行数を一緒にさせる

        If CheckBox1.Checked Then
            MdlMain.ChangeText = True
            ' The line buttons have already written this entry's TextLine, so the count chosen in
            ' the dialog is the one copied.
            Txt_Line = MdlMain.TextLine(MdlMain.Btn_No, MdlMain.Page)
            ' Pages 1 to 50 times buttons 0 to 2 give 150 entries, the current one included.
            For a2 = 1 To 50
                For a3 = 0 To 2
                    MdlMain.TextLine(a3, a2) = Txt_Line
                Next
            Next
        End If

        ' If neither Mamezu button is checked, the result is 0.
        If rdbMameYes.Checked Then
            MdlMain.Mamezu(MdlMain.Btn_No, MdlMain.Page) = 1
        Else
            MdlMain.Mamezu(MdlMain.Btn_No, MdlMain.Page) = 0
        End If


        ' If no rotation button is checked, MameTurn keeps its stored value.
        If rdbMameTurn0.Checked = True Then
            MdlMain.MameTurn(MdlMain.Btn_No, MdlMain.Page) = 0
        ElseIf rdbMameTurn90.Checked = True Then
            MdlMain.MameTurn(MdlMain.Btn_No, MdlMain.Page) = 1
        ElseIf rdbMameTurn180.Checked = True Then
            MdlMain.MameTurn(MdlMain.Btn_No, MdlMain.Page) = 2
        ElseIf rdbMameTurn270.Checked = True Then
            MdlMain.MameTurn(MdlMain.Btn_No, MdlMain.Page) = 3
        End If


        Me.Close()
    End Sub

    Private Sub BtnCxl_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles BtnCxl.Click
        ' The line buttons wrote TextLine and ChangeTag directly, so both are put back. Text,
        ' Mamezu and MameTurn are written only by OK and need no restore.
        MdlMain.TextLine(MdlMain.Btn_No, MdlMain.Page) = OldLine
        MdlMain.ChangeTag = OldTag
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles Button1.Click
        Dim Temp_Text As String

        'データを挿入さえる
        Temp_Text = TxtWord.Text & vbCrLf
        TxtWord.Text = MdlMain.D_Text1 & Temp_Text

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles Button2.Click

        Dim Temp_Text As String
        ' This works like Button1 but puts D_Text2 at the front.
        Temp_Text = Me.TxtWord.Text & vbCrLf
        Me.TxtWord.Text = MdlMain.D_Text2 & Temp_Text

    End Sub

    Private Sub rdbLine8_CheckedChanged(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles rdbLine8.CheckedChanged

        ' CheckedChanged also fires on the button being unchecked. The If acts only for the button
        ' that became checked.
        If rdbLine8.Checked Then
            ' TextLine is written at once, before OK, which is why Cancel restores OldLine.
            MdlMain.TextLine(MdlMain.Btn_No, MdlMain.Page) = 8
            lblPrintLine.Text = "※" _
        & MdlMain.TextLine(MdlMain.Btn_No, MdlMain.Page) + 1 & "行目以降は印刷されません。"
            MdlMain.ChangeText = True
            MdlMain.ChangeTag = "変更"
        End If

    End Sub

    Private Sub rdbLine7_CheckedChanged(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles rdbLine7.CheckedChanged

        If rdbLine7.Checked Then
            MdlMain.TextLine(MdlMain.Btn_No, MdlMain.Page) = 7
            lblPrintLine.Text = "※" _
        & MdlMain.TextLine(MdlMain.Btn_No, MdlMain.Page) + 1 & "行目以降は印刷されません。"
            MdlMain.ChangeText = True
            MdlMain.ChangeTag = "変更"
        End If
    End Sub

    Private Sub rdbLine6_CheckedChanged(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles rdbLine6.CheckedChanged

        If rdbLine6.Checked Then
            MdlMain.TextLine(MdlMain.Btn_No, MdlMain.Page) = 6
            lblPrintLine.Text = "※" _
        & MdlMain.TextLine(MdlMain.Btn_No, MdlMain.Page) + 1 & "行目以降は印刷されません。"
            MdlMain.ChangeText = True
            MdlMain.ChangeTag = "変更"
        End If
    End Sub

    Private Sub rdbLine5_CheckedChanged(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles rdbLine5.CheckedChanged

        If rdbLine5.Checked Then
            MdlMain.TextLine(MdlMain.Btn_No, MdlMain.Page) = 5
            lblPrintLine.Text = "※" _
        & MdlMain.TextLine(MdlMain.Btn_No, MdlMain.Page) + 1 & "行目以降は印刷されません。"
            MdlMain.ChangeText = True
            MdlMain.ChangeTag = "変更"
        End If
    End Sub


End Class
