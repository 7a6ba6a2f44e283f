using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;

namespace ElveTra
{
    public partial class frmITR3U_24 : System.Windows.Forms.Form
    {
        internal virtual TextBox txtGrossAgri
        {
            get
            {
                return _txtGrossAgri;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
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

        internal virtual Label Label290
        {
            get
            {
                return _Label290;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label290 = value;
            }
        }

        internal virtual FpSpread s
        {
            get
            {
                return _s;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _s = value;
            }
        }

        internal virtual SheetView sprITR2SchFAG_Sheet1
        {
            get
            {
                return _sprITR2SchFAG_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprITR2SchFAG_Sheet1 = value;
            }
        }

        internal virtual Label Label291
        {
            get
            {
                return _Label291;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label291 = value;
            }
        }

        internal virtual TextBox txtTotalDeductionAllowable
        {
            get
            {
                return _txtTotalDeductionAllowable;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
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

        internal virtual ComboBox txtAuditorName
        {
            get
            {
                return _txtAuditorName;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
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

        internal virtual Button btnTenantDetails
        {
            get
            {
                return _btnTenantDetails;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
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

        internal virtual GroupBox grbTenant
        {
            get
            {
                return _grbTenant;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _grbTenant = value;
            }
        }

        internal virtual FpSpread sprTenantDetails
        {
            get
            {
                return _sprTenantDetails;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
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

        internal virtual SheetView sprTenantDetails_Sheet1
        {
            get
            {
                return _sprTenantDetails_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprTenantDetails_Sheet1 = value;
            }
        }

        internal virtual GroupBox grpITR2CoOwnProperty
        {
            get
            {
                return _grpITR2CoOwnProperty;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _grpITR2CoOwnProperty = value;
            }
        }

        internal virtual FpSpread sprITR2CoOwnerProp
        {
            get
            {
                return _sprITR2CoOwnerProp;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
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

        internal virtual SheetView sprITR2CoOwnerProp_Sheet1
        {
            get
            {
                return _sprITR2CoOwnerProp_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprITR2CoOwnerProp_Sheet1 = value;
            }
        }

        internal virtual FpSpread sprITR2SchFAG
        {
            get
            {
                return _sprITR2SchFAG;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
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

        internal virtual FpSpread sprITR2SchdFSI
        {
            get
            {
                return _sprITR2SchdFSI;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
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

        internal virtual SheetView sprITR2SchdFSI_Sheet1
        {
            get
            {
                return _sprITR2SchdFSI_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprITR2SchdFSI_Sheet1 = value;
            }
        }

        internal virtual ContextMenuStrip mnuOption
        {
            get
            {
                return _mnuOption;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _mnuOption = value;
            }
        }

        internal virtual ToolStripMenuItem mnuInsertRow
        {
            get
            {
                return _mnuInsertRow;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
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

        internal virtual ToolStripMenuItem mnuDeleteRow
        {
            get
            {
                return _mnuDeleteRow;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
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

        internal virtual ToolStripMenuItem mnuPreview
        {
            get
            {
                return _mnuPreview;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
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

        internal virtual ToolStripMenuItem mnuPrint
        {
            get
            {
                return _mnuPrint;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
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

        internal virtual FpSpread sprSchBA
        {
            get
            {
                return _sprSchBA;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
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

        internal virtual SheetView sprSchBA_Sheet1
        {
            get
            {
                return _sprSchBA_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSchBA_Sheet1 = value;
            }
        }

        internal virtual FpSpread sprHouseProperty
        {
            get
            {
                return _sprHouseProperty;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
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

        internal virtual SheetView sprHouseProperty_Sheet1
        {
            get
            {
                return _sprHouseProperty_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprHouseProperty_Sheet1 = value;
            }
        }

        internal virtual PictureBox PicDSC
        {
            get
            {
                return _PicDSC;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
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

        internal virtual Label Label112
        {
            get
            {
                return _Label112;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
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

        internal virtual FpSpread sprSchAMTC16
        {
            get
            {
                return _sprSchAMTC16;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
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

        internal virtual SheetView sprSchAMTC16_Sheet1
        {
            get
            {
                return _sprSchAMTC16_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSchAMTC16_Sheet1 = value;
            }
        }

        internal virtual Label Label32
        {
            get
            {
                return _Label32;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label32 = value;
            }
        }

        internal virtual FpSpread sprSchICDS
        {
            get
            {
                return _sprSchICDS;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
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

        internal virtual SheetView sprSchICDS_Sheet1
        {
            get
            {
                return _sprSchICDS_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSchICDS_Sheet1 = value;
            }
        }

        internal virtual Label Label238
        {
            get
            {
                return _Label238;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label238 = value;
            }
        }

        internal virtual TextBox txtSchICDSTotal
        {
            get
            {
                return _txtSchICDSTotal;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtSchICDSTotal = value;
            }
        }

        internal virtual Label Label253
        {
            get
            {
                return _Label253;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label253 = value;
            }
        }

        internal virtual TextBox txtSchPTIIncome
        {
            get
            {
                return _txtSchPTIIncome;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtSchPTIIncome = value;
            }
        }

        internal virtual TextBox txtSchPTITDS
        {
            get
            {
                return _txtSchPTITDS;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtSchPTITDS = value;
            }
        }

        internal virtual FpSpread sprPTI
        {
            get
            {
                return _sprPTI;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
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

        internal virtual SheetView sprPTI_Sheet1
        {
            get
            {
                return _sprPTI_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprPTI_Sheet1 = value;
            }
        }

        internal virtual Label Label292
        {
            get
            {
                return _Label292;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label292 = value;
            }
        }

        internal virtual Label Label287
        {
            get
            {
                return _Label287;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label287 = value;
            }
        }
    }
}
