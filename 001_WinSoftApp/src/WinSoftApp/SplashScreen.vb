Imports System.IO
Imports System.Threading

Namespace WinSoftApp
Public NotInheritable Class SplashScreen

    ' Handles MyBase.Load is attached in the constructor before InitializeComponent, so it is in
    ' place before the form can load.
    Private Sub SplashScreen1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.icon
        ' Set up the dialog text at runtime according to the application's assembly information.

        If My.Application.Info.Title <> "" Then
            ' If the application title is set, use that.
            ApplicationTitle.Text = My.Application.Info.Title
        Else
            ' If the application title is missing, use the application name, without the extension.
            ApplicationTitle.Text = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
        Version.Text = "Version: " & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build & " (Build " & My.Application.Info.Version.Revision & ")"
        Try
            If Not Directory.Exists(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\WSI") Then
                ' Runs only while the WSI folder under local application data is missing. The
                ' splash does not wait for the installer to finish (wait is false).
                Shell(Environment.CurrentDirectory & "\WSI PreReq Installer.exe", AppWinStyle.NormalFocus, False, -1)
            End If
        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try

        ' The update check runs off the UI thread so the splash stays responsive. Its message
        ' boxes and dialog therefore open from this thread, not from the form's.
        ' It runs unless User.xml stores AutoUpdate 0; a first start, before User.xml exists, runs it.
        If ReadXML.Read(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\WSI\Config\User.xml", "UserConfig", "AutoUpdate") <> "0" Then
            Dim updateThread As New Thread(AddressOf Autoupdate_check)
            updateThread.Start()
        End If
    End Sub

    Public Sub Autoupdate_check()
        'Auto Update at Startup

        Dim versionLine As String

        Try
            ' If the ping throws or goes unanswered, the check stops after telling the user and
            ' nothing is downloaded.
            If Not My.Computer.Network.Ping("update-server.example") Then Throw New Net.NetworkInformation.PingException("update-server.example")
        Catch ex As Exception
            MsgBox("Unable to coneect to server. It may be having difficulties or your internet connection may be having problems.")
            Return
        End Try

        ' Retrieve version file
        ' The download goes into WSI\Update\Auto under local application data, and the
        ' reader below expects version.txt in that same folder. A failed download (already told)
        ' ends the check.
        If DownloadClass.GetFile(My.Resources.Update_URL, Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\WSI\Update\Auto\") <> 0 Then Return

        ' check if new version is present
        Using srReadVersionNumber As New StreamReader(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\WSI\Update\Auto\version.txt")
            versionLine = srReadVersionNumber.ReadLine()
        End Using

        Dim versionFields() As String = versionLine.Split(","c)
        ' Only the first comma-separated field of the first line of version.txt is
        ' compared, as a whole number, against the Build_Version resource. If that line is
        ' empty or the field is not numeric, the conversion throws on this background
        ' thread.
        If CInt(versionFields(0)) > CDbl(My.Resources.Build_Version) Then
            Dim win As New AutoUpdate_Download()
            win.ShowDialog()
        End If
    End Sub

End Class
End Namespace
