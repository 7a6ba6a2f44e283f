using System;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic.CompilerServices;
namespace ElveTra
{
    [global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public partial class frmITR80C : System.Windows.Forms.Form
    {

        //Form overrides dispose to clean up the component list.
        [System.Diagnostics.DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            try
            {
                if (disposing && components is not null)
                {
                    components.Dispose();
                }
            }
            finally
            {
                base.Dispose(disposing);
            }
        }

        private System.ComponentModel.IContainer components;

        internal virtual System.Windows.Forms.Panel Panel1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Panel1;
            }

            [System.Diagnostics.DebuggerNonUserCode(), MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Panel1 = value;
            }
        }

        internal virtual System.Windows.Forms.GroupBox grpRegister
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _grpRegister;
            }

            [System.Diagnostics.DebuggerNonUserCode(), MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _grpRegister = value;
            }
        }

        internal virtual System.Windows.Forms.GroupBox grpUploadZip
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _grpUploadZip;
            }

            [System.Diagnostics.DebuggerNonUserCode(), MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _grpUploadZip = value;
            }
        }

        internal virtual System.Windows.Forms.GroupBox grpSignatory
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _grpSignatory;
            }

            [System.Diagnostics.DebuggerNonUserCode(), MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _grpSignatory = value;
            }
        }

        internal virtual System.Windows.Forms.GroupBox grpUploadXML
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _grpUploadXML;
            }

            [System.Diagnostics.DebuggerNonUserCode(), MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _grpUploadXML = value;
            }
        }

        internal virtual System.Windows.Forms.RadioButton radUploadZip
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _radUploadZip;
            }

            [System.Diagnostics.DebuggerNonUserCode(), MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler CheckedChanged_EventHandler = new EventHandler(radUploadZip_CheckedChanged);
                if (_radUploadZip is not null)
                {
                    _radUploadZip.CheckedChanged -= CheckedChanged_EventHandler;
                }

                _radUploadZip = value;
                if (_radUploadZip is not null)
                {
                    _radUploadZip.CheckedChanged += CheckedChanged_EventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.RadioButton radRegister
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _radRegister;
            }

            [System.Diagnostics.DebuggerNonUserCode(), MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler CheckedChanged_EventHandler = new EventHandler(radRegister_CheckedChanged);
                if (_radRegister is not null)
                {
                    _radRegister.CheckedChanged -= CheckedChanged_EventHandler;
                }

                _radRegister = value;
                if (_radRegister is not null)
                {
                    _radRegister.CheckedChanged += CheckedChanged_EventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.RadioButton radUploadXML
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _radUploadXML;
            }

            [System.Diagnostics.DebuggerNonUserCode(), MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler CheckedChanged_EventHandler = new EventHandler(radUploadXML_CheckedChanged);
                if (_radUploadXML is not null)
                {
                    _radUploadXML.CheckedChanged -= CheckedChanged_EventHandler;
                }

                _radUploadXML = value;
                if (_radUploadXML is not null)
                {
                    _radUploadXML.CheckedChanged += CheckedChanged_EventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Button btnBrowseXML
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _btnBrowseXML;
            }

            [System.Diagnostics.DebuggerNonUserCode(), MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler Click_EventHandler = new EventHandler(btnBrowseXML_Click);
                if (_btnBrowseXML is not null)
                {
                    _btnBrowseXML.Click -= Click_EventHandler;
                }

                _btnBrowseXML = value;
                if (_btnBrowseXML is not null)
                {
                    _btnBrowseXML.Click += Click_EventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtXmlPath
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtXmlPath;
            }

            [System.Diagnostics.DebuggerNonUserCode(), MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtXmlPath = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtZipPath
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtZipPath;
            }

            [System.Diagnostics.DebuggerNonUserCode(), MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtZipPath = value;
            }
        }

        internal virtual System.Windows.Forms.Button btnBrowseZip
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _btnBrowseZip;
            }

            [System.Diagnostics.DebuggerNonUserCode(), MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler Click_EventHandler = new EventHandler(btnBrowseZip_Click);
                if (_btnBrowseZip is not null)
                {
                    _btnBrowseZip.Click -= Click_EventHandler;
                }

                _btnBrowseZip = value;
                if (_btnBrowseZip is not null)
                {
                    _btnBrowseZip.Click += Click_EventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboSignatoryName
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _cboSignatoryName;
            }

            [System.Diagnostics.DebuggerNonUserCode(), MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboSignatoryName = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label1;
            }

            [System.Diagnostics.DebuggerNonUserCode(), MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label3
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label3;
            }

            [System.Diagnostics.DebuggerNonUserCode(), MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label3 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label2
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label2;
            }

            [System.Diagnostics.DebuggerNonUserCode(), MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label2 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtDscPAN
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtDscPAN;
            }

            [System.Diagnostics.DebuggerNonUserCode(), MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtDscPAN = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label4
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label4;
            }

            [System.Diagnostics.DebuggerNonUserCode(), MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label4 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtUserId
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtUserId;
            }

            [System.Diagnostics.DebuggerNonUserCode(), MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtUserId = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label5
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label5;
            }

            [System.Diagnostics.DebuggerNonUserCode(), MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label5 = value;
            }
        }

        internal virtual System.Windows.Forms.Button Button1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Button1;
            }

            [System.Diagnostics.DebuggerNonUserCode(), MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler Click_EventHandler = new EventHandler(Button1_Click);
                if (_Button1 is not null)
                {
                    _Button1.Click -= Click_EventHandler;
                }

                _Button1 = value;
                if (_Button1 is not null)
                {
                    _Button1.Click += Click_EventHandler;
                }
            }
        }

        // NOTE: The following procedure is required by the Windows Form Designer
        // It can be modified using the Windows Form Designer.  
        // Do not modify it using the code editor.
        [System.Diagnostics.DebuggerStepThrough()]
        private void InitializeComponent()
        {
            Panel1 = new System.Windows.Forms.Panel();
            grpUploadZip = new System.Windows.Forms.GroupBox();
            Label5 = new System.Windows.Forms.Label();
            txtZipPath = new System.Windows.Forms.TextBox();
            btnBrowseZip = new System.Windows.Forms.Button();
            Button1 = new System.Windows.Forms.Button();
            radUploadZip = new System.Windows.Forms.RadioButton();
            radRegister = new System.Windows.Forms.RadioButton();
            radUploadXML = new System.Windows.Forms.RadioButton();
            grpRegister = new System.Windows.Forms.GroupBox();
            txtDscPAN = new System.Windows.Forms.TextBox();
            Label4 = new System.Windows.Forms.Label();
            txtUserId = new System.Windows.Forms.TextBox();
            Label3 = new System.Windows.Forms.Label();
            grpSignatory = new System.Windows.Forms.GroupBox();
            cboSignatoryName = new System.Windows.Forms.ComboBox();
            Label1 = new System.Windows.Forms.Label();
            grpUploadXML = new System.Windows.Forms.GroupBox();
            Label2 = new System.Windows.Forms.Label();
            btnBrowseXML = new System.Windows.Forms.Button();
            txtXmlPath = new System.Windows.Forms.TextBox();
            
            Panel1.SuspendLayout();
            grpUploadZip.SuspendLayout();
            grpRegister.SuspendLayout();
            grpSignatory.SuspendLayout();
            grpUploadXML.SuspendLayout();
            SuspendLayout();
            Panel1.Controls.Add(grpUploadZip);
            Panel1.Controls.Add(Button1);
            Panel1.Controls.Add(radUploadZip);
            Panel1.Controls.Add(radRegister);
            Panel1.Controls.Add(radUploadXML);
            Panel1.Controls.Add(grpRegister);
            Panel1.Controls.Add(grpSignatory);
            Panel1.Controls.Add(grpUploadXML);
            Panel1.Dock = System.Windows.Forms.DockStyle.Fill;
            Panel1.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, Conversions.ToByte(0));
            Panel1.Location = new System.Drawing.Point(0, 0);
            Panel1.Name = "Panel1";
            Panel1.Size = new System.Drawing.Size(718, 295);
            Panel1.TabIndex = 0;
            grpUploadZip.Controls.Add(Label5);
            grpUploadZip.Controls.Add(txtZipPath);
            grpUploadZip.Controls.Add(btnBrowseZip);
            grpUploadZip.Location = new System.Drawing.Point(577, 253);
            grpUploadZip.Name = "grpUploadZip";
            grpUploadZip.Size = new System.Drawing.Size(124, 34);
            grpUploadZip.TabIndex = 0;
            grpUploadZip.TabStop = false;
            grpUploadZip.Text = "Upload Zip File";
            Label5.AutoSize = true;
            Label5.Location = new System.Drawing.Point(13, 25);
            Label5.Name = "Label5";
            Label5.Size = new System.Drawing.Size(138, 15);
            Label5.TabIndex = 2;
            Label5.Text = "Zip File to be signed";
            txtZipPath.Location = new System.Drawing.Point(156, 21);
            txtZipPath.Name = "txtZipPath";
            txtZipPath.ReadOnly = true;
            txtZipPath.Size = new System.Drawing.Size(386, 21);
            txtZipPath.TabIndex = 1;
            btnBrowseZip.Location = new System.Drawing.Point(551, 21);
            btnBrowseZip.Name = "btnBrowseZip";
            btnBrowseZip.Size = new System.Drawing.Size(126, 23);
            btnBrowseZip.TabIndex = 0;
            btnBrowseZip.Text = "Browse Zip File";
            btnBrowseZip.UseVisualStyleBackColor = true;
            Button1.Location = new System.Drawing.Point(261, 240);
            Button1.Name = "Button1";
            Button1.Size = new System.Drawing.Size(224, 47);
            Button1.TabIndex = 4;
            Button1.Text = "&Generate Signature File";
            Button1.UseVisualStyleBackColor = true;
            radUploadZip.AutoSize = true;
            radUploadZip.Location = new System.Drawing.Point(479, 14);
            radUploadZip.Name = "radUploadZip";
            radUploadZip.Size = new System.Drawing.Size(213, 19);
            radUploadZip.TabIndex = 1;
            radUploadZip.Text = "Bulk Upload \\ Upload &Zip File";
            radUploadZip.UseVisualStyleBackColor = true;
            radRegister.AutoSize = true;
            radRegister.Location = new System.Drawing.Point(28, 12);
            radRegister.Name = "radRegister";
            radRegister.Size = new System.Drawing.Size(285, 19);
            radRegister.TabIndex = 2;
            radRegister.Text = "&Register / Reset Password / Form Online";
            radRegister.UseVisualStyleBackColor = true;
            radUploadXML.AutoSize = true;
            radUploadXML.Checked = true;
            radUploadXML.Location = new System.Drawing.Point(344, 14);
            radUploadXML.Name = "radUploadXML";
            radUploadXML.Size = new System.Drawing.Size(104, 19);
            radUploadXML.TabIndex = 3;
            radUploadXML.TabStop = true;
            radUploadXML.Text = "Upload &XML";
            radUploadXML.UseVisualStyleBackColor = true;
            grpRegister.Controls.Add(txtDscPAN);
            grpRegister.Controls.Add(Label4);
            grpRegister.Controls.Add(txtUserId);
            grpRegister.Controls.Add(Label3);
            grpRegister.Location = new System.Drawing.Point(12, 108);
            grpRegister.Name = "grpRegister";
            grpRegister.Size = new System.Drawing.Size(703, 59);
            grpRegister.TabIndex = 0;
            grpRegister.TabStop = false;
            grpRegister.Text = "Register / Reset Password / Form Online";
            txtDscPAN.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper;
            txtDscPAN.Location = new System.Drawing.Point(519, 22);
            txtDscPAN.MaxLength = 10;
            txtDscPAN.Name = "txtDscPAN";
            txtDscPAN.Size = new System.Drawing.Size(111, 21);
            txtDscPAN.TabIndex = 3;
            Label4.AutoSize = true;
            Label4.Location = new System.Drawing.Point(299, 25);
            Label4.Name = "Label4";
            Label4.Size = new System.Drawing.Size(220, 15);
            Label4.TabIndex = 2;
            Label4.Text = "PAN of DSC( Register in E-Filing)";
            txtUserId.Location = new System.Drawing.Point(156, 22);
            txtUserId.MaxLength = 10;
            txtUserId.Name = "txtUserId";
            txtUserId.Size = new System.Drawing.Size(141, 21);
            txtUserId.TabIndex = 1;
            Label3.AutoSize = true;
            Label3.Location = new System.Drawing.Point(13, 26);
            Label3.Name = "Label3";
            Label3.Size = new System.Drawing.Size(109, 15);
            Label3.TabIndex = 0;
            Label3.Text = "E-Filing User ID";
            grpSignatory.Controls.Add(cboSignatoryName);
            grpSignatory.Controls.Add(Label1);
            grpSignatory.Location = new System.Drawing.Point(12, 173);
            grpSignatory.Name = "grpSignatory";
            grpSignatory.Size = new System.Drawing.Size(703, 58);
            grpSignatory.TabIndex = 0;
            grpSignatory.TabStop = false;
            grpSignatory.Text = "DSC Signatory Details";
            cboSignatoryName.FormattingEnabled = true;
            cboSignatoryName.Location = new System.Drawing.Point(156, 20);
            cboSignatoryName.Name = "cboSignatoryName";
            cboSignatoryName.Size = new System.Drawing.Size(370, 23);
            cboSignatoryName.TabIndex = 1;
            Label1.AutoSize = true;
            Label1.Location = new System.Drawing.Point(13, 24);
            Label1.Name = "Label1";
            Label1.Size = new System.Drawing.Size(141, 15);
            Label1.TabIndex = 0;
            Label1.Text = "DSC Signatory Name";
            grpUploadXML.Controls.Add(Label2);
            grpUploadXML.Controls.Add(btnBrowseXML);
            grpUploadXML.Controls.Add(txtXmlPath);
            grpUploadXML.Location = new System.Drawing.Point(12, 41);
            grpUploadXML.Name = "grpUploadXML";
            grpUploadXML.Size = new System.Drawing.Size(703, 56);
            grpUploadXML.TabIndex = 0;
            grpUploadXML.TabStop = false;
            grpUploadXML.Text = "Upload XML";
            Label2.AutoSize = true;
            Label2.Location = new System.Drawing.Point(13, 28);
            Label2.Name = "Label2";
            Label2.Size = new System.Drawing.Size(153, 15);
            Label2.TabIndex = 2;
            Label2.Text = "XML file to be signed *";
            btnBrowseXML.Location = new System.Drawing.Point(565, 23);
            btnBrowseXML.Name = "btnBrowseXML";
            btnBrowseXML.Size = new System.Drawing.Size(124, 23);
            btnBrowseXML.TabIndex = 1;
            btnBrowseXML.Text = "Browse XML FIle";
            btnBrowseXML.UseVisualStyleBackColor = true;
            txtXmlPath.Location = new System.Drawing.Point(172, 24);
            txtXmlPath.Name = "txtXmlPath";
            txtXmlPath.ReadOnly = true;
            txtXmlPath.Size = new System.Drawing.Size(390, 21);
            txtXmlPath.TabIndex = 0;
            
            AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            ClientSize = new System.Drawing.Size(718, 295);
            Controls.Add(Panel1);
            MaximizeBox = false;
            Name = "frmITR80C";
            StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            Text = "DSC Managment Utility";
            Panel1.ResumeLayout(false);
            Panel1.PerformLayout();
            grpUploadZip.ResumeLayout(false);
            grpUploadZip.PerformLayout();
            grpRegister.ResumeLayout(false);
            grpRegister.PerformLayout();
            grpSignatory.ResumeLayout(false);
            grpSignatory.PerformLayout();
            grpUploadXML.ResumeLayout(false);
            grpUploadXML.PerformLayout();
            ResumeLayout(false);
        }

        private System.Windows.Forms.Panel _Panel1;

        private System.Windows.Forms.GroupBox _grpRegister;

        private System.Windows.Forms.GroupBox _grpUploadZip;

        private System.Windows.Forms.GroupBox _grpSignatory;

        private System.Windows.Forms.GroupBox _grpUploadXML;

        private System.Windows.Forms.RadioButton _radUploadZip;

        private System.Windows.Forms.RadioButton _radRegister;

        private System.Windows.Forms.RadioButton _radUploadXML;

        private System.Windows.Forms.Button _btnBrowseXML;

        private System.Windows.Forms.TextBox _txtXmlPath;

        private System.Windows.Forms.TextBox _txtZipPath;

        private System.Windows.Forms.Button _btnBrowseZip;

        private System.Windows.Forms.ComboBox _cboSignatoryName;

        private System.Windows.Forms.Label _Label1;

        private System.Windows.Forms.Label _Label3;

        private System.Windows.Forms.Label _Label2;

        private System.Windows.Forms.TextBox _txtDscPAN;

        private System.Windows.Forms.Label _Label4;

        private System.Windows.Forms.TextBox _txtUserId;

        private System.Windows.Forms.Label _Label5;

        private System.Windows.Forms.Button _Button1;
    }
}
