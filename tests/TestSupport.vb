''' <summary>
''' The test runner: every Public Sub named Test* in a Module of this assembly runs in turn on the
''' UI thread, and the last line says "N passed, N failed". Dialogs answers modal windows.
''' </summary>
Public Module TestSupport
    Public Function Main(ByVal args As String()) As Integer
        Dialogs.Start()
        Dim passed, failed As Integer
        For Each t As Type In GetType(TestSupport).Assembly.GetTypes().OrderBy(Function(x) x.Name)
            For Each m As Reflection.MethodInfo In t.GetMethods(Reflection.BindingFlags.Public Or Reflection.BindingFlags.Static).OrderBy(Function(x) x.MetadataToken)
                If Not m.Name.StartsWith("Test") OrElse m.GetParameters().Length > 0 Then Continue For
                If args.Length > 0 AndAlso Not args.Any(Function(a) (t.Name & "." & m.Name).Contains(a)) Then Continue For
                Try
                    Dialogs.Reset()
                    m.Invoke(Nothing, Nothing)
                    passed += 1
                    Console.WriteLine("PASS " & t.Name & "." & m.Name)
                Catch ex As Exception
                    failed += 1
                    Console.WriteLine("FAIL " & t.Name & "." & m.Name & ": " & If(ex.InnerException, ex).ToString())
                End Try
            Next
        Next
        Console.WriteLine(passed & " passed, " & failed & " failed")
        Return If(failed = 0, 0, 1)
    End Function

    Public Sub Check(ByVal condition As Boolean, ByVal message As String)
        If Not condition Then Throw New Exception("check failed: " & message)
    End Sub

    ''' <summary>Pumps window messages for ms milliseconds.</summary>
    Public Sub Pump(ByVal ms As Integer)
        Dim until As DateTime = DateTime.Now.AddMilliseconds(ms)
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop While DateTime.Now < until
    End Sub

    ''' <summary>Pumps messages until condition holds; false when timeoutMs passes first.</summary>
    Public Function WaitFor(ByVal condition As Func(Of Boolean), ByVal timeoutMs As Integer) As Boolean
        Dim until As DateTime = DateTime.Now.AddMilliseconds(timeoutMs)
        While Not condition()
            If DateTime.Now > until Then Return False
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
        Return True
    End Function

    ''' <summary>A fresh folder for a test's files.</summary>
    Public Function TempFolder() As String
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), "srtest-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(path)
        Return path & IO.Path.DirectorySeparatorChar
    End Function
End Module

''' <summary>
''' Answers modal windows (message boxes and dialogs) while a test waits in them: each modal form
''' that appears goes to the next queued answer, or is cancelled when none is queued. Seen keeps
''' the type and caption of every modal form met.
''' </summary>
Public Module Dialogs
    Public Seen As New List(Of String)
    Private ReadOnly answers As New Queue(Of Action(Of Form))
    Private ReadOnly handled As New HashSet(Of Form)
    Private WithEvents ticker As Timer

    Public Sub Start()
        ticker = New Timer()
        ticker.Interval = 50
        ticker.Start()
    End Sub

    Public Sub Reset()
        Seen.Clear()
        answers.Clear()
    End Sub

    Public Sub OnNext(ByVal answer As Action(Of Form))
        answers.Enqueue(answer)
    End Sub

    ''' <summary>Queues a plain answer: the next modal form ends with this result.</summary>
    Public Sub Reply(ByVal result As DialogResult)
        answers.Enqueue(Sub(f) f.DialogResult = result)
    End Sub

    Private Sub Tick(ByVal sender As Object, ByVal e As EventArgs) Handles ticker.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If f.Modal AndAlso f.Visible AndAlso handled.Add(f) Then
                Seen.Add(f.GetType().Name & ": " & f.Text)
                ' A form shown again (a My.Forms default instance) is answered again: it leaves
                ' handled when it hides.
                Dim hidden As EventHandler = Nothing
                hidden = Sub(s, ev)
                             If f.Visible Then Return
                             handled.Remove(f)
                             RemoveHandler f.VisibleChanged, hidden
                         End Sub
                AddHandler f.VisibleChanged, hidden
                If answers.Count > 0 Then
                    answers.Dequeue()(f)
                Else
                    f.DialogResult = DialogResult.Cancel
                End If
            End If
        Next
    End Sub
End Module

''' <summary>
''' The program's main window as the program shows it: My.Forms.main, which mergechan and
''' recordSchedule reach too.
''' </summary>
Public Module Program
    Public Function MainWindow() As main
        Dim f As main = Global.streamRecorder.My.MyProject.Forms.main
        If Not f.Visible Then
            f.Show()
            Pump(300)
        End If
        Return f
    End Function
End Module
