Imports System.Collections.Concurrent
Imports System.Reflection
Imports System.Threading
Imports Easy_Email_Sender

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs every test body on one UI thread and answers, in order, the modal dialogs it opens: a
''' queued reply handles the next dialog; without one a message box is answered with its first
''' button and any other dialog is closed. Message box texts are kept in Messages.
''' </summary>
Public Module UI
    Public ReadOnly Messages As New List(Of String)
    Public ReadOnly Replies As New Queue(Of Action(Of Form))
    Private ReadOnly Work As New BlockingCollection(Of Action)
    Private ReadOnly Seen As New HashSet(Of Form)
    Private ReadOnly ShownAt As New Dictionary(Of Form, Date)
    Private ReadOnly ActivatedForms As New HashSet(Of Form)
    Private Watcher As System.Windows.Forms.Timer
    Private ReplyFailure As Exception

    Sub New()
        ' A control touched from another thread throws, as .NET makes it throw under a debugger.
        Control.CheckForIllegalCrossThreadCalls = True
        Dim t As New Thread(Sub()
                                For Each job As Action In Work.GetConsumingEnumerable()
                                    job()
                                Next
                            End Sub)
        t.IsBackground = True
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
    End Sub

    Public Sub Run(ByVal body As Action)
        Dim failure As Exception = Nothing
        Using done As New ManualResetEventSlim
            Work.Add(Sub()
                         Try
                             Messages.Clear()
                             Replies.Clear()
                             ReplyFailure = Nothing
                             If Watcher Is Nothing Then
                                 Watcher = New System.Windows.Forms.Timer With {.Interval = 50}
                                 AddHandler Watcher.Tick, AddressOf Answer
                             End If
                             Watcher.Start()
                             body()
                             If ReplyFailure IsNot Nothing Then failure = ReplyFailure
                         Catch ex As Exception
                             failure = ex
                         Finally
                             Watcher.Stop()
                             done.Set()
                         End Try
                     End Sub)
            If Not done.Wait(TimeSpan.FromMinutes(2)) Then Throw New TimeoutException("The UI test did not finish.")
        End Using
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>Queues replies for the next dialogs, in the order they will open.</summary>
    Public Sub Reply(ByVal ParamArray actions() As Action(Of Form))
        For Each a As Action(Of Form) In actions
            Replies.Enqueue(a)
        Next
    End Sub

    Private Sub Answer(ByVal sender As Object, ByVal e As EventArgs)
        ' A hidden dialog may be shown again (Mono keeps one window per file dialog): a new dialog then.
        Seen.RemoveWhere(Function(d) Not d.Visible)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
            If Not f.Visible OrElse Not f.Modal OrElse Seen.Contains(f) Then Continue For
            ' Answered once the window manager has activated it and its Activated handlers have run,
            ' as a user would; a form whose Activated came before it was first seen here waits half a
            ' second, one never activated 2 s.
            If Not ShownAt.ContainsKey(f) Then
                ShownAt(f) = Now
                AddHandler f.Activated, AddressOf Activated
            End If
            Dim waited As TimeSpan = Now - ShownAt(f)
            If Not ActivatedForms.Contains(f) AndAlso Not (Form.ActiveForm Is f AndAlso waited.TotalSeconds >= 0.5) _
                AndAlso waited.TotalSeconds < 2 Then Continue For
            RemoveHandler f.Activated, AddressOf Activated
            ShownAt.Remove(f)
            ActivatedForms.Remove(f)
            Seen.Add(f)
            Dim text As String = MessageText(f)
            If text IsNot Nothing Then Messages.Add(text)
            Dim action As Action(Of Form) = If(Replies.Count > 0, Replies.Dequeue(), If(text IsNot Nothing, Click(), CType(Sub(d) d.Close(), Action(Of Form))))
            ' Run after the tick returns, so a dialog that the reply opens is answered too.
            f.BeginInvoke(New Action(Sub()
                                         Try
                                             action(f)
                                         Catch ex As Exception
                                             If ReplyFailure Is Nothing Then ReplyFailure = ex
                                             f.Close()
                                         End Try
                                     End Sub))
        Next
    End Sub

    Private Sub Activated(ByVal sender As Object, ByVal e As EventArgs)
        ActivatedForms.Add(CType(sender, Form))
    End Sub

    ''' <summary>The text of a message box, Nothing for any other form.</summary>
    Public Function MessageText(ByVal f As Form) As String
        Dim field As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        Return If(field Is Nothing, Nothing, CStr(field.GetValue(f)))
    End Function

    Public Function Controls(Of T As Control)(ByVal parent As Control) As IEnumerable(Of T)
        Dim found As New List(Of T)
        For Each c As Control In parent.Controls
            If TypeOf c Is T Then found.Add(CType(c, T))
            found.AddRange(Controls(Of T)(c))
        Next
        Return found
    End Function

    ''' <summary>Clicks the dialog's button whose text is caption (the first button when empty).</summary>
    Public Function Click(Optional ByVal caption As String = "") As Action(Of Form)
        Return Sub(f)
                   Dim buttons = Controls(Of Button)(f).Where(Function(b) caption = "" OrElse b.Text.Replace("&", "") = caption).ToList()
                   If buttons.Count = 0 Then Throw New InvalidOperationException("No button " & caption & " on " & f.Text)
                   buttons.OrderBy(Function(b) b.Left).First().PerformClick()
               End Sub
    End Function

    ''' <summary>Types text into the input box and clicks OK.</summary>
    Public Function Type(ByVal text As String) As Action(Of Form)
        Return Sub(f)
                   Controls(Of TextBox)(f).First().Text = text
                   Click("OK")(f)
               End Sub
    End Function

    ''' <summary>Answers a file dialog with these files (quoted when several) and its Open or Save button.</summary>
    Public Function PickFiles(ByVal ParamArray paths() As String) As Action(Of Form)
        Return Sub(f)
                   Dim owner As Object = f.GetType().GetField("owner", BindingFlags.NonPublic Or BindingFlags.Instance)?.GetValue(f)
                   If owner Is Nothing Then owner = f.GetType().GetFields(BindingFlags.NonPublic Or BindingFlags.Instance).Select(Function(x) x.GetValue(f)).OfType(Of FileDialog)().First()
                   Dim names As ComboBox = CType(GetType(FileDialog).GetField("fileNameComboBox", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(owner), ComboBox)
                   names.Text = If(paths.Length = 1, paths(0), String.Join(" ", paths.Select(Function(p) """" & p & """")))
                   CType(GetType(FileDialog).GetField("openSaveButton", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(owner), Button).PerformClick()
               End Sub
    End Function

    ''' <summary>Handles the next dialog as a form of type T.</summary>
    Public Function [On](Of T As Form)(ByVal action As Action(Of T)) As Action(Of Form)
        Return Sub(f) action(CType(f, T))
    End Function

    ''' <summary>Pumps the UI thread's messages until done() holds, failing after seconds.</summary>
    Public Sub WaitFor(ByVal done As Func(Of Boolean), Optional ByVal seconds As Integer = 30)
        Dim limit As Date = Now.AddSeconds(seconds)
        While Not done()
            If Now > limit Then Throw New TimeoutException("Waited " & seconds & " s in vain.")
            Application.DoEvents()
            Thread.Sleep(10)
        End While
    End Sub

    ''' <summary>Pumps messages for a moment, so that queued replies and events run.</summary>
    Public Sub Pump(Optional ByVal milliseconds As Integer = 300)
        Dim limit As Date = Now.AddMilliseconds(milliseconds)
        While Now < limit
            Application.DoEvents()
            Thread.Sleep(10)
        End While
    End Sub

    ''' <summary>
    ''' Forgets every saved setting of the program and its list files; the tips window stays shut
    ''' at start unless showTips.
    ''' </summary>
    Public Sub ResetSettings(Optional ByVal showTips As Boolean = False)
        Try
            DeleteSetting("EasyEmailSender")
        Catch
        End Try
        For Each name As String In {"rwords.txt", "rdomains.txt", "tempemails.txt", "templog.txt"}
            File.Delete(Path.Combine(Application.StartupPath, name))
        Next
        If Not showTips Then SaveSetting("EasyEmailSender", "Settings", "ShowTips", "False")
    End Sub

    ''' <summary>Starts the main form as Program.Main joins it: saved skin, registration check, shown.</summary>
    Public Function StartWizard() As frmEmailWizard
        Dim f As New frmEmailWizard
        f.DefaultLookAndFeel1.LookAndFeel.SetSkinStyle(GetSetting("EasyEmailSender", "Settings", "Theme", "Carmel"))
        CheckRegistration()
        f.Show()
        Pump()
        Return f
    End Function

    ''' <summary>
    ''' Runs body with a stand-in xdg-open first on PATH (the system's handler on Unix) and returns
    ''' the target it was handed, "" when none.
    ''' </summary>
    Public Function OpenedBySystemHandler(ByVal body As Action) As String
        Dim handler As String = TempFile("xdg-open", "#!/bin/sh", "printf %s ""$1"" > ""$0.opened""")
        Process.Start("chmod", "+x """ & handler & """").WaitForExit()
        Dim path As String = Environment.GetEnvironmentVariable("PATH")
        Environment.SetEnvironmentVariable("PATH", IO.Path.GetDirectoryName(handler) & ":" & path)
        Try
            body()
            Dim limit As Date = Now.AddSeconds(10)
            While Not File.Exists(handler & ".opened") AndAlso Now < limit
                Pump(50)
            End While
            Return If(File.Exists(handler & ".opened"), File.ReadAllText(handler & ".opened"), "")
        Finally
            Environment.SetEnvironmentVariable("PATH", path)
        End Try
    End Function

    ''' <summary>Clicks the message form's toolbar button with this caption.</summary>
    Public Sub ClickToolbar(ByVal caption As String)
        fMessage.barDockControlTop.Controls.OfType(Of Button).Single(Function(b) b.Text = caption).PerformClick()
        Pump()
    End Sub

    ''' <summary>A new file with these lines in a fresh folder.</summary>
    Public Function TempFile(ByVal name As String, ByVal ParamArray lines() As String) As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), "ees-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Dim file As String = Path.Combine(folder, name)
        IO.File.WriteAllLines(file, lines)
        Return file
    End Function
End Module
