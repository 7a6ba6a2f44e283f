using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Diagnostics;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra;

[DesignerGenerated]
public partial class frmWebBrowser : Form
{
	private System.ComponentModel.IContainer components;

	[AccessedThroughProperty("Panel1")]
	private Panel _Panel1;

	[AccessedThroughProperty("WebBrowser1")]
	private WebBrowser _WebBrowser1;

	[AccessedThroughProperty("lblITR")]
	private Label _lblITR;

	[AccessedThroughProperty("lblDOB")]
	private Label _lblDOB;

	[AccessedThroughProperty("lblPWD")]
	private Label _lblPWD;

	[AccessedThroughProperty("lblUseID")]
	private Label _lblUseID;

	[AccessedThroughProperty("lblName")]
	private Label _lblName;

	[AccessedThroughProperty("lblAudited")]
	private Label _lblAudited;

	[DebuggerNonUserCode]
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

	[DebuggerStepThrough]
	private void InitializeComponent()
	{
		Panel1 = new Panel();
		WebBrowser1 = new WebBrowser();
		lblName = new Label();
		lblITR = new Label();
		lblDOB = new Label();
		lblPWD = new Label();
		lblUseID = new Label();
		lblAudited = new Label();
		Panel1.SuspendLayout();
		SuspendLayout();
		Panel1.Controls.Add(WebBrowser1);
		Panel1.Controls.Add(lblAudited);
		Panel1.Controls.Add(lblName);
		Panel1.Controls.Add(lblITR);
		Panel1.Controls.Add(lblDOB);
		Panel1.Controls.Add(lblPWD);
		Panel1.Controls.Add(lblUseID);
		Panel1.Dock = DockStyle.Fill;
		Panel1.Location = new Point(0, 0);
		Panel1.Name = "Panel1";
		Panel1.Size = new Size(714, 537);
		Panel1.TabIndex = 0;
		WebBrowser1.Dock = DockStyle.Fill;
		WebBrowser1.Location = new Point(0, 0);
		WebBrowser1.MinimumSize = new Size(20, 20);
		WebBrowser1.Name = "WebBrowser1";
		WebBrowser1.Size = new Size(714, 537);
		WebBrowser1.TabIndex = 0;
		lblName.AutoSize = true;
		lblName.Location = new Point(506, 149);
		lblName.Name = "lblName";
		lblName.Size = new Size(39, 13);
		lblName.TabIndex = 5;
		lblName.Text = "Label5";
		lblName.Visible = false;
		lblITR.AutoSize = true;
		lblITR.Location = new Point(506, 111);
		lblITR.Name = "lblITR";
		lblITR.Size = new Size(39, 13);
		lblITR.TabIndex = 4;
		lblITR.Text = "Label4";
		lblITR.Visible = false;
		lblDOB.AutoSize = true;
		lblDOB.Location = new Point(506, 89);
		lblDOB.Name = "lblDOB";
		lblDOB.Size = new Size(39, 13);
		lblDOB.TabIndex = 3;
		lblDOB.Text = "Label3";
		lblDOB.Visible = false;
		lblPWD.AutoSize = true;
		lblPWD.Location = new Point(506, 67);
		lblPWD.Name = "lblPWD";
		lblPWD.Size = new Size(39, 13);
		lblPWD.TabIndex = 2;
		lblPWD.Text = "Label2";
		lblPWD.Visible = false;
		lblUseID.AutoSize = true;
		lblUseID.Location = new Point(506, 54);
		lblUseID.Name = "lblUseID";
		lblUseID.Size = new Size(39, 13);
		lblUseID.TabIndex = 1;
		lblUseID.Text = "Label1";
		lblUseID.Visible = false;
		lblAudited.AutoSize = true;
		lblAudited.Location = new Point(506, 179);
		lblAudited.Name = "lblAudited";
		lblAudited.Size = new Size(39, 13);
		lblAudited.TabIndex = 6;
		lblAudited.Text = "Label5";
		lblAudited.Visible = false;
		base.AutoScaleDimensions = new SizeF(6f, 13f);
		base.AutoScaleMode = AutoScaleMode.Font;
		base.ClientSize = new Size(714, 537);
		base.Controls.Add(Panel1);
		base.Name = "frmWebBrowser";
		Text = "GalreRen IT WebUtility";
		base.WindowState = FormWindowState.Maximized;
		Panel1.ResumeLayout(false);
		Panel1.PerformLayout();
		ResumeLayout(false);
	}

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

	internal virtual WebBrowser WebBrowser1
	{
		get
		{
			return _WebBrowser1;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			WebBrowserDocumentCompletedEventHandler value2 = WebBrowser1_DocumentCompleted;
			WebBrowser webBrowser = _WebBrowser1;
			if (webBrowser != null)
			{
				webBrowser.DocumentCompleted -= value2;
			}
			_WebBrowser1 = value;
			webBrowser = _WebBrowser1;
			if (webBrowser != null)
			{
				webBrowser.DocumentCompleted += value2;
			}
		}
	}

	internal virtual Label lblITR
	{
		get
		{
			return _lblITR;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_lblITR = value;
		}
	}

	internal virtual Label lblDOB
	{
		get
		{
			return _lblDOB;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_lblDOB = value;
		}
	}

	internal virtual Label lblPWD
	{
		get
		{
			return _lblPWD;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_lblPWD = value;
		}
	}

	internal virtual Label lblUseID
	{
		get
		{
			return _lblUseID;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_lblUseID = value;
		}
	}

	internal virtual Label lblName
	{
		get
		{
			return _lblName;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_lblName = value;
		}
	}

	internal virtual Label lblAudited
	{
		get
		{
			return _lblAudited;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_lblAudited = value;
		}
	}

	public frmWebBrowser()
	{
		Load += frmWebBrowser_Load;
		InitializeComponent();
	}
}
