' Lets the user set two per-user settings stored in User.xml under the local application data
' folder: whether updates run automatically, and the folder for downloaded installers. Each change
' is written through ReadXML as soon as it is made, so Save and Cancel only close the dialog with
' a result. Load sets the checkbox from the file and creates the folder dialog, which the timer
' then fills with the stored or default path.
Namespace WinSoftApp
Public Class PreferencesDialog

    Private downloads_fbd As FolderBrowserDialog

    Private Sub PreferencesDialog_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.Resources.icon
        Dim UserConfFile As String = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\WSI\Config\User.xml"
        
        'Check if automatic updating is enabled
        If ReadXML.Read(UserConfFile, "UserConfig", "AutoUpdate") = "1" Then
            AutoUpdateCheckbox.Checked = True
        Else
            AutoUpdateCheckbox.Checked = False
        End If
        ' Created once per dialog, so its selection lasts across Browse clicks and the timer can
        ' seed it.
        downloads_fbd = New FolderBrowserDialog
    End Sub


    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles SAVE_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub


    Private Sub AutoUpdateCheckbox_Click(sender As Object, e As EventArgs) Handles AutoUpdateCheckbox.Click

        Dim UserConfFile As String = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\WSI\Config\User.xml"

        ' The new value is the opposite of what is stored, not the Checked state, so the box and
        ' the file agree only because Load set the box from this same key.
        If ReadXML.Read(UserConfFile, "UserConfig", "AutoUpdate") = "1" Then
            ReadXML.Modify(UserConfFile, "UserConfig", "AutoUpdate", "0")
        Else
            ReadXML.Modify(UserConfFile, "UserConfig", "AutoUpdate", "1")
        End If
    End Sub

    Private Sub Browse_Click(sender As Object, e As EventArgs) Handles Browse.Click
        downloads_fbd.Description = "Select where you want to place downloaded program installers."
        Dim storedPath As String = downloads_fbd.SelectedPath
        downloads_fbd.ShowDialog()
        ' A chosen folder is written at once; Cancel leaves the selection, and so User.xml, as it was.
        If downloads_fbd.SelectedPath <> storedPath Then FolderBrowserDialog1_HelpRequest(sender, e)
    End Sub

    Private Sub FolderBrowserDialog1_HelpRequest(sender As Object, e As EventArgs) Handles FolderBrowserDialog1.HelpRequest
        fbd_textbox.Text = downloads_fbd.SelectedPath
        ReadXML.Modify(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\WSI\Config\User.xml", "UserConfig", "Downloads", downloads_fbd.SelectedPath)
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Only an empty selection is refilled, so a folder chosen through Browse survives later
        ' ticks; a stored Downloads value wins, otherwise Documents\WSI Downloads is shown but not
        ' saved.
        If downloads_fbd.SelectedPath = "" Then
            If ReadXML.Read(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\WSI\Config\User.xml", "UserConfig", "Downloads") = "" Then
                downloads_fbd.SelectedPath = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\WSI Downloads"
            Else
                downloads_fbd.SelectedPath = ReadXML.Read(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\WSI\Config\User.xml", "UserConfig", "Downloads")
            End If
        End If
        fbd_textbox.Text = downloads_fbd.SelectedPath
    End Sub
End Class
End Namespace
