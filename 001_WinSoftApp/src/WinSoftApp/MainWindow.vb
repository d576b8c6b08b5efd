Imports System.IO
Imports MySql.Data.MySqlClient
Imports WinSoftApp

Namespace WinSoftApp
''' <summary>
''' Main form that lists downloadable programs in a grid, filters them by search text or category,
''' and downloads and launches the selected one. On load it connects and fills the grid with an
''' unfiltered LoadData call only when CheckInternetSvr succeeds. Timer1 keeps copying columns 5 to
''' 7 of the current row into the Download_URL, cleanFolderName and ExeFile fields, and
''' Btn_download_Click reads them, so a download uses whatever row the last tick saw. Search and
''' category clicks only store the category and raise a flag; the SearchRefresh timer does the
''' actual reload on its next tick.
''' </summary>
Public Class MainWindow

    Public RegisteredProduct As Boolean = False
    ''' <summary>
    ''' Set by Timer1_Tick from the current grid row and read by Btn_download_Click; all three row
    ''' fields are emptied when the row cannot be read.
    ''' </summary>
    Dim Download_URL As String = ""
    Dim cleanFolderName As String = ""
    Dim ExeFile As String = ""
    ''' <summary>
    ''' Category filter passed to LoadData alongside the search text; cat_All resets it to empty.
    ''' </summary>
    Dim category As String = ""


    Sub New()

        'This call is required by the designer
        InitializeComponent()

        ' NetworkStateChange stays subscribed to this system-wide event for the life of the form.
        AddHandler Global.System.Net.NetworkInformation.NetworkChange.NetworkAvailabilityChanged, AddressOf NetworkStateChange


    End Sub

    Private Sub MainWindowLoad(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load

        ' Connect and the first LoadData run only when CheckInternetSvr returns True; otherwise
        ' the grid stays unfilled.
        If CheckInternetSvr() Then

            '==========Connect to Server==========
            Connect()
            LoadData("", "")

        End If

        ' The ad request runs whether or not the server check passed.
        GetAd(My.Resources.WSI_Ad_URL)


    End Sub

#Region "Menu Items"

    Private Sub CreditsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CreditsToolStripMenuItem.Click
        Credits.ShowDialog()
    End Sub

    Private Sub PreferencesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PreferencesToolStripMenuItem.Click
        PreferencesDialog.ShowDialog()
    End Sub

    Private Sub SourcesToolStripMenuItem_Click(sender As Object, e As EventArgs)
        SourcesDialog.ShowDialog()
    End Sub

    Private Sub UpdateToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UpdateToolStripMenuItem.Click
        UpdateManager.ShowDialog()
    End Sub
    Private Sub GetHelpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GetHelpToolStripMenuItem.Click
        Process.Start(My.Resources.WSI_Help_URL)
    End Sub

    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
        Me.Dispose()
    End Sub
    Private Sub AboutPageToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutPageToolStripMenuItem.Click
        AboutPage.Show()
    End Sub
    Private Sub ExampleToolStripMenuItem_Click(sender As Object, e As EventArgs)
        ConfigTest.Show()
    End Sub
    Private Sub AutoupdToolStripMenuItem_Click(sender As Object, e As EventArgs)
        AutoUpdate_Download.Show()
    End Sub
    Private Sub UpgradeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UpgradeToolStripMenuItem.Click

        Process.Start(My.Resources.WSI_Upgrade_URL)

    End Sub

    '==========Downloads menu========

    '==========Downloads open, Opens the downloads folder in file explorer
    Private Sub OpenDownloadsFolderToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OpenDownloadsFolderToolStripMenuItem.Click
        Dim Downloads As String
        Dim ConfigPath As String = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) + "\WSI\Config\User.xml"

        ' The folder comes from the Downloads element under UserConfig in User.xml; an empty
        ' result selects the Documents fallback below.
        Downloads = ReadXML.Read(ConfigPath, "UserConfig", "Downloads")

        '==========Check that a downloads folder is set====================

        If Downloads = "" Then
            '==========If there is no downloads folder set the downloads folder is My documents\WSI Downloads
            Downloads = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\WSI Downloads\"

        End If

        '==========Check if downloads folder exists, this needs to be done even after you check that the user has set a download folder because it could have been removed===========
        If Not Directory.Exists(Downloads) Then

            '==========If the foler does not exist try to create it
            Try
                ' CreateDirectory also builds any missing parent folders, so a removed custom path
                ' is recreated in full before Explorer opens it.
                Directory.CreateDirectory(Downloads)
                '==========The downloads path should be correct so use it for the output
                Process.Start("explorer.exe", Downloads)
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try


        Else

            '==========Downloads folder should exist so use that path in the output
            Try
                ' Starting a folder path through the shell opens it in the default file browser.
                Process.Start(Downloads)
            Catch ex As Exception
                MsgBox(ex.ToString)

            End Try

        End If

    End Sub

#End Region

    Public Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        'Timer to refresh current cell selected
        Dim y As Integer = DataGridView1.CurrentCellAddress.Y

        ' CurrentCellAddress.Y is -1 when no cell is current, so the reads below fall back to row
        ' 0.
        If y < 0 Then
            y = 0
        End If

        Try
            ' Column 4 is shown in Label2; columns 5, 6 and 7 supply the URL, folder name and
            ' executable name.
            Label2.Text = DataGridView1.Item(4, y).Value

            Download_URL = DataGridView1.Item(5, y).Value
            cleanFolderName = DataGridView1.Item(6, y).Value
            ExeFile = DataGridView1.Item(7, y).Value

            ' This index is not clamped, so with no current cell Rows(-1) throws and the catch
            ' empties the three fields just read from row 0.
            Dim TheRowIndex As Integer = DataGridView1.CurrentCellAddress.Y
            DataGridView1.Rows(TheRowIndex).Selected = True

        Catch ex As Exception
            ' A row that cannot be read leaves nothing of the previous one to download.
            Download_URL = ""
            cleanFolderName = ""
            ExeFile = ""
        End Try

    End Sub
    Private Sub Btn_download_Click(sender As Object, e As EventArgs) Handles Btn_download.Click

        Dim Downloads As String = ""
        Dim userPath As String = ""

        ' The same User.xml lookup as the Downloads menu; here the fallback path has no trailing
        ' backslash because one is added when ChosenFolder is built.
        If ReadXML.Read(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\WSI\Config\User.xml", "UserConfig", "Downloads") = "" Then
            '==========If there is no downloads folder set the downloads folder is My documents\WSI Downloads
            Downloads = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\WSI Downloads"

        Else
            userPath = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) + "\WSI\Config\User.xml"

            Downloads = ReadXML.Read(userPath, "UserConfig", "Downloads")

        End If

        ' For example, with the default folder and a row whose column 6 is Tool, ChosenFolder is
        ' the Documents folder followed by WSI Downloads\Tool.
        Dim ChosenFolder As String = Downloads & "\" & cleanFolderName

        Try
            ' Any nonzero result from GetFile ends the handler before anything is launched.
            If DownloadClass.GetFile(Download_URL, ChosenFolder) <> 0 Then Return

        Catch ex As Exception

            MsgBox("Failed to Download File")

        End Try

        Try
            ' Shell starts the executable inside the download folder; if it throws, the catch
            ' opens that folder in Explorer instead.
            Shell(ChosenFolder & "\" & ExeFile)

            MsgBox(ChosenFolder & "\" & ExeFile)

        Catch ex As Exception
            Process.Start("explorer.exe", ChosenFolder)
            MsgBox("seond")
        End Try

    End Sub
    Private Sub SearchRefresh_Tick(sender As Object, e As EventArgs) Handles SearchRefresh.Tick

        ' The flag is cleared after the reload, so the still-enabled timer does nothing until the
        ' next click raises it again.
        If SearchRefresh_cmd = 1 Then
            LoadData(Search_textbox.Text, category)
            SearchRefresh_cmd = 0
        End If

    End Sub

    ''' <summary>
    ''' Set to 1 by the search and category clicks and reset to 0 here; several clicks before one
    ''' tick still give a single LoadData call.
    ''' </summary>
    Dim SearchRefresh_cmd As Integer = 0

    Private Sub Search_Go_Click(sender As Object, e As EventArgs) Handles Search_Go.Click

        SearchRefresh.Enabled = True
        SearchRefresh_cmd = 1

    End Sub

    Private Sub cat_All_Click(sender As Object, e As EventArgs) Handles cat_All.Click

        ' An empty category is passed to LoadData as it stands, the same value MainWindowLoad uses
        ' for its first load.
        category = ""
        SearchRefresh.Enabled = True
        SearchRefresh_cmd = 1

    End Sub

    Private Sub cat_Office_Click(sender As Object, e As EventArgs) Handles cat_Office.Click
        ' Every category click follows this pattern: store the filter, then arm the timer; for
        ' example, Games followed by a tick calls LoadData(Search_textbox.Text, "Games").
        category = "Office"
        SearchRefresh.Enabled = True
        SearchRefresh_cmd = 1

    End Sub

    Private Sub Cat_Games_Click(sender As Object, e As EventArgs) Handles Cat_Games.Click
        category = "Games"
        SearchRefresh.Enabled = True
        SearchRefresh_cmd = 1

    End Sub

    Private Sub cat_Security_Click(sender As Object, e As EventArgs) Handles cat_Security.Click
        category = "Security"
        SearchRefresh.Enabled = True
        SearchRefresh_cmd = 1

    End Sub

    Private Sub cat_Utilities_Click(sender As Object, e As EventArgs) Handles cat_Utilities.Click
        category = "Utilities"
        SearchRefresh.Enabled = True
        SearchRefresh_cmd = 1
    End Sub

    Private Sub cat_Graphics_Click(sender As Object, e As EventArgs) Handles cat_Graphics.Click
        category = "Graphics"
        SearchRefresh.Enabled = True
        SearchRefresh_cmd = 1

    End Sub

    Private Sub cat_Sound_Click(sender As Object, e As EventArgs) Handles cat_Sound.Click
        category = "Sound"
        SearchRefresh.Enabled = True
        SearchRefresh_cmd = 1

    End Sub
End Class
End Namespace
