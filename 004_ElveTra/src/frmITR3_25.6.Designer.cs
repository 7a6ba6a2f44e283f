using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic.CompilerServices;
namespace ElveTra
{
	public partial class frmITR3_25 : global::System.Windows.Forms.Form
	{
		private global::System.Windows.Forms.TextBox _txtGrossAgri;

		private global::System.Windows.Forms.Label _Label290;

		private global::FarPoint.Win.Spread.FpSpread _s;

		private global::FarPoint.Win.Spread.SheetView _sprITR2SchFAG_Sheet1;

		private global::System.Windows.Forms.Label _Label291;

		private global::System.Windows.Forms.TextBox _txtTotalDeductionAllowable;

		private global::System.Windows.Forms.ComboBox _txtAuditorName;

		private global::System.Windows.Forms.Button _btnTenantDetails;

		private global::System.Windows.Forms.GroupBox _grbTenant;

		private global::FarPoint.Win.Spread.FpSpread _sprTenantDetails;

		private global::FarPoint.Win.Spread.SheetView _sprTenantDetails_Sheet1;

		private global::System.Windows.Forms.GroupBox _grpITR2CoOwnProperty;

		private global::FarPoint.Win.Spread.FpSpread _sprITR2CoOwnerProp;

		private global::FarPoint.Win.Spread.SheetView _sprITR2CoOwnerProp_Sheet1;

		private global::FarPoint.Win.Spread.FpSpread _sprITR2SchFAG;

		private global::FarPoint.Win.Spread.FpSpread _sprITR2SchdFSI;

		private global::FarPoint.Win.Spread.SheetView _sprITR2SchdFSI_Sheet1;

		private global::System.Windows.Forms.ContextMenuStrip _mnuOption;

		private global::System.Windows.Forms.ToolStripMenuItem _mnuInsertRow;

		private global::System.Windows.Forms.ToolStripMenuItem _mnuDeleteRow;

		private global::System.Windows.Forms.ToolStripMenuItem _mnuPreview;

		private global::System.Windows.Forms.ToolStripMenuItem _mnuPrint;

		private global::FarPoint.Win.Spread.FpSpread _sprSchBA;

		private global::FarPoint.Win.Spread.SheetView _sprSchBA_Sheet1;

		private global::FarPoint.Win.Spread.FpSpread _sprHouseProperty;

		private global::FarPoint.Win.Spread.SheetView _sprHouseProperty_Sheet1;

		private global::System.Windows.Forms.PictureBox _PicDSC;

		private global::System.Windows.Forms.Label _Label112;

		private global::FarPoint.Win.Spread.FpSpread _sprSchAMTC16;

		private global::FarPoint.Win.Spread.SheetView _sprSchAMTC16_Sheet1;

		private global::System.Windows.Forms.Label _Label32;

		private global::FarPoint.Win.Spread.FpSpread _sprSchICDS;

		private global::FarPoint.Win.Spread.SheetView _sprSchICDS_Sheet1;

		private global::System.Windows.Forms.Label _Label238;

		private global::System.Windows.Forms.TextBox _txtSchICDSTotal;

		private global::System.Windows.Forms.Label _Label253;

		private global::System.Windows.Forms.TextBox _txtSchPTIIncome;

		private global::System.Windows.Forms.TextBox _txtSchPTITDS;

		private global::FarPoint.Win.Spread.FpSpread _sprPTI;

		private global::FarPoint.Win.Spread.SheetView _sprPTI_Sheet1;

		private global::System.Windows.Forms.Label _Label292;

		private global::System.Windows.Forms.Label _Label287;

		internal virtual global::System.Windows.Forms.TextBox txtGrossAgri
		{
			get
			{
				return this._txtGrossAgri;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.txtOtherExemptIncome_TextChanged);
				EventHandler value3 = new EventHandler(this.txtGrossAgri_TextChanged);
				global::System.Windows.Forms.TextBox textBox = this._txtGrossAgri;
				if (textBox != null)
				{
					TextBox textBox2 = textBox;
					textBox2.TextChanged -= value2;
					textBox2.TextChanged -= value3;
				}
				this._txtGrossAgri = value;
				textBox = this._txtGrossAgri;
				if (textBox != null)
				{
					TextBox textBox3 = textBox;
					textBox3.TextChanged += value2;
					textBox3.TextChanged += value3;
				}
			}
		}

		internal virtual global::System.Windows.Forms.Label Label290
		{
			get
			{
				return this._Label290;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label290 = value;
			}
		}

		internal virtual global::FarPoint.Win.Spread.FpSpread s
		{
			get
			{
				return this._s;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._s = value;
			}
		}

		internal virtual global::FarPoint.Win.Spread.SheetView sprITR2SchFAG_Sheet1
		{
			get
			{
				return this._sprITR2SchFAG_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._sprITR2SchFAG_Sheet1 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label291
		{
			get
			{
				return this._Label291;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label291 = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtTotalDeductionAllowable
		{
			get
			{
				return this._txtTotalDeductionAllowable;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.txtTotalDeductionAllowable_TextChanged);
				global::System.Windows.Forms.TextBox textBox = this._txtTotalDeductionAllowable;
				if (textBox != null)
				{
					textBox.TextChanged -= value2;
				}
				this._txtTotalDeductionAllowable = value;
				textBox = this._txtTotalDeductionAllowable;
				if (textBox != null)
				{
					textBox.TextChanged += value2;
				}
			}
		}

		internal virtual global::System.Windows.Forms.ComboBox txtAuditorName
		{
			get
			{
				return this._txtAuditorName;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.txtAuditorName_SelectedIndexChanged);
				global::System.Windows.Forms.ComboBox comboBox = this._txtAuditorName;
				if (comboBox != null)
				{
					comboBox.SelectedIndexChanged -= value2;
				}
				this._txtAuditorName = value;
				comboBox = this._txtAuditorName;
				if (comboBox != null)
				{
					comboBox.SelectedIndexChanged += value2;
				}
			}
		}

		internal virtual global::System.Windows.Forms.Button btnTenantDetails
		{
			get
			{
				return this._btnTenantDetails;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.btnTenantDetails_Click);
				global::System.Windows.Forms.Button button = this._btnTenantDetails;
				if (button != null)
				{
					button.Click -= value2;
				}
				this._btnTenantDetails = value;
				button = this._btnTenantDetails;
				if (button != null)
				{
					button.Click += value2;
				}
			}
		}

		internal virtual global::System.Windows.Forms.GroupBox grbTenant
		{
			get
			{
				return this._grbTenant;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._grbTenant = value;
			}
		}

		internal virtual global::FarPoint.Win.Spread.FpSpread sprTenantDetails
		{
			get
			{
				return this._sprTenantDetails;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				MouseEventHandler value2 = new MouseEventHandler(this.sprTenantDetails_MouseDown);
				AdvanceEventHandler value3 = new AdvanceEventHandler(this.sprTenantDetails_Advance);
				global::FarPoint.Win.Spread.FpSpread fpSpread = this._sprTenantDetails;
				if (fpSpread != null)
				{
					global::FarPoint.Win.Spread.FpSpread fpSpread2 = fpSpread;
					fpSpread2.MouseDown -= value2;
					fpSpread2.Advance -= value3;
				}
				this._sprTenantDetails = value;
				fpSpread = this._sprTenantDetails;
				if (fpSpread != null)
				{
					global::FarPoint.Win.Spread.FpSpread fpSpread3 = fpSpread;
					fpSpread3.MouseDown += value2;
					fpSpread3.Advance += value3;
				}
			}
		}

		internal virtual global::FarPoint.Win.Spread.SheetView sprTenantDetails_Sheet1
		{
			get
			{
				return this._sprTenantDetails_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._sprTenantDetails_Sheet1 = value;
			}
		}

		internal virtual global::System.Windows.Forms.GroupBox grpITR2CoOwnProperty
		{
			get
			{
				return this._grpITR2CoOwnProperty;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._grpITR2CoOwnProperty = value;
			}
		}

		internal virtual global::FarPoint.Win.Spread.FpSpread sprITR2CoOwnerProp
		{
			get
			{
				return this._sprITR2CoOwnerProp;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				AdvanceEventHandler value2 = new AdvanceEventHandler(this.sprITR2CoOwnerProp_Advance);
				MouseEventHandler value3 = new MouseEventHandler(this.sprITR2CoOwnerProp_MouseDown);
				global::FarPoint.Win.Spread.FpSpread fpSpread = this._sprITR2CoOwnerProp;
				if (fpSpread != null)
				{
					global::FarPoint.Win.Spread.FpSpread fpSpread2 = fpSpread;
					fpSpread2.Advance -= value2;
					fpSpread2.MouseDown -= value3;
				}
				this._sprITR2CoOwnerProp = value;
				fpSpread = this._sprITR2CoOwnerProp;
				if (fpSpread != null)
				{
					global::FarPoint.Win.Spread.FpSpread fpSpread3 = fpSpread;
					fpSpread3.Advance += value2;
					fpSpread3.MouseDown += value3;
				}
			}
		}

		internal virtual global::FarPoint.Win.Spread.SheetView sprITR2CoOwnerProp_Sheet1
		{
			get
			{
				return this._sprITR2CoOwnerProp_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._sprITR2CoOwnerProp_Sheet1 = value;
			}
		}

		internal virtual global::FarPoint.Win.Spread.FpSpread sprITR2SchFAG
		{
			get
			{
				return this._sprITR2SchFAG;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				AdvanceEventHandler value2 = new AdvanceEventHandler(this.sprITR2SchFAG_Advance);
				EditorNotifyEventHandler value3 = new EditorNotifyEventHandler(this.sprITR2SchFAG_ComboCloseUp);
				KeyEventHandler value4 = new KeyEventHandler(this.sprITR2SchFAG_KeyDown);
				KeyEventHandler value5 = new KeyEventHandler(this.sprITR2SchFAG_KeyUp);
				MouseEventHandler value6 = new MouseEventHandler(this.sprITR2SchFAG_MouseDown);
				EventHandler value7 = new EventHandler(this.sprITR2SchFAG_Enter);
				EventHandler value8 = new EventHandler(this.sprITR2SchFAG_Leave);
				global::FarPoint.Win.Spread.FpSpread fpSpread = this._sprITR2SchFAG;
				if (fpSpread != null)
				{
					global::FarPoint.Win.Spread.FpSpread fpSpread2 = fpSpread;
					fpSpread2.Advance -= value2;
					fpSpread2.ComboCloseUp -= value3;
					fpSpread2.KeyDown -= value4;
					fpSpread2.KeyUp -= value5;
					fpSpread2.MouseDown -= value6;
					fpSpread2.Enter -= value7;
					fpSpread2.Leave -= value8;
				}
				this._sprITR2SchFAG = value;
				fpSpread = this._sprITR2SchFAG;
				if (fpSpread != null)
				{
					global::FarPoint.Win.Spread.FpSpread fpSpread3 = fpSpread;
					fpSpread3.Advance += value2;
					fpSpread3.ComboCloseUp += value3;
					fpSpread3.KeyDown += value4;
					fpSpread3.KeyUp += value5;
					fpSpread3.MouseDown += value6;
					fpSpread3.Enter += value7;
					fpSpread3.Leave += value8;
				}
			}
		}

		internal virtual global::FarPoint.Win.Spread.FpSpread sprITR2SchdFSI
		{
			get
			{
				return this._sprITR2SchdFSI;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				MouseEventHandler value2 = new MouseEventHandler(this.sprITR2SchdFSI_MouseMove);
				AdvanceEventHandler value3 = new AdvanceEventHandler(this.sprITR2SchdFSI_Advance);
				EditorNotifyEventHandler value4 = new EditorNotifyEventHandler(this.sprITR2SchdFSI_ComboCloseUp);
				KeyEventHandler value5 = new KeyEventHandler(this.sprITR2SchdFSI_KeyDown);
				KeyEventHandler value6 = new KeyEventHandler(this.sprITR2SchdFSI_KeyUp);
				MouseEventHandler value7 = new MouseEventHandler(this.sprITR2SchdFSI_MouseDown);
				EditorNotifyEventHandler value8 = new EditorNotifyEventHandler(this.sprITR2SchdFSI_EditChange);
				global::FarPoint.Win.Spread.FpSpread fpSpread = this._sprITR2SchdFSI;
				if (fpSpread != null)
				{
					global::FarPoint.Win.Spread.FpSpread fpSpread2 = fpSpread;
					fpSpread2.MouseMove -= value2;
					fpSpread2.Advance -= value3;
					fpSpread2.ComboCloseUp -= value4;
					fpSpread2.KeyDown -= value5;
					fpSpread2.KeyUp -= value6;
					fpSpread2.MouseDown -= value7;
					fpSpread2.EditChange -= value8;
				}
				this._sprITR2SchdFSI = value;
				fpSpread = this._sprITR2SchdFSI;
				if (fpSpread != null)
				{
					global::FarPoint.Win.Spread.FpSpread fpSpread3 = fpSpread;
					fpSpread3.MouseMove += value2;
					fpSpread3.Advance += value3;
					fpSpread3.ComboCloseUp += value4;
					fpSpread3.KeyDown += value5;
					fpSpread3.KeyUp += value6;
					fpSpread3.MouseDown += value7;
					fpSpread3.EditChange += value8;
				}
			}
		}

		internal virtual global::FarPoint.Win.Spread.SheetView sprITR2SchdFSI_Sheet1
		{
			get
			{
				return this._sprITR2SchdFSI_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._sprITR2SchdFSI_Sheet1 = value;
			}
		}

		internal virtual global::System.Windows.Forms.ContextMenuStrip mnuOption
		{
			get
			{
				return this._mnuOption;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._mnuOption = value;
			}
		}

		internal virtual global::System.Windows.Forms.ToolStripMenuItem mnuInsertRow
		{
			get
			{
				return this._mnuInsertRow;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.mnuInsertRow_Click);
				global::System.Windows.Forms.ToolStripMenuItem toolStripMenuItem = this._mnuInsertRow;
				if (toolStripMenuItem != null)
				{
					toolStripMenuItem.Click -= value2;
				}
				this._mnuInsertRow = value;
				toolStripMenuItem = this._mnuInsertRow;
				if (toolStripMenuItem != null)
				{
					toolStripMenuItem.Click += value2;
				}
			}
		}

		internal virtual global::System.Windows.Forms.ToolStripMenuItem mnuDeleteRow
		{
			get
			{
				return this._mnuDeleteRow;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.mnuDeleteRow_Click);
				global::System.Windows.Forms.ToolStripMenuItem toolStripMenuItem = this._mnuDeleteRow;
				if (toolStripMenuItem != null)
				{
					toolStripMenuItem.Click -= value2;
				}
				this._mnuDeleteRow = value;
				toolStripMenuItem = this._mnuDeleteRow;
				if (toolStripMenuItem != null)
				{
					toolStripMenuItem.Click += value2;
				}
			}
		}

		internal virtual global::System.Windows.Forms.ToolStripMenuItem mnuPreview
		{
			get
			{
				return this._mnuPreview;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.mnuPreview_Click);
				global::System.Windows.Forms.ToolStripMenuItem toolStripMenuItem = this._mnuPreview;
				if (toolStripMenuItem != null)
				{
					toolStripMenuItem.Click -= value2;
				}
				this._mnuPreview = value;
				toolStripMenuItem = this._mnuPreview;
				if (toolStripMenuItem != null)
				{
					toolStripMenuItem.Click += value2;
				}
			}
		}

		internal virtual global::System.Windows.Forms.ToolStripMenuItem mnuPrint
		{
			get
			{
				return this._mnuPrint;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.mnuPrint_Click);
				global::System.Windows.Forms.ToolStripMenuItem toolStripMenuItem = this._mnuPrint;
				if (toolStripMenuItem != null)
				{
					toolStripMenuItem.Click -= value2;
				}
				this._mnuPrint = value;
				toolStripMenuItem = this._mnuPrint;
				if (toolStripMenuItem != null)
				{
					toolStripMenuItem.Click += value2;
				}
			}
		}

		internal virtual global::FarPoint.Win.Spread.FpSpread sprSchBA
		{
			get
			{
				return this._sprSchBA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				MouseEventHandler value2 = new MouseEventHandler(this.sprSchBA_MouseDown);
				AdvanceEventHandler value3 = new AdvanceEventHandler(this.sprSchBA_Advance);
				EventHandler value4 = new EventHandler(this.sprSchBA_Enter);
				EventHandler value5 = new EventHandler(this.sprSchBA_Leave);
				global::FarPoint.Win.Spread.FpSpread fpSpread = this._sprSchBA;
				if (fpSpread != null)
				{
					global::FarPoint.Win.Spread.FpSpread fpSpread2 = fpSpread;
					fpSpread2.MouseDown -= value2;
					fpSpread2.Advance -= value3;
					fpSpread2.Enter -= value4;
					fpSpread2.Leave -= value5;
				}
				this._sprSchBA = value;
				fpSpread = this._sprSchBA;
				if (fpSpread != null)
				{
					global::FarPoint.Win.Spread.FpSpread fpSpread3 = fpSpread;
					fpSpread3.MouseDown += value2;
					fpSpread3.Advance += value3;
					fpSpread3.Enter += value4;
					fpSpread3.Leave += value5;
				}
			}
		}

		internal virtual global::FarPoint.Win.Spread.SheetView sprSchBA_Sheet1
		{
			get
			{
				return this._sprSchBA_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._sprSchBA_Sheet1 = value;
			}
		}

		internal virtual global::FarPoint.Win.Spread.FpSpread sprHouseProperty
		{
			get
			{
				return this._sprHouseProperty;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				ChangeEventHandler value2 = new ChangeEventHandler(this.sprHouseProperty_Change);
				AdvanceEventHandler value3 = new AdvanceEventHandler(this.sprHouseProperty_Advance);
				MouseEventHandler value4 = new MouseEventHandler(this.sprHouseProperty_MouseDown);
				global::FarPoint.Win.Spread.FpSpread fpSpread = this._sprHouseProperty;
				if (fpSpread != null)
				{
					global::FarPoint.Win.Spread.FpSpread fpSpread2 = fpSpread;
					fpSpread2.Change -= value2;
					fpSpread2.Advance -= value3;
					fpSpread2.MouseDown -= value4;
				}
				this._sprHouseProperty = value;
				fpSpread = this._sprHouseProperty;
				if (fpSpread != null)
				{
					global::FarPoint.Win.Spread.FpSpread fpSpread3 = fpSpread;
					fpSpread3.Change += value2;
					fpSpread3.Advance += value3;
					fpSpread3.MouseDown += value4;
				}
			}
		}

		internal virtual global::FarPoint.Win.Spread.SheetView sprHouseProperty_Sheet1
		{
			get
			{
				return this._sprHouseProperty_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._sprHouseProperty_Sheet1 = value;
			}
		}

		internal virtual global::System.Windows.Forms.PictureBox PicDSC
		{
			get
			{
				return this._PicDSC;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.PicDSC_Click);
				global::System.Windows.Forms.PictureBox pictureBox = this._PicDSC;
				if (pictureBox != null)
				{
					pictureBox.Click -= value2;
				}
				this._PicDSC = value;
				pictureBox = this._PicDSC;
				if (pictureBox != null)
				{
					pictureBox.Click += value2;
				}
			}
		}

		internal virtual global::System.Windows.Forms.Label Label112
		{
			get
			{
				return this._Label112;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.Label112_Click);
				global::System.Windows.Forms.Label label = this._Label112;
				if (label != null)
				{
					label.Click -= value2;
				}
				this._Label112 = value;
				label = this._Label112;
				if (label != null)
				{
					label.Click += value2;
				}
			}
		}

		internal virtual global::FarPoint.Win.Spread.FpSpread sprSchAMTC16
		{
			get
			{
				return this._sprSchAMTC16;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				ChangeEventHandler value2 = new ChangeEventHandler(this.sprSchAMTC16_Change);
				global::FarPoint.Win.Spread.FpSpread fpSpread = this._sprSchAMTC16;
				if (fpSpread != null)
				{
					fpSpread.Change -= value2;
				}
				this._sprSchAMTC16 = value;
				fpSpread = this._sprSchAMTC16;
				if (fpSpread != null)
				{
					fpSpread.Change += value2;
				}
			}
		}

		internal virtual global::FarPoint.Win.Spread.SheetView sprSchAMTC16_Sheet1
		{
			get
			{
				return this._sprSchAMTC16_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._sprSchAMTC16_Sheet1 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label32
		{
			get
			{
				return this._Label32;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label32 = value;
			}
		}

		internal virtual global::FarPoint.Win.Spread.FpSpread sprSchICDS
		{
			get
			{
				return this._sprSchICDS;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				AdvanceEventHandler value2 = new AdvanceEventHandler(this.sprSchICDS_Advance);
				ChangeEventHandler value3 = new ChangeEventHandler(this.sprSchICDS_Change);
				MouseEventHandler value4 = new MouseEventHandler(this.sprSchICDS_MouseDown);
				global::FarPoint.Win.Spread.FpSpread fpSpread = this._sprSchICDS;
				if (fpSpread != null)
				{
					global::FarPoint.Win.Spread.FpSpread fpSpread2 = fpSpread;
					fpSpread2.Advance -= value2;
					fpSpread2.Change -= value3;
					fpSpread2.MouseDown -= value4;
				}
				this._sprSchICDS = value;
				fpSpread = this._sprSchICDS;
				if (fpSpread != null)
				{
					global::FarPoint.Win.Spread.FpSpread fpSpread3 = fpSpread;
					fpSpread3.Advance += value2;
					fpSpread3.Change += value3;
					fpSpread3.MouseDown += value4;
				}
			}
		}

		internal virtual global::FarPoint.Win.Spread.SheetView sprSchICDS_Sheet1
		{
			get
			{
				return this._sprSchICDS_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._sprSchICDS_Sheet1 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label238
		{
			get
			{
				return this._Label238;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label238 = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtSchICDSTotal
		{
			get
			{
				return this._txtSchICDSTotal;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txtSchICDSTotal = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label253
		{
			get
			{
				return this._Label253;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label253 = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtSchPTIIncome
		{
			get
			{
				return this._txtSchPTIIncome;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txtSchPTIIncome = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtSchPTITDS
		{
			get
			{
				return this._txtSchPTITDS;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txtSchPTITDS = value;
			}
		}

		internal virtual global::FarPoint.Win.Spread.FpSpread sprPTI
		{
			get
			{
				return this._sprPTI;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				AdvanceEventHandler value2 = new AdvanceEventHandler(this.sprPTI_Advance);
				ChangeEventHandler value3 = new ChangeEventHandler(this.sprPTI_Change);
				MouseEventHandler value4 = new MouseEventHandler(this.sprPTI_MouseDown);
				EventHandler value5 = new EventHandler(this.sprPTI_Enter);
				EventHandler value6 = new EventHandler(this.sprPTI_Leave);
				global::FarPoint.Win.Spread.FpSpread fpSpread = this._sprPTI;
				if (fpSpread != null)
				{
					global::FarPoint.Win.Spread.FpSpread fpSpread2 = fpSpread;
					fpSpread2.Advance -= value2;
					fpSpread2.Change -= value3;
					fpSpread2.MouseDown -= value4;
					fpSpread2.Enter -= value5;
					fpSpread2.Leave -= value6;
				}
				this._sprPTI = value;
				fpSpread = this._sprPTI;
				if (fpSpread != null)
				{
					global::FarPoint.Win.Spread.FpSpread fpSpread3 = fpSpread;
					fpSpread3.Advance += value2;
					fpSpread3.Change += value3;
					fpSpread3.MouseDown += value4;
					fpSpread3.Enter += value5;
					fpSpread3.Leave += value6;
				}
			}
		}

		internal virtual global::FarPoint.Win.Spread.SheetView sprPTI_Sheet1
		{
			get
			{
				return this._sprPTI_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._sprPTI_Sheet1 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label292
		{
			get
			{
				return this._Label292;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label292 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label287
		{
			get
			{
				return this._Label287;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label287 = value;
			}
		}
	}
}
