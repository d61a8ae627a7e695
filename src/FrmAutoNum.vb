''' <summary>
''' Dialog that numbers photo titles: the user types text for before (txtMae) and after (txtAto) the
''' number, and lblRei previews the result with a sample digit. On OK, after a confirmation, every
''' page from 1 to MaxPage gets a sequential number in each of its PhotoTitle slots. rdbZen picks
''' half-width or full-width digits, and rdbSou keeps the existing title after the new text instead
''' of replacing it. The Num field is shared by the load, text-change and radio handlers that
''' rebuild the preview.
''' </summary>
Public Class FrmAutoNum
    ''' <summary>
    ''' Holds the preview digit only; BtnOK_Click formats its own numbers from its counter.
    ''' </summary>
    Dim Num As String

    Private Sub FrmAutoNum_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Starts with the full-width sample until rdbZen changes it.
        Num = "１"
        Me.lblRei.Text = Me.txtMae.Text + Num + Me.txtAto.Text
    End Sub

    Private Sub txtMae_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMae.TextChanged
        ' Each edit rebuilds the whole preview string, so it always matches both text boxes.
        Me.lblRei.Text = Me.txtMae.Text + Num + Me.txtAto.Text
    End Sub

    Private Sub txtAto_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAto.TextChanged
        Me.lblRei.Text = Me.txtMae.Text + Num + Me.txtAto.Text
    End Sub

    Private Sub BtnCxl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCxl.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Fires on both checking and unchecking, so one handler covers both digit widths.
    ''' </summary>
    Private Sub rdbZen_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbZen.CheckedChanged
        If Me.rdbZen.Checked = True Then
            Num = "１"
        Else
            Num = "1"
        End If
        Me.lblRei.Text = Me.txtMae.Text + Num + Me.txtAto.Text
    End Sub

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        Dim Ct1 As Int16
        Dim I, Ct2 As Int16
        Ct2 = 1
        ' Any answer other than Yes leaves every title untouched.
        If MsgBox("オートナンバーを挿入すると元に戻せません。" & vbCr & _
                                vbCr & "実行してもよろしいですか？", MsgBoxStyle.YesNo + MsgBoxStyle.Exclamation, "確認") <> MsgBoxResult.Yes Then Exit Sub
        ' Ct2 is never reset per page: with page 1 at layout 0 and page 2 not, page 1 gets 1 to 3
        ' and page 2 gets 4 and 5.
        For Ct1 = 1 To MaxPage
            If PageLayout(Ct1) = 0 Then
                For I = 0 To 2
                    ' Four branches: digit width by rdbZen, and whether the old title is kept
                    ' after the new text by rdbSou.
                    If Me.rdbZen.Checked = False And Me.rdbSou.Checked = False Then
                        PhotoTitle(I, Ct1) = Me.txtMae.Text & Ct2 & Me.txtAto.Text
                    ElseIf Me.rdbZen.Checked = False And Me.rdbSou.Checked = True Then
                        PhotoTitle(I, Ct1) = Me.txtMae.Text & Ct2 & Me.txtAto.Text & PhotoTitle(I, Ct1)
                    ElseIf Me.rdbZen.Checked = True And Me.rdbSou.Checked = False Then
                        ' StrConv with Wide turns 12 into "１２".
                        PhotoTitle(I, Ct1) = Me.txtMae.Text & StrConv(Ct2.ToString, VbStrConv.Wide) & Me.txtAto.Text
                    Else
                        PhotoTitle(I, Ct1) = Me.txtMae.Text & StrConv(Ct2.ToString, VbStrConv.Wide) & Me.txtAto.Text & PhotoTitle(I, Ct1)
                    End If
                    Ct2 = Ct2 + 1
                Next
            Else
                ' Pages with any layout other than 0 number only slots 0 and 1.
                For I = 0 To 1
                    If Me.rdbZen.Checked = False And Me.rdbSou.Checked = False Then
                        PhotoTitle(I, Ct1) = Me.txtMae.Text & Ct2 & Me.txtAto.Text
                    ElseIf Me.rdbZen.Checked = False And Me.rdbSou.Checked = True Then
                        PhotoTitle(I, Ct1) = Me.txtMae.Text & Ct2 & Me.txtAto.Text & PhotoTitle(I, Ct1)
                    ElseIf Me.rdbZen.Checked = True And Me.rdbSou.Checked = False Then
                        PhotoTitle(I, Ct1) = Me.txtMae.Text & StrConv(Ct2.ToString, VbStrConv.Wide) & Me.txtAto.Text
                    Else
                        PhotoTitle(I, Ct1) = Me.txtMae.Text & StrConv(Ct2.ToString, VbStrConv.Wide) & Me.txtAto.Text & PhotoTitle(I, Ct1)
                    End If
                    Ct2 = Ct2 + 1
                Next
            End If
        Next Ct1
    End Sub
End Class
