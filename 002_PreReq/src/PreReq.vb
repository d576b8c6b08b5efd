' Prepares first-run configuration when the form loads: it makes sure a folder exists under the
' local application data directory, writes User.xml and Repo.xml into its Config subfolder, then
' closes the form. The load handler calls createUser and then createRepo in that order. Each opens
' its own XmlTextWriter, writes a Root element, and passes the open writer to a private node
' builder that emits one child element of fixed values. The builders rely on Root already being
' open and close only the element they start.
Imports System.Xml
Imports System.IO
Imports Microsoft.VisualBasic
Public Class PreReq

    Private Sub PreReq_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' The bar counts the two config files; each step that succeeds moves it up by one.
        ProgressBar1.Minimum = 0
        ProgressBar1.Maximum = 2
        ProgressBar1.Value = 0

        ' A failure here is only reported, because createUser and createRepo create the Config
        ' subfolder themselves and loading continues.
        Try
            If Not (IO.Directory.Exists(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\WSI\")) Then
                IO.Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\WSI\")
            End If
        Catch ex As Exception
            MsgBox("Failed to create WSI directory in \Appdata\Local")
        End Try

        Try
            createUser()
            ProgressBar1.Value = 1
            Label2.Text = "Creating Default User Config..."
        Catch ex As Exception
            ' Without user data the application stops entirely via End, whereas a repo failure
            ' below only shows a message and the form still closes.
            MsgBox("Creation of User Data Failed!")
            End
        End Try

        Try
            createRepo()
            ProgressBar1.Value = 2
            Label2.Text = "Creating Default Repo Config..."
        Catch ex As Exception
            MsgBox("Creation of Repo Data Failed!")
        End Try

        Label2.Text = "Complete!"
        Me.Close()

    End Sub

    Public Sub createUser()
        If Not (IO.Directory.Exists(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\WSI\Config\")) Then
            IO.Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\WSI\Config\")
        End If

        Dim Downloads As String
        Dim FilePath As String = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\WSI\Config\User.xml"
        ' Building the writer from a file path creates User.xml or overwrites an existing one, so
        ' each run replaces earlier settings with these defaults.
        Dim writer As New XmlTextWriter(FilePath, System.Text.Encoding.UTF8)

        Downloads = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\WELVOLIA Downloads\"
        ' True marks the XML declaration as standalone.
        writer.WriteStartDocument(True)
        writer.Formatting = Formatting.Indented
        writer.Indentation = 2

        writer.WriteStartElement("Root")
        ' The integers 5 and 1 become the strings "5" and "1" because the parameters are String;
        ' the Downloads folder is only recorded here, not created.
        createNodeUser(5, 1, Downloads, writer)
        writer.WriteEndElement()

        writer.WriteEndDocument()
        writer.Close()
    End Sub

    Public Sub createRepo()
        If Not (IO.Directory.Exists(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\WSI\Config\")) Then
            IO.Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\WSI\Config\")
        End If

        Dim FilePath As String = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\WSI\Config\Repo.xml"
        Dim writer As New XmlTextWriter(FilePath, System.Text.Encoding.UTF8)
        writer.WriteStartDocument(True)
        writer.Formatting = Formatting.Indented
        writer.Indentation = 2

        writer.WriteStartElement("Root")
        ' Every connection value, including the port as text, is a literal written verbatim into
        ' Repo.xml.
        createNodeRepo("Main-Repo", "welvolia.repo-host.example", "3306", "welvolia_basic", "<repo-password>", "welvolia_welvolia", writer)
        writer.WriteEndElement()

        writer.WriteEndDocument()
        writer.Close()
    End Sub

    Private Sub createNodeUser(ByVal Build As String, ByVal Autoup As String, Downloads As String, ByVal writer As XmlTextWriter)
        writer.WriteStartElement("UserConfig")
        writer.WriteStartElement("Build")
        writer.WriteString(Build)
        writer.WriteEndElement()

        writer.WriteStartElement("AutoUpdate")
        writer.WriteString(Autoup)
        writer.WriteEndElement()

        writer.WriteStartElement("Downloads")
        writer.WriteString(Downloads)
        writer.WriteEndElement()
        ' This closes UserConfig and leaves Root for createUser to close.
        writer.WriteEndElement()
    End Sub

    Private Sub createNodeRepo(ByVal Name As String, ByVal Host As String, ByVal Port As String, ByVal User As String, ByVal Password As String, ByVal Database As String, ByVal writer As XmlTextWriter)
        ' Children follow argument order: RepoName, RepoServer, RepoPort, RepoUser, RepoPass,
        ' RepoDatabase.
        writer.WriteStartElement("RepoConfig")
        writer.WriteStartElement("RepoName")
        writer.WriteString(Name)
        writer.WriteEndElement()
        writer.WriteStartElement("RepoServer")
        writer.WriteString(Host)
        writer.WriteEndElement()
        writer.WriteStartElement("RepoPort")
        writer.WriteString(Port)
        writer.WriteEndElement()
        writer.WriteStartElement("RepoUser")
        writer.WriteString(User)
        writer.WriteEndElement()
        writer.WriteStartElement("RepoPass")
        writer.WriteString(Password)
        writer.WriteEndElement()
        writer.WriteStartElement("RepoDatabase")
        writer.WriteString(Database)
        writer.WriteEndElement()
        ' Closes RepoConfig only; createRepo closes Root afterwards.
        writer.WriteEndElement()
    End Sub

End Class
