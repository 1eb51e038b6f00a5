Imports System.Reflection
Imports System.Threading

''' <summary>
''' Runs a test on a UI thread of its own, as the program runs: the screens' default instances, a
''' fresh data folder in P5_Sys_HozonPath, background workers that complete on that thread, and
''' the dialogs answered, in turn, through their own controls.
''' </summary>
Public MustInherit Class UiTest
    Implements IDisposable

    Protected ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "p5test_" & Guid.NewGuid().ToString("N"))
    Private ReadOnly Answers As New Queue(Of Action(Of Form))
    Private ReadOnly Unexpected As New List(Of String)
    Private LastAnswered As Form

    Protected Sub New()
        Directory.CreateDirectory(Folder)
        P5_Sys_HozonPath = Folder
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(Folder, True)
    End Sub

    Friend Shared ReadOnly Property Forms As Global.Pasoreji5.My.MyProject.MyForms
        Get
            Return Global.Pasoreji5.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>
    ''' One UI thread serves every test: Windows Forms posts the workers' completions to the thread
    ''' that first made a synchronization context.
    ''' </summary>
    Private Shared ReadOnly Work As New Concurrent.BlockingCollection(Of Action)
    Private Shared ReadOnly UiThread As Thread = StartUiThread()

    Private Shared Function StartUiThread() As Thread
        Dim ui As New Thread(
            Sub()
                SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
                For Each job In Work.GetConsumingEnumerable()
                    job()
                Next
            End Sub) With {.IsBackground = True}
        ui.SetApartmentState(ApartmentState.STA)
        ui.Start()
        Return ui
    End Function

    ''' <summary>Runs the body; every queued answer must be used and no other dialog may appear.</summary>
    Protected Sub OnUi(body As Action)
        Dim failure As Exception = Nothing
        Using done As New ManualResetEventSlim
            Work.Add(
                Sub()
                    Dim timer As New System.Windows.Forms.Timer With {.Interval = 50}
                    AddHandler timer.Tick, AddressOf Answer
                    timer.Start()
                    Try
                        body()
                    Catch ex As Exception
                        failure = ex
                    End Try
                    For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                        f.Dispose()
                    Next
                    timer.Dispose()
                    done.Set()
                End Sub)
            If Not done.Wait(TimeSpan.FromMinutes(1)) Then Throw New TimeoutException("The UI thread is stuck in a dialog.")
        End Using
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
        Assert.Empty(Unexpected)
        Assert.Empty(Answers)
    End Sub

    ''' <summary>Queues the answers to the next dialogs, one a dialog.</summary>
    Protected Sub Reply(ParamArray steps() As Action(Of Form))
        For Each s In steps
            Answers.Enqueue(s)
        Next
    End Sub

    Private Sub Answer(sender As Object, e As EventArgs)
        Dim top As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Modal AndAlso f.Visible)
        If top Is Nothing OrElse top Is LastAnswered Then Return
        ' A default instance may be shown again at once, so the answer holds until it hides.
        LastAnswered = top
        Dim hidden As EventHandler = Nothing
        hidden = Sub()
                     RemoveHandler top.VisibleChanged, hidden
                     LastAnswered = Nothing
                 End Sub
        AddHandler top.VisibleChanged, hidden
        If Answers.Count = 0 Then
            Unexpected.Add(top.Text & ": " & Message(top))
            top.DialogResult = DialogResult.Cancel
        Else
            Answers.Dequeue()(top)
        End If
    End Sub

    Protected Shared Function All(Of T As Control)(parent As Control) As IEnumerable(Of T)
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(c) All(Of T)(c).Concat(If(TypeOf c Is T, {CType(c, T)}, {})))
    End Function

    ''' <summary>The text that a dialog shows: Mono's message box paints its own, the others have labels.</summary>
    Private Shared Function Message(f As Form) As String
        Dim painted As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
        If painted IsNot Nothing Then Return painted.GetValue(f)
        Return String.Join(vbLf, All(Of Label)(f).Select(Function(l) l.Text))
    End Function

    ''' <summary>Clicks the dialog's button that shows this text.</summary>
    Protected Shared Function Press(text As String) As Action(Of Form)
        Return Sub(f) All(Of Button)(f).First(Function(b) b.Text = text).PerformClick()
    End Function

    ''' <summary>Also keeps the message that the dialog showed.</summary>
    Protected Shared Function Press(text As String, seen As List(Of String)) As Action(Of Form)
        Return Sub(f)
                   seen.Add(Message(f))
                   Press(text)(f)
               End Sub
    End Function

    ''' <summary>Keys for an entry box: each character is a key code, sent to the box's own handlers.</summary>
    Protected Shared Function Keyed(keyCodes As IEnumerable(Of Keys), Optional finish As String = "OK") As Action(Of Form)
        Return Sub(f)
                   Dim onKeyDown As MethodInfo = GetType(Control).GetMethod("OnKeyDown", BindingFlags.Instance Or BindingFlags.NonPublic)
                   For Each k In keyCodes
                       onKeyDown.Invoke(f, {New KeyEventArgs(k)})
                   Next
                   Press(finish)(f)
               End Sub
    End Function

    ''' <summary>Digits typed on the top row of the keyboard, then OK.</summary>
    Protected Shared Function Typed(digits As String) As Action(Of Form)
        Return Keyed(digits.Select(Function(c) CType(Keys.D0 + AscW(c) - AscW("0"c), Keys)))
    End Function

    ''' <summary>Fills the text box of an InputBox, or the file name of a file dialog, then presses.</summary>
    Protected Shared Function Filled(text As String, finish As String) As Action(Of Form)
        Return Sub(f)
                   Dim box As Control = If(CType(All(Of TextBox)(f).FirstOrDefault(), Control),
                                           All(Of ComboBox)(f).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown))
                   box.Text = text
                   Press(finish)(f)
               End Sub
    End Function

    ''' <summary>Lets the UI thread run until the condition holds.</summary>
    Protected Shared Sub WaitFor(condition As Func(Of Boolean))
        Dim limit As Date = Now.AddSeconds(20)
        Do Until condition()
            If Now > limit Then Throw New TimeoutException("Still waiting; open: " & String.Join(", ", Application.OpenForms.Cast(Of Form)().Select(Function(f) f.Name & If(f.Enabled, "", "(disabled)"))))
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
    End Sub

    ''' <summary>Waits until the screen's background worker has finished and the wait screen is gone.</summary>
    Protected Shared Sub WaitIdle(screen As Form, loaded As Func(Of Boolean))
        WaitFor(Function() loaded() AndAlso screen.Enabled AndAlso Not Application.OpenForms.OfType(Of F_wait)().Any())
    End Sub

    ''' <summary>Opens a screen from the main menu, as a user does, and waits until it has loaded.</summary>
    Protected Shared Function OpenFromMenu(Of T As Form)(button As Func(Of F_Main, Button), loaded As Func(Of T, Boolean)) As T
        Forms.F_Main.Show()
        button(Forms.F_Main).PerformClick()
        Dim screen As T = Application.OpenForms.OfType(Of T)().Single()
        WaitIdle(screen, Function() loaded(screen))
        Return screen
    End Function

    ''' <summary>Tells afterwards whether the control's text was ever changed off this thread.</summary>
    Protected Shared Function ChangedOffUi(control As Control) As Func(Of Boolean)
        Dim ui As Thread = Thread.CurrentThread
        Dim off As Boolean
        AddHandler control.TextChanged, Sub() off = off OrElse Thread.CurrentThread IsNot ui
        Return Function() off
    End Function

    ''' <summary>
    ''' Opens the screen on its data file, which the test has cut short, saves what was read, then
    ''' saves again with a folder where the file was. Returns the three messages that follow.
    ''' </summary>
    Friend Function SaveAfterAFailedLoad(Of T As Form)(kind As P5_Sys_FileType, open As Func(Of T), read As Action(Of T), save As Func(Of T, ToolStripButton)) As List(Of String)
        Dim seen As New List(Of String)
        Reply(Press("OK", seen), Press("はい"), Press("OK", seen), Press("はい"), Press("OK", seen))
        OnUi(Sub()
                 Dim screen As T = open()
                 read(screen)
                 save(screen).PerformClick()
                 WaitIdle(screen, Function() seen.Count = 2)
                 File.Delete(P5_Sys_GetPath(kind))
                 Directory.CreateDirectory(P5_Sys_GetPath(kind))
                 save(screen).PerformClick()
                 WaitIdle(screen, Function() seen.Count = 3)
             End Sub)
        Return seen
    End Function

    Friend Shared Sub WriteData(kind As P5_Sys_FileType, ParamArray lines() As String)
        File.WriteAllLines(P5_Sys_GetPath(kind), lines)
    End Sub

    Friend Shared Function ReadData(kind As P5_Sys_FileType) As String()
        Return File.ReadAllLines(P5_Sys_GetPath(kind))
    End Function
End Class
