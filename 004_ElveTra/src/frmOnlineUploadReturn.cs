/*
 * Drives an online income-tax return upload from a WinForms dialog. On load, the form fills the
 * login box from the AssesseeInfo row for TPITRMod1.intAssesseeNo and preselects the year from
 * TPITRMod1.strAY. The user then picks the filing type, audit answer, ITR type and a .json file.
 * btnupload_Click checks those inputs in a fixed order, then steps a DriverforAutomation created
 * for "Chrome" through login, the dashboard and one of three page paths chosen by the filing type
 * text. lblJson.Text holds the chosen file path; while it still reads its placeholder, it marks
 * that no file has been picked.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    /// <summary>
    /// Dialog that gathers login and filing choices and then automates the portal pages, with
    /// control handlers bound through the property setters further down.
    /// </summary>
    [global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public class frmOnlineUploadReturn : System.Windows.Forms.Form
    {
        /// <summary>
        /// The shown InitializeComponent never assigns this, so it stays null and Dispose skips
        /// disposing it.
        /// </summary>
        private System.ComponentModel.IContainer components;

        Boolean blnR;

        public frmOnlineUploadReturn()
        {
            // Load fires only when the form is shown, after InitializeComponent below has created
            // every control the handler reads.
            Load += frmOnlineUploadReturn_Load;
            blnR = false;
            // Assigning the control properties here runs their setters, which is what subscribes
            // the Click, CheckedChanged and LinkClicked handlers.
            InitializeComponent();
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            try
            {
                // Only an explicit dispose releases the container; the finally block still lets
                // the base form clean up if that throws.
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
        /// Some values set here matter to the handlers. lblJson starts hidden with the text
        /// "lblJsonPath", which btnupload_Click treats as "no file chosen". RdoOffline starts
        /// checked but hidden, along with RdoOnline and Label2. The cboFilingType item strings must
        /// match the literals btnupload_Click compares against.
        /// </summary>
        [System.Diagnostics.DebuggerStepThrough()]
        void InitializeComponent()
        {
            ComponentResourceManager resources = new ComponentResourceManager(typeof(frmOnlineUploadReturn));
            Panel1 = new System.Windows.Forms.Panel();
            lblChromeDriver = new System.Windows.Forms.LinkLabel();
            btnclose = new System.Windows.Forms.Button();
            GroupBox2 = new System.Windows.Forms.GroupBox();
            Label7 = new System.Windows.Forms.Label();
            lblJson = new System.Windows.Forms.Label();
            btnattachJson = new System.Windows.Forms.Button();
            Label6 = new System.Windows.Forms.Label();
            Label1 = new System.Windows.Forms.Label();
            Label2 = new System.Windows.Forms.Label();
            Label4 = new System.Windows.Forms.Label();
            cboITRType = new System.Windows.Forms.ComboBox();
            Label3 = new System.Windows.Forms.Label();
            RdoNo = new System.Windows.Forms.RadioButton();
            Label5 = new System.Windows.Forms.Label();
            RdoYes = new System.Windows.Forms.RadioButton();
            cboAY = new System.Windows.Forms.ComboBox();
            cboFilingType = new System.Windows.Forms.ComboBox();
            RdoOnline = new System.Windows.Forms.RadioButton();
            RdoOffline = new System.Windows.Forms.RadioButton();
            GroupBox1 = new System.Windows.Forms.GroupBox();
            lblAssesseeName = new System.Windows.Forms.Label();
            lblAssPAN = new System.Windows.Forms.Label();
            chkShowPwd = new System.Windows.Forms.CheckBox();
            lblefilingPwd = new System.Windows.Forms.Label();
            txtAssesseeName = new System.Windows.Forms.TextBox();
            txteFilingPwd = new System.Windows.Forms.TextBox();
            txtAssesseePAN = new System.Windows.Forms.TextBox();
            btnupload = new System.Windows.Forms.Button();
            Panel1.SuspendLayout();
            GroupBox2.SuspendLayout();
            GroupBox1.SuspendLayout();
            SuspendLayout();
            // 
            // Panel1
            // 
            Panel1.BackColor = System.Drawing.SystemColors.Control;
            Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            Panel1.Controls.Add(lblChromeDriver);
            Panel1.Controls.Add(btnclose);
            Panel1.Controls.Add(GroupBox2);
            Panel1.Controls.Add(GroupBox1);
            Panel1.Controls.Add(btnupload);
            Panel1.Dock = System.Windows.Forms.DockStyle.Fill;
            Panel1.Location = new System.Drawing.Point(0, 0);
            Panel1.Name = "Panel1";
            Panel1.Size = new System.Drawing.Size(786, 522);
            Panel1.TabIndex = 0;
            // 
            // lblChromeDriver
            // 
            lblChromeDriver.AutoSize = true;
            lblChromeDriver.Cursor = System.Windows.Forms.Cursors.Hand;
            lblChromeDriver.Font = new System.Drawing.Font("Microsoft Sans Serif", 7.8f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)0));
            lblChromeDriver.LinkColor = System.Drawing.Color.Blue;
            lblChromeDriver.Location = new System.Drawing.Point(607, 483);
            lblChromeDriver.Name = "lblChromeDriver";
            lblChromeDriver.Size = new System.Drawing.Size(169, 17);
            lblChromeDriver.TabIndex = 112;
            lblChromeDriver.TabStop = true;
            lblChromeDriver.Text = "Update Chrome Driver";
            // 
            // btnclose
            // 
            btnclose.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            btnclose.Font = new System.Drawing.Font("Microsoft Sans Serif", 7.8f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)0));
            btnclose.Location = new System.Drawing.Point(414, 477);
            btnclose.Name = "btnclose";
            btnclose.Size = new System.Drawing.Size(175, 31);
            btnclose.TabIndex = 22;
            btnclose.Text = "&Close";
            btnclose.UseVisualStyleBackColor = true;
            // 
            // GroupBox2
            // 
            GroupBox2.BackColor = System.Drawing.SystemColors.Control;
            GroupBox2.Controls.Add(Label7);
            GroupBox2.Controls.Add(lblJson);
            GroupBox2.Controls.Add(btnattachJson);
            GroupBox2.Controls.Add(Label6);
            GroupBox2.Controls.Add(Label1);
            GroupBox2.Controls.Add(Label2);
            GroupBox2.Controls.Add(Label4);
            GroupBox2.Controls.Add(cboITRType);
            GroupBox2.Controls.Add(Label3);
            GroupBox2.Controls.Add(RdoNo);
            GroupBox2.Controls.Add(Label5);
            GroupBox2.Controls.Add(RdoYes);
            GroupBox2.Controls.Add(cboAY);
            GroupBox2.Controls.Add(cboFilingType);
            GroupBox2.Controls.Add(RdoOnline);
            GroupBox2.Controls.Add(RdoOffline);
            GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.System;
            GroupBox2.Font = new System.Drawing.Font("Microsoft Sans Serif", 10.2f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)0));
            GroupBox2.Location = new System.Drawing.Point(38, 155);
            GroupBox2.Name = "GroupBox2";
            GroupBox2.Size = new System.Drawing.Size(709, 309);
            GroupBox2.TabIndex = 21;
            GroupBox2.TabStop = false;
            GroupBox2.Text = "File Income Tax Return";
            // 
            // Label7
            // 
            Label7.AutoSize = true;
            Label7.Font = new System.Drawing.Font("Microsoft Sans Serif", 10.2f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)0));
            Label7.ForeColor = System.Drawing.Color.Black;
            Label7.ImageAlign = System.Drawing.ContentAlignment.TopCenter;
            Label7.Location = new System.Drawing.Point(450, 232);
            Label7.Name = "Label7";
            Label7.Size = new System.Drawing.Size(209, 20);
            Label7.TabIndex = 21;
            Label7.Text = "Only .json files are allowed";
            // 
            // lblJson
            // 
            lblJson.AutoSize = true;
            lblJson.Font = new System.Drawing.Font("Microsoft Sans Serif", 7.8f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)0));
            lblJson.ForeColor = System.Drawing.Color.Black;
            lblJson.ImageAlign = System.Drawing.ContentAlignment.TopCenter;
            lblJson.Location = new System.Drawing.Point(22, 260);
            lblJson.Name = "lblJson";
            lblJson.Size = new System.Drawing.Size(81, 17);
            lblJson.TabIndex = 20;
            lblJson.Text = "lblJsonPath";
            lblJson.Visible = false;
            // 
            // btnattachJson
            // 
            btnattachJson.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            btnattachJson.Font = new System.Drawing.Font("Microsoft Sans Serif", 10.2f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)0));
            btnattachJson.Location = new System.Drawing.Point(336, 227);
            btnattachJson.Name = "btnattachJson";
            btnattachJson.Size = new System.Drawing.Size(106, 28);
            btnattachJson.TabIndex = 19;
            btnattachJson.Text = "&Attach File";
            btnattachJson.UseVisualStyleBackColor = true;
            // 
            // Label6
            // 
            Label6.AutoSize = true;
            Label6.Font = new System.Drawing.Font("Microsoft Sans Serif", 10.2f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)0));
            Label6.ForeColor = System.Drawing.Color.Black;
            Label6.ImageAlign = System.Drawing.ContentAlignment.TopCenter;
            Label6.Location = new System.Drawing.Point(22, 232);
            Label6.Name = "Label6";
            Label6.Size = new System.Drawing.Size(159, 20);
            Label6.TabIndex = 18;
            Label6.Text = "Select file to Upload";
            // 
            // Label1
            // 
            Label1.AutoSize = true;
            Label1.Font = new System.Drawing.Font("Microsoft Sans Serif", 10.2f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)0));
            Label1.ForeColor = System.Drawing.Color.Black;
            Label1.ImageAlign = System.Drawing.ContentAlignment.TopCenter;
            Label1.Location = new System.Drawing.Point(19, 40);
            Label1.Name = "Label1";
            Label1.Size = new System.Drawing.Size(193, 20);
            Label1.TabIndex = 6;
            Label1.Text = "Select Assessment Year";
            // 
            // Label2
            // 
            Label2.AutoSize = true;
            Label2.Font = new System.Drawing.Font("Microsoft Sans Serif", 10.2f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)0));
            Label2.ForeColor = System.Drawing.Color.FromArgb(((int)((byte)0)), ((int)((byte)0)), ((int)((byte)192)));
            Label2.ImageAlign = System.Drawing.ContentAlignment.TopCenter;
            Label2.Location = new System.Drawing.Point(21, 65);
            Label2.Name = "Label2";
            Label2.Size = new System.Drawing.Size(189, 20);
            Label2.TabIndex = 7;
            Label2.Text = "Select the mode of filing";
            Label2.Visible = false;
            // 
            // Label4
            // 
            Label4.AutoSize = true;
            Label4.Font = new System.Drawing.Font("Microsoft Sans Serif", 10.2f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)0));
            Label4.ForeColor = System.Drawing.Color.Black;
            Label4.ImageAlign = System.Drawing.ContentAlignment.TopCenter;
            Label4.Location = new System.Drawing.Point(21, 86);
            Label4.Name = "Label4";
            Label4.Size = new System.Drawing.Size(142, 20);
            Label4.TabIndex = 8;
            Label4.Text = "Select Filing Type";
            // 
            // cboITRType
            // 
            cboITRType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            cboITRType.Font = new System.Drawing.Font("Microsoft Sans Serif", 10.2f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)0));
            cboITRType.ForeColor = System.Drawing.Color.Black;
            cboITRType.FormattingEnabled = true;
            cboITRType.Items.AddRange(new object[] { "ITR-1", "ITR-2", "ITR-3", "ITR-4", "ITR-5", "ITR-6", "ITR-7" });
            cboITRType.Location = new System.Drawing.Point(336, 184);
            cboITRType.Margin = new System.Windows.Forms.Padding(4);
            cboITRType.Name = "cboITRType";
            cboITRType.Size = new System.Drawing.Size(180, 28);
            cboITRType.TabIndex = 17;
            // 
            // Label3
            // 
            Label3.Font = new System.Drawing.Font("Microsoft Sans Serif", 10.2f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)0));
            Label3.ForeColor = System.Drawing.Color.Black;
            Label3.ImageAlign = System.Drawing.ContentAlignment.TopCenter;
            Label3.Location = new System.Drawing.Point(21, 125);
            Label3.Name = "Label3";
            Label3.Size = new System.Drawing.Size(293, 52);
            Label3.TabIndex = 9;
            Label3.Text = "Are you audited u/s 44AB or political party as per section 13A ?";
            // 
            // RdoNo
            // 
            RdoNo.AutoSize = true;
            RdoNo.Font = new System.Drawing.Font("Microsoft Sans Serif", 10.2f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)0));
            RdoNo.ForeColor = System.Drawing.Color.Black;
            RdoNo.Location = new System.Drawing.Point(421, 136);
            RdoNo.Name = "RdoNo";
            RdoNo.Size = new System.Drawing.Size(51, 24);
            RdoNo.TabIndex = 16;
            RdoNo.Text = "No";
            RdoNo.UseVisualStyleBackColor = true;
            // 
            // Label5
            // 
            Label5.AutoSize = true;
            Label5.Font = new System.Drawing.Font("Microsoft Sans Serif", 10.2f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)0));
            Label5.ForeColor = System.Drawing.Color.Black;
            Label5.ImageAlign = System.Drawing.ContentAlignment.TopCenter;
            Label5.Location = new System.Drawing.Point(22, 188);
            Label5.Name = "Label5";
            Label5.Size = new System.Drawing.Size(133, 20);
            Label5.TabIndex = 10;
            Label5.Text = "Select  ITR Type";
            // 
            // RdoYes
            // 
            RdoYes.AutoSize = true;
            RdoYes.Font = new System.Drawing.Font("Microsoft Sans Serif", 10.2f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)0));
            RdoYes.ForeColor = System.Drawing.Color.Black;
            RdoYes.Location = new System.Drawing.Point(336, 136);
            RdoYes.Name = "RdoYes";
            RdoYes.Size = new System.Drawing.Size(58, 24);
            RdoYes.TabIndex = 15;
            RdoYes.Text = "Yes";
            RdoYes.UseVisualStyleBackColor = true;
            // 
            // cboAY
            // 
            cboAY.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            cboAY.Font = new System.Drawing.Font("Microsoft Sans Serif", 10.2f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)0));
            cboAY.ForeColor = System.Drawing.Color.Black;
            cboAY.FormattingEnabled = true;
            cboAY.Items.AddRange(new object[] { "2026-27", "2025-26", "2024-25", "2023-24", "2022-23", "2021-22", "2020-21", "2019-20", "2018-19", "2017-18", "2016-17", "2015-16" });
            cboAY.Location = new System.Drawing.Point(335, 32);
            cboAY.Margin = new System.Windows.Forms.Padding(4);
            cboAY.Name = "cboAY";
            cboAY.Size = new System.Drawing.Size(180, 28);
            cboAY.TabIndex = 11;
            // 
            // cboFilingType
            // 
            cboFilingType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            cboFilingType.Font = new System.Drawing.Font("Microsoft Sans Serif", 10.2f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)0));
            cboFilingType.ForeColor = System.Drawing.Color.Black;
            cboFilingType.FormattingEnabled = true;
            cboFilingType.Items.AddRange(new object[] { "139(1) - On or before due date", "139(1) - Original Return", "139(4) - After due date", "139(5) - Revised Return", "u/s 92CD - Modified Return", "119(2)(b) - After Condonation of Delay", "139(8A) - Updated Return", "139(9) - Defective Return", "Rectification" });
            cboFilingType.Location = new System.Drawing.Point(336, 82);
            cboFilingType.Margin = new System.Windows.Forms.Padding(4);
            cboFilingType.Name = "cboFilingType";
            cboFilingType.Size = new System.Drawing.Size(327, 28);
            cboFilingType.TabIndex = 14;
            // 
            // RdoOnline
            // 
            RdoOnline.AutoSize = true;
            RdoOnline.Font = new System.Drawing.Font("Microsoft Sans Serif", 10.2f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)0));
            RdoOnline.ForeColor = System.Drawing.Color.FromArgb(((int)((byte)0)), ((int)((byte)0)), ((int)((byte)192)));
            RdoOnline.Location = new System.Drawing.Point(336, 61);
            RdoOnline.Name = "RdoOnline";
            RdoOnline.Size = new System.Drawing.Size(78, 24);
            RdoOnline.TabIndex = 12;
            RdoOnline.Text = "Online";
            RdoOnline.UseVisualStyleBackColor = true;
            RdoOnline.Visible = false;
            // 
            // RdoOffline
            // 
            RdoOffline.AutoSize = true;
            RdoOffline.Checked = true;
            RdoOffline.Font = new System.Drawing.Font("Microsoft Sans Serif", 10.2f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)0));
            RdoOffline.ForeColor = System.Drawing.Color.FromArgb(((int)((byte)0)), ((int)((byte)0)), ((int)((byte)192)));
            RdoOffline.Location = new System.Drawing.Point(421, 61);
            RdoOffline.Name = "RdoOffline";
            RdoOffline.Size = new System.Drawing.Size(79, 24);
            RdoOffline.TabIndex = 13;
            RdoOffline.TabStop = true;
            RdoOffline.Text = "Offline";
            RdoOffline.UseVisualStyleBackColor = true;
            RdoOffline.Visible = false;
            // 
            // GroupBox1
            // 
            GroupBox1.BackColor = System.Drawing.SystemColors.Control;
            GroupBox1.Controls.Add(lblAssesseeName);
            GroupBox1.Controls.Add(lblAssPAN);
            GroupBox1.Controls.Add(chkShowPwd);
            GroupBox1.Controls.Add(lblefilingPwd);
            GroupBox1.Controls.Add(txtAssesseeName);
            GroupBox1.Controls.Add(txteFilingPwd);
            GroupBox1.Controls.Add(txtAssesseePAN);
            GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System;
            GroupBox1.Font = new System.Drawing.Font("Microsoft Sans Serif", 10.2f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)0));
            GroupBox1.ForeColor = System.Drawing.Color.Black;
            GroupBox1.Location = new System.Drawing.Point(38, 11);
            GroupBox1.Name = "GroupBox1";
            GroupBox1.Size = new System.Drawing.Size(709, 136);
            GroupBox1.TabIndex = 20;
            GroupBox1.TabStop = false;
            GroupBox1.Text = "Login Details";
            // 
            // lblAssesseeName
            // 
            lblAssesseeName.AutoSize = true;
            lblAssesseeName.Font = new System.Drawing.Font("Microsoft Sans Serif", 10.2f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)0));
            lblAssesseeName.ForeColor = System.Drawing.Color.Black;
            lblAssesseeName.ImageAlign = System.Drawing.ContentAlignment.TopCenter;
            lblAssesseeName.Location = new System.Drawing.Point(18, 29);
            lblAssesseeName.Name = "lblAssesseeName";
            lblAssesseeName.Size = new System.Drawing.Size(132, 20);
            lblAssesseeName.TabIndex = 0;
            lblAssesseeName.Text = "Assessee Name";
            // 
            // lblAssPAN
            // 
            lblAssPAN.AutoSize = true;
            lblAssPAN.Font = new System.Drawing.Font("Microsoft Sans Serif", 10.2f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)0));
            lblAssPAN.ForeColor = System.Drawing.Color.Black;
            lblAssPAN.ImageAlign = System.Drawing.ContentAlignment.TopCenter;
            lblAssPAN.Location = new System.Drawing.Point(18, 67);
            lblAssPAN.Name = "lblAssPAN";
            lblAssPAN.Size = new System.Drawing.Size(107, 20);
            lblAssPAN.TabIndex = 1;
            lblAssPAN.Text = "PAN Number";
            // 
            // chkShowPwd
            // 
            chkShowPwd.AutoSize = true;
            chkShowPwd.Font = new System.Drawing.Font("Microsoft Sans Serif", 10.2f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)0));
            chkShowPwd.ForeColor = System.Drawing.Color.Blue;
            chkShowPwd.Location = new System.Drawing.Point(521, 103);
            chkShowPwd.Name = "chkShowPwd";
            chkShowPwd.Size = new System.Drawing.Size(104, 24);
            chkShowPwd.TabIndex = 19;
            chkShowPwd.Text = "View Pwd";
            chkShowPwd.UseVisualStyleBackColor = true;
            // 
            // lblefilingPwd
            // 
            lblefilingPwd.AutoSize = true;
            lblefilingPwd.Font = new System.Drawing.Font("Microsoft Sans Serif", 10.2f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)0));
            lblefilingPwd.ForeColor = System.Drawing.Color.Black;
            lblefilingPwd.ImageAlign = System.Drawing.ContentAlignment.TopCenter;
            lblefilingPwd.Location = new System.Drawing.Point(18, 103);
            lblefilingPwd.Name = "lblefilingPwd";
            lblefilingPwd.Size = new System.Drawing.Size(137, 20);
            lblefilingPwd.TabIndex = 2;
            lblefilingPwd.Text = "eFiling Password";
            // 
            // txtAssesseeName
            // 
            txtAssesseeName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            txtAssesseeName.Font = new System.Drawing.Font("Microsoft Sans Serif", 10.2f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)0));
            txtAssesseeName.ForeColor = System.Drawing.Color.Black;
            txtAssesseeName.Location = new System.Drawing.Point(335, 25);
            txtAssesseeName.Name = "txtAssesseeName";
            txtAssesseeName.Size = new System.Drawing.Size(327, 27);
            txtAssesseeName.TabIndex = 3;
            // 
            // txteFilingPwd
            // 
            txteFilingPwd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            txteFilingPwd.Font = new System.Drawing.Font("Microsoft Sans Serif", 10.2f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)0));
            txteFilingPwd.ForeColor = System.Drawing.Color.Black;
            txteFilingPwd.Location = new System.Drawing.Point(335, 100);
            txteFilingPwd.Name = "txteFilingPwd";
            txteFilingPwd.Size = new System.Drawing.Size(180, 27);
            txteFilingPwd.TabIndex = 4;
            // 
            // txtAssesseePAN
            // 
            txtAssesseePAN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            txtAssesseePAN.Font = new System.Drawing.Font("Microsoft Sans Serif", 10.2f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)0));
            txtAssesseePAN.ForeColor = System.Drawing.Color.Black;
            txtAssesseePAN.Location = new System.Drawing.Point(335, 64);
            txtAssesseePAN.Name = "txtAssesseePAN";
            txtAssesseePAN.Size = new System.Drawing.Size(180, 27);
            txtAssesseePAN.TabIndex = 5;
            // 
            // btnupload
            // 
            btnupload.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            btnupload.Font = new System.Drawing.Font("Microsoft Sans Serif", 7.8f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)0));
            btnupload.Location = new System.Drawing.Point(197, 478);
            btnupload.Name = "btnupload";
            btnupload.Size = new System.Drawing.Size(175, 31);
            btnupload.TabIndex = 18;
            btnupload.Text = "&Upload Return";
            btnupload.UseVisualStyleBackColor = true;
            // 
            // frmOnlineUploadReturn
            // 
            AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
            BackColor = System.Drawing.SystemColors.Control;
            ClientSize = new System.Drawing.Size(786, 522);
            Controls.Add(Panel1);
            Font = new System.Drawing.Font("Microsoft Sans Serif", 7.8f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)0));
            FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            Icon = ((System.Drawing.Icon)(resources.GetObject("$this.Icon")));
            MaximizeBox = false;
            Name = "frmOnlineUploadReturn";
            StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            Text = "Online Upload Return";
            Panel1.ResumeLayout(false);
            Panel1.PerformLayout();
            GroupBox2.ResumeLayout(false);
            GroupBox2.PerformLayout();
            GroupBox1.ResumeLayout(false);
            GroupBox1.PerformLayout();
            ResumeLayout(false);
        }

        internal virtual Panel Panel1 { get; set; }
        internal virtual TextBox txtAssesseePAN { get; set; }
        internal virtual TextBox txteFilingPwd { get; set; }
        internal virtual TextBox txtAssesseeName { get; set; }
        internal virtual Label lblefilingPwd { get; set; }
        internal virtual Label lblAssPAN { get; set; }
        internal virtual Label lblAssesseeName { get; set; }
        internal virtual Label Label5 { get; set; }
        internal virtual Label Label3 { get; set; }
        internal virtual Label Label4 { get; set; }
        internal virtual Label Label2 { get; set; }
        internal virtual Label Label1 { get; set; }

        /// <summary>
        /// Backing field for btnupload; the setter below keeps the Click subscription on whichever
        /// button is stored here.
        /// </summary>
        private Button _btnupload;

        internal virtual Button btnupload
        {
            get { return _btnupload; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Detaches btnupload_Click from the old button before attaching it to the new one,
                // so reassigning the property never leaves a handler on both or fires twice.
                EventHandler eventHandler = btnupload_Click;
                Button temp = _btnupload;
                if (temp != null)
                {
                    temp.Click -= eventHandler;
                }

                _btnupload = value;
                temp = _btnupload;
                if (temp != null)
                {
                    temp.Click += eventHandler;
                }
            }
        }

        internal virtual ComboBox cboITRType { get; set; }
        internal virtual RadioButton RdoNo { get; set; }
        internal virtual RadioButton RdoYes { get; set; }
        internal virtual ComboBox cboFilingType { get; set; }
        internal virtual RadioButton RdoOffline { get; set; }
        internal virtual RadioButton RdoOnline { get; set; }
        internal virtual ComboBox cboAY { get; set; }
        /// <summary>
        /// Backing field for chkShowPwd, rewired in the setter the same way as the buttons.
        /// </summary>
        private CheckBox _chkShowPwd;

        internal virtual CheckBox chkShowPwd
        {
            get { return _chkShowPwd; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The setter is Synchronized, so it locks the form instance while the handler
                // moves from the old checkbox to the new one.
                EventHandler eventHandler = chkShowPwd_CheckedChanged;
                CheckBox temp = _chkShowPwd;
                if (temp != null)
                {
                    temp.CheckedChanged -= eventHandler;
                }

                _chkShowPwd = value;
                temp = _chkShowPwd;
                if (temp != null)
                {
                    temp.CheckedChanged += eventHandler;
                }
            }
        }

        internal virtual GroupBox GroupBox2 { get; set; }
        internal virtual GroupBox GroupBox1 { get; set; }
        internal virtual Label lblJson { get; set; }

        /// <summary>
        /// Backing field for btnattachJson; its setter binds btnattachJson_Click.
        /// </summary>
        private Button _btnattachJson;

        internal virtual Button btnattachJson
        {
            get { return _btnattachJson; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = btnattachJson_Click;
                Button temp = _btnattachJson;
                if (temp != null)
                {
                    temp.Click -= eventHandler;
                }

                _btnattachJson = value;
                temp = _btnattachJson;
                if (temp != null)
                {
                    temp.Click += eventHandler;
                }
            }
        }

        internal virtual Label Label6 { get; set; }
        internal virtual Label Label7 { get; set; }

        /// <summary>
        /// Backing field for btnclose; its setter binds btnclose_Click.
        /// </summary>
        private Button _btnclose;

        internal virtual Button btnclose
        {
            get { return _btnclose; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = btnclose_Click;
                Button temp = _btnclose;
                if (temp != null)
                {
                    temp.Click -= eventHandler;
                }

                _btnclose = value;
                temp = _btnclose;
                if (temp != null)
                {
                    temp.Click += eventHandler;
                }
            }
        }

        private LinkLabel _lblChromeDriver;

        internal virtual LinkLabel lblChromeDriver
        {
            get { return _lblChromeDriver; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // LinkLabel raises LinkClicked rather than Click, so this handler uses
                // LinkLabelLinkClickedEventHandler.
                LinkLabelLinkClickedEventHandler eventHandler = lblChromeDriver_LinkClicked;
                LinkLabel temp = _lblChromeDriver;
                if (temp != null)
                {
                    temp.LinkClicked -= eventHandler;
                }

                _lblChromeDriver = value;
                temp = _lblChromeDriver;
                if (temp != null)
                {
                    temp.LinkClicked += eventHandler;
                }
            }
        }

        /// <summary>
        /// Colours the containers, loads the assessee's saved name, PAN and eFiling password, masks
        /// the password, then preselects the assessment year.
        /// </summary>
        void frmOnlineUploadReturn_Load(object sender, EventArgs e)
        {
            // TextBackColor takes a ref Control, so each container is copied into a Control
            // variable and cast back to its own type afterwards.
            Control argctl = Panel1;
            TPITRMod1.TextBackColor(ref argctl);
            Panel1 = (Panel)argctl;
            Control argctl1 = GroupBox1;
            TPITRMod1.TextBackColor(ref argctl1);
            GroupBox1 = (GroupBox)argctl1;
            Control argctl2 = GroupBox2;
            TPITRMod1.TextBackColor(ref argctl2);
            GroupBox2 = (GroupBox)argctl2;
            // Builds a query for the single assessee number held in TPITRMod1; the result is kept
            // in TPITRMod1.dtAssesseeInfo.
            TPITRMod1.strsql = "Select * from AssesseeInfo where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString();
            TPITRMod1.dtAssesseeInfo = Connect.GetTable(TPITRMod1.strsql);
            // With no matching row the three text boxes stay empty, and the upload checks will
            // stop on the blank PAN.
            if (TPITRMod1.dtAssesseeInfo.Rows.Count > 0)
            {
                txtAssesseeName.Text = TPITRMod1.dtAssesseeInfo.Rows[0]["AssesseeName"].ToString();
                txtAssesseePAN.Text = TPITRMod1.dtAssesseeInfo.Rows[0]["PAN"].ToString();
                txteFilingPwd.Text = TPITRMod1.dtAssesseeInfo.Rows[0]["eFilePwd"].ToString();
            }

            // Masking is applied after the text is filled, so the saved password is never shown in
            // clear on load.
            txteFilingPwd.PasswordChar = '*';
            cboAY.Text = TPITRMod1.strAY;
        }

        /// <summary>
        /// A PasswordChar of '\0' shows the text as typed; any other value masks each character
        /// with it.
        /// </summary>
        private void chkShowPwd_CheckedChanged(object sender, EventArgs e)
        {
            if (chkShowPwd.Checked)
            {
                txteFilingPwd.PasswordChar = '\0';
            }
            else
            {
                txteFilingPwd.PasswordChar = '*';
            }
        }

        /// <summary>
        /// Validates in order: PAN, password, year, filing type, audit answer, ITR type, file. The
        /// first failure shows a message, usually focuses the control, and returns before any
        /// browser is opened.
        /// </summary>
        void btnupload_Click(object sender, EventArgs e)
        {
            if (Operators.CompareString(txtAssesseePAN.Text, "", false) == 0)
            {
                TPITRMod1.ShowMessage("Please enter the valid PAN/Aadhar no. for login.");
                txtAssesseePAN.Focus();
                return;
            }
            else if (Operators.CompareString(txteFilingPwd.Text, "", false) == 0)
            {
                TPITRMod1.ShowMessage("Please enter the valid eFiling password for login.");
                txteFilingPwd.Focus();
                return;
            }
            else if (Operators.CompareString(cboAY.Text, "", false) == 0)
            {
                TPITRMod1.ShowMessage("Please Select Assessment Year.");
                cboAY.Focus();
                return;
            }
            else if (Operators.CompareString(cboFilingType.Text, "", false) == 0)
            {
                TPITRMod1.ShowMessage("Please Select Filing Type.");
                cboFilingType.Focus();
                return;
            }
            else if (RdoYes.Checked == false & !RdoNo.Checked)
            {
                TPITRMod1.ShowMessage("Please Select Are you audited u/s 44AB or political party as per section 13A ?.");
                return;
            }
            else if (Operators.CompareString(cboITRType.Text, "", false) == 0)
            {
                TPITRMod1.ShowMessage("Please Select ITR Type.");
                cboITRType.Focus();
                return;
            }
            else if (Operators.CompareString(lblJson.Text, "lblJsonPath", false) == 0)
            {
                TPITRMod1.ShowMessage("Please Select file to Upload.");
                btnattachJson.Focus();
                btnattachJson.BackColor = Color.LightPink;
                return;
            }

            // Clears the LightPink highlight a previous failed attempt may have set.
            btnattachJson.BackColor = Color.Transparent;
            DriverforAutomation ds = new DriverforAutomation("Chrome");
            var url = "https://eportal.incometax.gov.in/iec/foservices/#/login";
            ds.Navigate(url);
            Application.DoEvents();
            System.Threading.Thread.Sleep(400);
            // Waits, with a limit of 10 passed to the driver, for the PAN/Aadhaar field before
            // clicking and typing into it.
            ds.WaitForElementById("panAdhaarUserId", 10);
            System.Threading.Thread.Sleep(100);
            ds.ClickById("panAdhaarUserId");
            ds.PerformsendKeysById("panAdhaarUserId", txtAssesseePAN.Text);
            ds.ClickByXpath("//*[@id='maincontentid']/app-login/div/app-login-page/div/div[2]/div[1]/div[2]/button");
            // Busy-waits until the address changes to the password step, pumping messages each
            // pass so the form keeps repainting.
            while (!ds.Url().Contains("password"))
            {
                Application.DoEvents();
            }

            ds.ClickByXpath("//*[@id='passwordCheckBox']/div/div");
            System.Threading.Thread.Sleep(500);
            ds.PerformsendKeysById("loginPasswordField", txteFilingPwd.Text);
            System.Threading.Thread.Sleep(1500);
            // Submits the password with an Enter key press on the field rather than a button
            // click.
            ds.SelectAndSendEnterkey("loginPasswordField");
            System.Threading.Thread.Sleep(500);
            // Loops until the dashboard address appears. Each pass dismisses the "session is
            // currently active" popup and the welcome screen whenever either shows up.
            while (!ds.Url().Contains("dashboard"))
            {
                Application.DoEvents();
                if (ds.GetContent("body").ToString().Contains("session is currently active"))
                {
                    ds.ClickByXpath("//*[@id='loginMaxAttemptsPopup']/div/div/div[3]/button[2]");
                }

                if (ds.Url().Contains("welcomeScreen"))
                {
                    ds.ClickByXpath("//*[@id='maincontentid']/app-dashboard-welcome-screen/div/div/button[1]");
                }
            }

            System.Threading.Thread.Sleep(100);
            // Waits while the page body still contains "Loading"; if ds.DriverClose() returns
            // true, the handler returns without further steps.
            while (ds.GetContent("body").ToString().Contains("Loading"))
            {
                Application.DoEvents();
                if (ds.DriverClose())
                {
                    return;
                }
            }

            // Scrolls to the top so the menu elements are in view before the filing-type branch
            // clicks them.
            ds.PerformScript("document.body.scrollTop = 0; document.documentElement.scrollTop = 0;");
            System.Threading.Thread.Sleep(100);
            // The literals compared here match cboFilingType items exactly. "139(9) - Defective
            // Return" opens Pending Actions and stops. "Rectification" opens a new rectification
            // request. Any other type follows the e-File upload path.
            if (Operators.CompareString(cboFilingType.Text, "139(9) - Defective Return", false) == 0)
            {
                ds.ClickByXpath("//*[@id='Pending Actions']");
                System.Threading.Thread.Sleep(500);
                ds.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/span[3]/span/div[2]/button");
                System.Threading.Thread.Sleep(500);
                return;
            }
            else if (Operators.CompareString(cboFilingType.Text, "Rectification", false) == 0)
            {
                ds.ClickByXpath("//*[@id='Services']");
                System.Threading.Thread.Sleep(400);
                ds.ClickByXpath("//*[@id='mat-menu-panel-24']/div/span[3]/span/div/button");
                System.Threading.Thread.Sleep(400);
                ds.ClickByXpath("//*[@id='mat-menu-panel-31']/div/span[1]/span/button/span");
                System.Threading.Thread.Sleep(400);
                ds.ClickByXpath("/html/body/app-root/div[1]/div[4]/app-dashboard/app-rectification-status/div/div[1]/div[2]/button");
                System.Threading.Thread.Sleep(400);
                ds.ClickByXpath("/html/body/app-root/div[1]/div[4]/app-dashboard/app-new-rectification-request/div/mat-card/div/div[1]/div/div[3]/fieldset/mat-radio-group/mat-radio-button[1]");
                System.Threading.Thread.Sleep(400);
                // Types the selected assessment year into the rectification year selector before
                // continuing.
                ds.PerformsendKeysById("mat-select-value-3", cboAY.Text);
                System.Threading.Thread.Sleep(400);
                ds.ClickByXpath("//*[@id='maincontentid']/app-dashboard/app-new-rectification-request/div/div[4]/button[2]");
            }
            else
            {
                ds.PerformScript("document.body.scrollTop = 0; document.documentElement.scrollTop = 0;");
                System.Threading.Thread.Sleep(600);
                ds.ClickByXpath("//*[@id='e-File']/span");
                ds.ClickByXpath("/html/body/app-root/div[1]/div[1]/app-navbar/mat-toolbar/div/div/div[1]/a[2]");
                System.Threading.Thread.Sleep(500);
                ds.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/span[1]/span/div/button");
                System.Threading.Thread.Sleep(400);
                ds.ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[1]/span/button");
                System.Threading.Thread.Sleep(400);
                // The year text from cboAY is typed into the filter so the matching assessment
                // year is picked.
                ds.PerformsendKeysById("filterStyleForChip myPanelClassItr", cboAY.Text);
                System.Threading.Thread.Sleep(500);
                ds.ClickByXpath("//*[@id='mat-radio-3']/div/div");
                ds.ClickByXpath("//*[@id='mat-radio-3-input']");
                System.Threading.Thread.Sleep(200);
                ds.ClickByXpath("/html/body/app-root/div[1]/div[4]/app-dashboard/app-file-income-tax-return/div/div[3]/div[1]/mat-card/form/div[2]/form/fieldset/mat-radio-group/div/mat-radio-button[2]/div/div/input");
                System.Threading.Thread.Sleep(500);
                ds.ClickByXpath("/html/body/app-root/div[1]/div[4]/app-dashboard/app-file-income-tax-return/div/div[3]/div[1]/mat-card/form/div[2]/form/div/div[1]/div/mat-form-field/div[1]/div/div[2]/mat-select/div");
                // The filing type text is sent twice, once to the panel by id and once to the
                // element named filingType.
                ds.PerformsendKeysById("myPanelClassItr-panel", cboFilingType.Text);
                System.Threading.Thread.Sleep(400);
                ds.PerformsendKeysByName("filingType", cboFilingType.Text);
                System.Threading.Thread.Sleep(500);
                // RdoYes picks the first radio button of the audit question and RdoNo the second;
                // each choice clicks two XPaths for it.
                if (RdoYes.Checked)
                {
                    ds.ClickByXpath("/html/body/app-root/div[1]/div[4]/app-dashboard/app-file-income-tax-return/div/div[3]/div[1]/mat-card/form/div[2]/form/div/div[3]/div/fieldset/mat-radio-group/mat-radio-button[1]/div/div/input");
                    ds.ClickByXpath("/html/body/app-root/div[1]/div[4]/app-dashboard/app-file-income-tax-return/div/div[3]/div/mat-card/form/div[2]/div[3]/div/fieldset/mat-radio-group/mat-radio-button[1]/div");
                }
                else
                {
                    ds.ClickByXpath("/html/body/app-root/div[1]/div[4]/app-dashboard/app-file-income-tax-return/div/div[3]/div[1]/mat-card/form/div[2]/form/div/div[3]/div/fieldset/mat-radio-group/mat-radio-button[2]/div/div/input");
                    ds.ClickByXpath("/html/body/app-root/div[1]/div[4]/app-dashboard/app-file-income-tax-return/div/div[3]/div/mat-card/form/div[2]/div[3]/div/fieldset/mat-radio-group/mat-radio-button[2]/div");
                }

                ds.ClickByXpath("/html/body/app-root/div[1]/div[4]/app-dashboard/app-file-income-tax-return/div/div[3]/div[1]/mat-card/form/div[2]/form/div/div[4]/div/mat-form-field/div[1]/div/div[2]/mat-select/div");
                System.Threading.Thread.Sleep(500);
                // Trims the ITR type before typing it; the list items are "ITR-1" through "ITR-7".
                var itrtype = Strings.Trim(cboITRType.Text);
                ds.PerformsendKeysByName("itrType", itrtype);
                System.Threading.Thread.Sleep(500);
                ds.ClickByXpath("//*[@id='maincontentid']/app-dashboard/app-file-income-tax-return/div/div[3]/div[1]/div/button[1]");
                System.Threading.Thread.Sleep(500);
                // Only an updated return gets the extra confirmation popup click before the upload
                // step.
                if (Operators.CompareString(cboFilingType.Text, "139(8A) - Updated Return", false) == 0)
                {
                    ds.ClickByXpath("//*[@id='popup1398A_confirm']");
                }

                System.Threading.Thread.Sleep(200);
                // Types the full path held in lblJson into the element with id uploadInput.
                ds.PerformsendKeysById("uploadInput", lblJson.Text);
                System.Threading.Thread.Sleep(500);
                // The submit button is clicked only when the page reports "Validation Successful";
                // otherwise the browser is left on that page.
                if (ds.GetContent("body").ToString().Contains("Validation Successful"))
                {
                    ds.ClickByXpath("/html/body/app-root/div[1]/div[4]/app-dashboard/app-itr-offline-json-submission/div/div[2]/div[3]/button[1]");
                }
            }
        }

        /// <summary>
        /// Opens a file dialog filtered to .json files; any result except Cancel stores the path.
        /// </summary>
        private void btnattachJson_Click(object sender, EventArgs e)
        {
            var f = new OpenFileDialog();
            f.Filter = "Json File (*.json)|*.json";
            f.FilterIndex = 0;
            if (f.ShowDialog() != DialogResult.Cancel)
            {
                // Replacing the placeholder text is what lets the file check in btnupload_Click
                // pass.
                lblJson.Text = f.FileName;
                lblJson.Visible = true;
                lblJson.ForeColor = Color.Blue;
            }
        }

        /// <summary>
        /// Closes the dialog; any browser started by an upload is not touched here.
        /// </summary>
        private void btnclose_Click(object sender, EventArgs e)
        {
            Close();
        }

        private void lblJson_Click(object sender, EventArgs e)
        {
            // Quotes the stored path so a path containing spaces reaches EXPLORER.EXE as one
            // argument.
            Interaction.Shell("EXPLORER.EXE \"" + lblJson.Text + "\"", AppWinStyle.MaximizedFocus);
        }

        /// <summary>
        /// Shows a wait cursor while clsDownload.ChromeDownload runs on the UI thread, then
        /// restores the cursor and reports success once the call returns.
        /// </summary>
        private void lblChromeDriver_LinkClicked(object sender, LinkLabelLinkClickedEventArgs e)
        {
            Cursor = Cursors.WaitCursor;
            var obj = new clsDownload();
            obj.ChromeDownload();
            Cursor = Cursors.Default;
            TPITRMod1.ShowMessage("Chrome Driver Update Successfully.");
        }
    }
}
