<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the program as a user does: answers the dialogs that the code under test opens, in the
''' order the test queued the answers, and starts the main window as Main does.
''' </summary>
Friend Module Ui

    Private ReadOnly Pending As New Queue(Of Action(Of Form))
    Private Idle As Action
    Private WithEvents Pump As Timer

    ''' <summary>Caption and text of every dialog answered, in order.</summary>
    Public ReadOnly Seen As New List(Of String)
    Private FirstNotice As String

    ''' <summary>Queues the answer for the next dialog that opens.</summary>
    Public Sub Expect(ByVal ParamArray answers() As Action(Of Form))
        For Each a In answers
            Pending.Enqueue(a)
        Next
        StartPump()
    End Sub

    ''' <summary>Runs once no dialog is open and every queued answer has been given.</summary>
    Public Sub WhenIdle(ByVal action As Action)
        Idle = action
        StartPump()
    End Sub

    Private Sub StartPump()
        If Pump Is Nothing Then
            Pump = New Timer With {.Interval = 50}
            Pump.Start()
        End If
    End Sub

    ''' <summary>Presses the button that gives this result (a message box's Yes, No, OK ...).</summary>
    Public Function Press(ByVal result As DialogResult) As Action(Of Form)
        Return Sub(f) Buttons(f).First(Function(b) b.DialogResult = result OrElse b.Text = result.ToString()).PerformClick()
    End Function

    ''' <summary>Presses the button with this text.</summary>
    Public Function Press(ByVal text As String) As Action(Of Form)
        Return Sub(f) Buttons(f).First(Function(b) b.Text = text).PerformClick()
    End Function

    Public Function Buttons(ByVal f As Control) As IEnumerable(Of Button)
        Return AllControls(f).OfType(Of Button)()
    End Function

    Public Function AllControls(ByVal c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control).SelectMany(Function(x) {x}.Concat(AllControls(x)))
    End Function

    Public Function Find(Of T As Control)(ByVal f As Control, ByVal name As String) As T
        Return AllControls(f).OfType(Of T)().First(Function(c) c.Name = name)
    End Function

    ''' <summary>The text a message box shows, read from the form that draws it.</summary>
    Public Function MessageText(ByVal f As Form) As String
        Dim texts = From fi In f.GetType().GetFields(Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
                    Where fi.FieldType Is GetType(String)
                    Select CStr(fi.GetValue(f))
        Return String.Join(" ", texts.Where(Function(s) s IsNot Nothing))
    End Function

    Private Sub Pump_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Pump.Tick
        Dim dialogs = Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Visible AndAlso Not TypeOf f Is FrmMain).ToList()
        Dim splash = dialogs.OfType(Of FrmAboutStart)().FirstOrDefault()
        If splash IsNot Nothing Then
            splash.Close()
            Return
        End If
        If dialogs.Count = 0 Then
            If Pending.Count = 0 AndAlso Idle IsNot Nothing Then
                Dim a = Idle
                Idle = Nothing
                a()
            End If
            Return
        End If
        Dim top = dialogs.Last()
        If Pending.Count = 0 Then Return
        Seen.Add(top.Text & "|" & MessageText(top))
        Pending.Dequeue()(top)
    End Sub

    ''' <summary>
    ''' Starts the main window as Main does and answers the trial notice with No. The first start of
    ''' the run keeps the notice's text.
    ''' </summary>
    Public Function Start() As FrmMain
        Expect(Press(DialogResult.No))
        Dim n = Seen.Count
        Dim f As New FrmMain
        f.Show()
        If FirstNotice Is Nothing Then FirstNotice = Seen(n)
        Return f
    End Function

    Public ReadOnly Property TrialNotice As String
        Get
            If FirstNotice Is Nothing Then Start().Dispose()
            Return FirstNotice
        End Get
    End Property

End Module
