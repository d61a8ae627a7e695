' Recovers from a photo that failed to load. For the slot picked by the shared Btn_No and Page
' values, the form lets the user clear the slot, point to a folder by hand, or search indexed
' folders for a file with the same name. Each successful locate writes the new location into
' FilePath, a 280x208 thumbnail into tmpImg and the marker into ChangeTag, then closes.
' Cancellation passes through the shared Cxl flag: Button5 sets it, and it is read after the
' search and after PhotoOpenEr2 returns. FindCxl, set by Button6, makes each later instance clear
' its own slot from Load.
Option Explicit On 
Imports System.IO

Public Class PhotoOpenEr

    Public Sub New()
        MyBase.New()

        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化処理を追加します。

    End Sub

    ''' <summary>
    ''' Builds the title and message from the failing slot. Page is shown as is, while Btn_No is
    ''' zero-based, so Btn_No 0 appears as image 1. The search box is seeded with the root of the
    ''' old path, so C:\Photos\a.jpg gives C:\, and an automatic search starts from the whole drive.
    ''' </summary>
    Private Sub PhotoOpenEr_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Text = "ページ " & Page & "、イメージ " & Btn_No + 1 & " の読み込みエラー"
        labMsg1.Text = "フォルダ「 " & System.IO.Path.GetDirectoryName(FilePath(Btn_No, Page)) & " 」に保存されていた、ファイル「 " & System.IO.Path.GetFileName(FilePath(Btn_No, Page)) & " 」の読み込みに失敗しました。"

        ' Cxl is reset so that a cancel left over from an earlier dialog does not count as a
        ' cancel of this form's search.
        Cxl = False

        DirectoriesTextBox.Text = Path.GetPathRoot(FilePath(Btn_No, Page))

        ' Once Button6 has set FindCxl, each later error dialog clears its slot the same way and
        ' closes from Load, which is how the clear-all choice reaches the other failing images.
        If FindCxl = True Then
            FilePath(Btn_No, Page) = ""
            tmpImg(Btn_No) = Nothing
            ChangeTag = "変更"
            Me.Text = System.Reflection.Assembly.GetExecutingAssembly.GetName().Name & " - " & PathName & "  *"
            Me.Close()
        End If

    End Sub


    ''' <summary>
    ''' After a Yes, clears only this slot, leaving it without a path or thumbnail, and ChangeTag
    ''' flags the data as changed.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        If MsgBox(Page & " ページ目の イメージ " & Btn_No + 1 & " の画像ファイル情報を消去してもよろしいですか？" & vbCr & vbCr & "消去した場合は、お手数ですが再度画像の取り込みを行ってください。", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "読み込み確認") = MsgBoxResult.No Then Exit Sub

        FilePath(Btn_No, Page) = ""
        tmpImg(Btn_No) = Nothing
        ChangeTag = "変更"
        Me.Text = System.Reflection.Assembly.GetExecutingAssembly.GetName().Name & " - " & PathName & "  *"
        Me.Close()

    End Sub


    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        FolderBrowserDialog1.ShowNewFolderButton = False
        FolderBrowserDialog1.Description = "画像ファイル「 " & System.IO.Path.GetFileName(FilePath(Btn_No, Page)) & " 」の保存場所を指定してください。"
        ' The browser starts in the folder of PathName, not in the photo's old folder.
        FolderBrowserDialog1.SelectedPath = System.IO.Path.GetDirectoryName(PathName)

        Try
            If FolderBrowserDialog1.ShowDialog <> DialogResult.Cancel Then
                Me.Refresh()
                Dim tmpPath As String
                ' The candidate keeps the original file name and changes only the folder, so a
                ' renamed file is never found this way.
                tmpPath = FolderBrowserDialog1.SelectedPath & System.IO.Path.DirectorySeparatorChar & System.IO.Path.GetFileName(FilePath(Btn_No, Page))
                If File.Exists(tmpPath) = True Then
                    ' FileSize holds the size as formatted text, so the new file's length is
                    ' formatted with the same 0,0 pattern before comparing. For example, 123456
                    ' bytes gives 123,456 where the group separator is a comma. An empty FileSize
                    ' never matches and falls through to the confirmation below.
                    If (FileSize(Btn_No, Page) <> "") And (FileSize(Btn_No, Page) = Format(FileLen(tmpPath), "0,0")) Then
                        ' FindPath keeps a trailing path separator so the file name can be appended
                        ' directly.
                        FindPath = FolderBrowserDialog1.SelectedPath & System.IO.Path.DirectorySeparatorChar
                        ' The Bitmap loaded from the file is disposed right after the 280x208 copy
                        ' is made, so the photo file is not left open. The path changes only once
                        ' the file has loaded.
                        Dim tmppic As New Bitmap(tmpPath)
                        FilePath(Btn_No, Page) = FindPath & System.IO.Path.GetFileName(FilePath(Btn_No, Page))
                        tmpImg(Btn_No) = New Bitmap(tmppic, 280, 208)
                        tmppic.Dispose()
                        ChangeTag = "変更"
                        Me.Text = System.Reflection.Assembly.GetExecutingAssembly.GetName().Name & " - " & PathName & "  *"
                        Me.Close()

                    Else
                        ' On Yes the file is loaded exactly as on a size match; on No the dialog
                        ' stays open for another try.
                        If MsgBox("同名のファイルが見つかりましたが、ファイルサイズ情報がないか、サイズが異なる為" & vbCr & "目的のファイルではない可能性があります。" & vbCr & vbCr & "読み込みを継続しますか？", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "読み込み確認") = MsgBoxResult.Yes Then
                            FindPath = FolderBrowserDialog1.SelectedPath & System.IO.Path.DirectorySeparatorChar
                            Dim tmppic As New Bitmap(tmpPath)
                            FilePath(Btn_No, Page) = FindPath & System.IO.Path.GetFileName(FilePath(Btn_No, Page))
                            tmpImg(Btn_No) = New Bitmap(tmppic, 280, 208)
                            tmppic.Dispose()
                            ChangeTag = "変更"
                            Me.Text = System.Reflection.Assembly.GetExecutingAssembly.GetName().Name & " - " & PathName & "  *"
                            Me.Close()
                        End If
                    End If
                Else
                    MessageBox.Show("指定の場所にはありません。もう一度確認してください。")
                End If
            End If
        Catch ex As ArgumentException
            ' The file found is not a picture that loads.
            MsgBox("未対応の形式です。", MsgBoxStyle.Exclamation, "読み込みエラー")
        Catch ex As Exception
            ' Any other exception in the Try block lands here, and it always shows this same
            ' access message.
            MsgBox("指定したフォルダへのアクセスが拒否されました。", MsgBoxStyle.Critical, "アクセスエラー")
            System.Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default
        End Try

    End Sub


    ''' <summary>
    ''' Automatic search: the folders listed line by line in DirectoriesTextBox are passed to an
    ''' IndexDirectory built on IndexDirectory.txt beside the executable, and the index is then
    ''' queried for the photo's file name.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Dim PhotoName As String = System.IO.Path.GetFileName(FilePath(Btn_No, Page))
        Dim index As New IndexDirectory(System.IO.Path.Combine(Application.StartupPath, "IndexDirectory.txt"))
        Dim beginTime As DateTime
        Dim endTime As DateTime

        PathListBox.Items.Clear()
        beginTime = DateTime.Now
        ' While the search runs, only Button5 (cancel) is enabled, so no other action can start;
        ' each of the three exits below restores the opposite state.
        Button1.Enabled = False
        Button2.Enabled = False
        Button3.Enabled = False
        Button4.Enabled = False
        Button5.Enabled = True
        Button6.Enabled = False
        lblMsg.Visible = True
        Me.Refresh()

        Try
            index.CreateIndexFile(Me.DirectoriesTextBox.Lines)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Button1.Enabled = True
            Button2.Enabled = True
            Button3.Enabled = True
            Button4.Enabled = True
            Button6.Enabled = True
            Button5.Enabled = False
            lblMsg.Visible = False
            Return
        End Try

        Try
            ' Regex.Escape makes dots and other symbols in the name literal, and the ^ and $
            ' anchors require the whole name to match, so the pattern for a.jpg matches neither
            ' xa.jpg nor a.jpg.bak.
            For Each path As String In index.GetFiles("^" & System.Text.RegularExpressions.Regex.Escape(PhotoName) & "$")
                PathListBox.Items.Add(path)
            Next path
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Button1.Enabled = True
            Button2.Enabled = True
            Button3.Enabled = True
            Button4.Enabled = True
            Button6.Enabled = True
            Button5.Enabled = False
            lblMsg.Visible = False
            Return
        End Try

        endTime = DateTime.Now
        Button1.Enabled = True
        Button2.Enabled = True
        Button3.Enabled = True
        Button4.Enabled = True
        Button6.Enabled = True
        Button5.Enabled = False
        lblMsg.Visible = False

        ' An empty list after Button5 set Cxl is reported as a cancel rather than as not found;
        ' lblMsg is restored because Button5 replaced its text.
        If PathListBox.Items.Count = 0 Then
            If Cxl = True Then
                MsgBox("ファイルの検索を中止しました。", MsgBoxStyle.Information, "自動ファイル検索")
                Cxl = False
                lblMsg.Text = "ファイルを検索しています。しばらくお待ちください。"
                Exit Sub
            Else
                MsgBox("ファイルが見つかりませんでした。検索場所を変更して再検索してください。" & vbCr & vbCr & "注：イメージファイルの名前を変更した場合は自動検索で見つけられませんので、" & vbCr & "手動で再読み込みをしてください。", MsgBoxStyle.Information, "自動ファイル検索")
                Cxl = False
                Exit Sub
            End If
        End If

        Dim ExistCheck As String

        ' The first hit whose size text equals the stored FileSize is taken without asking, using
        ' the same comparison as Button3_Click.
        For i As Short = 0 To PathListBox.Items.Count - 1
            ExistCheck = CStr(PathListBox.Items(i))
            If (FileSize(Btn_No, Page) <> "") And (FileSize(Btn_No, Page) = Format(FileLen(ExistCheck), "0,0")) Then
                FindPath = System.IO.Path.GetDirectoryName(ExistCheck) & System.IO.Path.DirectorySeparatorChar
                FilePath(Btn_No, Page) = FindPath & System.IO.Path.GetFileName(FilePath(Btn_No, Page))
                Dim tmppic As New Bitmap(FilePath(Btn_No, Page))
                tmpImg(Btn_No) = New Bitmap(tmppic, 280, 208)
                tmppic.Dispose()
                MsgBox("最適なファイルが見つかりました。", MsgBoxStyle.Information, "自動ファイル検索")
                ChangeTag = "変更"
                Me.Text = System.Reflection.Assembly.GetExecutingAssembly.GetName().Name & " - " & PathName & "  *"
                Me.Close()
                Exit Sub
            End If
        Next i


        ' With several hits and no size match, the list goes to PhotoOpenEr2 through the shared
        ' FindFilepath array. If Cxl is still True after that dialog, this form stays open and the
        ' flag is reset; otherwise this form closes.
        If PathListBox.Items.Count <> 1 Then
            ReDim FindFilepath(PathListBox.Items.Count - 1)
            For i As Short = 0 To PathListBox.Items.Count - 1
                FindFilepath(i) = CStr(PathListBox.Items(i))
            Next i

            Dim PhotoOpenEr2 As New PhotoOpenEr2
            PhotoOpenEr2.ShowDialog()
            PhotoOpenEr2.Dispose()
            Me.Refresh()

            If Cxl = False Then
                Me.Close()
            Else
                Cxl = False
            End If
        Else
            ' A single hit without a size match is loaded only after the user confirms.
            ExistCheck = CStr(PathListBox.Items(0))
            If MsgBox("同名のファイルが見つかりましたが、ファイルサイズ情報がないか、サイズが異なる為" & vbCr & "目的のファイルではない可能性があります。" & vbCr & vbCr & "読み込みを継続しますか？", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "読み込み確認") = MsgBoxResult.Yes Then
                FindPath = System.IO.Path.GetDirectoryName(ExistCheck) & System.IO.Path.DirectorySeparatorChar
                ' A file that does not load as a picture leaves the slot's path as it was.
                Try
                    Dim tmppic As New Bitmap(FindPath & System.IO.Path.GetFileName(FilePath(Btn_No, Page)))
                    tmpImg(Btn_No) = New Bitmap(tmppic, 280, 208)
                    tmppic.Dispose()
                Catch ex As ArgumentException
                    MsgBox("未対応の形式です。", MsgBoxStyle.Exclamation, "読み込みエラー")
                    Exit Sub
                End Try
                FilePath(Btn_No, Page) = FindPath & System.IO.Path.GetFileName(FilePath(Btn_No, Page))
                ChangeTag = "変更"
                Me.Text = System.Reflection.Assembly.GetExecutingAssembly.GetName().Name & " - " & PathName & "  *"
                Me.Close()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Replaces the whole search list with the one chosen folder, so the next Button1 search
    ''' indexes only that folder.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click

        Try
            If FolderBrowserDialog1.ShowDialog <> DialogResult.Cancel Then
                Me.Refresh()
                DirectoriesTextBox.Text = FolderBrowserDialog1.SelectedPath
            End If
        Catch ex As Exception
            MsgBox("指定したフォルダへのアクセスが拒否されました。", MsgBoxStyle.Critical, "アクセスエラー")
            System.Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Only sets the flag; Button1_Click reads Cxl after the index work returns and treats an empty
    ''' result as cancelled.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click

        Cxl = True
        lblMsg.Text = "キャンセル処理中です。しばらくお待ちください。"

    End Sub

    ''' <summary>
    ''' Clears this slot as Button2 does. FindCxl is not reset here, so every later error dialog
    ''' clears its slot on load without asking.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click

        If MsgBox("読み込みエラーが発生したすべての写真情報を消去してもよろしいですか？" & vbCr & vbCr & "消去した場合は、お手数ですが再度画像の取り込みを行ってください。", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "読み込み確認") = MsgBoxResult.No Then Exit Sub

        FindCxl = True
        FilePath(Btn_No, Page) = ""
        tmpImg(Btn_No) = Nothing
        ChangeTag = "変更"
        Me.Text = System.Reflection.Assembly.GetExecutingAssembly.GetName().Name & " - " & PathName & "  *"
        Me.Close()

    End Sub
End Class
