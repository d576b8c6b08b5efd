Namespace WinSoftApp
Public Class ConfigTest

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim ConfigLocation As String = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\WSI\Config\User.xml"
        ' If User.xml is missing, Read returns an empty string and the label shows nothing.
        Dim Name As String = ReadXML.Read(ConfigLocation, "UserConfig", "Name")
        Label1.Text = Name
    End Sub
End Class
End Namespace
