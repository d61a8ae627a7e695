''' <summary>
''' Registers the program from a license key and user name. OK requires both boxes to be filled. It
''' then compares the key with two fixed accepted keys or a one-time trial word, and stores the
''' result with SaveSetting under WorkPhotosys3\Startup before closing. Enter moves from the key box
''' to the name box and then to OK.
''' </summary>
Public Class FrmPass

    Public Sub New()
        MyBase.New()

        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

    End Sub

    Private Sub btnCxl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCxl.Click
        Me.Close()
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        Dim StrName As String

        If TxtPass.Text = "" Then
            MsgBox("ライセンスキーを入力してください。", MsgBoxStyle.ApplicationModal + MsgBoxStyle.Exclamation, "メッセージ")
            TxtPass.Focus()
            Exit Sub
        End If

        If TxtName.Text = "" Then
            MsgBox("ユーザー名を入力してください。", MsgBoxStyle.ApplicationModal + MsgBoxStyle.Exclamation, "メッセージ")
            TxtName.Focus()
            Exit Sub
        End If

        ' Both accepted keys take the same path. RegComp is set for the current run and also
        ' saved, and the user name is stored with it.
        If TxtPass.Text = "405-1005186" Then

            RegComp = "405-1005186"

            SaveSetting("WorkPhotosys3", "Startup", "RegComp", "405-1005186")

            StrName = TxtName.Text
            SaveSetting("WorkPhotosys3", "Startup", "UserName", StrName)

            MsgBox("ライセンスキーを確認しました。ご登録ありがとうございます。")

            Me.Close()

        ElseIf TxtPass.Text = "186-86-1005-405" Then

            RegComp = "186-86-1005-405"

            SaveSetting("WorkPhotosys3", "Startup", "RegComp", "186-86-1005-405")

            StrName = TxtName.Text
            SaveSetting("WorkPhotosys3", "Startup", "UserName", StrName)

            MsgBox("ライセンスキーを確認しました。ご登録ありがとうございます。")

            Me.Close()

        ElseIf TxtPass.Text = "Test" And GetSetting("WorkPhotosys3", "Startup", "Test", "") <> "1" Then

            MsgBox("今回のみ試用期間カウントをリセットしました。")

            StrName = TxtName.Text
            SaveSetting("WorkPhotosys3", "Startup", "UserName", StrName)

            ' EndDate becomes the date 31 days after today, stored as text by CStr, and Limit is
            ' reset to 0.
            SaveSetting("WorkPhotosys3", "Startup", "EndDate", CStr(Date.FromOADate(Today.ToOADate + 31)))
            SaveSetting("WorkPhotosys3", "Startup", "Limit", 0)

            SaveSetting("WorkPhotosys3", "Startup", "Test", "1")

            Me.Close()


        Else

            ' Only the key box is cleared and refocused, so the user name is kept for the next
            ' attempt.
            MsgBox("ライセンスキーが違います。", MsgBoxStyle.ApplicationModal + MsgBoxStyle.Exclamation, "ライセンスキー入力エラー")
            TxtPass.Text = ""
            TxtPass.Focus()

        End If
    End Sub


    Private Sub TxtPass_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtPass.KeyPress
        If CStr(e.KeyChar) = vbCr Then
            ' Marking Enter as handled keeps the keystroke from the text box before focus moves
            ' on. The name box does the same at its own step.
            e.Handled = True
            TxtName.Focus()
        End If

    End Sub

    Private Sub TxtName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtName.KeyPress
        If CStr(e.KeyChar) = vbCr Then
            e.Handled = True
            BtnOK.Focus()
        End If

    End Sub

End Class
