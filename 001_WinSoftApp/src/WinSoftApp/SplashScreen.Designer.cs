using System.Diagnostics;
using Microsoft.VisualBasic.CompilerServices;
using System.Runtime.CompilerServices;

namespace WinSoftApp
{
    [DesignerGenerated()]
    public sealed partial class SplashScreen : System.Windows.Forms.Form
    {

        // Form overrides dispose to clean up the component list.
        [DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            try
            {
                if (disposing && components != null)
                {
                    components.Dispose();
                }
            }
            finally
            {
                base.Dispose(disposing);
            }
        }

        // Required by the Windows Form Designer
        private System.ComponentModel.IContainer components;
        private System.Windows.Forms.Label _ApplicationTitle;

        internal System.Windows.Forms.Label ApplicationTitle
        {
            get
            {
                return _ApplicationTitle;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _ApplicationTitle = value;
            }
        }

        private System.Windows.Forms.Label _Version;

        internal System.Windows.Forms.Label Version
        {
            get
            {
                return _Version;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Version = value;
            }
        }

        private System.Windows.Forms.TableLayoutPanel _MainLayoutPanel;

        internal System.Windows.Forms.TableLayoutPanel MainLayoutPanel
        {
            get
            {
                return _MainLayoutPanel;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _MainLayoutPanel = value;
            }
        }

        private System.Windows.Forms.TableLayoutPanel _DetailsLayoutPanel;

        internal System.Windows.Forms.TableLayoutPanel DetailsLayoutPanel
        {
            get
            {
                return _DetailsLayoutPanel;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _DetailsLayoutPanel = value;
            }
        }


        //Required by the Windows Form Designer
        //NOTE: The following procedure is required by the Windows Form Designer
        //It can be modified using the Windows Form Designer.  
        //Do not modify it using the code editor.
        [DebuggerStepThrough()]
        private void InitializeComponent()
        {
            MainLayoutPanel = new System.Windows.Forms.TableLayoutPanel();
            Version = new System.Windows.Forms.Label();
            DetailsLayoutPanel = new System.Windows.Forms.TableLayoutPanel();
            ApplicationTitle = new System.Windows.Forms.Label();
            MainLayoutPanel.SuspendLayout();
            DetailsLayoutPanel.SuspendLayout();
            SuspendLayout();
            // 
            // MainLayoutPanel
            // 
            MainLayoutPanel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch;
            MainLayoutPanel.ColumnCount = 2;
            MainLayoutPanel.ColumnStyles.Add(new System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 243f));
            MainLayoutPanel.ColumnStyles.Add(new System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100f));
            MainLayoutPanel.Controls.Add(Version, 0, 1);
            MainLayoutPanel.Controls.Add(DetailsLayoutPanel, 1, 1);
            MainLayoutPanel.Dock = System.Windows.Forms.DockStyle.Fill;
            MainLayoutPanel.ForeColor = System.Drawing.SystemColors.ControlText;
            MainLayoutPanel.Location = new System.Drawing.Point(0, 0);
            MainLayoutPanel.Name = "MainLayoutPanel";
            MainLayoutPanel.RowStyles.Add(new System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 218f));
            MainLayoutPanel.RowStyles.Add(new System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 38f));
            MainLayoutPanel.Size = new System.Drawing.Size(496, 303);
            MainLayoutPanel.TabIndex = 0;
            // 
            // Version
            // 
            Version.Anchor = System.Windows.Forms.AnchorStyles.None;
            Version.BackColor = System.Drawing.Color.Transparent;
            Version.Font = new System.Drawing.Font("Microsoft Sans Serif", 9f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, (byte)0);
            Version.ForeColor = System.Drawing.SystemColors.ControlText;
            Version.Location = new System.Drawing.Point(3, 250);
            Version.Name = "Version";
            Version.Size = new System.Drawing.Size(237, 20);
            Version.TabIndex = 1;
            Version.Text = "Version {0}.{1:00}";
            // 
            // DetailsLayoutPanel
            // 
            DetailsLayoutPanel.Anchor = System.Windows.Forms.AnchorStyles.None;
            DetailsLayoutPanel.BackColor = System.Drawing.Color.Transparent;
            DetailsLayoutPanel.ColumnCount = 1;
            DetailsLayoutPanel.ColumnStyles.Add(new System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 142f));
            DetailsLayoutPanel.ColumnStyles.Add(new System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 142f));
            DetailsLayoutPanel.Controls.Add(ApplicationTitle, 0, 0);
            DetailsLayoutPanel.Location = new System.Drawing.Point(246, 221);
            DetailsLayoutPanel.Name = "DetailsLayoutPanel";
            DetailsLayoutPanel.RowStyles.Add(new System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33f));
            DetailsLayoutPanel.RowStyles.Add(new System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33f));
            DetailsLayoutPanel.Size = new System.Drawing.Size(247, 79);
            DetailsLayoutPanel.TabIndex = 1;
            // 
            // ApplicationTitle
            // 
            ApplicationTitle.Anchor = System.Windows.Forms.AnchorStyles.None;
            ApplicationTitle.BackColor = System.Drawing.Color.Transparent;
            ApplicationTitle.Font = new System.Drawing.Font("Microsoft Sans Serif", 18f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, (byte)0);
            ApplicationTitle.ForeColor = System.Drawing.SystemColors.ControlText;
            ApplicationTitle.Location = new System.Drawing.Point(3, 0);
            ApplicationTitle.Name = "ApplicationTitle";
            ApplicationTitle.Size = new System.Drawing.Size(241, 79);
            ApplicationTitle.TabIndex = 0;
            ApplicationTitle.Text = "Application Title";
            ApplicationTitle.TextAlign = System.Drawing.ContentAlignment.BottomLeft;
            // 
            // SplashScreen
            // 
            AutoScaleDimensions = new System.Drawing.SizeF(6f, 13f);
            AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            ClientSize = new System.Drawing.Size(496, 303);
            ControlBox = false;
            Controls.Add(MainLayoutPanel);
            FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            MaximizeBox = false;
            MinimizeBox = false;
            Name = "SplashScreen";
            StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            TopMost = true;
            MainLayoutPanel.ResumeLayout(false);
            DetailsLayoutPanel.ResumeLayout(false);
            ResumeLayout(false);
        }
    }
}
