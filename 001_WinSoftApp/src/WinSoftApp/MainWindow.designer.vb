Namespace WinSoftApp
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainWindow
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainWindow))
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ConnectionProgressBar = New System.Windows.Forms.ToolStripProgressBar()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PreferencesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UpgradeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.UpdateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DownloadsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenDownloadsFolderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GetHelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutPageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreditsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Search_Label = New System.Windows.Forms.Label()
        Me.Search_Go = New System.Windows.Forms.Button()
        Me.Search_textbox = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.DescriptionLoading = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.MySqlDecimalBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.WindowsBarContext = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Btn_download = New System.Windows.Forms.Button()
        Me.Btn_Report = New System.Windows.Forms.Button()
        Me.ConnectImage = New System.Windows.Forms.PictureBox()
        Me.SearchRefresh = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cat_All = New System.Windows.Forms.Button()
        Me.cat_Utilities = New System.Windows.Forms.Button()
        Me.Cat_Games = New System.Windows.Forms.Button()
        Me.cat_Sound = New System.Windows.Forms.Button()
        Me.cat_Security = New System.Windows.Forms.Button()
        Me.cat_Graphics = New System.Windows.Forms.Button()
        Me.cat_Office = New System.Windows.Forms.Button()
        Me.DBimage = New System.Windows.Forms.PictureBox()
        Me.AdPictureBox = New System.Windows.Forms.PictureBox()
        Me.adbox = New System.Windows.Forms.GroupBox()
        Me.StatusStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.DescriptionLoading.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MySqlDecimalBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WindowsBarContext.SuspendLayout()
        CType(Me.ConnectImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DBimage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AdPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.adbox.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.AutoSize = False
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ConnectionProgressBar})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 498)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(854, 24)
        Me.StatusStrip1.TabIndex = 0
        Me.StatusStrip1.Text = "m"
        '
        'ConnectionProgressBar
        '
        Me.ConnectionProgressBar.Name = "ConnectionProgressBar"
        Me.ConnectionProgressBar.Size = New System.Drawing.Size(100, 18)
        Me.ConnectionProgressBar.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.DownloadsToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(854, 24)
        Me.MenuStrip1.TabIndex = 4
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PreferencesToolStripMenuItem, Me.UpgradeToolStripMenuItem, Me.ToolStripMenuItem1, Me.UpdateToolStripMenuItem, Me.ToolStripSeparator1, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'PreferencesToolStripMenuItem
        '
        Me.PreferencesToolStripMenuItem.Image = CType(resources.GetObject("PreferencesToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PreferencesToolStripMenuItem.Name = "PreferencesToolStripMenuItem"
        Me.PreferencesToolStripMenuItem.Size = New System.Drawing.Size(144, 22)
        Me.PreferencesToolStripMenuItem.Text = "Preferences..."
        '
        'UpgradeToolStripMenuItem
        '
        Me.UpgradeToolStripMenuItem.Image = My.Resources.Resources.basket
        Me.UpgradeToolStripMenuItem.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.UpgradeToolStripMenuItem.Name = "UpgradeToolStripMenuItem"
        Me.UpgradeToolStripMenuItem.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UpgradeToolStripMenuItem.Size = New System.Drawing.Size(144, 22)
        Me.UpgradeToolStripMenuItem.Text = "Upgrade..."
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(141, 6)
        '
        'UpdateToolStripMenuItem
        '
        Me.UpdateToolStripMenuItem.Image = CType(resources.GetObject("UpdateToolStripMenuItem.Image"), System.Drawing.Image)
        Me.UpdateToolStripMenuItem.Name = "UpdateToolStripMenuItem"
        Me.UpdateToolStripMenuItem.Size = New System.Drawing.Size(144, 22)
        Me.UpdateToolStripMenuItem.Text = "Update"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(141, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Image = My.Resources.Resources.door_open
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(144, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'DownloadsToolStripMenuItem
        '
        Me.DownloadsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenDownloadsFolderToolStripMenuItem})
        Me.DownloadsToolStripMenuItem.Name = "DownloadsToolStripMenuItem"
        Me.DownloadsToolStripMenuItem.Size = New System.Drawing.Size(78, 20)
        Me.DownloadsToolStripMenuItem.Text = "Downloads"
        '
        'OpenDownloadsFolderToolStripMenuItem
        '
        Me.OpenDownloadsFolderToolStripMenuItem.Image = CType(resources.GetObject("OpenDownloadsFolderToolStripMenuItem.Image"), System.Drawing.Image)
        Me.OpenDownloadsFolderToolStripMenuItem.Name = "OpenDownloadsFolderToolStripMenuItem"
        Me.OpenDownloadsFolderToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.OpenDownloadsFolderToolStripMenuItem.Text = "Open Downloads Folder"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GetHelpToolStripMenuItem, Me.AboutPageToolStripMenuItem, Me.CreditsToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'GetHelpToolStripMenuItem
        '
        Me.GetHelpToolStripMenuItem.Image = CType(resources.GetObject("GetHelpToolStripMenuItem.Image"), System.Drawing.Image)
        Me.GetHelpToolStripMenuItem.Name = "GetHelpToolStripMenuItem"
        Me.GetHelpToolStripMenuItem.Size = New System.Drawing.Size(129, 22)
        Me.GetHelpToolStripMenuItem.Text = "Get Help..."
        '
        'AboutPageToolStripMenuItem
        '
        Me.AboutPageToolStripMenuItem.Image = CType(resources.GetObject("AboutPageToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AboutPageToolStripMenuItem.Name = "AboutPageToolStripMenuItem"
        Me.AboutPageToolStripMenuItem.Size = New System.Drawing.Size(129, 22)
        Me.AboutPageToolStripMenuItem.Text = "About"
        '
        'CreditsToolStripMenuItem
        '
        Me.CreditsToolStripMenuItem.Image = My.Resources.Resources.group_link
        Me.CreditsToolStripMenuItem.Name = "CreditsToolStripMenuItem"
        Me.CreditsToolStripMenuItem.Size = New System.Drawing.Size(129, 22)
        Me.CreditsToolStripMenuItem.Text = "Credits"
        '
        'Search_Label
        '
        Me.Search_Label.AutoSize = True
        Me.Search_Label.Location = New System.Drawing.Point(542, 30)
        Me.Search_Label.Name = "Search_Label"
        Me.Search_Label.Size = New System.Drawing.Size(44, 13)
        Me.Search_Label.TabIndex = 11
        Me.Search_Label.Text = "Search:"
        '
        'Search_Go
        '
        Me.Search_Go.Location = New System.Drawing.Point(794, 24)
        Me.Search_Go.Name = "Search_Go"
        Me.Search_Go.Size = New System.Drawing.Size(39, 24)
        Me.Search_Go.TabIndex = 10
        Me.Search_Go.Text = "Go"
        Me.Search_Go.UseVisualStyleBackColor = True
        '
        'Search_textbox
        '
        Me.Search_textbox.Location = New System.Drawing.Point(592, 27)
        Me.Search_textbox.Name = "Search_textbox"
        Me.Search_textbox.Size = New System.Drawing.Size(196, 20)
        Me.Search_textbox.TabIndex = 9
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(-85, 63)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(52, 13)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Software:"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.DescriptionLoading)
        Me.Panel1.Location = New System.Drawing.Point(12, 328)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(680, 90)
        Me.Panel1.TabIndex = 12
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(18, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(39, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Label2"
        '
        'DescriptionLoading
        '
        Me.DescriptionLoading.Controls.Add(Me.PictureBox1)
        Me.DescriptionLoading.Controls.Add(Me.Label4)
        Me.DescriptionLoading.Location = New System.Drawing.Point(321, 14)
        Me.DescriptionLoading.Name = "DescriptionLoading"
        Me.DescriptionLoading.Size = New System.Drawing.Size(83, 68)
        Me.DescriptionLoading.TabIndex = 4
        Me.DescriptionLoading.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(25, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(34, 35)
        Me.PictureBox1.TabIndex = 2
        Me.PictureBox1.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(2, 42)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Loading Data..."
        '
        'MySqlDecimalBindingSource
        '
        Me.MySqlDecimalBindingSource.DataSource = GetType(MySql.Data.Types.MySqlDecimal)
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToResizeColumns = False
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.BackgroundColor = System.Drawing.SystemColors.ButtonFace
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.ActiveBorder
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView1.GridColor = System.Drawing.SystemColors.ControlDarkDark
        Me.DataGridView1.Location = New System.Drawing.Point(161, 53)
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DataGridView1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DataGridView1.ShowCellErrors = False
        Me.DataGridView1.ShowCellToolTips = False
        Me.DataGridView1.ShowEditingIcon = False
        Me.DataGridView1.Size = New System.Drawing.Size(671, 269)
        Me.DataGridView1.TabIndex = 17
        '
        'WindowsBarContext
        '
        Me.WindowsBarContext.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenToolStripMenuItem, Me.ExitToolStripMenuItem1})
        Me.WindowsBarContext.Name = "WindowsBarContext"
        Me.WindowsBarContext.Size = New System.Drawing.Size(127, 48)
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.Size = New System.Drawing.Size(126, 22)
        Me.OpenToolStripMenuItem.Text = "Open WSI"
        '
        'ExitToolStripMenuItem1
        '
        Me.ExitToolStripMenuItem1.Name = "ExitToolStripMenuItem1"
        Me.ExitToolStripMenuItem1.Size = New System.Drawing.Size(126, 22)
        Me.ExitToolStripMenuItem1.Text = "Exit"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1
        '
        'Btn_download
        '
        Me.Btn_download.Location = New System.Drawing.Point(713, 338)
        Me.Btn_download.Name = "Btn_download"
        Me.Btn_download.Size = New System.Drawing.Size(119, 23)
        Me.Btn_download.TabIndex = 18
        Me.Btn_download.Text = "Download"
        Me.Btn_download.UseVisualStyleBackColor = True
        '
        'Btn_Report
        '
        Me.Btn_Report.Enabled = False
        Me.Btn_Report.Location = New System.Drawing.Point(713, 374)
        Me.Btn_Report.Name = "Btn_Report"
        Me.Btn_Report.Size = New System.Drawing.Size(119, 23)
        Me.Btn_Report.TabIndex = 19
        Me.Btn_Report.Text = "Report"
        Me.Btn_Report.UseVisualStyleBackColor = True
        '
        'ConnectImage
        '
        Me.ConnectImage.Image = My.Resources.Resources.world_delete
        Me.ConnectImage.Location = New System.Drawing.Point(823, 500)
        Me.ConnectImage.Name = "ConnectImage"
        Me.ConnectImage.Size = New System.Drawing.Size(19, 22)
        Me.ConnectImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.ConnectImage.TabIndex = 20
        Me.ConnectImage.TabStop = False
        '
        'SearchRefresh
        '
        Me.SearchRefresh.Interval = 1
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cat_All)
        Me.GroupBox1.Controls.Add(Me.cat_Utilities)
        Me.GroupBox1.Controls.Add(Me.Cat_Games)
        Me.GroupBox1.Controls.Add(Me.cat_Sound)
        Me.GroupBox1.Controls.Add(Me.cat_Security)
        Me.GroupBox1.Controls.Add(Me.cat_Graphics)
        Me.GroupBox1.Controls.Add(Me.cat_Office)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox1.Location = New System.Drawing.Point(12, 47)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(143, 275)
        Me.GroupBox1.TabIndex = 21
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Categories"
        '
        'cat_All
        '
        Me.cat_All.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.cat_All.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cat_All.Image = My.Resources.Resources.world_go
        Me.cat_All.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cat_All.Location = New System.Drawing.Point(6, 19)
        Me.cat_All.Name = "cat_All"
        Me.cat_All.Size = New System.Drawing.Size(131, 29)
        Me.cat_All.TabIndex = 28
        Me.cat_All.Text = "All"
        Me.cat_All.UseVisualStyleBackColor = True
        '
        'cat_Utilities
        '
        Me.cat_Utilities.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.cat_Utilities.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cat_Utilities.Image = My.Resources.Resources.wrench
        Me.cat_Utilities.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cat_Utilities.Location = New System.Drawing.Point(6, 159)
        Me.cat_Utilities.Name = "cat_Utilities"
        Me.cat_Utilities.Size = New System.Drawing.Size(131, 29)
        Me.cat_Utilities.TabIndex = 27
        Me.cat_Utilities.Text = "Utilities"
        Me.cat_Utilities.UseVisualStyleBackColor = True
        '
        'Cat_Games
        '
        Me.Cat_Games.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.Cat_Games.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cat_Games.Image = My.Resources.Resources.controller
        Me.Cat_Games.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Cat_Games.Location = New System.Drawing.Point(6, 89)
        Me.Cat_Games.Name = "Cat_Games"
        Me.Cat_Games.Size = New System.Drawing.Size(131, 29)
        Me.Cat_Games.TabIndex = 26
        Me.Cat_Games.Text = "Games"
        Me.Cat_Games.UseVisualStyleBackColor = True
        '
        'cat_Sound
        '
        Me.cat_Sound.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.cat_Sound.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cat_Sound.Image = My.Resources.Resources.music
        Me.cat_Sound.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cat_Sound.Location = New System.Drawing.Point(6, 229)
        Me.cat_Sound.Name = "cat_Sound"
        Me.cat_Sound.Size = New System.Drawing.Size(131, 29)
        Me.cat_Sound.TabIndex = 25
        Me.cat_Sound.Text = "Sound"
        Me.cat_Sound.UseVisualStyleBackColor = True
        '
        'cat_Security
        '
        Me.cat_Security.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.cat_Security.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cat_Security.Image = My.Resources.Resources.lock
        Me.cat_Security.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cat_Security.Location = New System.Drawing.Point(6, 124)
        Me.cat_Security.Name = "cat_Security"
        Me.cat_Security.Size = New System.Drawing.Size(131, 29)
        Me.cat_Security.TabIndex = 24
        Me.cat_Security.Text = "Security"
        Me.cat_Security.UseVisualStyleBackColor = True
        '
        'cat_Graphics
        '
        Me.cat_Graphics.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.cat_Graphics.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cat_Graphics.Image = My.Resources.Resources.palette
        Me.cat_Graphics.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cat_Graphics.Location = New System.Drawing.Point(6, 194)
        Me.cat_Graphics.Name = "cat_Graphics"
        Me.cat_Graphics.Size = New System.Drawing.Size(131, 29)
        Me.cat_Graphics.TabIndex = 23
        Me.cat_Graphics.Text = "Graphics"
        Me.cat_Graphics.UseVisualStyleBackColor = True
        '
        'cat_Office
        '
        Me.cat_Office.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.cat_Office.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cat_Office.Image = My.Resources.Resources.pencil
        Me.cat_Office.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cat_Office.Location = New System.Drawing.Point(6, 54)
        Me.cat_Office.Name = "cat_Office"
        Me.cat_Office.Size = New System.Drawing.Size(131, 29)
        Me.cat_Office.TabIndex = 22
        Me.cat_Office.Text = "Office"
        Me.cat_Office.UseVisualStyleBackColor = True
        '
        'DBimage
        '
        Me.DBimage.Image = My.Resources.Resources.database_error
        Me.DBimage.Location = New System.Drawing.Point(798, 500)
        Me.DBimage.Name = "DBimage"
        Me.DBimage.Size = New System.Drawing.Size(19, 22)
        Me.DBimage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.DBimage.TabIndex = 22
        Me.DBimage.TabStop = False
        '
        'AdPictureBox
        '
        Me.AdPictureBox.Location = New System.Drawing.Point(6, 19)
        Me.AdPictureBox.Name = "AdPictureBox"
        Me.AdPictureBox.Size = New System.Drawing.Size(808, 49)
        Me.AdPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.AdPictureBox.TabIndex = 23
        Me.AdPictureBox.TabStop = False
        '
        'adbox
        '
        Me.adbox.Controls.Add(Me.AdPictureBox)
        Me.adbox.Location = New System.Drawing.Point(12, 421)
        Me.adbox.Name = "adbox"
        Me.adbox.Size = New System.Drawing.Size(820, 74)
        Me.adbox.TabIndex = 24
        Me.adbox.TabStop = False
        Me.adbox.Text = "Ad: (Upgrade to remove these!)"
        '
        'MainWindow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(854, 522)
        Me.Controls.Add(Me.adbox)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Btn_Report)
        Me.Controls.Add(Me.DBimage)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.Btn_download)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.ConnectImage)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Search_Label)
        Me.Controls.Add(Me.Search_Go)
        Me.Controls.Add(Me.Search_textbox)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximumSize = New System.Drawing.Size(870, 560)
        Me.MinimumSize = New System.Drawing.Size(870, 560)
        Me.Name = "MainWindow"
        Me.Text = "Windows Software Installer"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.DescriptionLoading.ResumeLayout(False)
        Me.DescriptionLoading.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MySqlDecimalBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WindowsBarContext.ResumeLayout(False)
        CType(Me.ConnectImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.DBimage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AdPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.adbox.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ConnectionProgressBar As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PreferencesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DownloadsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Search_Label As System.Windows.Forms.Label
    Friend WithEvents Search_Go As System.Windows.Forms.Button
    Friend WithEvents Search_textbox As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents DescriptionLoading As System.Windows.Forms.Panel
    Friend WithEvents UpdateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GetHelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutPageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents MySqlDecimalBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents WindowsBarContext As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents OpenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenDownloadsFolderToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Btn_download As System.Windows.Forms.Button
    Friend WithEvents Btn_Report As System.Windows.Forms.Button
    Friend WithEvents ConnectImage As System.Windows.Forms.PictureBox
    Friend WithEvents SearchRefresh As System.Windows.Forms.Timer
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cat_Utilities As System.Windows.Forms.Button
    Friend WithEvents Cat_Games As System.Windows.Forms.Button
    Friend WithEvents cat_Sound As System.Windows.Forms.Button
    Friend WithEvents cat_Security As System.Windows.Forms.Button
    Friend WithEvents cat_Graphics As System.Windows.Forms.Button
    Friend WithEvents cat_Office As System.Windows.Forms.Button
    Friend WithEvents cat_All As System.Windows.Forms.Button
    Friend WithEvents DBimage As System.Windows.Forms.PictureBox
    Friend WithEvents CreditsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AdPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents UpgradeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents adbox As System.Windows.Forms.GroupBox

End Class
End Namespace
