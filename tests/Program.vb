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
    ''' <summary>The page counts of each print preview shown: rendered as the preview does, then again as its print button does.</summary>
    Public ReadOnly PreviewPages As New List(Of Integer)
    ''' <summary>The file a user picks in the next open-file dialog (Nothing: cancelled).</summary>
    Public OpenFile As String
    Private ReadOnly Ready As New ManualResetEvent(False)
    Private Ui As Control

    ' Started on first use, not from the module's initialiser, which the UI thread would wait for.
    Private Sub EnsureStarted()
        If Ui IsNot Nothing Then Return
        Dim t As New Thread(AddressOf Loop_)
        t.SetApartmentState(ApartmentState.STA)
        t.IsBackground = True
        t.Start()
        Ready.WaitOne()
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
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If f.GetType().Name = "MessageBoxForm" Then
                Dim fi = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                Messages.Add(f.Text & ": " & CStr(fi?.GetValue(f)))
                f.DialogResult = Answer
            ElseIf f.GetType().Name = "DialogForm" AndAlso TypeOf f.GetType().GetField("owner", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)?.GetValue(f) Is PrintDialog Then
                f.DialogResult = DialogResult.OK
            ElseIf f.GetType().Name = "DialogForm" AndAlso TypeOf f.GetType().GetField("owner", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)?.GetValue(f) Is OpenFileDialog Then
                CType(f.GetType().GetField("owner", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f), OpenFileDialog).FileName = OpenFile
                f.DialogResult = If(OpenFile Is Nothing, DialogResult.Cancel, DialogResult.OK)
            ElseIf TypeOf f Is PrintPreviewDialog AndAlso f.Visible Then
                ' Renders the document as the preview does and again as its print button does, then closes it.
                Dim doc = CType(f, PrintPreviewDialog).Document
                For pass = 1 To 2
                    Dim c As New Drawing.Printing.PreviewPrintController
                    doc.PrintController = c
                    Try
                        doc.Print()
                    Catch ex As Exception
                        Messages.Add(ex.ToString())
                    End Try
                    PreviewPages.Add(c.GetPreviewPageInfo().Length)
                Next
                f.Close()
            End If
        Next
    End Sub

    ''' <summary>Runs a step of a test on the UI thread, then lets the windows handle what it caused.</summary>
    Public Sub Run(action As Action)
        Dim failure As Exception = Nothing
        EnsureStarted()
        Ui.Invoke(Sub()
                      Try
                          action()
                          Application.DoEvents()
                      Catch ex As Exception
                          failure = ex
                      End Try
                  End Sub)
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
        PreviewPages.Clear()
        OpenFile = Nothing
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

    ''' <summary>Runs SQL on a database of the program folder with the sqlite3 command.</summary>
    Public Function Sql(db As String, statement As String) As String
        Dim p = Process.Start(New ProcessStartInfo("sqlite3", """" & Path.Combine(Folder, db & ".accdb") & """") With {
            .RedirectStandardInput = True, .RedirectStandardOutput = True, .UseShellExecute = False})
        p.StandardInput.WriteLine(statement)
        p.StandardInput.Close()
        Dim output = p.StandardOutput.ReadToEnd()
        p.WaitForExit()
        Return output.Trim()
    End Function

    Public Function Child(Of T As Form)() As T
        Return Run(Function() Application.OpenForms.OfType(Of T)().LastOrDefault())
    End Function
End Module
