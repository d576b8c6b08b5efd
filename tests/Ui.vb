Imports System.Collections.Concurrent
Imports System.IO
Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Test helper. Every test body runs on one long-lived UI thread, where the program keeps its
''' default form instances, while a watcher answers each modal box or dialog that opens on any
''' thread and records what it said. The HOME of the tests (tests.runsettings) starts clean, with
''' the config that PreReq writes.
''' </summary>
Friend Module Ui
    Friend ReadOnly Home As String = Environment.GetEnvironmentVariable("HOME")
    Friend ReadOnly Local As String = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)
    Friend ReadOnly UserXml As String = Local & "/WSI/Config/User.xml"
    Friend ReadOnly RepoXml As String = Local & "/WSI/Config/Repo.xml"
    Private ReadOnly work As New BlockingCollection(Of Action)
    Private ReadOnly uiThread As Thread = Start()

    Private Function Start() As Thread
        For Each folder In {Local & "/WSI", Home & "/WELVOLIA Downloads", Home & "/t"}
            If Directory.Exists(folder) Then Directory.Delete(folder, True)
        Next
        Directory.CreateDirectory(Home & "/t")
        FreshConfig()
        Dim t As New Thread(Sub()
                                For Each body In work.GetConsumingEnumerable()
                                    body()
                                Next
                            End Sub)
        t.IsBackground = True
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        Return t
    End Function

    ''' <summary>Writes User.xml and Repo.xml as a first run does, through PreReq's own code.</summary>
    Friend Sub FreshConfig()
        Using writer As New Global.PreReq.PreReq()
            writer.createUser()
            writer.createRepo()
        End Using
    End Sub

    ''' <summary>
    ''' Runs body on the UI thread. Each modal form that opens meanwhile is handed to answer (on
    ''' its own thread), then closed; the texts they showed come back in order.
    ''' </summary>
    Friend Function Run(ByVal body As Action, Optional ByVal answer As Action(Of Form) = Nothing) As List(Of String)
        Dim seen As New List(Of String)
        Dim failure As Exception = Nothing
        Dim finished As New ManualResetEventSlim()
        work.Add(Sub()
                     Try
                         body()
                     Catch ex As Exception
                         failure = ex
                     End Try
                     finished.Set()
                 End Sub)
        Dim handled As New HashSet(Of Form)
        Dim deadline = DateTime.Now.AddSeconds(60)
        Do Until finished.Wait(100)
            If DateTime.Now > deadline Then Throw New TimeoutException("The UI thread did not finish: " & String.Join(" | ", seen))
            Dim open As Form() = {}
            Try
                open = Application.OpenForms.Cast(Of Form)().ToArray()
            Catch ex As InvalidOperationException
            End Try
            For Each f In open
                If f.Modal AndAlso f.IsHandleCreated AndAlso handled.Add(f) Then
                    f.BeginInvoke(Sub()
                                      SyncLock seen
                                          seen.Add(TextOf(f))
                                      End SyncLock
                                      Try
                                          If answer IsNot Nothing Then answer(f)
                                      Catch ex As Exception
                                          failure = ex
                                      End Try
                                      If Not f.IsDisposed AndAlso f.Visible Then f.Close()
                                  End Sub)
                End If
            Next
        Loop
        If failure IsNot Nothing Then ExceptionDispatchInfo.Capture(failure).Throw()
        Return seen
    End Function

    Private Function TextOf(ByVal f As Form) As String
        Dim message = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        Return If(message Is Nothing, f.Text, CStr(message.GetValue(f)))
    End Function

    ''' <summary>Lets the UI thread's message loop run (timers included) until done, for 10 s at most.</summary>
    Friend Sub Pump(ByVal done As Func(Of Boolean))
        Dim deadline = DateTime.Now.AddSeconds(10)
        Do Until done() OrElse DateTime.Now > deadline
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
    End Sub

    ''' <summary>The default main window, loaded (its Load opens the shared repo connection).</summary>
    Friend Function Main() As WinSoftApp.MainWindow
        Dim w = Global.My.MyProject.Forms.MainWindow
        If Not w.Visible Then
            WinSoftApp.MySQLManager.con.Close()
            w.Show()
        End If
        Return w
    End Function

    ''' <summary>Raises Click the way a mouse click does, for controls without PerformClick.</summary>
    Friend Sub Click(ByVal c As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    Friend Function Controls(ByVal parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(c) {c}.Concat(Controls(c)))
    End Function

    ''' <summary>Answers a folder dialog: picks the folder of that name in HOME, or cancels.</summary>
    Friend Sub PickFolder(ByVal f As Form, ByVal name As String)
        If name IsNot Nothing Then
            Dim tree = Controls(f).OfType(Of TreeView)().Single()
            Dim personal = tree.Nodes(0).Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = "Personal")
            personal.Expand()
            tree.SelectedNode = personal.Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = name)
        End If
        Controls(f).OfType(Of Button)().First(Function(b) b.Text = If(name Is Nothing, "Cancel", "OK")).PerformClick()
    End Sub

    ''' <summary>Waits until the stand-ins' log holds a line with that text, and returns the log.</summary>
    Friend Function Started(ByVal text As String, Optional ByVal times As Integer = 1) As String
        Dim log = ""
        Dim deadline = DateTime.Now.AddSeconds(20)
        Do
            log = File.ReadAllText(Environment.GetEnvironmentVariable("STUBS_LOG"))
            If Lines(log, text) >= times OrElse DateTime.Now > deadline Then Return log
            Thread.Sleep(100)
        Loop
    End Function

    ''' <summary>How many lines of the stand-ins' log hold that text.</summary>
    Friend Function Lines(ByVal log As String, ByVal text As String) As Integer
        Return log.Split({vbLf}, StringSplitOptions.None).Count(Function(l) l.Contains(text))
    End Function

    ''' <summary>Serves version.txt with another build for the length of body.</summary>
    Friend Sub Serving(ByVal build As String, ByVal body As Action)
        Dim served = Path.Combine(Environment.GetEnvironmentVariable("STUBS_WWW"), "version.txt")
        Dim original = File.ReadAllText(served)
        File.WriteAllText(served, build & original.Substring(original.IndexOf(","c)))
        Try
            body()
        Finally
            File.WriteAllText(served, original)
        End Try
    End Sub

    ''' <summary>Takes one served file (a path under the server's root) away for the length of body.</summary>
    Friend Sub Unserved(ByVal name As String, ByVal body As Action)
        Dim served = Path.Combine(Environment.GetEnvironmentVariable("STUBS_WWW"), name)
        File.Move(served, served & ".away")
        Try
            body()
        Finally
            File.Move(served & ".away", served)
        End Try
    End Sub
End Module
