Imports MySql.Data.MySqlClient

Namespace WinSoftApp
Module MySQLManager
    Private da As MySqlDataAdapter
    Private conn As MySqlConnection
    Dim sql As String
    Dim sql2 As String
    Dim sqlfinal As String
    Public InternetConnection As Boolean = True
    Public ServerDown As Boolean = False
    ''' <summary>
    ''' Repository settings come from Repo.xml under the user's local application data folder; the
    ''' five values below are read once when the module is first used, and Connect and LoadData
    ''' never re-read the file.
    ''' </summary>
    Private file As String = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) + "\WSI\Config\Repo.xml"
    Private Port As String = ReadXML.Read(file, "RepoConfig", "RepoPort")
    Public Host As String = ReadXML.Read(file, "RepoConfig", "RepoServer")
    Private User As String = ReadXML.Read(file, "RepoConfig", "RepoUser")
    Private Password As String = ReadXML.Read(file, "RepoConfig", "RepoPass")
    Private DB As String = ReadXML.Read(file, "RepoConfig", "RepoDatabase")
    Dim LastQuery = Nothing
    ''' <summary>
    ''' Shared connection opened by Connect; LoadData builds and closes its own separate connection
    ''' instead.
    ''' </summary>
    Public con As New MySqlConnection
    Dim bsource As New BindingSource
    Dim ds As System.Data.DataSet = Nothing

    ''' <summary>
    ''' Returns True once the shared connection opens, showing the linked database icon; a
    ''' MySqlException reports the server as down through InternetChecks, shows the error icon and
    ''' returns False, and other exception types propagate to the caller.
    ''' </summary>
    Public Function Connect() As Boolean
        Try
            con.ConnectionString = "Data Source=" + Host + ";Port=" + Port + ";Database=" + DB + ";Uid=" + User + ";Pwd=" + Password + ";"
            con.Open()
            MainWindow.DBimage.Image = My.Resources.database_link
            Return True
        Catch myerror As MySqlException
            InternetChecks.ServerDown()
            MainWindow.DBimage.Image = My.Resources.database_error
        End Try
        Return False
    End Function
    Public Sub LoadData(ByVal query As String, ByVal cat As String)
        Dim connectionString As String = "Data Source=" + Host + ";Port=" + Port + ";Database=" + DB + ";Uid=" + User + ";Pwd=" + Password + ";"
        conn = New MySqlConnection(connectionString)
        Dim querysearch As String = "%" + query + "%"
        If query = "" Then
            sql = "SELECT * FROM software"
        Else
            sql = "SELECT * FROM software WHERE Softwaretitle LIKE @query"
        End If

        If cat = "" Then
            sql2 = ""
        ElseIf query = "" And Not cat = "" Then
            sql2 = " WHERE Category=@cat"
        Else
            sql2 = " AND Category=@cat"
        End If
        sqlfinal = sql + sql2
        da = New MySqlDataAdapter(sqlfinal, conn)
        da.SelectCommand.Parameters.AddWithValue("@query", querysearch)
        ' Both parameters are bound on every call, even when the chosen SQL uses only one or
        ' neither.
        da.SelectCommand.Parameters.AddWithValue("@cat", cat)
        conn.Open()
        ds = New System.Data.DataSet()
        Dim commandBuilder As MySqlCommandBuilder = New MySqlCommandBuilder(da)
        ' If Fill fails, the exception text is shown and the grid keeps its previous data; Finally
        ' closes the connection on both paths.
        Try
            da.Fill(ds, "software")
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return
        Finally
            conn.Close()
        End Try
        bsource.DataSource = ds.Tables("software")
        MainWindow.DataGridView1.DataSource = bsource
        ' These indexes assume at least seven columns in a fixed order; only columns 1 to 3 stay
        ' visible.
        MainWindow.DataGridView1.Columns(0).Visible = False
        MainWindow.DataGridView1.Columns(4).Visible = False
        MainWindow.DataGridView1.Columns(5).Visible = False
        MainWindow.DataGridView1.Columns(6).Visible = False
        MainWindow.DataGridView1.Columns(1).Width = 420
        MainWindow.DataGridView1.Columns(2).Width = 50
        MainWindow.DataGridView1.Columns(3).Width = 200
        MainWindow.DataGridView1.Columns(1).HeaderText = "Title"
        MainWindow.DataGridView1.Columns(2).HeaderText = "Version"
        MainWindow.DataGridView1.Columns(3).HeaderText = "Publisher"
    End Sub
End Module
End Namespace
