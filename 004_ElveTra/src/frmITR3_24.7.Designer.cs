using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;

namespace ElveTra
{
	public partial class frmITR3_24 : System.Windows.Forms.Form
	{
		internal TextBox txtGrossAgri
		{
			get
			{
				return _txtGrossAgri;
			}

			set
			{
				if (_txtGrossAgri != null)
				{
					_txtGrossAgri.TextChanged -= txtOtherExemptIncome_TextChanged;
					_txtGrossAgri.TextChanged -= txtGrossAgri_TextChanged;
				}

				_txtGrossAgri = value;
				if (_txtGrossAgri != null)
				{
					_txtGrossAgri.TextChanged += txtOtherExemptIncome_TextChanged;
					_txtGrossAgri.TextChanged += txtGrossAgri_TextChanged;
				}
			}
		}

		internal TextBox txtTotalDeductionAllowable
		{
			get
			{
				return _txtTotalDeductionAllowable;
			}

			set
			{
				if (_txtTotalDeductionAllowable != null)
				{
					_txtTotalDeductionAllowable.TextChanged -= txtTotalDeductionAllowable_TextChanged;
				}

				_txtTotalDeductionAllowable = value;
				if (_txtTotalDeductionAllowable != null)
				{
					_txtTotalDeductionAllowable.TextChanged += txtTotalDeductionAllowable_TextChanged;
				}
			}
		}

		internal ComboBox txtAuditorName
		{
			get
			{
				return _txtAuditorName;
			}

			set
			{
				if (_txtAuditorName != null)
				{
					_txtAuditorName.SelectedIndexChanged -= txtAuditorName_SelectedIndexChanged;
				}

				_txtAuditorName = value;
				if (_txtAuditorName != null)
				{
					_txtAuditorName.SelectedIndexChanged += txtAuditorName_SelectedIndexChanged;
				}
			}
		}

		internal Button btnTenantDetails
		{
			get
			{
				return _btnTenantDetails;
			}

			set
			{
				if (_btnTenantDetails != null)
				{
					_btnTenantDetails.Click -= btnTenantDetails_Click;
				}

				_btnTenantDetails = value;
				if (_btnTenantDetails != null)
				{
					_btnTenantDetails.Click += btnTenantDetails_Click;
				}
			}
		}

		internal FarPoint.Win.Spread.FpSpread sprTenantDetails
		{
			get
			{
				return _sprTenantDetails;
			}

			set
			{
				if (_sprTenantDetails != null)
				{
					_sprTenantDetails.MouseDown -= sprTenantDetails_MouseDown;
					_sprTenantDetails.Advance -= sprTenantDetails_Advance;
				}

				_sprTenantDetails = value;
				if (_sprTenantDetails != null)
				{
					_sprTenantDetails.MouseDown += sprTenantDetails_MouseDown;
					_sprTenantDetails.Advance += sprTenantDetails_Advance;
				}
			}
		}

		internal FarPoint.Win.Spread.FpSpread sprITR2CoOwnerProp
		{
			get
			{
				return _sprITR2CoOwnerProp;
			}

			set
			{
				if (_sprITR2CoOwnerProp != null)
				{
					_sprITR2CoOwnerProp.Advance -= sprITR2CoOwnerProp_Advance;
					_sprITR2CoOwnerProp.MouseDown -= sprITR2CoOwnerProp_MouseDown;
				}

				_sprITR2CoOwnerProp = value;
				if (_sprITR2CoOwnerProp != null)
				{
					_sprITR2CoOwnerProp.Advance += sprITR2CoOwnerProp_Advance;
					_sprITR2CoOwnerProp.MouseDown += sprITR2CoOwnerProp_MouseDown;
				}
			}
		}

		internal FarPoint.Win.Spread.FpSpread sprITR2SchFAG
		{
			get
			{
				return _sprITR2SchFAG;
			}

			set
			{
				if (_sprITR2SchFAG != null)
				{
					_sprITR2SchFAG.Advance -= sprITR2SchFAG_Advance;
					_sprITR2SchFAG.ComboCloseUp -= sprITR2SchFAG_ComboCloseUp;
					_sprITR2SchFAG.KeyDown -= sprITR2SchFAG_KeyDown;
					_sprITR2SchFAG.KeyUp -= sprITR2SchFAG_KeyUp;
					_sprITR2SchFAG.MouseDown -= sprITR2SchFAG_MouseDown;
					_sprITR2SchFAG.Enter -= sprITR2SchFAG_Enter;
					_sprITR2SchFAG.Leave -= sprITR2SchFAG_Leave;
				}

				_sprITR2SchFAG = value;
				if (_sprITR2SchFAG != null)
				{
					_sprITR2SchFAG.Advance += sprITR2SchFAG_Advance;
					_sprITR2SchFAG.ComboCloseUp += sprITR2SchFAG_ComboCloseUp;
					_sprITR2SchFAG.KeyDown += sprITR2SchFAG_KeyDown;
					_sprITR2SchFAG.KeyUp += sprITR2SchFAG_KeyUp;
					_sprITR2SchFAG.MouseDown += sprITR2SchFAG_MouseDown;
					_sprITR2SchFAG.Enter += sprITR2SchFAG_Enter;
					_sprITR2SchFAG.Leave += sprITR2SchFAG_Leave;
				}
			}
		}

		internal FarPoint.Win.Spread.FpSpread sprITR2SchdFSI
		{
			get
			{
				return _sprITR2SchdFSI;
			}

			set
			{
				if (_sprITR2SchdFSI != null)
				{
					_sprITR2SchdFSI.MouseMove -= sprITR2SchdFSI_MouseMove;
					_sprITR2SchdFSI.Advance -= sprITR2SchdFSI_Advance;
					_sprITR2SchdFSI.ComboCloseUp -= sprITR2SchdFSI_ComboCloseUp;
					_sprITR2SchdFSI.KeyDown -= sprITR2SchdFSI_KeyDown;
					_sprITR2SchdFSI.KeyUp -= sprITR2SchdFSI_KeyUp;
					_sprITR2SchdFSI.MouseDown -= sprITR2SchdFSI_MouseDown;
					_sprITR2SchdFSI.EditChange -= sprITR2SchdFSI_EditChange;
				}

				_sprITR2SchdFSI = value;
				if (_sprITR2SchdFSI != null)
				{
					_sprITR2SchdFSI.MouseMove += sprITR2SchdFSI_MouseMove;
					_sprITR2SchdFSI.Advance += sprITR2SchdFSI_Advance;
					_sprITR2SchdFSI.ComboCloseUp += sprITR2SchdFSI_ComboCloseUp;
					_sprITR2SchdFSI.KeyDown += sprITR2SchdFSI_KeyDown;
					_sprITR2SchdFSI.KeyUp += sprITR2SchdFSI_KeyUp;
					_sprITR2SchdFSI.MouseDown += sprITR2SchdFSI_MouseDown;
					_sprITR2SchdFSI.EditChange += sprITR2SchdFSI_EditChange;
				}
			}
		}

		internal ToolStripMenuItem mnuInsertRow
		{
			get
			{
				return _mnuInsertRow;
			}

			set
			{
				if (_mnuInsertRow != null)
				{
					_mnuInsertRow.Click -= mnuInsertRow_Click;
				}

				_mnuInsertRow = value;
				if (_mnuInsertRow != null)
				{
					_mnuInsertRow.Click += mnuInsertRow_Click;
				}
			}
		}

		internal ToolStripMenuItem mnuDeleteRow
		{
			get
			{
				return _mnuDeleteRow;
			}

			set
			{
				if (_mnuDeleteRow != null)
				{
					_mnuDeleteRow.Click -= mnuDeleteRow_Click;
				}

				_mnuDeleteRow = value;
				if (_mnuDeleteRow != null)
				{
					_mnuDeleteRow.Click += mnuDeleteRow_Click;
				}
			}
		}

		internal ToolStripMenuItem mnuPreview
		{
			get
			{
				return _mnuPreview;
			}

			set
			{
				if (_mnuPreview != null)
				{
					_mnuPreview.Click -= mnuPreview_Click;
				}

				_mnuPreview = value;
				if (_mnuPreview != null)
				{
					_mnuPreview.Click += mnuPreview_Click;
				}
			}
		}

		internal ToolStripMenuItem mnuPrint
		{
			get
			{
				return _mnuPrint;
			}

			set
			{
				if (_mnuPrint != null)
				{
					_mnuPrint.Click -= mnuPrint_Click;
				}

				_mnuPrint = value;
				if (_mnuPrint != null)
				{
					_mnuPrint.Click += mnuPrint_Click;
				}
			}
		}

		internal FarPoint.Win.Spread.FpSpread sprSchBA
		{
			get
			{
				return _sprSchBA;
			}

			set
			{
				if (_sprSchBA != null)
				{
					_sprSchBA.MouseDown -= sprSchBA_MouseDown;
					_sprSchBA.Advance -= sprSchBA_Advance;
					_sprSchBA.Enter -= sprSchBA_Enter;
					_sprSchBA.Leave -= sprSchBA_Leave;
				}

				_sprSchBA = value;
				if (_sprSchBA != null)
				{
					_sprSchBA.MouseDown += sprSchBA_MouseDown;
					_sprSchBA.Advance += sprSchBA_Advance;
					_sprSchBA.Enter += sprSchBA_Enter;
					_sprSchBA.Leave += sprSchBA_Leave;
				}
			}
		}

		internal FarPoint.Win.Spread.FpSpread sprHouseProperty
		{
			get
			{
				return _sprHouseProperty;
			}

			set
			{
				if (_sprHouseProperty != null)
				{
					_sprHouseProperty.Change -= sprHouseProperty_Change;
					_sprHouseProperty.Advance -= sprHouseProperty_Advance;
					_sprHouseProperty.MouseDown -= sprHouseProperty_MouseDown;
				}

				_sprHouseProperty = value;
				if (_sprHouseProperty != null)
				{
					_sprHouseProperty.Change += sprHouseProperty_Change;
					_sprHouseProperty.Advance += sprHouseProperty_Advance;
					_sprHouseProperty.MouseDown += sprHouseProperty_MouseDown;
				}
			}
		}

		internal PictureBox PicDSC
		{
			get
			{
				return _PicDSC;
			}

			set
			{
				if (_PicDSC != null)
				{
					_PicDSC.Click -= PicDSC_Click;
				}

				_PicDSC = value;
				if (_PicDSC != null)
				{
					_PicDSC.Click += PicDSC_Click;
				}
			}
		}

		internal Label Label112
		{
			get
			{
				return _Label112;
			}

			set
			{
				if (_Label112 != null)
				{
					_Label112.Click -= Label112_Click;
				}

				_Label112 = value;
				if (_Label112 != null)
				{
					_Label112.Click += Label112_Click;
				}
			}
		}

		internal FarPoint.Win.Spread.FpSpread sprSchAMTC16
		{
			get
			{
				return _sprSchAMTC16;
			}

			set
			{
				if (_sprSchAMTC16 != null)
				{
					_sprSchAMTC16.Change -= sprSchAMTC16_Change;
				}

				_sprSchAMTC16 = value;
				if (_sprSchAMTC16 != null)
				{
					_sprSchAMTC16.Change += sprSchAMTC16_Change;
				}
			}
		}

		internal FarPoint.Win.Spread.FpSpread sprSchICDS
		{
			get
			{
				return _sprSchICDS;
			}

			set
			{
				if (_sprSchICDS != null)
				{
					_sprSchICDS.Advance -= sprSchICDS_Advance;
					_sprSchICDS.Change -= sprSchICDS_Change;
					_sprSchICDS.MouseDown -= sprSchICDS_MouseDown;
				}

				_sprSchICDS = value;
				if (_sprSchICDS != null)
				{
					_sprSchICDS.Advance += sprSchICDS_Advance;
					_sprSchICDS.Change += sprSchICDS_Change;
					_sprSchICDS.MouseDown += sprSchICDS_MouseDown;
				}
			}
		}

		internal FarPoint.Win.Spread.FpSpread sprPTI
		{
			get
			{
				return _sprPTI;
			}

			set
			{
				if (_sprPTI != null)
				{
					_sprPTI.Advance -= sprPTI_Advance;
					_sprPTI.Change -= sprPTI_Change;
					_sprPTI.MouseDown -= sprPTI_MouseDown;
					_sprPTI.Enter -= sprPTI_Enter;
					_sprPTI.Leave -= sprPTI_Leave;
				}

				_sprPTI = value;
				if (_sprPTI != null)
				{
					_sprPTI.Advance += sprPTI_Advance;
					_sprPTI.Change += sprPTI_Change;
					_sprPTI.MouseDown += sprPTI_MouseDown;
					_sprPTI.Enter += sprPTI_Enter;
					_sprPTI.Leave += sprPTI_Leave;
				}
			}
		}
	}
}
