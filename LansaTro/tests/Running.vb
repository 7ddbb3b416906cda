Imports System.Collections.Concurrent
Imports System.Threading
Imports Microsoft.Win32

''' <summary>
''' Runs each test's steps on one UI thread, the thread that made the DorvoTec stand-in, and makes
''' Form1 as My.Application does: a new form, shown, so that its Load runs.
''' </summary>
Public Module Running
    Private ReadOnly Work As New BlockingCollection(Of Action)
    Private ReadOnly UiThread As Thread = StartUiThread()

    Private Function StartUiThread() As Thread
        Dim t As New Thread(Sub()
                                For Each stepsToRun In Work.GetConsumingEnumerable()
                                    stepsToRun()
                                Next
                            End Sub)
        t.IsBackground = True
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        Return t
    End Function

    Public Sub OnUiThread(ByVal steps As Action)
        Dim failure As Exception = Nothing
        Using done As New ManualResetEventSlim()
            Work.Add(Sub()
                         Try
                             steps()
                         Catch ex As Exception
                             failure = ex
                         Finally
                             done.Set()
                         End Try
                     End Sub)
            done.Wait()
        End Using
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>Shows a new Form1, runs the steps on it, then unhooks it from DorvoTec and disposes it.</summary>
    Public Sub WithForm1(ByVal steps As Action(Of Form1))
        OnUiThread(Sub()
                       Dim form As New Form1()
                       Try
                           form.Show()
                           steps(form)
                       Finally
                           form.QWAppEvents = Nothing
                           form.Dispose()
                       End Try
                   End Sub)
    End Sub

    ''' <summary>The LansaTro stand-in that the test command started.</summary>
    Public ReadOnly LansaTroUrl As String = Environment.GetEnvironmentVariable("LANSATRO_URL")

    Public Sub StoreLogin(ByVal user As String, ByVal password As String, ByVal url As String, ByVal owner As String)
        Using key = Registry.CurrentUser.CreateSubKey("Software\QWLansaTro")
            key.SetValue("UserName", user)
            key.SetValue("Password", New Security().encryptString(password))
            key.SetValue("URL", url)
            key.SetValue("DefaultOwner", owner)
        End Using
    End Sub

    ''' <summary>Lets the window manager and the form's own message handling catch up, for at most two seconds.</summary>
    Public Sub WaitFor(ByVal condition As Func(Of Boolean))
        Dim until = DateTime.Now.AddSeconds(2)
        Do Until condition() OrElse DateTime.Now > until
            Application.DoEvents()
            Thread.Sleep(20)
        Loop
    End Sub

    ''' <summary>Runs the steps, closing each message box that they show, and returns how many there were.</summary>
    Public Function AnswerMessageBoxes(ByVal steps As Action) As Integer
        Dim answered As New HashSet(Of Form)
        Using timer As New System.Windows.Forms.Timer() With {.Interval = 100}
            AddHandler timer.Tick, Sub()
                                       For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal).ToArray()
                                           If answered.Add(box) Then box.Close()
                                       Next
                                   End Sub
            timer.Start()
            steps()
        End Using
        Return answered.Count
    End Function

    Public Sub ClearLogin()
        Registry.CurrentUser.DeleteSubKeyTree("Software\QWLansaTro", False)
    End Sub

    Public Function QuoteValue(ByVal form As Form1, ByVal name As String) As String
        Return CStr(form.QWAppEvents.DocFunctions.GetDocumentHeaderValue(name))
    End Function
End Module
