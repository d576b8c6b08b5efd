using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic.FileIO;
using System.Drawing;
using System.IO;
using System.Windows.Forms;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Threading;





namespace WinSoftApp
{
    public partial class SplashScreen
    {

        public SplashScreen()
        {
            // The handler is attached before InitializeComponent, so it is in place before the
            // form can load.
            Load += SplashScreen1_Load;
            InitializeComponent();
        }

        [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
        private void SplashScreen1_Load(object sender, System.EventArgs e)
        {
            Icon = My.Resources.Resources.icon;
            // Set up the dialog text at runtime according to the application's assembly information.  

            if ((My.MyProject.Application.Info.Title ?? "") != (""))
            {
                // If the application title is set, use that.
                ApplicationTitle.Text = My.MyProject.Application.Info.Title;
            }
            else
            {
                // If the application title is missing, use the application name, without the extension.
                ApplicationTitle.Text = System.IO.Path.GetFileNameWithoutExtension(My.MyProject.Application.Info.AssemblyName);
            }
            Version.Text = "Version: " + System.Convert.ToString(My.MyProject.Application.Info.Version.Major) +".".ToString() + System.Convert.ToString(My.MyProject.Application.Info.Version.Minor) +".".ToString()  +  System.Convert.ToString(My.MyProject.Application.Info.Version.Build) +" (Build ".ToString() +  System.Convert.ToString(My.MyProject.Application.Info.Version.Revision) +")";
            try
            {
                if (!Directory.Exists(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) + "\\WSI"))
                {
                    // Runs only while the WSI folder under local application data is missing. The
                    // splash does not wait for the installer to finish (wait is false).
                    Interaction.Shell(Environment.CurrentDirectory + "\\WSI PreReq Installer.exe", AppWinStyle.NormalFocus, false, -1);
                }
            }
            catch (Exception ex)
            {
                Interaction.MsgBox(ex.ToString(), MsgBoxStyle.OkOnly, null);
                
            }

            // The update check runs off the UI thread so the splash stays responsive. Its message
            // boxes and dialog therefore open from this thread, not from the form's.
            Thread updateThread = new Thread(Autoupdate_check);
            updateThread.Start();
        }

        public void Autoupdate_check()
        {
            //Auto Update at Startup

            string zFileVersion;
            
            try
            {
                // If the ping throws, the check stops after telling the user and nothing is
                // downloaded.
                My.MyProject.Computer.Network.Ping("update-server.example");
            }
            catch (Exception)
            {
                Interaction.MsgBox("Unable to coneect to server. It may be having difficulties or your internet connection may be having problems.", MsgBoxStyle.OkOnly, null);
                
                return;
            }

            // Retrieve version file
            {
                // The download goes into WSI\Update\Auto under local application data, and the
                // reader below expects version.txt in that same folder.
                DownloadClass.GetFile(My.Resources.Resources.Update_URL, Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) + "\\WSI\\Update\\Auto\\");

                // check if new version is present
                using (var srReadVersionNumber = new StreamReader(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) + "\\WSI\\Update\\Auto\\version.txt"))
                {
                    zFileVersion = srReadVersionNumber.ReadLine();
                }
                
                string[] zVersionNumber = zFileVersion.Split(',');
                // Only the first comma-separated field of the first line of version.txt is
                // compared, as a whole number, against the Build_Version resource. If that line is
                // empty or the field is not numeric, the conversion throws on this background
                // thread.
                if (Conversions.ToInteger(zVersionNumber[0]) > Conversions.ToDouble(My.Resources.Resources.Build_Version))
                {
                    var win = new AutoUpdate_Download();
                    win.ShowDialog();
                }
            }
        }
        
    }
}
