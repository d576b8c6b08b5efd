Imports System.IO
Imports System.Net.NetworkInformation
Imports WinSoftApp

''' <summary>One test a job, through the program's own forms and modules as the program joins them.</summary>
Public Class JobTests

    <Fact>
    Public Sub PreReqWritesUserAndRepoConfigUnderWsi()
        ' Deleting the Config folder means the values read below can only have been written by
        ' PreReq's Show, because ReadXML.Read returns "" for a missing file rather than a stale
        ' value.
        Directory.Delete(Local & "/WSI/Config", True)
        ' Run queues the lambda on the shared UI thread and blocks until it returns, closing any
        ' modal form that opens in the meantime.
        Run(Sub() Global.PreReq.My.MyProject.Forms.PreReq.Show())
        Assert.Equal("5", ReadXML.Read(UserXml, "UserConfig", "Build"))
        Assert.Equal("1", ReadXML.Read(UserXml, "UserConfig", "AutoUpdate"))
        Assert.Equal(Home & "\WELVOLIA Downloads\", ReadXML.Read(UserXml, "UserConfig", "Downloads"))
        Assert.Equal("welvolia.repo-host.example", ReadXML.Read(RepoXml, "RepoConfig", "RepoServer"))
        Assert.Equal("welvolia_basic", ReadXML.Read(RepoXml, "RepoConfig", "RepoUser"))
        Assert.Equal("welvolia_welvolia", ReadXML.Read(RepoXml, "RepoConfig", "RepoDatabase"))
    End Sub

    <Fact>
    Public Sub SplashShowsTitleAndVersionAndOffersTheNewerBuildWhileAutoUpdateIsOn()
        ' Deleting version.txt first lets the File.Exists assert show that this start downloaded
        ' it again, rather than an earlier test having left it there.
        File.Delete(Local & "/WSI/Update/Auto/version.txt")
        ' offered stays Nothing until the answer callback sees an AutoUpdate_Download, and the
        ' Pump below polls for that change.
        Dim title = "", version = "", offered As String = Nothing
        Run(Sub()
                ' The default instance from My.Forms runs its Load handler on Show, so both labels
                ' are already set when they are read on the next lines.
                Dim splash = Global.My.MyProject.Forms.SplashScreen
                splash.Show()
                title = splash.ApplicationTitle.Text
                version = splash.Version.Text
                ' The update check runs on its own thread and opens its dialog there, so the UI
                ' thread's message loop must keep running while Run's watcher finds that dialog;
                ' after 10 seconds Pump gives up and offered is still Nothing.
                Pump(Function() offered IsNot Nothing)
                splash.Close()
            End Sub, Sub(f) offered = TryCast(f, AutoUpdate_Download)?.textlabel.Text)
        Assert.Equal("Windows Software Installer", title)
        Assert.Equal("Version: 1.0.0 (Build 5)", version)
        Assert.True(File.Exists(Local & "/WSI/Update/Auto/version.txt"))
        ' Autoupdate_check offers the dialog only when the first field of version.txt is greater
        ' than Build_Version, here 6 against 5.
        Assert.Equal("You are running Build 5 whilst the newest currently available verison is Build 6", offered)

        ' With automatic updates switched off, the next start neither fetches version.txt nor asks.
        File.Delete(Local & "/WSI/Update/Auto/version.txt")
        ' The splash Load reads this value and starts no update thread when it is "0".
        ReadXML.Modify(UserXml, "UserConfig", "AutoUpdate", "0")
        ' The Finally sets AutoUpdate back to 1 even when an assert fails, because every later
        ' test shares this User.xml.
        Try
            Dim boxes = Run(Sub()
                                Global.My.MyProject.Forms.SplashScreen.Show()
                                ' Nothing signals that no check ran, so the test pumps for a fixed
                                ' three seconds, giving any check that did start time to open a
                                ' box or write version.txt.
                                Dim until = DateTime.Now.AddSeconds(3)
                                Pump(Function() DateTime.Now > until)
                                Global.My.MyProject.Forms.SplashScreen.Close()
                            End Sub)
            ' Run returns one text for each modal form it answered, so an empty list means that no
            ' box or dialog opened.
            Assert.Empty(boxes)
            Assert.False(File.Exists(Local & "/WSI/Update/Auto/version.txt"))
        Finally
            ReadXML.Modify(UserXml, "UserConfig", "AutoUpdate", "1")
        End Try
    End Sub

    <Fact>
    Public Sub MainWindowLoadConnectsAndFillsTheCatalogue()
        Dim connectBefore As Image = Nothing, dbBefore As Image = Nothing
        Dim w As MainWindow = Nothing
        Run(Sub()
                ' Clearing the default instance makes the next read create a new MainWindow, so
                ' the images captured below are the ones from before its Load ran.
                Global.My.MyProject.Forms.MainWindow = Nothing
                w = Global.My.MyProject.Forms.MainWindow
                connectBefore = w.ConnectImage.Image
                dbBefore = w.DBimage.Image
                ' Main sees that the new window is hidden, closes the shared connection and calls
                ' Show, which runs Load.
                Main()
            End Sub)
        ' NotSame only proves that Load assigned different Image objects; it does not check which
        ' images they are.
        Assert.NotSame(connectBefore, w.ConnectImage.Image)
        Assert.NotSame(dbBefore, w.DBimage.Image)
        Assert.Equal(Data.ConnectionState.Open, MySQLManager.con.State)
        Assert.Equal(5, w.DataGridView1.Rows.Count)
        Assert.Equal({"Title", "Version", "Publisher"}, {1, 2, 3}.Select(Function(i) w.DataGridView1.Columns(i).HeaderText))
        ' Of the first seven columns, column 0 and columns 4 to 6 are hidden, which leaves only
        ' Title, Version and Publisher on screen.
        Assert.Equal({False, True, True, True, False, False, False}, Enumerable.Range(0, 7).Select(Function(i) w.DataGridView1.Columns(i).Visible))
    End Sub

    Private Function Titles(ByVal w As MainWindow) As String()
        ' Column 1 holds the title, as the header check in
        ' MainWindowLoadConnectsAndFillsTheCatalogue shows.
        Return w.DataGridView1.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(1).Value)).ToArray()
    End Function

    ''' <summary>Sets the search text, clicks the button, and waits for the refresh timer's LoadData.</summary>
    Private Function Filter(ByVal w As MainWindow, ByVal text As String, ByVal button As Button) As String()
        ' The BindingSource keeps its DataSource until LoadData binds a new one, so this reference
        ' is what Pump compares against to detect the refresh.
        Dim shown = CType(w.DataGridView1.DataSource, BindingSource).DataSource
        w.Search_textbox.Text = text
        button.PerformClick()
        ' If no refresh comes within Pump's 10 seconds, Titles reads the old rows and the caller's
        ' asserts fail.
        Pump(Function() CType(w.DataGridView1.DataSource, BindingSource).DataSource IsNot shown)
        Return Titles(w)
    End Function

    <Fact>
    Public Sub SearchFiltersByTitle()
        Run(Sub()
                Dim w = Main()
                ' An empty search under cat_All should give back every row, five, just like the
                ' unfiltered load.
                Assert.Equal(5, Filter(w, "", w.cat_All).Length)
                Assert.Equal({"Star Racer"}, Filter(w, "Star", w.Search_Go))
            End Sub)
    End Sub

    <Fact>
    Public Sub CategoryButtonsFilterAloneAndWithASearch()
        Run(Sub()
                Dim w = Main()
                ' A category on its own keeps only its rows, and adding search text narrows within
                ' that category, so "Sheet" under Office leaves one title.
                Assert.Equal({"Quill Writer", "Sheet Counter"}, Filter(w, "", w.cat_Office))
                Assert.Equal({"Sheet Counter"}, Filter(w, "Sheet", w.cat_Office))
            End Sub)
    End Sub

    Private Sub SelectTitle(ByVal w As MainWindow, ByVal title As String)
        Filter(w, "", w.cat_All)
        ' Array.IndexOf returns -1 for a title that is not shown, and Rows(-1) then throws, which
        ' stops the test.
        w.DataGridView1.CurrentCell = w.DataGridView1.Rows(Array.IndexOf(Titles(w), title)).Cells(1)
        ' Calling the tick handler directly avoids waiting for the timer; the description label is
        ' updated from the current row in this tick.
        w.Timer1_Tick(w.Timer1, EventArgs.Empty)
    End Sub

    <Fact>
    Public Sub SelectingARowShowsItsDescription()
        Run(Sub()
                Dim w = Main()
                SelectTitle(w, "Lockbox")
                Assert.Equal("Keeps passwords in an encrypted vault.", w.Label2.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub DownloadSavesTheSelectedProgramIntoItsFolderAndStartsIt()
        ' FreshConfig rewrites User.xml so that Downloads is back to the default folder under
        ' HOME, whatever earlier tests stored.
        FreshConfig()
        Dim boxes = Run(Sub()
                            Dim w = Main()
                            SelectTitle(w, "Lockbox")
                            w.Btn_download.PerformClick()
                        End Sub)
        Assert.True(File.Exists(Home & "/WELVOLIA Downloads/Lockbox/LockboxSetup.exe"))
        ' The installer runs as a separate process, so Started polls the STUBS_LOG file for up to
        ' 20 seconds after the click has returned.
        Assert.Contains("LockboxSetup.exe", Started("LockboxSetup.exe"))
        ' The doubled backslash comes from the stored Downloads value, which already ends in a
        ' backslash before another one and the title are added.
        Assert.Equal({Home & "\WELVOLIA Downloads\\Lockbox\LockboxSetup.exe"}, boxes)

        ' With no folder stored, the download goes to My Documents\WSI Downloads.
        ReadXML.Modify(UserXml, "UserConfig", "Downloads", "")
        Run(Sub()
                Dim w = Main()
                SelectTitle(w, "Star Racer")
                w.Btn_download.PerformClick()
            End Sub)
        Assert.True(File.Exists(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "/WSI Downloads/Star Racer/StarRacerSetup.exe"))

        ' A download that fails is told, and nothing is started.
        Unserved("apps/StarRacerSetup.exe", Sub()
                                                  ' Unserved renames the file on the server for the
                                                  ' length of the body and renames it back in a
                                                  ' Finally.
                                                  boxes = Run(Sub()
                                                                  Dim w = Main()
                                                                  SelectTitle(w, "Star Racer")
                                                                  w.Btn_download.PerformClick()
                                                              End Sub)
                                              End Sub)
        ' One box means the error was the only message, with no success text shown after it.
        Assert.Equal(1, boxes.Count)
        Assert.StartsWith("Error accessing http://update-server.example/apps/StarRacerSetup.exe", boxes(0))
        ' FreshConfig restores the Downloads value that was emptied above.
        FreshConfig()
    End Sub

    <Fact>
    Public Sub OpenDownloadsFolderCreatesAMissingFolderAndHandsItToExplorer()
        ' Mono splits a shell-started program's arguments at spaces and backslashes, so the folder
        ' here has neither.
        Dim folder = Home & "/t/opened"
        ' Downloads points at a folder that does not exist yet, so the click itself must create
        ' it.
        ReadXML.Modify(UserXml, "UserConfig", "Downloads", folder)
        Run(Sub() Main().OpenDownloadsFolderToolStripMenuItem.PerformClick())
        Assert.True(Directory.Exists(folder))
        ' The log line carries explorer followed by the folder, which shows the folder was passed
        ' as the argument.
        Assert.Contains("explorer " & folder, Started("explorer " & folder))
    End Sub

    <Fact>
    Public Sub PreferencesToggleAutoUpdateAndStoreTheBrowsedFolder()
        FreshConfig()
        ' The folder has to exist because PickFolder selects it by name under the dialog's
        ' Personal node.
        Directory.CreateDirectory(Home & "/chosen")
        Dim toggled As New List(Of String)
        Dim shown = ""
        Run(Sub()
                Dim prefs = Global.My.MyProject.Forms.PreferencesDialog
                prefs.Show()
                ' Each click on the checkbox is expected to write AutoUpdate straight away, so
                ' reading after each one gives 0 and then 1.
                Click(prefs.AutoUpdateCheckbox)
                toggled.Add(ReadXML.Read(UserXml, "UserConfig", "AutoUpdate"))
                Click(prefs.AutoUpdateCheckbox)
                toggled.Add(ReadXML.Read(UserXml, "UserConfig", "AutoUpdate"))
                prefs.TabControl.SelectedTab = prefs.TabPage2
                ' Browse opens a modal folder dialog, and Run hands it to PickFolder, which
                ' selects chosen and presses OK.
                prefs.Browse.PerformClick()
                prefs.SAVE_Button.PerformClick()
            End Sub, Sub(f) PickFolder(f, "chosen"))
        Assert.Equal({"0", "1"}, toggled)
        Assert.Equal(Home & "/chosen", ReadXML.Read(UserXml, "UserConfig", "Downloads"))

        ' The stored bytes let the Cancel run below prove that User.xml was left exactly as it
        ' was.
        Dim stored = File.ReadAllBytes(UserXml)
        Run(Sub()
                Dim prefs = Global.My.MyProject.Forms.PreferencesDialog
                prefs.Show()
                ' The textbox may be filled after Show returns, so Pump waits until it is
                ' non-empty before it is read.
                Pump(Function() prefs.fbd_textbox.Text <> "")
                shown = prefs.fbd_textbox.Text
                prefs.TabControl.SelectedTab = prefs.TabPage2
                prefs.Browse.PerformClick()
                prefs.Cancel_Button.PerformClick()
            End Sub, Sub(f) PickFolder(f, Nothing))
        Assert.Equal(Home & "/chosen", shown)
        Assert.Equal(stored, File.ReadAllBytes(UserXml))
    End Sub

    <Fact>
    Public Sub UpdateManagerFindsTheNewerBuildAndStartsItsInstaller()
        ' Deleting the installer first lets the File.Exists assert show that this test downloaded
        ' it.
        File.Delete(Local & "/WSI/Update/WSI_Setup_6.exe")
        ' With times set to 0, Started returns the log at once, and this snapshot is the baseline
        ' for the wait below.
        Dim before = Started("WSI_Setup_6.exe", 0)
        Dim w As MainWindow = Nothing, available = False, status = ""

        ' An installer that cannot be downloaded is not started, and Download stays offered.
        Unserved("update/WSI_Setup_6.exe", Sub()
                                                 Run(Sub()
                                                         w = Main()
                                                         Dim manager = Global.My.MyProject.Forms.UpdateManager
                                                         manager.Show()
                                                         manager.Start_UpdateCheck.PerformClick()
                                                         manager.Download_Update.PerformClick()
                                                         status = manager.Status.Text
                                                         available = manager.Visible
                                                         manager.Close()
                                                     End Sub)
                                             End Sub)
        Assert.Equal("Error downloading update. Please try again later.", status)
        Assert.True(available)
        ' On failure the main window stays undisposed, unlike the successful run below.
        Assert.False(w.IsDisposed)

        Run(Sub()
                w = Main()
                Dim manager = Global.My.MyProject.Forms.UpdateManager
                manager.Show()
                manager.Start_UpdateCheck.PerformClick()
                ' Visibility and status are read before the click, because the successful click
                ' ends with the main window disposed.
                available = manager.Download_Update.Visible
                status = manager.Status.Text
                manager.Download_Update.PerformClick()
            End Sub)
        Assert.True(available)
        Assert.Equal("New Version Available!", status)
        Assert.True(File.Exists(Local & "/WSI/Update/WSI_Setup_6.exe"))
        ' Started waits for one more installer line than the baseline, so a line left by an
        ' earlier test cannot satisfy it.
        Assert.Contains("Update\WSI_Setup_6.exe", Started("Update\WSI_Setup_6.exe", Lines(before, "Update\WSI_Setup_6.exe") + 1))
        Assert.True(w.IsDisposed)
    End Sub

    <Fact>
    Public Sub AutoUpdateDialogTellsTheBuildsTogglesTheNotificationAndDownloads()
        FreshConfig()
        File.Delete(Local & "/WSI/Update/Auto/version.txt")
        File.Delete(Local & "/WSI/Update/WSI_Setup_6.exe")
        ' This is the baseline count of installer start lines, so the later check needs exactly
        ' one new line.
        Dim before = Lines(Started("WSI_Setup_6.exe", 0), "Update\WSI_Setup_6.exe")
        Dim text = "", checkedAtLoad = False
        Run(Sub()
                Dim d = Global.My.MyProject.Forms.AutoUpdate_Download
                d.Show()
                text = d.textlabel.Text
                checkedAtLoad = d.Updates_enable_checkbox.Checked
                ' Unchecking the box is expected to write AutoUpdate 0 at once, which is read back
                ' after the dialog has closed.
                Click(d.Updates_enable_checkbox)
                d.Download.PerformClick()
                d.CloseForm.PerformClick()
            End Sub)
        Assert.Equal("You are running Build 5 whilst the newest currently available verison is Build 6", text)
        Assert.True(checkedAtLoad)
        Assert.Equal("0", ReadXML.Read(UserXml, "UserConfig", "AutoUpdate"))
        Assert.True(File.Exists(Local & "/WSI/Update/WSI_Setup_6.exe"))
        ' Exactly before + 1 lines means the click started the installer once.
        Assert.Equal(before + 1, Lines(Started("Update\WSI_Setup_6.exe", before + 1), "Update\WSI_Setup_6.exe"))

        ' A download that fails is told, and nothing is started.
        Dim boxes As List(Of String) = Nothing
        Unserved("update/WSI_Setup_6.exe", Sub() boxes = Run(Sub()
                                                                       Dim d = Global.My.MyProject.Forms.AutoUpdate_Download
                                                                       d.Show()
                                                                       d.Download.PerformClick()
                                                                       d.CloseForm.PerformClick()
                                                                   End Sub))
        Assert.Equal(1, boxes.Count)
        ' The error names the full URL, under the update server's update/ path.
        Assert.StartsWith("Error accessing http://update-server.example/update/WSI_Setup_6.exe", boxes(0))
    End Sub

    <Fact>
    Public Sub HelpMenuShowsAboutWithTheAssemblyInformationAndCredits()
        Dim about As String() = {}
        Dim boxes = Run(Sub()
                            Dim w = Main()
                            ' The About page is read after the click returns, so it does not
                            ' block; Credits then opens a box, which Run closes and records.
                            w.AboutPageToolStripMenuItem.PerformClick()
                            Dim page = Global.My.MyProject.Forms.AboutPage
                            about = {page.Text, page.LabelProductName.Text, page.LabelVersion.Text}
                            page.Close()
                            w.CreditsToolStripMenuItem.PerformClick()
                        End Sub)
        Assert.Equal({"About Windows Software Installer", "Windows Software Installer", "Version 1.0.0.5"}, about)
        Assert.Equal({"Credits"}, boxes)
    End Sub

    <Fact>
    Public Sub AdBannerShowsTheServedImage()
        Run(Sub()
                Dim w = Main()
                ' Clearing the image first means that any non-null image afterwards can only have
                ' come from GetAd.
                w.AdPictureBox.Image = Nothing
                AdManager.GetAd(Global.My.Resources.WSI_Ad_URL)
                Assert.NotNull(w.AdPictureBox.Image)
                Dim shown = w.AdPictureBox.Image
                ' With ad.png unserved, GetAd keeps the previous image instead of clearing it.
                Unserved("ad.png", Sub() AdManager.GetAd(Global.My.Resources.WSI_Ad_URL))
                Assert.Same(shown, w.AdPictureBox.Image)
            End Sub)
    End Sub

    <Fact>
    Public Sub NetworkComingBackReconnectsTheRepo()
        ' NetworkAvailabilityEventArgs has no public constructor, so reflection builds one that
        ' carries the given availability.
        Dim args = Function(up As Boolean) CType(Activator.CreateInstance(GetType(NetworkAvailabilityEventArgs), Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, {up}, Nothing), NetworkAvailabilityEventArgs)
        Run(Sub()
                Dim w = Main()
                ' Closing the connection first lets the test check that the down event leaves it
                ' closed and the up event reopens it.
                MySQLManager.con.Close()
                InternetChecks.NetworkStateChange(Nothing, args(False))
                Assert.Equal(Data.ConnectionState.Closed, MySQLManager.con.State)
                Dim before = w.DBimage.Image
                InternetChecks.NetworkStateChange(Nothing, args(True))
                Assert.Equal(Data.ConnectionState.Open, MySQLManager.con.State)
                ' A different DBimage shows that the reconnect also replaced the status image.
                Assert.NotSame(before, w.DBimage.Image)
            End Sub)
    End Sub
End Class
