Imports System.IO

Namespace WinSoftApp
Public Class AutoUpdate_Download
    ''' <summary>
    ''' Downloads version.txt only when no copy exists yet, so later calls reuse the cached file.
    ''' GetFile names the saved file after the last segment of the URL, so Update_URL must end in
    ''' version.txt for the read below to find it.
    ''' </summary>
    Public Function GetLatestVersion()
        'Get the Update File to see the lover updates
        If Not File.Exists(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\WSI\Update\Auto\version.txt") Then
            GetFile(My.Resources.Update_URL, Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\WSI\Update\Auto\")
        End If
        Dim Line As String


        'Load up version.txt to get the download link and other crap.

        'Read Version.txt
        Using LoadText As New StreamReader(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\WSI\Update\Auto\version.txt") ' version.txt has one line:
            Line = LoadText.ReadLine() ' Line = "1330,Link to download,Name of File.exe"
        End Using

        'Declare again
        Dim Parts() As String = Line.Split(",")
        ' The first comma-separated field is the build number, for example "1330" from
        ' "1330,link,Setup.exe". It is returned as a string.
        Return Parts(0)
    End Function
    Private Sub AutoUpdate_Download_load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Icon = My.Resources.icon
        textlabel.Text = "You are running Build " & My.Resources.Build_Version & " whilst the newest currently available verison is Build " & GetLatestVersion(0)
        ' Calling this here also ensures version.txt exists before Download_Click reads it.
        Dim LatestVersion As String = GetLatestVersion()
        textlabel.Text = "You are running Build " & My.Resources.Build_Version & " whilst the newest currently available verison is Build " & LatestVersion

        Dim ChangeConfig_User As String = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\WSI\Config\User.xml"
        ' The checkbox mirrors the stored flag: "1" ticks it. Any other value, or an empty string
        ' when User.xml is missing, leaves it unticked.
        If ReadXML.Read(ChangeConfig_User, "UserConfig", "AutoUpdate") = "1" Then
            Updates_enable_checkbox.Checked = True
        Else
            Updates_enable_checkbox.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' This runs on Click and flips the saved flag based on its stored value, not on the checkbox
    ''' state. The two stay matched because Load set the checkbox from the same value.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles Updates_enable_checkbox.Click
        Dim ChangeConfig_User As String = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\WSI\Config\User.xml"
        If ReadXML.Read(ChangeConfig_User, "UserConfig", "AutoUpdate") = "1" Then
            ReadXML.Modify(ChangeConfig_User, "UserConfig", "AutoUpdate", "0")
        Else
            ReadXML.Modify(ChangeConfig_User, "UserConfig", "AutoUpdate", "1")
        End If

    End Sub

    Private Sub Download_Click(sender As Object, e As EventArgs) Handles Download.Click
        ' This reads the version.txt cached under Update\Auto, which Load has already ensured is
        ' present.
        Dim Line As String
        'Read Version.txt
        Using LoadText As New StreamReader(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\WSI\Update\Auto\version.txt") ' version.txt has one line:
            Line = LoadText.ReadLine() ' Line = "1330,Link to download,Name of File.exe"
        End Using

        'Declare again
        Dim Parts() As String = Line.Split(",")
        'Parts(0) = "1330"
        'Parts(1) = "link to download"
        'Parts(2) = "Name of File.exe"
        If GetFile(Parts(1), Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\WSI\Update\") <> 0 Then Return
        Try
            ' Path.GetFileName keeps only the name from the third field. That name must equal the
            ' last segment of the download link, because that is the name GetFile saved the file
            ' under.
            Process.Start(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\WSI\Update\" & Path.GetFileName(Parts(2)))
        Catch ex As Exception
            MsgBox("Error: Unable to execute file. Please visit support for more information.")

        End Try
    End Sub

    Private Sub CloseForm_Click(sender As Object, e As EventArgs) Handles CloseForm.Click
        Me.Close()
        ' Dispose releases the form's resources straight after closing it.
        Me.Dispose()
    End Sub

End Class
End Namespace
