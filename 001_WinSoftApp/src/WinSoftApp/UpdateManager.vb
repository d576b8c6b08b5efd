Imports System.IO
Namespace WinSoftApp
''' <summary>
''' Checks the published build number against this build, then downloads and starts an installer
''' when a newer one exists; the download button appears only after a check finds a newer build, and
''' its handler rereads the version file the check saved.
''' </summary>
Public Class UpdateManager
    Private Sub Start_UpdateCheck_Click(sender As System.Object, e As System.EventArgs) Handles Start_UpdateCheck.Click
        Start_UpdateCheck.Enabled = False
        UpdateCheck_progressbar.Value = 0
        Status.Text = ""
        ' Because Step equals Maximum, every PerformStep call below takes the bar straight to 10,
        ' so only the explicit Value assignments show intermediate progress.
        UpdateCheck_progressbar.Maximum = 10
        UpdateCheck_progressbar.Step = 10
        Status.Text = "Connecting..."
        UpdateCheck_progressbar.Value = 1
        ' A False ping result is turned into an exception, so it and any ping error take one path:
        ' report the failure, re-enable the button and stop.
        Try
            If Not My.Computer.Network.Ping("update-server.example") Then Throw New Net.NetworkInformation.PingException("update-server.example")
        Catch ex As Exception
            MsgBox("Unable to coneect to server. It may be having difficulties or your internet connection may be having problems.")
            Status.Text = "Error - unable to connect. Please try again later!"
            Start_UpdateCheck.Enabled = True
            Return
        End Try
        Status.Text = "Connected to Version Server."
        UpdateCheck_progressbar.PerformStep()
        Status.Text = "Downloading Version File..."
        UpdateCheck_progressbar.PerformStep()
        ' Only a return value of 0 counts as success; the version file lands in the Version
        ' folder, where both handlers read it.
        If DownloadClass.GetFile(My.Resources.Update_URL, Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) + "\WSI\Version\") <> 0 Then
            Status.Text = "Error downloading the version file. Please try again later!"
            Start_UpdateCheck.Enabled = True
            Return
        End If
        Status.Text = "Version File Download - Complete!"
        UpdateCheck_progressbar.Value = 5
        Status.Text = "Opening Version file..."
        UpdateCheck_progressbar.PerformStep()
        Status.Text = "Checking Downloaded Version Code..."
        UpdateCheck_progressbar.PerformStep()
        Dim versionLine As String
        Using streamReader As New IO.StreamReader(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) + "\WSI\Version\version.txt")
            versionLine = streamReader.ReadLine()
        End Using
        Status.Text = "Validating Newest Build Number..."
        UpdateCheck_progressbar.PerformStep()
        ' The first line is comma separated: field 0 is the newest build number, field 1 the
        ' installer URL and field 2 the installer's file name or path.
        Dim phrase As String = versionLine
        Dim words As String() = phrase.Split(New Char() {","c})
        Status.Text = "Validating Newest Build Number..."
        UpdateCheck_progressbar.PerformStep()
        UpdateCheck_progressbar.ForeColor = Drawing.Color.Red
        UpdateCheck_progressbar.PerformStep()
        Status.Text = "Complete."
        UpdateCheck_progressbar.PerformStep()
        ' Field 0 must parse as an integer. For a line such as 42,U,setup.exe and a Build_Version
        ' resource of 41, 42 > 41 shows the download button; a field 0 of 41 or less reports up to
        ' date and closes the form.
        If CInt(words(0)) > CDbl(My.Resources.Build_Version) Then
            Download_Update.Visible = True
            Status.Text = "New Version Available!"
            Me.Text = "Update Manager - New version available!"
        Else
            MsgBox("You are running the most recent version of WSI!")
            Me.Close()
            Me.Dispose()
        End If
    End Sub
    Private Sub Download_Update_Click(sender As System.Object, e As System.EventArgs) Handles Download_Update.Click
        UpdateCheck_progressbar.Value = 0
        Status.Text = "Downloading update..."
        Dim file As String
        Using streamReader As New IO.StreamReader(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) + "\WSI\Version\version.txt")
            file = streamReader.ReadLine()
        End Using
        Dim phrase As String = file
        Dim words As String() = phrase.Split(New Char() {","c})
        ' CreateDirectory does nothing if the Update folder already exists.
        IO.Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) + "\WSI\Update\")
        Try
            If DownloadClass.GetFile(words(1), Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) + "\WSI\Update\") <> 0 Then Throw New Net.WebException(words(1))
        Catch ex As Exception
            Status.Text = "Error downloading update. Please try again later."
            UpdateCheck_progressbar.Value = 0
            Return
        End Try
        UpdateCheck_progressbar.Value = 5
        Status.Text = "Download complete. Launching installer..."
        ' Only the last path segment of field 2 is used, so the installer is expected in the
        ' Update folder under that name.
        Dim installerPath As String = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) + "\WSI\Update\" + IO.Path.GetFileName(words(2))
        Try
            Process.Start(installerPath)
        Catch ex As Exception
            MsgBox("Error executing file. Please try re-opening the update manager or executing the file manually from the Update folder of this installation.", MsgBoxStyle.Critical)
            MsgBox(ex.ToString)
            MsgBox(words(2))
            MsgBox(installerPath)
        End Try
        ' The catch above does not return, so this form and MainWindow close whether or not the
        ' installer started.
        UpdateCheck_progressbar.Value = 10
        Me.Close()
        Me.Dispose()
        MainWindow.Close()
        MainWindow.Dispose()
    End Sub

    Private Sub UpdateManager_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.icon
    End Sub
End Class
End Namespace
