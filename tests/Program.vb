Imports System.Threading

''' <summary>
''' Runs the program as a user meets it: its forms on one UI thread, fresh databases from the build
''' in the program folder, the main window opened through its own Load, and each message box
''' answered (Yes by default) and kept for the test to read.
''' </summary>
Public Module Program
    Public ReadOnly Folder As String = AppDomain.CurrentDomain.BaseDirectory
    Public ReadOnly Messages As New List(Of String)
    Public Answer As DialogResult = DialogResult.Yes
    ''' <summary>The page count of each print preview the code showed, in order.</summary>
    Public ReadOnly Previews As New List(Of Integer)
    ''' <summary>The page count of each of those previews printed from the preview.</summary>
    Public ReadOnly Reprints As New List(Of Integer)
    ''' <summary>Pages the last print preview rendered (-1 before one is shown).</summary>
    Public ReadOnly Property PreviewPages As Integer
        Get
            Return If(Previews.Count = 0, -1, Previews.Last())
        End Get
    End Property
    ''' <summary>The document of the last print preview the code showed.</summary>
    Public PreviewDocument As Drawing.Printing.PrintDocument
    ''' <summary>The file the next open/save file dialog chooses.</summary>
    Public FileToOpen As String
    Private ReadOnly Ready As New ManualResetEvent(False)
    Private Waiting As Form
    Private Clicking As Form
    Private Previewing As Form
    Private Ui As Control
    ' Set when a step did not end in time: the windows are stuck, so the tests after it fail at once.
    Private Stuck As String

    ' Started on first use, not from the module's initialiser, which the UI thread would wait for.
    Private Sub EnsureStarted()
        If Ui IsNot Nothing Then Return
        Dim t As New Thread(AddressOf Loop_)
        t.SetApartmentState(ApartmentState.STA)
        t.IsBackground = True
        t.Start()
        If Not Ready.WaitOne(TimeSpan.FromMinutes(1)) Then Stuck = "the windows' thread did not start"
    End Sub

    Private Sub Loop_()
        Ui = New Control
        Ui.CreateControl()
        Dim tick As New Windows.Forms.Timer With {.Interval = 100}
        AddHandler tick.Tick, AddressOf AnswerDialogs
        tick.Start()
        Ready.Set()
        Application.Run()
    End Sub

    ' Message boxes are modal: each is read and answered so that the job goes on.
    Private Sub AnswerDialogs(sender As Object, e As EventArgs)
        ' A preview is read once the pages it is making are done (no message box open).
        Dim busy = OpenBox() IsNot Nothing
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If f.GetType().Name = "MessageBoxForm" Then
                AnswerBox(f)
            ElseIf f.GetType().Name = "DialogForm" Then
                ' Answered from the next tick on: clicked at once, Mono's file dialog may hang while it still fills its folder view.
                If f IsNot Waiting Then
                    Waiting = f
                    Continue For
                End If
                Waiting = Nothing
                ' Mono's common dialogs (file, printer): the file is typed in, then OK/Open clicked.
                Dim dialog = f.GetType().GetField("owner", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)
                If TypeOf dialog Is FileDialog Then
                    GetType(FileDialog).GetField("fileNameComboBox", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(dialog).Text = FileToOpen
                End If
                ' Clicked after this tick, so that a message box the click shows is answered by the next.
                If Clicking IsNot f Then
                    Clicking = f
                    f.BeginInvoke(New Action(Sub()
                                                 If TypeOf dialog Is FileDialog Then StopThumbnails(CType(dialog, FileDialog))
                                                 CType(f.AcceptButton, Button).PerformClick()
                                                 If Clicking Is f Then Clicking = Nothing
                                             End Sub))
                End If
            ElseIf TypeOf f Is PrintPreviewDialog AndAlso Previewing IsNot f AndAlso Not busy Then
                ' Handled after this tick, so that the message boxes the pages show are answered by the next.
                Previewing = f
                f.BeginInvoke(New Action(Sub() Preview(CType(f, PrintPreviewDialog))))
            End If
        Next
    End Sub

    ' The program's message box that is open, if one is.
    Private Function OpenBox() As Form
        Return Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.GetType().Name = "MessageBoxForm")
    End Function

    Private Sub AnswerBox(f As Form)
        Dim fi = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Messages.Add(f.Text & ": " & CStr(fi?.GetValue(f)))
        f.DialogResult = Answer
    End Sub

    ' Mono's file dialog draws the thumbnails of a folder's pictures on a thread that holds a lock while it
    ' waits for the windows' thread; closing the dialog takes that lock, so both could wait for ever. The
    ' thumbnails are stopped before the click, the windows' thread answering the other's calls meanwhile.
    Private Sub StopThumbnails(dialog As FileDialog)
        Dim flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        Dim view = GetType(FileDialog).GetField("mwfFileView", flags).GetValue(dialog)
        Dim creatorField = view.GetType().GetField("thumbCreator", flags)
        Dim creator = creatorField.GetValue(view)
        If creator Is Nothing Then Return
        Dim thumbnailLock = creator.GetType().GetField("lockobject", flags).GetValue(creator)
        Do Until Monitor.TryEnter(thumbnailLock, 10)
            Application.DoEvents()
        Loop
        creator.GetType().GetField("stopped", flags).SetValue(creator, True)
        Monitor.Exit(thumbnailLock)
        creatorField.SetValue(view, Nothing)
    End Sub

    Private Sub Preview(f As PrintPreviewDialog)
        ' The preview's pages are made (as its first paint does, once), counted and the preview closed.
        Dim preview = f.PrintPreviewControl
        Dim pages = GetType(PrintPreviewControl).GetField("page_infos", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        GetType(PrintPreviewControl).GetMethod("GeneratePreview", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(preview, Nothing)
        Previews.Add(CType(pages.GetValue(preview), Array).Length)
        PreviewDocument = preview.Document
        ' Then printed from the preview, as its print button does.
        Dim printed As New Drawing.Printing.PreviewPrintController
        preview.Document.PrintController = printed
        Try
            preview.Document.Print()
        Catch ex As Exception
            Messages.Add(ex.ToString())
        End Try
        Reprints.Add(printed.GetPreviewPageInfo().Length)
        f.DialogResult = DialogResult.Cancel
    End Sub

    ''' <summary>Runs a step of a test on the UI thread, then lets the windows handle what it caused.</summary>
    Public Sub Run(action As Action)
        Dim failure As Exception = Nothing
        EnsureStarted()
        If Stuck IsNot Nothing Then Throw New TimeoutException(Stuck)
        Dim nested = Not Ui.InvokeRequired
        Dim finished As New ManualResetEvent(False)
        Dim stepOf As Action = Nothing
        stepOf = Sub()
                     ' A user acts once the message box in front is answered: the windows behind it are disabled.
                     Dim box = If(nested, Nothing, OpenBox())
                     If box IsNot Nothing Then
                         If box.DialogResult = DialogResult.None Then AnswerBox(box)
                         Ui.BeginInvoke(stepOf)
                         Return
                     End If
                     Try
                         action()
                         Application.DoEvents()
                     Catch ex As Exception
                         failure = ex
                     Finally
                         finished.Set()
                     End Try
                 End Sub
        ' A step within a step runs at once.
        If nested Then
            stepOf()
            If failure IsNot Nothing Then Throw failure
            Return
        End If
        Ui.BeginInvoke(stepOf)
        If Not finished.WaitOne(TimeSpan.FromMinutes(2)) Then
            Stuck = "a step did not end within two minutes; open windows: " &
                String.Join(", ", Application.OpenForms.Cast(Of Form)().Select(Function(f) f.GetType().Name & " '" & f.Text & "'"))
            Throw New TimeoutException(Stuck)
        End If
        If failure IsNot Nothing Then Throw New Exception(failure.ToString())
    End Sub

    Public Function Run(Of T)(f As Func(Of T)) As T
        Dim result As T
        Run(Sub() result = f())
        Return result
    End Function

    ''' <summary>
    ''' Closes what an earlier test left open, lays fresh databases into the program folder and
    ''' opens the main window as the program's start does. Prepare, when given, runs on the fresh
    ''' databases before the start.
    ''' </summary>
    Public Function Start(Optional prepare As Action = Nothing) As MDIRecipe
        Run(Sub()
                ' Each start stands for a new run of the program: the last run's trial state goes.
                m_TrialEnd = False
                m_ProgramInvalid = False
                For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                    f.Close()
                Next
            End Sub)
        Messages.Clear()
        Previews.Clear()
        Reprints.Clear()
        Answer = DialogResult.Yes
        For Each f In Directory.GetFiles(Path.Combine(Folder, "pristine"))
            File.Copy(f, Path.Combine(Folder, Path.GetFileName(f)), True)
        Next
        prepare?.Invoke()
        Return Run(Function()
                       Dim main = WindowsApplication1.My.MyProject.Forms.MDIRecipe
                       main.Show()
                       Return main
                   End Function)
    End Function

    ''' <summary>
    ''' Runs SQL on a database of the program folder (or at a path) with the sqlite3 command. One that
    ''' gives no answer in half a minute is killed and started again, so a hung start cannot hold the run.
    ''' </summary>
    Public Function Sql(db As String, statement As String) As String
        For attempt = 1 To 3
            Dim p = Process.Start(New ProcessStartInfo("sqlite3", """" & Path.Combine(Folder, db & ".accdb") & """") With {
                .RedirectStandardInput = True, .RedirectStandardOutput = True, .UseShellExecute = False})
            Dim output = p.StandardOutput.ReadToEndAsync()
            p.StandardInput.WriteLine(statement)
            p.StandardInput.Close()
            If output.Wait(TimeSpan.FromSeconds(30)) Then
                p.WaitForExit(5000)
                Return output.Result.Trim()
            End If
            p.Kill()
        Next
        Throw New TimeoutException("sqlite3 gave no answer: " & statement)
    End Function

    ''' <summary>The window just opened, once the window manager has activated it.</summary>
    Public Function Shown(Of T As Form)() As T
        Thread.Sleep(300)
        Run(Sub() Application.DoEvents())
        Return Child(Of T)()
    End Function

    ''' <summary>The mails with the text that the SMTP sink on localhost:25 wrote, once as many as wanted arrived (or five seconds passed).</summary>
    Public Function Mails(text As String, Optional count As Integer = 1) As String()
        Dim dir = Path.Combine(If(Environment.GetEnvironmentVariable("MAIL_DIR"), "/tmp/thegoodlife-mail"), "new")
        Dim found As String() = {}
        For i = 1 To 50
            If Directory.Exists(dir) Then found = Directory.GetFiles(dir).Select(Function(f) File.ReadAllText(f)).Where(Function(m) m.Contains(text)).ToArray()
            If found.Length >= count Then Exit For
            Thread.Sleep(100)
        Next
        Return found
    End Function

    ' Mono's shell start (Process.Start of a document) runs the document itself when it is
    ' executable; Mono 6.8 finds xdg-open but never starts it. So the document a job opens is made
    ' a script that writes down its own path when started.
    Private ReadOnly ShellLog As String = Path.Combine(Path.GetTempPath(), "Tests-opened.txt")

    Public Sub Opener(document As String)
        File.Delete(ShellLog)
        File.WriteAllText(document, "#!/bin/sh" & vbLf & "echo ""$0"" >> """ & ShellLog & """" & vbLf)
        Process.Start("chmod", "+x """ & document & """").WaitForExit(10000)
    End Sub

    Public Function Opened() As String
        For i = 1 To 50
            ' The script's shell makes the file before it writes the line.
            Dim text = If(File.Exists(ShellLog), File.ReadAllText(ShellLog).Trim(), "")
            If text <> "" Then Return text
            Thread.Sleep(100)
        Next
        Return ""
    End Function

    ''' <summary>The program goes idle, as its message loop does when it has nothing to do: the Office stand-ins then write their visible documents again.</summary>
    Public Sub Idle()
        Run(Sub() Application.RaiseIdle(EventArgs.Empty))
    End Sub

    ''' <summary>
    ''' The text of the files the Word and Excel stand-ins wrote into a folder, once the program has gone
    ''' idle, in the order they were made (Document9 before Document10).
    ''' </summary>
    Public Function OfficeTexts(dir As String, Optional pattern As String = "*") As String()
        Idle()
        If Not Directory.Exists(dir) Then Return {}
        Return Directory.GetFiles(dir, pattern).OrderBy(Function(f) f.Length).ThenBy(Function(f) f).Select(Function(f) File.ReadAllText(f)).ToArray()
    End Function

    Public Function Child(Of T As Form)() As T
        Return Run(Function() Application.OpenForms.OfType(Of T)().LastOrDefault())
    End Function
End Module
