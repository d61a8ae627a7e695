Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
<Assembly: LeavesNoWindow>

''' <summary>After each test, passed or failed, no window or dialog stays open for the next one.</summary>
<AttributeUsage(AttributeTargets.Assembly)>
Public Class LeavesNoWindowAttribute
    Inherits Sdk.BeforeAfterTestAttribute

    Public Overrides Sub After(ByVal methodUnderTest As MethodInfo)
        Ui.CloseAll()
    End Sub

End Class

''' <summary>
''' Drives the program as a user does: starts the main window as Main does, answers the dialogs that
''' the code under test opens, in the order the test queued the answers, and makes test photos.
''' </summary>
Friend Module Ui

    Private ReadOnly Pending As New Queue(Of Action(Of Form))
    Private Idle As Action
    Private WithEvents Pump As Timer
    Private PumpThread As Threading.Thread
    Private Busy As Boolean
    Private FirstNotice As String
    Private ReadOnly Opened As New List(Of Form)
    Private Unexpected As Form
    Private UnexpectedSince As Date
    Private ReadOnly Answering As New List(Of Form)
    Private Failure As Exception

    ''' <summary>Caption and text of every dialog answered, in order; the splash shows as its type name.</summary>
    Public ReadOnly Seen As New List(Of String)

    Public ReadOnly Property SetupIni As String = Path.Combine(Application.StartupPath, "setup.ini")

    ''' <summary>Queues the answers for the next dialogs that open.</summary>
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

    ''' <summary>Every queued answer was given.</summary>
    Public Sub AllAnswered()
        Assert.Equal(0, Pending.Count)
    End Sub

    Private Sub StartPump()
        If PumpThread IsNot Threading.Thread.CurrentThread Then
            If Pump IsNot Nothing Then Pump.Enabled = False
            Pump = New Timer With {.Interval = 50}
            PumpThread = Threading.Thread.CurrentThread
            Pump.Start()
        End If
    End Sub

    ''' <summary>
    ''' An answer is posted to the dialog's message loop, so a dialog that the answer opens in turn
    ''' gets the next answer while this one is still running; the dialog it runs on gets none meanwhile,
    ''' though the code's own DoEvents lets the timer tick. An answer that throws closes its dialog.
    ''' </summary>
    Private Sub Pump_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Pump.Tick
        If Busy Then Return
        Dim dialogs = Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Visible AndAlso Not TypeOf f Is FrmMain).ToList()
        Dim splash = dialogs.OfType(Of FrmAboutStart)().FirstOrDefault()
        If splash IsNot Nothing Then
            Seen.Add(splash.GetType().Name)
            Opened.Add(splash)
            splash.Close()
        ElseIf dialogs.Count = 0 Then
            If Pending.Count = 0 AndAlso Idle IsNot Nothing Then
                Dim a = Idle
                Idle = Nothing
                Try
                    a()
                Catch ex As Exception
                    CloseAll()
                    Failure = ex
                End Try
            End If
        ElseIf Answering.Contains(dialogs.Last()) Then
            Return
        ElseIf Pending.Count = 0 Then
            ' A dialog that no answer waits for is closed after a while, so a broken job fails
            ' instead of waiting for ever.
            If Unexpected IsNot dialogs.Last() Then
                Unexpected = dialogs.Last()
                UnexpectedSince = Now
            ElseIf (Now - UnexpectedSince).TotalSeconds > 3 Then
                Seen.Add("unexpected: " & Unexpected.Text & "|" & MessageText(Unexpected))
                Unexpected.Close()
            End If
        Else
            Dim top = dialogs.Last()
            Dim answer = Pending.Dequeue()
            Seen.Add(top.Text & "|" & MessageText(top))
            If Not Opened.Contains(top) Then Opened.Add(top)
            Busy = True
            Answering.Add(top)
            top.BeginInvoke(New Action(Sub()
                                           Busy = False
                                           Try
                                               answer(top)
                                           Catch ex As Exception
                                               Failure = ex
                                               top.Close()
                                           Finally
                                               Answering.Remove(top)
                                           End Try
                                       End Sub))
        End If
    End Sub

    ''' <summary>
    ''' Closes the main window's dialogs for good, then the window. A dialog left to the finalizer
    ''' reaches back to its closed owner on the finalizer thread, which ends the process under Mono.
    ''' </summary>
    Public Sub Done(ByVal f As Form)
        ReleaseDialogs()
        f.Dispose()
    End Sub

    ''' <summary>Closes every window still open; a failed answer then fails the test.</summary>
    Public Sub CloseAll()
        ReleaseDialogs()
        For Each f In Application.OpenForms.Cast(Of Form)().Reverse().ToList()
            f.Owner = Nothing
            f.Dispose()
        Next
        Pending.Clear()
        Idle = Nothing
        Dim ex = Failure
        Failure = Nothing
        If ex IsNot Nothing Then Throw New InvalidOperationException("An answer failed: " & ex.Message, ex)
    End Sub

    Public Sub ReleaseDialogs()
        For Each d In Opened
            d.Owner = Nothing
            d.Dispose()
        Next
        Opened.Clear()
    End Sub

    ''' <summary>Presses the button that gives this result (a message box's Yes, No, OK ...).</summary>
    Public Function Press(ByVal result As DialogResult) As Action(Of Form)
        Return Sub(f) Buttons(f).First(Function(b) b.DialogResult = result OrElse b.Text = result.ToString()).PerformClick()
    End Function

    ''' <summary>Presses the button with this text or name.</summary>
    Public Function Press(ByVal text As String) As Action(Of Form)
        Return Sub(f) Buttons(f).First(Function(b) b.Text = text OrElse b.Name = text).PerformClick()
    End Function

    ''' <summary>Types a full path into a file dialog's name box and presses its Open or Save button.</summary>
    Public Function ChooseFile(ByVal fullPath As String) As Action(Of Form)
        Return Sub(f)
                   Dim label = AllControls(f).OfType(Of Label)().First(Function(l) l.Text = "File name:")
                   AllControls(f).OfType(Of ComboBox)().First(Function(c) Math.Abs(c.Top - label.Top) < 12).Text = fullPath
                   Buttons(f).First(Function(b) b.Text = "Open" OrElse b.Text = "Save").PerformClick()
               End Sub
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
        Dim texts = From fi In f.GetType().GetFields(BindingFlags.Instance Or BindingFlags.NonPublic)
                    Where fi.FieldType Is GetType(String)
                    Select CStr(fi.GetValue(f))
        Return String.Join(" ", texts.Where(Function(s) s IsNot Nothing))
    End Function

    ''' <summary>Calls a protected or private member, as the framework does when it raises an event.</summary>
    Public Function Invoke(ByVal target As Object, ByVal name As String, ByVal ParamArray args() As Object) As Object
        Dim t = target.GetType()
        Do
            Dim m = t.GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.DeclaredOnly)
            If m IsNot Nothing Then Return m.Invoke(target, args)
            t = t.BaseType
        Loop
    End Function

    Public Function Field(Of T)(ByVal target As Object, ByVal name As String) As T
        Return CType(target.GetType().GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(target), T)
    End Function

    ''' <summary>Clicks toolbar button number i, as ToolBar1 does.</summary>
    Public Sub Tool(ByVal f As FrmMain, ByVal i As Integer)
        Invoke(f.ToolBar1, "OnButtonClick", New ToolBarButtonClickEventArgs(f.ToolBar1.Buttons(i)))
    End Sub

    ''' <summary>
    ''' Starts the main window as Main does, in a new process's state, and answers the trial notice
    ''' with No. setup.ini is removed first unless it is to be kept. The first start of the run keeps
    ''' the notice's text.
    ''' </summary>
    Public Function Start(Optional ByVal keepSetup As Boolean = False) As FrmMain
        If Not keepSetup Then File.Delete(SetupIni)
        Reset()
        Expect(Press(DialogResult.No))
        Dim n = Seen.Count
        Dim f As New FrmMain
        f.Show()
        If FirstNotice Is Nothing Then FirstNotice = Seen.Skip(n).First(Function(s) s.Contains("試用期限"))
        Return f
    End Function

    Public ReadOnly Property TrialNotice As String
        Get
            If FirstNotice Is Nothing Then Done(Start())
            Return FirstNotice
        End Get
    End Property

    ''' <summary>Puts the shared state back as a new process has it.</summary>
    Public Sub Reset()
        For Each fi In GetType(MdlMain).GetFields(BindingFlags.Public Or BindingFlags.Static).Where(Function(x) Not x.IsLiteral)
            Dim v = fi.GetValue(Nothing)
            If TypeOf v Is Array Then
                Dim a = CType(v, Array)
                fi.SetValue(Nothing, Array.CreateInstance(fi.FieldType.GetElementType(), Enumerable.Range(0, a.Rank).Select(Function(r) a.GetLength(r)).ToArray()))
            ElseIf fi.FieldType.IsValueType Then
                fi.SetValue(Nothing, Activator.CreateInstance(fi.FieldType))
            Else
                fi.SetValue(Nothing, Nothing)
            End If
        Next
        MdlMain.PageColor = True
        MdlMain.D_PagePrint = True
        Pending.Clear()
        Answering.Clear()
        Busy = False
    End Sub

    Public Function TempDir() As String
        Dim d = Path.Combine(Path.GetTempPath(), "album-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(d)
        Return d
    End Function

    ''' <summary>Writes a photo of this size; the format follows the extension.</summary>
    Public Function Photo(ByVal dir As String, ByVal name As String, Optional ByVal w As Integer = 400, Optional ByVal h As Integer = 300) As String
        Dim p = Path.Combine(dir, name)
        Using b As New Bitmap(w, h), g = Graphics.FromImage(b)
            g.Clear(Color.SteelBlue)
            g.FillEllipse(Brushes.Orange, 0, 0, w \ 2, h \ 2)
            b.Save(p, If(name.EndsWith(".bmp"), Imaging.ImageFormat.Bmp, Imaging.ImageFormat.Jpeg))
        End Using
        Return p
    End Function

    ''' <summary>Starts the main window with these photos made in a new folder and listed.</summary>
    Public Function Album(ByVal ParamArray names() As String) As FrmMain
        Dim dir = TempDir()
        For Each n In names
            Photo(dir, n)
        Next
        Dim f = Start()
        List(f, dir)
        Return f
    End Function

    ''' <summary>Lists a folder in the photo list as names only, as TxtFilePath and RdoImageN do.</summary>
    Public Sub List(ByVal f As FrmMain, ByVal dir As String)
        f.TxtFilePath.Text = dir
        If f.RdoImageN.Checked Then f.RdoImageS.PerformClick()
        f.RdoImageN.PerformClick()
    End Sub

    ''' <summary>Selects a listed photo and presses the button that puts it into slot 0, 1 or 2.</summary>
    Public Sub Put(ByVal f As FrmMain, ByVal slot As Integer, ByVal name As String)
        Pick(f, name)
        Dim buttons = {f.BtnImage1, f.BtnImage2, f.BtnImage3}
        buttons(slot).PerformClick()
    End Sub

    Public Sub Pick(ByVal f As FrmMain, ByVal name As String)
        Dim item = f.LstFile.Items.Cast(Of ListViewItem)().First(Function(i) i.Text = name)
        f.LstFile.FocusedItem = item
        item.Selected = True
    End Sub

    ''' <summary>Captions on the page: the rules of caption block 1, 2 or 3 that are shown.</summary>
    Public Function Rules(ByVal f As FrmMain, ByVal block As Integer) As Label()
        Return Field(Of Label())(f, "Line" & block).Where(Function(l) l.Visible).ToArray()
    End Function

End Module
