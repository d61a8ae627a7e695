' Lets the user page through the same-named image files in FindFilepath, showing each picture and
' its folder, then confirm one or cancel. Count is the 1-based position shown, so every read uses
' FindFilepath(Count - 1). Confirming points FilePath(Btn_No, Page) at the chosen folder and
' rebuilds tmpImg(Btn_No). Cancelling sets Cxl, which Load resets to False.
Option Strict Off
Option Explicit On

Public Class PhotoOpenEr2

    ''' <summary>
    ''' With three paths, Count = 3 shows FindFilepath(2) and "3 / 3".
    ''' </summary>
    Dim Count As Short = 1

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        '一旦すべての候補をクリア
        PctPhoto1.Image = Nothing
        '画面を再描画（ひとつ前のデータの消去を実行させるため）
        Me.Refresh()

        '前の候補のインデックス番号を１つ下げて
        Count = Count - 1
        'その旨を表示
        lblCount.Text = Count & " / " & FindFilepath.Length
        'それに該当する画像を読み込んで
        PctPhoto1.Image = System.Drawing.Image.FromFile(FindFilepath(Count - 1))
        lblPath.Text = System.IO.Path.GetDirectoryName(FindFilepath(Count - 1))

        ' Back is disabled at the first candidate, so Count never drops below 1.
        If Count = 1 Then
            Button1.Enabled = False
        End If
        Button2.Enabled = True

    End Sub

    Private Sub PhotoOpenEr2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        lblMsg.Text = "検索の結果、同名のファイルが " & FindFilepath.Length & " あります。"
        lblCount.Text = Count & " / " & FindFilepath.Length

        ' Load needs at least one path in FindFilepath to show the first candidate.
        PctPhoto1.Image = System.Drawing.Image.FromFile(FindFilepath(Count - 1))
        lblPath.Text = System.IO.Path.GetDirectoryName(FindFilepath(Count - 1))

        Cxl = False

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        'キャンセル処理
        Cxl = True
        Me.Close()

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        '一旦すべての候補をクリア
        PctPhoto1.Image = Nothing
        '画面を再描画（ひとつ前のデータの消去を実行させるため）
        Me.Refresh()

        '次の候補のインデックス番号を１つプラスして
        Count = Count + 1
        'その旨を表示
        lblCount.Text = Count & " / " & FindFilepath.Length
        'それに該当する画像を読み込んで
        PctPhoto1.Image = System.Drawing.Image.FromFile(FindFilepath(Count - 1))
        lblPath.Text = System.IO.Path.GetDirectoryName(FindFilepath(Count - 1))

        ' Next is disabled at the last candidate, keeping Count - 1 inside the array.
        If Count = FindFilepath.Length Then
            Button2.Enabled = False
        End If
        Button1.Enabled = True

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        'クリックしたら修正を確定する
        FindPath = System.IO.Path.GetDirectoryName(FindFilepath(Count - 1)) & System.IO.Path.DirectorySeparatorChar
        '次回、画像を参照しない用にする
        FilePath(Btn_No, Page) = FindPath & System.IO.Path.GetFileName(FilePath(Btn_No, Page))
        Dim bmpSizeChg As New Bitmap(FilePath(Btn_No, Page))
        tmpImg(Btn_No) = New Bitmap(bmpSizeChg, 280, 208)
        ' The scaled copy is independent, so the source bitmap is disposed, releasing its file.
        bmpSizeChg.Dispose()

        ChangeTag = "変更"
        Me.Text = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name & " - " & PathName & "  *"

        Me.Close()

    End Sub

End Class
