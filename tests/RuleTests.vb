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
        IO.File.WriteAllText(file, "<Root><UserConfig><Build>5</Build><Downloads></Downloads></UserConfig></Root>")
        Assert.Equal("False", ReadXML.Read(Home & "/t/missing.xml", "UserConfig", "Build"))
        Assert.Equal("5", ReadXML.Read(file, "UserConfig", "Build"))
        Assert.Equal("Value does not exist", ReadXML.Read(file, "UserConfig", "Downloads"))
        ReadXML.Modify(file, "UserConfig", "Build", "7")
        Assert.Equal("7", ReadXML.Read(file, "UserConfig", "Build"))
        Assert.Equal(False, ReadXML.Modify(Home & "/t/missing.xml", "UserConfig", "Build", "7"))
    End Sub

    <Fact>
    Public Sub AnUpdateThatIsNotNewerIsNotOffered()
        Dim boxes As List(Of String) = Nothing
        Dim available = True
        Serving("5", Sub()
                         boxes = Run(Sub()
                                         Global.My.MyProject.Forms.SplashScreen.Autoupdate_check()
                                         Dim manager = Global.My.MyProject.Forms.UpdateManager
                                         manager.Show()
                                         manager.Start_UpdateCheck.PerformClick()
                                         available = manager.Download_Update.Visible
                                     End Sub)
                     End Sub)
        Assert.False(available)
        Assert.Equal({"You are running the most recent version of WSI!"}, boxes)
    End Sub

    <Fact>
    Public Sub CheckInternetSvrFailsWhenANameDoesNotResolve()
        ' Inside stubs/run's private mount namespace: a hosts file without google.com, and names
        ' looked up in files only, so nothing is asked of a DNS server.
        File.WriteAllText(Home & "/t/hosts", "127.0.0.1 localhost bing.com" & vbLf)
        File.WriteAllText(Home & "/t/nsswitch.conf", "hosts: files" & vbLf)
        Dim result = True, before As Image = Nothing, w As MainWindow = Nothing
        Run(Sub() w = Main())
        Mount(Home & "/t/hosts", "/etc/hosts")
        Mount(Home & "/t/nsswitch.conf", "/etc/nsswitch.conf")
        Try
            Run(Sub()
                    before = w.ConnectImage.Image
                    result = InternetChecks.CheckInternetSvr()
                End Sub)
        Finally
            Mount(Nothing, "/etc/nsswitch.conf")
            Mount(Nothing, "/etc/hosts")
        End Try
        Assert.False(result)
        Assert.False(MySQLManager.InternetConnection)
        Assert.NotSame(before, w.ConnectImage.Image)
        MySQLManager.InternetConnection = True
    End Sub

    Private Sub Mount(ByVal file As String, ByVal target As String)
        Dim command = Process.Start(New ProcessStartInfo(If(file Is Nothing, "umount", "mount"), If(file Is Nothing, target, "--bind " & file & " " & target)) With {.UseShellExecute = False})
        command.WaitForExit()
        Assert.Equal(0, command.ExitCode)
    End Sub

    <Fact>
    Public Sub GetFileNamesTheFileAfterTheUrlAndCreatesItsFolder()
        Dim boxes = Run(Sub()
                            DownloadClass.GetFile("http://update-server.example/apps/TuneBoxSetup.exe", Home & "/t/new/deeper")
                            DownloadClass.GetFile("http://update-server.example/apps/NoSuchSetup.exe", Home & "/t/new")
                        End Sub)
        Assert.True(File.Exists(Home & "/t/new/deeper/TuneBoxSetup.exe"))
        Assert.False(File.Exists(Home & "/t/new/NoSuchSetup.exe"))
        Assert.Equal(1, boxes.Count)
        Assert.StartsWith("Error accessing http://update-server.example/apps/NoSuchSetup.exe - ", boxes(0))
    End Sub
End Class
