/*
 * Acts as the startup MDI host window: when it loads, it reads command-line arguments and an
 * optional ApplicationSetting.xml into static fields of TPITRMod1, then calls
 * TPITRMod1.MakeConnection. It then picks one child form from the assessment year and the form
 * code and shows it inside itself. Order matters: arguments and settings are read first, the
 * connection is made next, and only then is a child form opened. The form's own menu is built but
 * kept hidden, and a docked top panel carries a crimson message label. The parsed values are
 * handed to the rest of the program only through TPITRMod1's shared fields.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Syncfusion.Pdf.Security;
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    [DesignerGenerated()]
    public class frmMain : Form
    {
        /// <summary>
        /// Container disposed together with the form in Dispose when it is not null.
        /// </summary>
        private IContainer components;

        /// <summary>
        /// Backing field for the main menu strip, which InitializeComponent sets up but keeps
        /// invisible.
        /// </summary>
        [AccessedThroughProperty("mnuMain")]
        private MenuStrip _mnuMain;

        /// <summary>
        /// Backing field for the "Form" drop-down, which holds all eight ITR entries and is itself
        /// hidden.
        /// </summary>
        [AccessedThroughProperty("FormToolStripMenuItem")]
        private ToolStripMenuItem _FormToolStripMenuItem;

        /// <summary>
        /// Backing field for the first of the ITR entries in the "Form" drop-down; the ITR fields
        /// that follow differ only in their captions.
        /// </summary>
        [AccessedThroughProperty("mnuITR1")]
        private ToolStripMenuItem _mnuITR1;

        [AccessedThroughProperty("ITR2ToolStripMenuItem")]
        private ToolStripMenuItem _ITR2ToolStripMenuItem;

        [AccessedThroughProperty("ITR3ToolStripMenuItem")]
        private ToolStripMenuItem _ITR3ToolStripMenuItem;

        [AccessedThroughProperty("ITR4ToolStripMenuItem")]
        private ToolStripMenuItem _ITR4ToolStripMenuItem;

        [AccessedThroughProperty("ITR4sToolStripMenuItem")]
        private ToolStripMenuItem _ITR4sToolStripMenuItem;

        [AccessedThroughProperty("ITR5ToolStripMenuItem")]
        private ToolStripMenuItem _ITR5ToolStripMenuItem;

        [AccessedThroughProperty("ITR6ToolStripMenuItem")]
        private ToolStripMenuItem _ITR6ToolStripMenuItem;

        [AccessedThroughProperty("ITR7ToolStripMenuItem")]
        private ToolStripMenuItem _ITR7ToolStripMenuItem;

        /// <summary>
        /// Backing field for the panel docked to the top of the form, which holds lblMessage.
        /// </summary>
        [AccessedThroughProperty("Panel1")]
        private Panel _Panel1;

        /// <summary>
        /// Backing field for the bold crimson message label; it auto-sizes to its text and starts
        /// with zero width because it has no text yet.
        /// </summary>
        [AccessedThroughProperty("lblMessage")]
        private Label _lblMessage;

        /// <summary>
        /// The Load handler is attached here, so all startup routing runs when the form is first
        /// shown, after InitializeComponent has built the controls.
        /// </summary>
        public frmMain()
        {
            Load += new EventHandler(frmMain_Load);
            InitializeComponent();
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            // The try/finally makes base.Dispose run even if disposing the components container
            // throws.
            try
            {
                // Components are released only on an explicit Dispose (disposing true), not during
                // finalization, when managed objects may already be gone.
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

        /// <summary>
        /// Builds and lays out the controls, with layout suspended while properties are set and
        /// resumed at the end. IsMdiContainer is set to true here, which frmMain_Load relies on
        /// when it assigns this form as MdiParent. The window opens maximized.
        /// </summary>
        [System.Diagnostics.DebuggerStepThrough()]
        private void InitializeComponent()
        {
            ComponentResourceManager resources = new ComponentResourceManager(typeof(frmMain));
            mnuMain = new MenuStrip();
            FormToolStripMenuItem = new ToolStripMenuItem();
            mnuITR1 = new ToolStripMenuItem();
            ITR2ToolStripMenuItem = new ToolStripMenuItem();
            ITR3ToolStripMenuItem = new ToolStripMenuItem();
            ITR4ToolStripMenuItem = new ToolStripMenuItem();
            ITR4sToolStripMenuItem = new ToolStripMenuItem();
            ITR5ToolStripMenuItem = new ToolStripMenuItem();
            ITR6ToolStripMenuItem = new ToolStripMenuItem();
            ITR7ToolStripMenuItem = new ToolStripMenuItem();
            Panel1 = new Panel();
            lblMessage = new Label();
            mnuMain.SuspendLayout();
            Panel1.SuspendLayout();
            this.SuspendLayout();
            // 
            // mnuMain
            // 
            mnuMain.ImageScalingSize = new Size(20, 20);
            mnuMain.Items.AddRange(new ToolStripItem[] { FormToolStripMenuItem });
            mnuMain.Location = new Point(0, 0);
            mnuMain.Name = "mnuMain";
            mnuMain.Size = new Size(1387, 28);
            mnuMain.TabIndex = 1;
            mnuMain.Text = "MenuStrip1";
            mnuMain.Visible = false;
            // 
            // FormToolStripMenuItem
            // 
            FormToolStripMenuItem.DropDownItems.AddRange(new ToolStripItem[] { mnuITR1, ITR2ToolStripMenuItem, ITR3ToolStripMenuItem, ITR4ToolStripMenuItem, ITR4sToolStripMenuItem, ITR5ToolStripMenuItem, ITR6ToolStripMenuItem, ITR7ToolStripMenuItem });
            FormToolStripMenuItem.Name = "FormToolStripMenuItem";
            FormToolStripMenuItem.Size = new Size(57, 24);
            FormToolStripMenuItem.Text = "Form";
            FormToolStripMenuItem.Visible = false;
            // 
            // mnuITR1
            // 
            mnuITR1.Name = "mnuITR1";
            mnuITR1.Size = new Size(133, 26);
            mnuITR1.Text = "ITR-1";
            // 
            // ITR2ToolStripMenuItem
            // 
            ITR2ToolStripMenuItem.Name = "ITR2ToolStripMenuItem";
            ITR2ToolStripMenuItem.Size = new Size(133, 26);
            ITR2ToolStripMenuItem.Text = "ITR-2";
            // 
            // ITR3ToolStripMenuItem
            // 
            ITR3ToolStripMenuItem.Name = "ITR3ToolStripMenuItem";
            ITR3ToolStripMenuItem.Size = new Size(133, 26);
            ITR3ToolStripMenuItem.Text = "ITR-3";
            // 
            // ITR4ToolStripMenuItem
            // 
            ITR4ToolStripMenuItem.Name = "ITR4ToolStripMenuItem";
            ITR4ToolStripMenuItem.Size = new Size(133, 26);
            ITR4ToolStripMenuItem.Text = "ITR-4";
            // 
            // ITR4sToolStripMenuItem
            // 
            ITR4sToolStripMenuItem.Name = "ITR4sToolStripMenuItem";
            ITR4sToolStripMenuItem.Size = new Size(133, 26);
            ITR4sToolStripMenuItem.Text = "ITR-4s";
            // 
            // ITR5ToolStripMenuItem
            // 
            ITR5ToolStripMenuItem.Name = "ITR5ToolStripMenuItem";
            ITR5ToolStripMenuItem.Size = new Size(133, 26);
            ITR5ToolStripMenuItem.Text = "ITR-5";
            // 
            // ITR6ToolStripMenuItem
            // 
            ITR6ToolStripMenuItem.Name = "ITR6ToolStripMenuItem";
            ITR6ToolStripMenuItem.Size = new Size(133, 26);
            ITR6ToolStripMenuItem.Text = "ITR-6";
            // 
            // ITR7ToolStripMenuItem
            // 
            ITR7ToolStripMenuItem.Name = "ITR7ToolStripMenuItem";
            ITR7ToolStripMenuItem.Size = new Size(133, 26);
            ITR7ToolStripMenuItem.Text = "ITR-7";
            // 
            // Panel1
            // 
            Panel1.BackColor = SystemColors.Control;
            Panel1.Controls.Add(lblMessage);
            Panel1.Dock = DockStyle.Top;
            Panel1.Location = new Point(0, 0);
            Panel1.Margin = new Padding(4);
            Panel1.Name = "Panel1";
            Panel1.Size = new Size(1397, 27);
            Panel1.TabIndex = 3;
            // 
            // lblMessage
            // 
            lblMessage.AutoSize = true;
            lblMessage.Font = new Font("Arial", 9f, FontStyle.Bold, GraphicsUnit.Point, (byte)0);
            lblMessage.ForeColor = Color.Crimson;
            lblMessage.Location = new Point(8, 5);
            lblMessage.Margin = new Padding(4, 0, 4, 0);
            lblMessage.Name = "lblMessage";
            lblMessage.Size = new Size(0, 18);
            lblMessage.TabIndex = 0;
            // 
            // frmMain
            // 
            this.AutoScaleDimensions = new SizeF(8f, 16f);
            this.AutoScaleMode = AutoScaleMode.Font;
            this.ClientSize = new Size(1397, 912);
            this.Controls.Add(Panel1);
            this.Controls.Add(mnuMain);
            this.Icon = (Icon)resources.GetObject("$this.Icon");
            this.IsMdiContainer = true;
            this.MainMenuStrip = mnuMain;
            this.Margin = new Padding(4);
            this.Name = "frmMain";
            this.WindowState = FormWindowState.Maximized;
            mnuMain.ResumeLayout(false);
            mnuMain.PerformLayout();
            Panel1.ResumeLayout(false);
            Panel1.PerformLayout();
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        /// <summary>
        /// Each control is reached through an internal virtual property over its backing field.
        /// InitializeComponent assigns all of them through these setters.
        /// </summary>
        internal virtual MenuStrip mnuMain
        {
            get
            {
                return _mnuMain;
            }

            // MethodImplOptions.Synchronized on an instance setter takes a lock on this form for
            // the duration of the assignment.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _mnuMain = value;
            }
        }

        /// <summary>
        /// Property over the hidden "Form" drop-down that parents the ITR menu entries.
        /// </summary>
        internal virtual ToolStripMenuItem FormToolStripMenuItem
        {
            get
            {
                return _FormToolStripMenuItem;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _FormToolStripMenuItem = value;
            }
        }

        /// <summary>
        /// Property over the first ITR menu entry; the other ITR properties below follow the same
        /// get/set pattern.
        /// </summary>
        internal virtual ToolStripMenuItem mnuITR1
        {
            get
            {
                return _mnuITR1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _mnuITR1 = value;
            }
        }

        internal virtual ToolStripMenuItem ITR2ToolStripMenuItem
        {
            get
            {
                return _ITR2ToolStripMenuItem;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _ITR2ToolStripMenuItem = value;
            }
        }

        internal virtual ToolStripMenuItem ITR3ToolStripMenuItem
        {
            get
            {
                return _ITR3ToolStripMenuItem;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _ITR3ToolStripMenuItem = value;
            }
        }

        internal virtual ToolStripMenuItem ITR4ToolStripMenuItem
        {
            get
            {
                return _ITR4ToolStripMenuItem;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _ITR4ToolStripMenuItem = value;
            }
        }

        internal virtual ToolStripMenuItem ITR4sToolStripMenuItem
        {
            get
            {
                return _ITR4sToolStripMenuItem;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _ITR4sToolStripMenuItem = value;
            }
        }

        internal virtual ToolStripMenuItem ITR5ToolStripMenuItem
        {
            get
            {
                return _ITR5ToolStripMenuItem;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _ITR5ToolStripMenuItem = value;
            }
        }

        internal virtual ToolStripMenuItem ITR6ToolStripMenuItem
        {
            get
            {
                return _ITR6ToolStripMenuItem;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _ITR6ToolStripMenuItem = value;
            }
        }

        internal virtual ToolStripMenuItem ITR7ToolStripMenuItem
        {
            get
            {
                return _ITR7ToolStripMenuItem;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _ITR7ToolStripMenuItem = value;
            }
        }

        /// <summary>
        /// Property over the top docked panel; its width matches the form's client width set in
        /// InitializeComponent.
        /// </summary>
        internal virtual Panel Panel1
        {
            get
            {
                return _Panel1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Panel1 = value;
            }
        }

        /// <summary>
        /// Property over the message label inside Panel1, used by frmMain_Load to set the label's
        /// starting position.
        /// </summary>
        internal virtual Label lblMessage
        {
            get
            {
                return _lblMessage;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _lblMessage = value;
            }
        }
        /// <summary>
        /// NoInlining and NoOptimization keep this method from being inlined and stop the JIT from
        /// optimizing it.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
        private void frmMain_Load(object sender, EventArgs e)
        {
            // Sets the label's left edge to the form's full width, which places it at or beyond
            // the right edge of the panel that contains it.
            lblMessage.Left = this.Width;
            // Element 0 is the program path, so the user arguments start at index 1: [1]
            // assessment year, [2] assessee number, [3] form code, [4] licence type. The code
            // indexes [4] directly, so fewer than five elements throws IndexOutOfRangeException.
            string[] CommandLine = System.Environment.GetCommandLineArgs();
            TPITRMod1.strAY = CommandLine[1].ToString();
            // Conversions.ToInteger throws InvalidCastException when the argument is not numeric
            // text.
            TPITRMod1.intAssesseeNo = Conversions.ToInteger(CommandLine[2].ToString());
            // The licence type is stored upper-cased, so later comparisons see one casing only.
            TPITRMod1.LicenseType = Strings.UCase(CommandLine[4].ToString());
            // Six or more elements means at least a fifth user argument is present. Only its
            // presence turns on import mode; its value is never read.
            if (System.Linq.Enumerable.Count(CommandLine) >= 6)
            {
                TPITRMod1.blnImportITR = true;
            }

            string x = Strings.Left(TPITRMod1.strAY, 4);
            double Years = System.Convert.ToDouble(x) - 1;
            TPITRMod1.strFY = Years + "-" + Strings.Right(x, 2);

            // FileSystem.Dir returns an empty string when the file is missing, so settings are
            // read from the XML only if it exists next to the executable.
            if (Operators.CompareString(FileSystem.Dir(Application.StartupPath + @"\ApplicationSetting.xml", FileAttribute.Normal), "", false) != 0)
            {
                string currentfolder = Application.StartupPath + @"\ApplicationSetting.xml";
                TPITRMod1.dsApplicationSetting.ReadXml(currentfolder);
            }

            // For checking connection string is encrypted or not
            if (TPITRMod1.dsApplicationSetting.Tables[0].Select("KeyName ='DbType'").Length > 0 && Operators.ConditionalCompareObjectEqual(TPITRMod1.dsApplicationSetting.Tables[0].Select("KeyName ='DbType'")[0]["KeyValue"], "MySQL", false))
            {
                // Reached only when a DbType row exists and its first match equals "MySQL" under a
                // case-sensitive binary compare. MySQL mode also turns on saving to the database.
                TPITRMod1.blnIsMySql = true;
                TPITRMod1.blnSaveinDB = true;
            }
            // For a non-MySQL database, the SQLConnectionString value is used exactly as stored,
            // with no decryption step. If several rows share a key, only the first one returned by
            // Select is used.
            if (TPITRMod1.blnIsMySql == false)
            {
                if (TPITRMod1.dsApplicationSetting.Tables[0].Select("KeyName ='SQLConnectionString'").Length > 0)
                    TPITRMod1.strRegConnectionString = Conversions.ToString(TPITRMod1.dsApplicationSetting.Tables[0].Select("KeyName ='SQLConnectionString'")[0]["KeyValue"]);
            }
            else if (TPITRMod1.dsApplicationSetting.Tables[0].Select("KeyName ='MYSQLConnectionString'").Length > 0)
            {
                TPITRMod1.strRegConnectionString = Conversions.ToString(TPITRMod1.dsApplicationSetting.Tables[0].Select("KeyName ='MYSQLConnectionString'")[0]["KeyValue"]);
                // A MySQL connection string that already contains "BRITEREX" in any case is used
                // as stored. Any other value is passed through DecryptString first.
                if (!Strings.UCase(TPITRMod1.strRegConnectionString).Contains("BRITEREX"))
                {
                    TPITRMod1.strRegConnectionString = TPITRMod1.DecryptString(TPITRMod1.strRegConnectionString);
                }
            }
            // If the server-name key is absent, strSQLServerName becomes an empty string rather
            // than keeping an earlier value.
            if (TPITRMod1.dsApplicationSetting.Tables[0].Select("KeyName ='SQlServerName'").Length > 0)
                TPITRMod1.strSQLServerName = Conversions.ToString(TPITRMod1.dsApplicationSetting.Tables[0].Select("KeyName ='SQlServerName'")[0]["KeyValue"]);
            else
                TPITRMod1.strSQLServerName = "";

            // Conversion.Val reads the leading numeric part of the value and yields 0 when there
            // is none. Math.Round then rounds half to even, for example "2.5" gives 2 and "3.5"
            // gives 4. The checked cast throws OverflowException for values outside the int range.
            // A missing key gives 0.
            if (TPITRMod1.dsApplicationSetting.Tables[0].Select("KeyName ='InstallationType'").Length > 0)
                TPITRMod1.intInstallationType = checked((int)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(TPITRMod1.dsApplicationSetting.Tables[0].Select("KeyName ='InstallationType'")[0]["KeyValue"]))));
            else
                TPITRMod1.intInstallationType = 0;

            // Same parsing as InstallationType: leading number, rounded half to even, 0 when the
            // key is absent.
            if (TPITRMod1.dsApplicationSetting.Tables[0].Select("KeyName ='AuthenticationMode'").Length > 0)
                TPITRMod1.intAuthenticationMode = checked((int)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(TPITRMod1.dsApplicationSetting.Tables[0].Select("KeyName ='AuthenticationMode'")[0]["KeyValue"]))));
            else
                TPITRMod1.intAuthenticationMode = 0;
            // A missing UserName key leaves an empty user ID.
            if (TPITRMod1.dsApplicationSetting.Tables[0].Select("KeyName ='UserName'").Length > 0)
                TPITRMod1.strUserID = Conversions.ToString(TPITRMod1.dsApplicationSetting.Tables[0].Select("KeyName ='UserName'")[0]["KeyValue"]);
            else
                TPITRMod1.strUserID = "";

            // This assignment has no else branch, so when the Password key is absent strPassword
            // keeps whatever value it already held.
            if (TPITRMod1.dsApplicationSetting.Tables[0].Select("KeyName ='Password'").Length > 0)
                TPITRMod1.strPassword = Conversions.ToString(TPITRMod1.dsApplicationSetting.Tables[0].Select("KeyName ='Password'")[0]["KeyValue"]);

            if (TPITRMod1.dsApplicationSetting.Tables[0].Select("KeyName ='ServerPCName'").Length > 0)
                Conversions.ToString(TPITRMod1.dsApplicationSetting.Tables[0].Select("KeyName ='ServerPCName'")[0]["KeyValue"]);
            else
                Strings.UCase(SystemInformation.ComputerName);
            // Runs after every connection-related field above has been assigned, including the
            // MySQL flag and the possibly decrypted connection string.
            TPITRMod1.MakeConnection();
            // CompareString with binary compare orders the strings character by character. Because
            // years share the "YYYY-YY" form, "2026-27" and any later year take this branch, while
            // "2025-26" falls through to the next one. A year before "2024-25" matches no branch,
            // so no child form opens.
            if (Operators.CompareString(TPITRMod1.strAY, "2026-27", false) >= 0)
            {
                // Every year branch assigns this same pair of values to strSWID and strSWIDDemo.
                TPITRMod1.strSWID = "SW20000264";
                TPITRMod1.strSWIDDemo = "SW10012223";

                // The form code is matched exactly and case-sensitively. An unmatched code opens
                // nothing. This branch has no "U" codes, so "ITR1U" with year 2026-27 shows no
                // form.
                switch (CommandLine[3].ToString())
                {
                    case "ITR-1":
                        {
                            // MdiParent is set before Show so that the default form instance opens
                            // inside this MDI container rather than as a separate top-level
                            // window.
                            My.MyProject.Forms.frmITR1_26.MdiParent = this;
                            My.MyProject.Forms.frmITR1_26.Show();
                            break;
                        }

                    case "ITR-2":
                        {
                            My.MyProject.Forms.frmITR2_26.MdiParent = this;
                            My.MyProject.Forms.frmITR2_26.Show();
                            break;
                        }

                    case "ITR-3":
                        {
                            My.MyProject.Forms.frmITR3_26.MdiParent = this;
                            My.MyProject.Forms.frmITR3_26.Show();
                            break;
                        }


                    case "ITR-4":
                        {
                            My.MyProject.Forms.frmITR4_26.MdiParent = this;
                            My.MyProject.Forms.frmITR4_26.Show();
                            break;
                        }

                    case "ITR-5":
                        {
                            My.MyProject.Forms.frmITR5_26.MdiParent = this;
                            My.MyProject.Forms.frmITR5_26.Show();
                            break;
                        }

                    case "ITR-6":
                        {
                            My.MyProject.Forms.frmITR6_26.MdiParent = this;
                            My.MyProject.Forms.frmITR6_26.Show();
                            break;
                        }

                    case "ITR-7":
                        {
                            My.MyProject.Forms.frmITR7_26.MdiParent = this;
                            My.MyProject.Forms.frmITR7_26.Show();
                            break;
                        }
                }
            }
            else
            {
                // Covers exactly "2025-26" up to, but not including, "2026-27". The outer else has
                // already excluded later years.
                if (Operators.CompareString(TPITRMod1.strAY, "2025-26", false) >= 0)
                {
                    TPITRMod1.strSWID = "SW20000264";
                    TPITRMod1.strSWIDDemo = "SW10012223";

                    // In this year the plain form codes use a hyphen, such as "ITR-1", while the
                    // "U" variants have none, such as "ITR1U". Each code maps to its own form
                    // class.
                    switch (CommandLine[3].ToString())
                    {
                        case "ITR-1":
                            {
                                My.MyProject.Forms.frmITR1_25.MdiParent = this;
                                My.MyProject.Forms.frmITR1_25.Show();
                                break;
                            }

                        // The "U" code opens a separate form class of its own, not a mode of the
                        // plain ITR-1 form.
                        case "ITR1U":
                            {
                                My.MyProject.Forms.frmITR1U_25.MdiParent = this;
                                My.MyProject.Forms.frmITR1U_25.Show();
                                break;
                            }

                        case "ITR-2":
                            {
                                My.MyProject.Forms.frmITR2_25.MdiParent = this;
                                My.MyProject.Forms.frmITR2_25.Show();
                                break;
                            }

                        case "ITR2U":
                            {
                                My.MyProject.Forms.frmITR2U_25.MdiParent = this;
                                My.MyProject.Forms.frmITR2U_25.Show();
                                break;
                            }

                        case "ITR-3":
                            {
                                My.MyProject.Forms.frmITR3_25.MdiParent = this;
                                My.MyProject.Forms.frmITR3_25.Show();
                                break;
                            }

                        case "ITR3U":
                            {
                                My.MyProject.Forms.frmITR3U_25.MdiParent = this;
                                My.MyProject.Forms.frmITR3U_25.Show();
                                break;
                            }

                        case "ITR-4":
                            {
                                My.MyProject.Forms.frmITR4_25.MdiParent = this;
                                My.MyProject.Forms.frmITR4_25.Show();
                                break;
                            }

                        case "ITR4U":
                            {
                                My.MyProject.Forms.frmITR4U_25.MdiParent = this;
                                My.MyProject.Forms.frmITR4U_25.Show();
                                break;
                            }

                        case "ITR-5":
                            {
                                My.MyProject.Forms.frmITR5_25.MdiParent = this;
                                My.MyProject.Forms.frmITR5_25.Show();
                                break;
                            }

                        case "ITR5U":
                            {
                                My.MyProject.Forms.frmITR5U_25.MdiParent = this;
                                My.MyProject.Forms.frmITR5U_25.Show();
                                break;
                            }

                        case "ITR-6":
                            {
                                My.MyProject.Forms.frmITR6_25.MdiParent = this;
                                My.MyProject.Forms.frmITR6_25.Show();
                                break;
                            }

                        case "ITR6U":
                            {
                                My.MyProject.Forms.frmITR6U_25.MdiParent = this;
                                My.MyProject.Forms.frmITR6U_25.Show();
                                break;
                            }

                        case "ITR-7":
                            {
                                My.MyProject.Forms.frmITR7_25.MdiParent = this;
                                My.MyProject.Forms.frmITR7_25.Show();
                                break;
                            }

                        case "ITR7U":
                            {
                                My.MyProject.Forms.frmITR7U_25.MdiParent = this;
                                My.MyProject.Forms.frmITR7U_25.Show();
                                break;
                            }
                    }
                }
                else
                {
                    // Covers "2024-25" up to, but not including, "2025-26". Years below "2024-25"
                    // skip this if too, and nothing is shown.
                    if (Operators.CompareString(TPITRMod1.strAY, "2024-25", false) >= 0)
                    {
                        TPITRMod1.strSWID = "SW20000264";
                        TPITRMod1.strSWIDDemo = "SW10012223";

                        // Accepts the same set of fourteen form codes as the 2025-26 branch,
                        // mapped to that year's form classes.
                        switch (CommandLine[3].ToString())
                        {
                            case "ITR-1":
                                {
                                    My.MyProject.Forms.frmITR1_24.MdiParent = this;
                                    My.MyProject.Forms.frmITR1_24.Show();
                                    break;
                                }

                            case "ITR1U":
                                {
                                    My.MyProject.Forms.frmITR1U_24.MdiParent = this;
                                    My.MyProject.Forms.frmITR1U_24.Show();
                                    break;
                                }

                            case "ITR-2":
                                {
                                    My.MyProject.Forms.frmITR2_24.MdiParent = this;
                                    My.MyProject.Forms.frmITR2_24.Show();
                                    break;
                                }

                            case "ITR2U":
                                {
                                    My.MyProject.Forms.frmITR2U_24.MdiParent = this;
                                    My.MyProject.Forms.frmITR2U_24.Show();
                                    break;
                                }

                            case "ITR-3":
                                {
                                    My.MyProject.Forms.frmITR3_24.MdiParent = this;
                                    My.MyProject.Forms.frmITR3_24.Show();
                                    break;
                                }

                            case "ITR3U":
                                {
                                    My.MyProject.Forms.frmITR3U_24.MdiParent = this;
                                    My.MyProject.Forms.frmITR3U_24.Show();
                                    break;
                                }

                            case "ITR-4":
                                {
                                    My.MyProject.Forms.frmITR4_24.MdiParent = this;
                                    My.MyProject.Forms.frmITR4_24.Show();
                                    break;
                                }

                            case "ITR4U":
                                {
                                    My.MyProject.Forms.frmITR4U_24.MdiParent = this;
                                    My.MyProject.Forms.frmITR4U_24.Show();
                                    break;
                                }

                            case "ITR-5":
                                {
                                    My.MyProject.Forms.frmITR5_24.MdiParent = this;
                                    My.MyProject.Forms.frmITR5_24.Show();
                                    break;
                                }

                            case "ITR5U":
                                {
                                    My.MyProject.Forms.frmITR5U_24.MdiParent = this;
                                    My.MyProject.Forms.frmITR5U_24.Show();
                                    break;
                                }

                            case "ITR-6":
                                {
                                    My.MyProject.Forms.frmITR6_24.MdiParent = this;
                                    My.MyProject.Forms.frmITR6_24.Show();
                                    break;
                                }

                            case "ITR6U":
                                {
                                    My.MyProject.Forms.frmITR6U_24.MdiParent = this;
                                    My.MyProject.Forms.frmITR6U_24.Show();
                                    break;
                                }

                            case "ITR-7":
                                {
                                    My.MyProject.Forms.frmITR7_24.MdiParent = this;
                                    My.MyProject.Forms.frmITR7_24.Show();
                                    break;
                                }

                            case "ITR7U":
                                {
                                    My.MyProject.Forms.frmITR7U_24.MdiParent = this;
                                    My.MyProject.Forms.frmITR7U_24.Show();
                                    break;
                                }
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Reads the shared-folder path from the ITOptions table and stores it in TPITRMod1.DBPath.
        /// </summary>
        private void GetSharedFolderPath()
        {
            // The query is first placed in the shared strsql field and then passed to
            // Connect.Getsqlvalue, so strsql keeps holding this query after the call.
            TPITRMod1.strsql = "Select KeyValue from ITOptions WHERE KeyName='SharedFolder'";
            // Passes null as the second argument to Connect.Getsqlvalue and stores its result as
            // the database path.
            TPITRMod1.DBPath = Connect.Getsqlvalue(TPITRMod1.strsql, null);
        }
    }
}
