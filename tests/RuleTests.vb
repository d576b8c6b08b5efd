Imports System.IO
Imports WinSoftApp

''' <summary>
''' The rules, branches and error paths that the jobs rest on. LoadData's three filters (a query,
''' a category, both) are covered by the search and category job tests.
''' </summary>
Public Class RuleTests

    <Fact>
    Public Sub ReadXmlReadsValuesAndModifyWritesThem()
        Dim file = Home & "/t/rules.xml"
        ' The file holds Build 5 and an empty Downloads element, which covers both a value and an
        ' empty one.
        IO.File.WriteAllText(file, "<Root><UserConfig><Build>5</Build><Downloads></Downloads></UserConfig></Root>")
        ' A missing file and an empty value both read as "", which the callers' fallbacks test for.
        Assert.Equal("", ReadXML.Read(Home & "/t/missing.xml", "UserConfig", "Build"))
        Assert.Equal("5", ReadXML.Read(file, "UserConfig", "Build"))
        Assert.Equal("", ReadXML.Read(file, "UserConfig", "Downloads"))
        ' The next Read sees the rewritten value 7, so Modify saves the change to the file.
        ReadXML.Modify(file, "UserConfig", "Build", "7")
        Assert.Equal("7", ReadXML.Read(file, "UserConfig", "Build"))
        ' Modify reports False for a missing file.
        Assert.Equal(False, ReadXML.Modify(Home & "/t/missing.xml", "UserConfig", "Build", "7"))
    End Sub

    <Fact>
    Public Sub AnUpdateThatIsNotNewerIsNotOffered()
        Dim boxes As List(Of String) = Nothing
        Dim available = True
        ' Serving sets the first field of the served version.txt to 5, keeps everything from the
        ' first comma on, and restores the file afterwards.
        Serving("5", Sub()
                         boxes = Run(Sub()
                                         ' With 5 served against Build_Version 5, the comparison 5
                                         ' > 5 is false, so Autoupdate_check opens no dialog.
                                         Global.My.MyProject.Forms.SplashScreen.Autoupdate_check()
                                         Dim manager = Global.My.MyProject.Forms.UpdateManager
                                         manager.Show()
                                         manager.Start_UpdateCheck.PerformClick()
                                         available = manager.Download_Update.Visible
                                     End Sub)
                     End Sub)
        Assert.False(available)
        ' The only box recorded is the manager's message, which means Autoupdate_check opened
        ' none.
        Assert.Equal({"You are running the most recent version of WSI!"}, boxes)
    End Sub

    <Fact>
    Public Sub ChecksFailWhenANameDoesNotResolve()
        ' result starts True, so the False assert can only pass if the check returned False.
        Dim result = True, before As Image = Nothing, w As MainWindow = Nothing
        Run(Sub() w = Main())
        ' Unresolved drops google.com from the hosts file, so the internet check cannot resolve
        ' it.
        Unresolved("google.com", Sub()
                                     before = w.ConnectImage.Image
                                     result = InternetChecks.CheckInternetSvr()
                                 End Sub)
        Assert.False(result)
        Assert.False(MySQLManager.InternetConnection)
        ' The failed check also changed the connect image and cleared InternetConnection.
        Assert.NotSame(before, w.ConnectImage.Image)
        ' The MySQLManager flags are shared, so they are set back here for the steps and tests
        ' that follow.
        MySQLManager.InternetConnection = True

        ' The internet answers but the repo server does not.
        Unresolved("welvolia.repo-host.example", Sub() result = InternetChecks.CheckInternetSvr())
        ' Here the internet name resolves but the repo name does not, so the check sets ServerDown
        ' instead.
        Assert.False(result)
        Assert.True(MySQLManager.ServerDown)
        MySQLManager.ServerDown = False

        ' The update server does not answer: the check stops there and can be started again.
        Dim status = "", again = False
        ' With the update server's name removed, the manager's ping fails.
        Dim boxes = Unresolved("update-server.example", Sub()
                                                            Dim manager = Global.My.MyProject.Forms.UpdateManager
                                                            manager.Show()
                                                            manager.Start_UpdateCheck.PerformClick()
                                                            status = manager.Status.Text
                                                            again = manager.Start_UpdateCheck.Enabled
                                                            manager.Close()
                                                        End Sub)
        Assert.Equal("Error - unable to connect. Please try again later!", status)
        ' Start_UpdateCheck is enabled again after the failure, so the check can be retried.
        Assert.True(again)
        Assert.Equal({"Unable to coneect to server. It may be having difficulties or your internet connection may be having problems."}, boxes)
    End Sub

    ''' <summary>
    ''' Runs body with one name of stubs/hosts left out, inside stubs/run's private mount namespace,
    ''' names looked up in files only, so nothing is asked of a DNS server.
    ''' </summary>
    Private Function Unresolved(ByVal name As String, ByVal body As Action) As List(Of String)
        ' Only lines starting with 127. are kept, minus the one ending in the name, so every other
        ' local name still resolves.
        File.WriteAllLines(Home & "/t/hosts", File.ReadAllLines("/etc/hosts").Where(Function(l) l.StartsWith("127.") AndAlso Not l.EndsWith(" " & name)))
        File.WriteAllText(Home & "/t/nsswitch.conf", "hosts: files" & vbLf)
        Mount(Home & "/t/hosts", "/etc/hosts")
        Mount(Home & "/t/nsswitch.conf", "/etc/nsswitch.conf")
        Try
            Return Run(body)
        Finally
            ' Unmounting happens in reverse order of mounting, inside a Finally, so a failing body
            ' still gets the real files back.
            Mount(Nothing, "/etc/nsswitch.conf")
            Mount(Nothing, "/etc/hosts")
        End Try
    End Function

    <Fact>
    Public Sub RepoConnectionsUseTheConfiguredPortAndEachLoadClosesItsOwn()
        ' Port is a private shared field, so setting it by reflection changes the port that later
        ' Connect calls use.
        Dim port = GetType(MySQLManager).GetField("Port", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static)
        Dim connected As New List(Of Object)
        Dim counted As New List(Of Integer)
        Run(Sub()
                Main()
                ' Sessions are counted before and after three LoadData calls, and a rise of at
                ' most one shows that each load closes the connection it opened.
                counted.Add(Sessions())
                For i = 1 To 3
                    MySQLManager.LoadData("", "")
                Next
                counted.Add(Sessions())
                ' Nothing listens on port 1, so a repo configured there cannot be reached.
                port.SetValue(Nothing, "1")
                Try
                    ' The connection is closed first so that Connect has to open a new one on port
                    ' 1.
                    MySQLManager.con.Close()
                    connected.Add(MySQLManager.Connect())
                Finally
                    ' The Finally restores 3306 because the field is shared with the Connect call
                    ' below and with later tests.
                    port.SetValue(Nothing, "3306")
                End Try
                ' On port 3306 Connect returns True, which gives {False, True}.
                connected.Add(MySQLManager.Connect())
            End Sub)
        Assert.InRange(counted(1) - counted(0), 0, 1)
        Assert.Equal(New Object() {False, True}, connected)
    End Sub

    ''' <summary>How many sessions the repo account has open on the server, this one left out.</summary>
    Private Function Sessions() As Integer
        Dim repo = Function(name As String) ReadXML.Read(RepoXml, "RepoConfig", name)
        ' Pooling is off so that closing this connection ends its session and idle pooled
        ' connections do not inflate later counts.
        Using c As New MySql.Data.MySqlClient.MySqlConnection("Server=127.0.0.1;Port=3306;Uid=" & repo("RepoUser") & ";Pwd=" & repo("RepoPass") & ";Pooling=false")
            c.Open()
            Using count As New MySql.Data.MySqlClient.MySqlCommand("SELECT COUNT(*) FROM information_schema.PROCESSLIST", c)
                Return CInt(count.ExecuteScalar()) - 1
            End Using
        End Using
    End Function

    Private Sub Mount(ByVal file As String, ByVal target As String)
        ' A Nothing file runs umount on the target, and anything else runs mount --bind file
        ' target; the exit code must be 0.
        Dim command = Process.Start(New ProcessStartInfo(If(file Is Nothing, "umount", "mount"), If(file Is Nothing, target, "--bind " & file & " " & target)) With {.UseShellExecute = False})
        command.WaitForExit()
        Assert.Equal(0, command.ExitCode)
    End Sub

    <Fact>
    Public Sub GetFileNamesTheFileAfterTheUrlAndCreatesItsFolder()
        Dim results As New List(Of Object)
        Dim folder = Environment.CurrentDirectory
        Directory.CreateDirectory(Home & "/t/current")
        Dim boxes = Run(Sub()
                            ' The file name comes from the last URL segment, and the missing
                            ' folders t/new/deeper are created; the call returns 0.
                            results.Add(DownloadClass.GetFile("http://update-server.example/apps/TuneBoxSetup.exe", Home & "/t/new/deeper"))
                            ' A file the server lacks returns 1, shows one box and leaves no file
                            ' behind.
                            results.Add(DownloadClass.GetFile("http://update-server.example/apps/NoSuchSetup.exe", Home & "/t/new"))
                            ' Without a folder, the file goes into the current one.
                            Environment.CurrentDirectory = Home & "/t/current"
                            Try
                                results.Add(DownloadClass.GetFile("http://update-server.example/apps/StarRacerSetup.exe"))
                            Finally
                                Environment.CurrentDirectory = folder
                            End Try
                        End Sub)
        Assert.True(File.Exists(Home & "/t/new/deeper/TuneBoxSetup.exe"))
        Assert.False(File.Exists(Home & "/t/new/NoSuchSetup.exe"))
        Assert.True(File.Exists(Home & "/t/current/StarRacerSetup.exe"))
        Assert.Equal(New Object() {0, 1, 0}, results)
        Assert.Equal(1, boxes.Count)
        ' The message starts with the URL followed by " - ".
        Assert.StartsWith("Error accessing http://update-server.example/apps/NoSuchSetup.exe - ", boxes(0))
    End Sub
End Class
