''' <summary>
''' Shows a dialog that clears, deletes or inserts one image slot, picked by the shared Btn_No and
''' Page, across shared arrays indexed by slot and page. Load enables only the options that have
''' data to act on. OK applies the checked option and closes, and Cancel sets Cxl to True and
''' closes. Delete and insert ripple records across the pages up to MaxPage, treating a page whose
''' PageLayout is 0 as holding slots 0–2 and any other layout as holding slots 0–1, with each page's
''' last slot linked to slot 0 of the next page. A record spans FilePath, TextData, PhotoTitle,
''' PhotoTurn, FileSize, TextLine, MamePath, MameTurn, Mamezu and eight TextTmp entries, and every
''' move or clear touches all of them together.
''' </summary>
Public Class FrmImgDel
    Private Sub BtnCxl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCxl.Click
        ' Cxl tells the caller the dialog was dismissed without an action. Load resets it to False
        ' and BtnOK never sets it, so a completed action leaves it False.
        Cxl = True
        Me.Close()
    End Sub

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        ' i and j index slots and TextTmp entries, and p walks pages.
        Dim i, j, p As Short

        If RdbClear.Checked Then
            ' Each destructive option first asks for a Yes/No confirmation that it can't be
            ' undone. Answering No takes Exit Sub, so the form stays open for another choice
            ' instead of closing.
            If MsgBox("一度消去を実行すると元に戻せません" & vbCr & vbCr & "実行してもよろしいですか？", MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo, "確認") = MsgBoxResult.Yes Then
                ' Full clear blanks every field of the selected slot in place and leaves the other
                ' slots where they are. It writes the same blank record that insert puts into the
                ' slot it opens.
                FilePath(Btn_No, Page) = ""
                TextData(Btn_No, Page) = ""
                PhotoTitle(Btn_No, Page) = ""
                PhotoTurn(Btn_No, Page) = 0
                FileSize(Btn_No, Page) = ""
                ' A blank record carries TextLine 8 rather than 0, as on every other clearing path
                ' in this method.
                TextLine(Btn_No, Page) = 8
                MamePath(Btn_No, Page) = ""
                MameTurn(Btn_No, Page) = 0
                Mamezu(Btn_No, Page) = 0
                ' TextTmp holds eight entries per slot, indexed first by entry, then slot, then
                ' page.
                For i = 0 To 7
                    TextTmp(i, Btn_No, Page) = ""
                Next
            Else
                Exit Sub
            End If
        ElseIf RdbDel.Checked Then
            If MsgBox("一度削除を実行すると元に戻せません" & vbCr & vbCr & "実行してもよろしいですか？", MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo, "確認") = MsgBoxResult.Yes Then
                ' Delete closes the gap left by the selected slot. Later slots on this page move
                ' down one, and the page's last slot is refilled from slot 0 of the next page. The
                ' loop at 143 then carries the same shift through the later pages.
                Select Case Btn_No
                    ' Slot 2 is the last slot of a three-slot page, so nothing else on this page
                    ' moves; it just takes the next page's first record.
                    Case 2
                        FilePath(2, Page) = FilePath(0, Page + 1)
                        TextData(2, Page) = TextData(0, Page + 1)
                        PhotoTitle(2, Page) = PhotoTitle(0, Page + 1)
                        PhotoTurn(2, Page) = PhotoTurn(0, Page + 1)
                        FileSize(2, Page) = FileSize(0, Page + 1)
                        TextLine(2, Page) = TextLine(0, Page + 1)
                        MamePath(2, Page) = MamePath(0, Page + 1)
                        MameTurn(2, Page) = MameTurn(0, Page + 1)
                        Mamezu(2, Page) = Mamezu(0, Page + 1)
                        For i = 0 To 7
                            TextTmp(i, 2, Page) = TextTmp(i, 0, Page + 1)
                        Next

                    Case 1
                        ' On a three-slot page, slot 2 must move down to slot 1 before slot 2 is
                        ' overwritten from the next page. Swapping these two blocks would lose
                        ' slot 2's record.
                        If PageLayout(Page) = 0 Then
                            FilePath(1, Page) = FilePath(2, Page)
                            TextData(1, Page) = TextData(2, Page)
                            PhotoTitle(1, Page) = PhotoTitle(2, Page)
                            PhotoTurn(1, Page) = PhotoTurn(2, Page)
                            FileSize(1, Page) = FileSize(2, Page)
                            TextLine(1, Page) = TextLine(2, Page)
                            MamePath(1, Page) = MamePath(2, Page)
                            MameTurn(1, Page) = MameTurn(2, Page)
                            Mamezu(1, Page) = Mamezu(2, Page)
                            For i = 0 To 7
                                TextTmp(i, 1, Page) = TextTmp(i, 2, Page)
                            Next

                            FilePath(2, Page) = FilePath(0, Page + 1)
                            TextData(2, Page) = TextData(0, Page + 1)
                            PhotoTitle(2, Page) = PhotoTitle(0, Page + 1)
                            PhotoTurn(2, Page) = PhotoTurn(0, Page + 1)
                            FileSize(2, Page) = FileSize(0, Page + 1)
                            TextLine(2, Page) = TextLine(0, Page + 1)
                            MamePath(2, Page) = MamePath(0, Page + 1)
                            MameTurn(2, Page) = MameTurn(0, Page + 1)
                            Mamezu(2, Page) = Mamezu(0, Page + 1)
                            For i = 0 To 7
                                TextTmp(i, 2, Page) = TextTmp(i, 0, Page + 1)
                            Next
                        Else
                            ' On a two-slot page slot 1 is the last slot, so it is refilled
                            ' directly from the next page.
                            FilePath(1, Page) = FilePath(0, Page + 1)
                            TextData(1, Page) = TextData(0, Page + 1)
                            PhotoTitle(1, Page) = PhotoTitle(0, Page + 1)
                            PhotoTurn(1, Page) = PhotoTurn(0, Page + 1)
                            FileSize(1, Page) = FileSize(0, Page + 1)
                            TextLine(1, Page) = TextLine(0, Page + 1)
                            MamePath(1, Page) = MamePath(0, Page + 1)
                            MameTurn(1, Page) = MameTurn(0, Page + 1)
                            Mamezu(1, Page) = Mamezu(0, Page + 1)
                            For i = 0 To 7
                                TextTmp(i, 1, Page) = TextTmp(i, 0, Page + 1)
                            Next
                        End If

                    Case 0
                        If PageLayout(Page) = 0 Then
                            ' Ascending order matters here: slot 0 takes slot 1 before slot 1
                            ' takes slot 2, so each source is read before it is overwritten.
                            ' Example: slots A, B, C, with the next page starting at D, become B,
                            ' C, D.
                            For i = 0 To 1
                                FilePath(i, Page) = FilePath(i + 1, Page)
                                TextData(i, Page) = TextData(i + 1, Page)
                                PhotoTitle(i, Page) = PhotoTitle(i + 1, Page)
                                PhotoTurn(i, Page) = PhotoTurn(i + 1, Page)
                                FileSize(i, Page) = FileSize(i + 1, Page)
                                TextLine(i, Page) = TextLine(i + 1, Page)
                                MamePath(i, Page) = MamePath(i + 1, Page)
                                MameTurn(i, Page) = MameTurn(i + 1, Page)
                                Mamezu(i, Page) = Mamezu(i + 1, Page)
                                For j = 0 To 7
                                    TextTmp(j, i, Page) = TextTmp(j, i + 1, Page)
                                Next
                            Next
                            FilePath(2, Page) = FilePath(0, Page + 1)
                            TextData(2, Page) = TextData(0, Page + 1)
                            PhotoTitle(2, Page) = PhotoTitle(0, Page + 1)
                            PhotoTurn(2, Page) = PhotoTurn(0, Page + 1)
                            FileSize(2, Page) = FileSize(0, Page + 1)
                            TextLine(2, Page) = TextLine(0, Page + 1)
                            MamePath(2, Page) = MamePath(0, Page + 1)
                            MameTurn(2, Page) = MameTurn(0, Page + 1)
                            Mamezu(2, Page) = Mamezu(0, Page + 1)
                            For i = 0 To 7
                                TextTmp(i, 2, Page) = TextTmp(i, 0, Page + 1)
                            Next
                        Else
                            ' On a two-slot page, slot 1 moves to slot 0, and then slot 1 takes
                            ' the next page's slot 0.
                            FilePath(0, Page) = FilePath(1, Page)
                            TextData(0, Page) = TextData(1, Page)
                            PhotoTitle(0, Page) = PhotoTitle(1, Page)
                            PhotoTurn(0, Page) = PhotoTurn(1, Page)
                            FileSize(0, Page) = FileSize(1, Page)
                            TextLine(0, Page) = TextLine(1, Page)
                            MamePath(0, Page) = MamePath(1, Page)
                            MameTurn(0, Page) = MameTurn(1, Page)
                            Mamezu(0, Page) = Mamezu(1, Page)
                            For i = 0 To 7
                                TextTmp(i, 0, Page) = TextTmp(i, 1, Page)
                            Next

                            FilePath(1, Page) = FilePath(0, Page + 1)
                            TextData(1, Page) = TextData(0, Page + 1)
                            PhotoTitle(1, Page) = PhotoTitle(0, Page + 1)
                            PhotoTurn(1, Page) = PhotoTurn(0, Page + 1)
                            FileSize(1, Page) = FileSize(0, Page + 1)
                            TextLine(1, Page) = TextLine(0, Page + 1)
                            MamePath(1, Page) = MamePath(0, Page + 1)
                            MameTurn(1, Page) = MameTurn(0, Page + 1)
                            Mamezu(1, Page) = Mamezu(0, Page + 1)
                            For i = 0 To 7
                                TextTmp(i, 1, Page) = TextTmp(i, 0, Page + 1)
                            Next
                        End If
                End Select
                ' Each later page through MaxPage drops its slot 0, which the previous step
                ' already copied into the previous page's last slot. It then shifts left and takes
                ' slot 0 of the following page. Pages are processed upward so that every slot 0 is
                ' read by the page before it is overwritten. For p = MaxPage the source is page
                ' MaxPage + 1.
                For p = Page + 1 To MaxPage
                    If PageLayout(p) = 0 Then
                        For i = 0 To 1
                            FilePath(i, p) = FilePath(i + 1, p)
                            TextData(i, p) = TextData(i + 1, p)
                            PhotoTitle(i, p) = PhotoTitle(i + 1, p)
                            PhotoTurn(i, p) = PhotoTurn(i + 1, p)
                            FileSize(i, p) = FileSize(i + 1, p)
                            TextLine(i, p) = TextLine(i + 1, p)
                            MamePath(i, p) = MamePath(i + 1, p)
                            MameTurn(i, p) = MameTurn(i + 1, p)
                            Mamezu(i, p) = Mamezu(i + 1, p)
                            For j = 0 To 7
                                TextTmp(j, i, p) = TextTmp(j, i + 1, p)
                            Next
                        Next
                        FilePath(2, p) = FilePath(0, p + 1)
                        TextData(2, p) = TextData(0, p + 1)
                        PhotoTitle(2, p) = PhotoTitle(0, p + 1)
                        PhotoTurn(2, p) = PhotoTurn(0, p + 1)
                        FileSize(2, p) = FileSize(0, p + 1)
                        TextLine(2, p) = TextLine(0, p + 1)
                        MamePath(2, p) = MamePath(0, p + 1)
                        MameTurn(2, p) = MameTurn(0, p + 1)
                        Mamezu(2, p) = Mamezu(0, p + 1)
                        For i = 0 To 7
                            TextTmp(i, 2, p) = TextTmp(i, 0, p + 1)
                        Next
                    Else
                        FilePath(0, p) = FilePath(1, p)
                        TextData(0, p) = TextData(1, p)
                        PhotoTitle(0, p) = PhotoTitle(1, p)
                        PhotoTurn(0, p) = PhotoTurn(1, p)
                        FileSize(0, p) = FileSize(1, p)
                        TextLine(0, p) = TextLine(1, p)
                        MamePath(0, p) = MamePath(1, p)
                        MameTurn(0, p) = MameTurn(1, p)
                        Mamezu(0, p) = Mamezu(1, p)
                        For i = 0 To 7
                            TextTmp(i, 0, p) = TextTmp(i, 1, p)
                        Next

                        FilePath(1, p) = FilePath(0, p + 1)
                        TextData(1, p) = TextData(0, p + 1)
                        PhotoTitle(1, p) = PhotoTitle(0, p + 1)
                        PhotoTurn(1, p) = PhotoTurn(0, p + 1)
                        FileSize(1, p) = FileSize(0, p + 1)
                        TextLine(1, p) = TextLine(0, p + 1)
                        MamePath(1, p) = MamePath(0, p + 1)
                        MameTurn(1, p) = MameTurn(0, p + 1)
                        Mamezu(1, p) = Mamezu(0, p + 1)
                        For i = 0 To 7
                            TextTmp(i, 1, p) = TextTmp(i, 0, p + 1)
                        Next
                    End If
                Next
            Else
                Exit Sub
            End If
        ElseIf RdbIns.Checked Then
            ' Insert opens an empty slot at Btn_No by pushing every later record forward one
            ' position, the reverse of delete.
            Dim Data1, Data2 As String

            ' Data1 and Data2 are the last slots of page 50 for the three-slot and two-slot
            ' layouts. Concatenating three fields makes each value empty only when all three
            ' fields are empty; MamePath is not part of this test.
            Data1 = FilePath(2, 50) & TextData(2, 50) & PhotoTitle(2, 50)
            Data2 = FilePath(1, 50) & TextData(1, 50) & PhotoTitle(1, 50)

            ' If page 50's last slot has data, the insert would push it off that page. The user
            ' must accept losing it, or cancel, which leaves the form open.
            If (PageLayout(50) = 0 And Data1 <> "") Or (PageLayout(50) <> 0 And Data2 <> "") Then
                If MsgBox("50ページ目最後のイメージにデータが存在する為、イメージを挿入すると50ページ目最後のイメージが消去されます。" & vbCr & vbCr & "50ページ目最後のイメージを消去して挿入を続けてもよろしいですか？", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, "イメージ挿入確認") <> MsgBoxResult.Ok Then
                    Exit Sub
                End If
                If PageLayout(50) = 0 Then
                    p = 2
                Else
                    p = 1
                End If

                ' When MaxPage is 50, the loop below carries page 50's last slot into slot 0 of
                ' page 51. Blanking it first means an empty record moves there, so the check at
                ' 443 finds nothing and MaxPage stays at 50.
                FilePath(p, 50) = ""
                TextData(p, 50) = ""
                PhotoTitle(p, 50) = ""
                PhotoTurn(p, 50) = 0
                FileSize(p, 50) = ""
                TextLine(p, 50) = 8
                MamePath(p, 50) = ""
                MameTurn(p, 50) = 0
                Mamezu(p, 50) = 0
                For j = 0 To 7
                    TextTmp(j, p, 50) = ""
                Next
            End If

            ' Pages are walked downward from MaxPage. Each page p + 1 has already shifted and
            ' vacated its slot 0 before page p writes its last record there; going upward would
            ' overwrite records that had not yet moved. Only pages after Page are handled here,
            ' and Page itself is handled by the Select below.
            For p = MaxPage To Page + 1 Step -1
                If PageLayout(p) = 0 Then
                    FilePath(0, p + 1) = FilePath(2, p)
                    TextData(0, p + 1) = TextData(2, p)
                    PhotoTitle(0, p + 1) = PhotoTitle(2, p)
                    PhotoTurn(0, p + 1) = PhotoTurn(2, p)
                    FileSize(0, p + 1) = FileSize(2, p)
                    TextLine(0, p + 1) = TextLine(2, p)
                    MamePath(0, p + 1) = MamePath(2, p)
                    MameTurn(0, p + 1) = MameTurn(2, p)
                    Mamezu(0, p + 1) = Mamezu(2, p)
                    For i = 0 To 7
                        TextTmp(i, 0, p + 1) = TextTmp(i, 2, p)
                    Next
                    ' Step -1 moves slot 1 to slot 2 before slot 0 moves to slot 1; counting up
                    ' would copy slot 0 into both. Example: A, B, C become A, A, B, with C already
                    ' sent to the next page, and slot 0 is later filled from the previous page.
                    For i = 1 To 0 Step -1
                        FilePath(i + 1, p) = FilePath(i, p)
                        TextData(i + 1, p) = TextData(i, p)
                        PhotoTitle(i + 1, p) = PhotoTitle(i, p)
                        PhotoTurn(i + 1, p) = PhotoTurn(i, p)
                        FileSize(i + 1, p) = FileSize(i, p)
                        TextLine(i + 1, p) = TextLine(i, p)
                        MamePath(i + 1, p) = MamePath(i, p)
                        MameTurn(i + 1, p) = MameTurn(i, p)
                        Mamezu(i + 1, p) = Mamezu(i, p)
                        For j = 0 To 7
                            TextTmp(j, i + 1, p) = TextTmp(j, i, p)
                        Next
                    Next
                Else
                    ' On a two-slot page, slot 1 goes to the next page and slot 0 moves to slot 1.
                    ' Slot 0 keeps its old record until the next iteration, or the Select for
                    ' Page, fills it from the previous page.
                    FilePath(0, p + 1) = FilePath(1, p)
                    TextData(0, p + 1) = TextData(1, p)
                    PhotoTitle(0, p + 1) = PhotoTitle(1, p)
                    PhotoTurn(0, p + 1) = PhotoTurn(1, p)
                    FileSize(0, p + 1) = FileSize(1, p)
                    TextLine(0, p + 1) = TextLine(1, p)
                    MamePath(0, p + 1) = MamePath(1, p)
                    MameTurn(0, p + 1) = MameTurn(1, p)
                    Mamezu(0, p + 1) = Mamezu(1, p)
                    For i = 0 To 7
                        TextTmp(i, 0, p + 1) = TextTmp(i, 1, p)
                    Next

                    FilePath(1, p) = FilePath(0, p)
                    TextData(1, p) = TextData(0, p)
                    PhotoTitle(1, p) = PhotoTitle(0, p)
                    PhotoTurn(1, p) = PhotoTurn(0, p)
                    FileSize(1, p) = FileSize(0, p)
                    TextLine(1, p) = TextLine(0, p)
                    MamePath(1, p) = MamePath(0, p)
                    MameTurn(1, p) = MameTurn(0, p)
                    Mamezu(1, p) = Mamezu(0, p)
                    For i = 0 To 7
                        TextTmp(i, 1, p) = TextTmp(i, 0, p)
                    Next
                End If
            Next

            ' On Page itself, records from Btn_No to the last slot move up one. The last record
            ' spills into slot 0 of Page + 1, which the loop above has just vacated, and slot
            ' Btn_No is then blanked.
            Select Case Btn_No
                Case 2
                    ' Case 2 does not check PageLayout; it always treats slot 2 as present.
                    FilePath(0, Page + 1) = FilePath(2, Page)
                    TextData(0, Page + 1) = TextData(2, Page)
                    PhotoTitle(0, Page + 1) = PhotoTitle(2, Page)
                    PhotoTurn(0, Page + 1) = PhotoTurn(2, Page)
                    FileSize(0, Page + 1) = FileSize(2, Page)
                    TextLine(0, Page + 1) = TextLine(2, Page)
                    MamePath(0, Page + 1) = MamePath(2, Page)
                    MameTurn(0, Page + 1) = MameTurn(2, Page)
                    Mamezu(0, Page + 1) = Mamezu(2, Page)
                    For i = 0 To 7
                        TextTmp(i, 0, Page + 1) = TextTmp(i, 2, Page)
                    Next

                    FilePath(2, Page) = ""
                    TextData(2, Page) = ""
                    PhotoTitle(2, Page) = ""
                    PhotoTurn(2, Page) = 0
                    FileSize(2, Page) = ""
                    TextLine(2, Page) = 8
                    MamePath(2, Page) = ""
                    MameTurn(2, Page) = 0
                    Mamezu(2, Page) = 0
                    For i = 0 To 7
                        TextTmp(i, 2, Page) = ""
                    Next

                Case 1
                    ' On a three-slot page, slot 2 leaves for the next page before slot 1 moves
                    ' into it.
                    If PageLayout(Page) = 0 Then
                        FilePath(0, Page + 1) = FilePath(2, Page)
                        TextData(0, Page + 1) = TextData(2, Page)
                        PhotoTitle(0, Page + 1) = PhotoTitle(2, Page)
                        PhotoTurn(0, Page + 1) = PhotoTurn(2, Page)
                        FileSize(0, Page + 1) = FileSize(2, Page)
                        TextLine(0, Page + 1) = TextLine(2, Page)
                        MamePath(0, Page + 1) = MamePath(2, Page)
                        MameTurn(0, Page + 1) = MameTurn(2, Page)
                        Mamezu(0, Page + 1) = Mamezu(2, Page)
                        For i = 0 To 7
                            TextTmp(i, 0, Page + 1) = TextTmp(i, 2, Page)
                        Next

                        FilePath(2, Page) = FilePath(1, Page)
                        TextData(2, Page) = TextData(1, Page)
                        PhotoTitle(2, Page) = PhotoTitle(1, Page)
                        PhotoTurn(2, Page) = PhotoTurn(1, Page)
                        FileSize(2, Page) = FileSize(1, Page)
                        TextLine(2, Page) = TextLine(1, Page)
                        MamePath(2, Page) = MamePath(1, Page)
                        MameTurn(2, Page) = MameTurn(1, Page)
                        Mamezu(2, Page) = Mamezu(1, Page)
                        For i = 0 To 7
                            TextTmp(i, 2, Page) = TextTmp(i, 1, Page)
                        Next
                    Else
                        ' On a two-slot page slot 1 is the last slot, so only it moves to the next
                        ' page.
                        FilePath(0, Page + 1) = FilePath(1, Page)
                        TextData(0, Page + 1) = TextData(1, Page)
                        PhotoTitle(0, Page + 1) = PhotoTitle(1, Page)
                        PhotoTurn(0, Page + 1) = PhotoTurn(1, Page)
                        FileSize(0, Page + 1) = FileSize(1, Page)
                        TextLine(0, Page + 1) = TextLine(1, Page)
                        MamePath(0, Page + 1) = MamePath(1, Page)
                        MameTurn(0, Page + 1) = MameTurn(1, Page)
                        Mamezu(0, Page + 1) = Mamezu(1, Page)
                        For i = 0 To 7
                            TextTmp(i, 0, Page + 1) = TextTmp(i, 1, Page)
                        Next
                    End If

                    ' Slot 1 is blanked in both layouts and becomes the inserted empty record.
                    FilePath(1, Page) = ""
                    TextData(1, Page) = ""
                    PhotoTitle(1, Page) = ""
                    PhotoTurn(1, Page) = 0
                    FileSize(1, Page) = ""
                    TextLine(1, Page) = 8
                    MamePath(1, Page) = ""
                    MameTurn(1, Page) = 0
                    Mamezu(1, Page) = 0
                    For i = 0 To 7
                        TextTmp(i, 1, Page) = ""
                    Next

                Case 0
                    If PageLayout(Page) = 0 Then
                        FilePath(0, Page + 1) = FilePath(2, Page)
                        TextData(0, Page + 1) = TextData(2, Page)
                        PhotoTitle(0, Page + 1) = PhotoTitle(2, Page)
                        PhotoTurn(0, Page + 1) = PhotoTurn(2, Page)
                        FileSize(0, Page + 1) = FileSize(2, Page)
                        TextLine(0, Page + 1) = TextLine(2, Page)
                        MamePath(0, Page + 1) = MamePath(2, Page)
                        MameTurn(0, Page + 1) = MameTurn(2, Page)
                        Mamezu(0, Page + 1) = Mamezu(2, Page)
                        For i = 0 To 7
                            TextTmp(i, 0, Page + 1) = TextTmp(i, 2, Page)
                        Next

                        ' Same downward order as in the page loop: slot 1 moves to slot 2 before
                        ' slot 0 is copied into slot 1.
                        For i = 1 To 0 Step -1
                            FilePath(i + 1, Page) = FilePath(i, Page)
                            TextData(i + 1, Page) = TextData(i, Page)
                            PhotoTitle(i + 1, Page) = PhotoTitle(i, Page)
                            PhotoTurn(i + 1, Page) = PhotoTurn(i, Page)
                            FileSize(i + 1, Page) = FileSize(i, Page)
                            TextLine(i + 1, Page) = TextLine(i, Page)
                            MamePath(i + 1, Page) = MamePath(i, Page)
                            MameTurn(i + 1, Page) = MameTurn(i, Page)
                            Mamezu(i + 1, Page) = Mamezu(i, Page)
                            For j = 0 To 7
                                TextTmp(j, i + 1, Page) = TextTmp(j, i, Page)
                            Next
                        Next
                    Else
                        FilePath(0, Page + 1) = FilePath(1, Page)
                        TextData(0, Page + 1) = TextData(1, Page)
                        PhotoTitle(0, Page + 1) = PhotoTitle(1, Page)
                        PhotoTurn(0, Page + 1) = PhotoTurn(1, Page)
                        FileSize(0, Page + 1) = FileSize(1, Page)
                        TextLine(0, Page + 1) = TextLine(1, Page)
                        MamePath(0, Page + 1) = MamePath(1, Page)
                        MameTurn(0, Page + 1) = MameTurn(1, Page)
                        Mamezu(0, Page + 1) = Mamezu(1, Page)
                        For i = 0 To 7
                            TextTmp(i, 0, Page + 1) = TextTmp(i, 1, Page)
                        Next

                        FilePath(1, Page) = FilePath(0, Page)
                        TextData(1, Page) = TextData(0, Page)
                        PhotoTitle(1, Page) = PhotoTitle(0, Page)
                        PhotoTurn(1, Page) = PhotoTurn(0, Page)
                        FileSize(1, Page) = FileSize(0, Page)
                        TextLine(1, Page) = TextLine(0, Page)
                        MamePath(1, Page) = MamePath(0, Page)
                        MameTurn(1, Page) = MameTurn(0, Page)
                        Mamezu(1, Page) = Mamezu(0, Page)
                        For i = 0 To 7
                            TextTmp(i, 1, Page) = TextTmp(i, 0, Page)
                        Next
                    End If

                    ' After the shift, slot 0 still duplicates the record now in slot 1, so it is
                    ' blanked to become the inserted record.
                    FilePath(0, Page) = ""
                    TextData(0, Page) = ""
                    PhotoTitle(0, Page) = ""
                    PhotoTurn(0, Page) = 0
                    FileSize(0, Page) = ""
                    TextLine(0, Page) = 8
                    MamePath(0, Page) = ""
                    MameTurn(0, Page) = 0
                    Mamezu(0, Page) = 0
                    For i = 0 To 7
                        TextTmp(i, 0, Page) = ""
                    Next
            End Select

            ' The shift may carry a record into slot 0 of MaxPage + 1. If any of its three text
            ' fields is set, the page count grows by one. Example: with MaxPage 10 and a filled
            ' last slot on page 10, MaxPage ends at 11.
            If FilePath(0, MaxPage + 1) <> "" Or TextData(0, MaxPage + 1) <> "" Or PhotoTitle(0, MaxPage + 1) <> "" Then
                MaxPage = MaxPage + 1
            End If
        ElseIf RdbImgClear.Checked Then
            ' Image-only clear resets FilePath and PhotoTurn and leaves the text, FileSize and
            ' Mame fields as they are.
            If MsgBox("一度消去を実行すると元に戻せません" & vbCr & vbCr & "実行してもよろしいですか？", MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo, "確認") = MsgBoxResult.Yes Then
                FilePath(Btn_No, Page) = ""
                PhotoTurn(Btn_No, Page) = 0
            Else
                Exit Sub
            End If
        ElseIf RdbTextClear.Checked Then
            If MsgBox("一度消去を実行すると元に戻せません" & vbCr & vbCr & "実行してもよろしいですか？", MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo, "確認") = MsgBoxResult.Yes Then
                ' Text clear resets TextData, PhotoTitle, TextLine and the eight TextTmp entries,
                ' and leaves the image and Mame fields in place.
                TextData(Btn_No, Page) = ""
                PhotoTitle(Btn_No, Page) = ""
                TextLine(Btn_No, Page) = 8
                For i = 0 To 7
                    TextTmp(i, Btn_No, Page) = ""
                Next
            Else
                Exit Sub
            End If
        ElseIf RdbMameClear.Checked Then
            If MsgBox("一度消去を実行すると元に戻せません" & vbCr & vbCr & "実行してもよろしいですか？", MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo, "確認") = MsgBoxResult.Yes Then
                ' Only the three Mame fields are cleared.
                MamePath(Btn_No, Page) = ""
                MameTurn(Btn_No, Page) = 0
                Mamezu(Btn_No, Page) = 0
            Else
                Exit Sub
            End If
        End If

        ' Reached only after an action has been applied, because every No or Cancel answer exits
        ' earlier and keeps the form open.
        Me.Close()
    End Sub

    Private Sub FrmImgDel_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Btn_No is 0-based, so the title shows it plus one.
        Me.Text = "イメージ" & (Btn_No + 1) & " の消去・挿入"

        ' Reset on each load so a cancel from an earlier showing doesn't carry over.
        Cxl = False

        ' Each partial-clear option is enabled only when the field it clears holds data, so it
        ' can't be chosen for an empty part.
        If MamePath(Btn_No, Page) = "" Then
            RdbMameClear.Enabled = False
        Else
            RdbMameClear.Enabled = True
        End If

        If FilePath(Btn_No, Page) = "" Then
            RdbImgClear.Enabled = False
        Else
            RdbImgClear.Enabled = True
        End If

        ' Text clear is offered when either TextData or PhotoTitle is set.
        If TextData(Btn_No, Page) = "" And PhotoTitle(Btn_No, Page) = "" Then
            RdbTextClear.Enabled = False
        Else
            RdbTextClear.Enabled = True
        End If

        ' A slot with none of these four fields set has nothing to clear, so full clear is
        ' disabled and Delete is preselected. FileSize, TextLine and the other fields don't take
        ' part in this test.
        If FilePath(Btn_No, Page) = "" And TextData(Btn_No, Page) = "" And PhotoTitle(Btn_No, Page) = "" And MamePath(Btn_No, Page) = "" Then
            RdbClear.Enabled = False
            RdbDel.Checked = True
        Else
            RdbClear.Enabled = True
        End If

    End Sub

End Class
