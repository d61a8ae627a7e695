''' <summary>
''' Shows the program's name and version, both read from the assembly.
''' </summary>
Public Class FrmAbout

    Public Sub New()
        MyBase.New()

        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

    End Sub

    Private Sub FrmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LblName.Text = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
        LblVersion.Text = "バージョン " & System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString(3)
    End Sub

End Class
