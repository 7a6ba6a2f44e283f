using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic.CompilerServices;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;


namespace ElveTra
{
    public partial class frmITR6U_25 : System.Windows.Forms.Form
    {
        internal virtual System.Windows.Forms.Label Label343
        {
            get
            {
                return _Label343;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label343 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label344
        {
            get
            {
                return _Label344;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label344 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label345
        {
            get
            {
                return _Label345;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label345 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label346
        {
            get
            {
                return _Label346;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label346 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label347
        {
            get
            {
                return _Label347;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label347 = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox ComboBox1
        {
            get
            {
                return _ComboBox1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _ComboBox1 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread FpSpread5
        {
            get
            {
                return _FpSpread5;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _FpSpread5 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView SheetView6
        {
            get
            {
                return _SheetView6;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _SheetView6 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label348
        {
            get
            {
                return _Label348;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label348 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox TextBox43
        {
            get
            {
                return _TextBox43;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TextBox43 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox TextBox44
        {
            get
            {
                return _TextBox44;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TextBox44 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label351
        {
            get
            {
                return _Label351;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label351 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label352
        {
            get
            {
                return _Label352;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label352 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label353
        {
            get
            {
                return _Label353;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label353 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox TextBox45
        {
            get
            {
                return _TextBox45;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TextBox45 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox TextBox46
        {
            get
            {
                return _TextBox46;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TextBox46 = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboYNOutsideIndia
        {
            get
            {
                return _cboYNOutsideIndia;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboYNOutsideIndia = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox ComboBox2
        {
            get
            {
                return _ComboBox2;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _ComboBox2 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label356
        {
            get
            {
                return _Label356;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label356 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprHouseProperty
        {
            get
            {
                return _sprHouseProperty;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler AdvanceEventHandler = new AdvanceEventHandler(sprHouseProperty_Advance);
                ChangeEventHandler ChangeEventHandler = new ChangeEventHandler(sprHouseProperty_Change);
                MouseEventHandler MouseEventHandler = new MouseEventHandler(sprHouseProperty_MouseDown);
                if (_sprHouseProperty != null)
                {
                    _sprHouseProperty.Advance -= AdvanceEventHandler;
                    _sprHouseProperty.Change -= ChangeEventHandler;
                    _sprHouseProperty.MouseDown -= MouseEventHandler;
                }
                _sprHouseProperty = value;
                if (_sprHouseProperty != null)
                {
                    _sprHouseProperty.Advance += AdvanceEventHandler;
                    _sprHouseProperty.Change += ChangeEventHandler;
                    _sprHouseProperty.MouseDown += MouseEventHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprHouseProperty_Sheet1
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

        internal virtual System.Windows.Forms.GroupBox grbTenant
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

        internal virtual FarPoint.Win.Spread.FpSpread sprTenantDetails
        {
            get
            {
                return _sprTenantDetails;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler AdvanceEventHandler = new AdvanceEventHandler(sprTenantDetails_Advance);
                MouseEventHandler MouseEventHandler = new MouseEventHandler(sprTenantDetails_MouseDown);
                if (_sprTenantDetails != null)
                {
                    _sprTenantDetails.Advance -= AdvanceEventHandler;
                    _sprTenantDetails.MouseDown -= MouseEventHandler;
                }
                _sprTenantDetails = value;
                if (_sprTenantDetails != null)
                {
                    _sprTenantDetails.Advance += AdvanceEventHandler;
                    _sprTenantDetails.MouseDown += MouseEventHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprTenantDetails_Sheet1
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

        internal virtual System.Windows.Forms.GroupBox grpITR2CoOwnProperty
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

        internal virtual FarPoint.Win.Spread.FpSpread sprITR2CoOwnerProp
        {
            get
            {
                return _sprITR2CoOwnerProp;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler AdvanceEventHandler = new AdvanceEventHandler(sprITR2CoOwnerProp_Advance);
                MouseEventHandler MouseEventHandler = new MouseEventHandler(sprITR2CoOwnerProp_MouseDown);
                if (_sprITR2CoOwnerProp != null)
                {
                    _sprITR2CoOwnerProp.Advance -= AdvanceEventHandler;
                    _sprITR2CoOwnerProp.MouseDown -= MouseEventHandler;
                }
                _sprITR2CoOwnerProp = value;
                if (_sprITR2CoOwnerProp != null)
                {
                    _sprITR2CoOwnerProp.Advance += AdvanceEventHandler;
                    _sprITR2CoOwnerProp.MouseDown += MouseEventHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprITR2CoOwnerProp_Sheet1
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

        internal virtual System.Windows.Forms.Button btnTenantDetails
        {
            get
            {
                return _btnTenantDetails;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler EventHandler = new EventHandler(btnTenantDetails_Click);
                if (_btnTenantDetails != null)
                {
                    _btnTenantDetails.Click -= EventHandler;
                }

                _btnTenantDetails = value;
                if (_btnTenantDetails != null)
                {
                    _btnTenantDetails.Click += EventHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprCGSetOffLOsses
        {
            get
            {
                return _sprCGSetOffLOsses;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                ChangeEventHandler ChangeEventHandler = new ChangeEventHandler(sprCGSetOffLOsses_Change);
                if (_sprCGSetOffLOsses != null)
                {
                    _sprCGSetOffLOsses.Change -= ChangeEventHandler;
                }

                _sprCGSetOffLOsses = value;
                if (_sprCGSetOffLOsses != null)
                {
                    _sprCGSetOffLOsses.Change += ChangeEventHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprCGSetOffLOsses_Sheet1
        {
            get
            {
                return _sprCGSetOffLOsses_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprCGSetOffLOsses_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalDedcuctionAllowable
        {
            get
            {
                return _txtTotalDedcuctionAllowable;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler EventHandler = new EventHandler(txtTotalDedcuctionAllowable_TextChanged);
                if (_txtTotalDedcuctionAllowable != null)
                {
                    _txtTotalDedcuctionAllowable.TextChanged -= EventHandler;
                }

                _txtTotalDedcuctionAllowable = value;
                if (_txtTotalDedcuctionAllowable != null)
                {
                    _txtTotalDedcuctionAllowable.TextChanged += EventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label112
        {
            get
            {
                return _Label112;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label112 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchdFSI
        {
            get
            {
                return _sprITR2SchdFSI;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EditorNotifyEventHandler EditorNotifyEventHandler = new EditorNotifyEventHandler(sprITR2SchdFSI_ComboCloseUp);
                KeyEventHandler KeyEventHandler = new KeyEventHandler(sprITR2SchdFSI_KeyDown);
                KeyEventHandler KeyEventHandler1 = new KeyEventHandler(sprITR2SchdFSI_KeyUp);
                MouseEventHandler MouseEventHandler = new MouseEventHandler(sprITR2SchdFSI_MouseDown);
                AdvanceEventHandler AdvanceEventHandler = new AdvanceEventHandler(sprITR2SchdFSI_Advance);
                if (_sprITR2SchdFSI != null)
                {
                    _sprITR2SchdFSI.ComboCloseUp -= EditorNotifyEventHandler;
                    _sprITR2SchdFSI.KeyDown -= KeyEventHandler;
                    _sprITR2SchdFSI.KeyUp -= KeyEventHandler1;
                    _sprITR2SchdFSI.MouseDown -= MouseEventHandler;
                    _sprITR2SchdFSI.Advance -= AdvanceEventHandler;
                }

                _sprITR2SchdFSI = value;
                if (_sprITR2SchdFSI != null)
                {
                    _sprITR2SchdFSI.ComboCloseUp += EditorNotifyEventHandler;
                    _sprITR2SchdFSI.KeyDown += KeyEventHandler;
                    _sprITR2SchdFSI.KeyUp += KeyEventHandler1;
                    _sprITR2SchdFSI.MouseDown += MouseEventHandler;
                    _sprITR2SchdFSI.Advance += AdvanceEventHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprITR2SchdFSI_Sheet1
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

        internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAG
        {
            get
            {
                return _sprITR2SchFAG;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EditorNotifyEventHandler EditorNotifyEventHandler = new EditorNotifyEventHandler(sprITR2SchFAG_ComboCloseUp);
                KeyEventHandler KeyEventHandler = new KeyEventHandler(sprITR2SchFAG_KeyDown);
                KeyEventHandler KeyEventHandler1 = new KeyEventHandler(sprITR2SchFAG_KeyUp);
                AdvanceEventHandler AdvanceEventHandler = new AdvanceEventHandler(sprITR2SchFAG_Advance);
                MouseEventHandler MouseEventHandler = new MouseEventHandler(sprITR2SchFAG_MouseDown);
                EventHandler EventHandler = new EventHandler(sprITR2SchFAG_Leave);
                EventHandler EventHandler1 = new EventHandler(sprITR2SchFAG_Enter);
                if (_sprITR2SchFAG != null)
                {
                    _sprITR2SchFAG.ComboCloseUp -= EditorNotifyEventHandler;
                    _sprITR2SchFAG.KeyDown -= KeyEventHandler;
                    _sprITR2SchFAG.KeyUp -= KeyEventHandler1;
                    _sprITR2SchFAG.Advance -= AdvanceEventHandler;
                    _sprITR2SchFAG.MouseDown -= MouseEventHandler;
                    _sprITR2SchFAG.Leave -= EventHandler;
                    _sprITR2SchFAG.Enter -= EventHandler1;
                }

                _sprITR2SchFAG = value;
                if (_sprITR2SchFAG != null)
                {
                    _sprITR2SchFAG.ComboCloseUp += EditorNotifyEventHandler;
                    _sprITR2SchFAG.KeyDown += KeyEventHandler;
                    _sprITR2SchFAG.KeyUp += KeyEventHandler1;
                    _sprITR2SchFAG.Advance += AdvanceEventHandler;
                    _sprITR2SchFAG.MouseDown += MouseEventHandler;
                    _sprITR2SchFAG.Leave += EventHandler;
                    _sprITR2SchFAG.Enter += EventHandler1;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAG_Sheet1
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

        internal virtual System.Windows.Forms.Label Label116
        {
            get
            {
                return _Label116;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label116 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAF
        {
            get
            {
                return _sprITR2SchFAF;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EditorNotifyEventHandler EditorNotifyEventHandler = new EditorNotifyEventHandler(sprSchITR2FAF_ComboCloseUp);
                KeyEventHandler KeyEventHandler = new KeyEventHandler(sprITR2SchFAF_KeyDown);
                KeyEventHandler KeyEventHandler1 = new KeyEventHandler(sprITR2SchFAF_KeyUp);
                AdvanceEventHandler AdvanceEventHandler = new AdvanceEventHandler(sprITR2SchFAF_Advance);
                MouseEventHandler MouseEventHandler = new MouseEventHandler(sprITR2SchFAF_MouseDown);
                EventHandler EventHandler = new EventHandler(sprITR2SchFAF_Enter);
                EventHandler EventHandler1 = new EventHandler(sprITR2SchFAF_Leave);
                if (_sprITR2SchFAF != null)
                {
                    _sprITR2SchFAF.ComboCloseUp -= EditorNotifyEventHandler;
                    _sprITR2SchFAF.KeyDown -= KeyEventHandler;
                    _sprITR2SchFAF.KeyUp -= KeyEventHandler1;
                    _sprITR2SchFAF.Advance -= AdvanceEventHandler;
                    _sprITR2SchFAF.MouseDown -= MouseEventHandler;
                    _sprITR2SchFAF.Enter -= EventHandler;
                    _sprITR2SchFAF.Leave -= EventHandler1;
                }

                _sprITR2SchFAF = value;
                if (_sprITR2SchFAF != null)
                {
                    _sprITR2SchFAF.ComboCloseUp += EditorNotifyEventHandler;
                    _sprITR2SchFAF.KeyDown += KeyEventHandler;
                    _sprITR2SchFAF.KeyUp += KeyEventHandler1;
                    _sprITR2SchFAF.Advance += AdvanceEventHandler;
                    _sprITR2SchFAF.MouseDown += MouseEventHandler;
                    _sprITR2SchFAF.Enter += EventHandler;
                    _sprITR2SchFAF.Leave += EventHandler1;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAF_Sheet1
        {
            get
            {
                return _sprITR2SchFAF_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprITR2SchFAF_Sheet1 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAE
        {
            get
            {
                return _sprITR2SchFAE;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EditorNotifyEventHandler EditorNotifyEventHandler = new EditorNotifyEventHandler(sprITR2SchFAE_ComboCloseUp1);
                AdvanceEventHandler AdvanceEventHandler = new AdvanceEventHandler(sprITR2SchFAE_Advance);
                MouseEventHandler MouseEventHandler = new MouseEventHandler(sprITR2SchFAE_MouseDown);
                EventHandler EventHandler = new EventHandler(sprITR2SchFAE_Leave);
                EventHandler EventHandler1 = new EventHandler(sprSchITR2FAE_Enter);
                if (_sprITR2SchFAE != null)
                {
                    _sprITR2SchFAE.ComboCloseUp -= EditorNotifyEventHandler;
                    _sprITR2SchFAE.Advance -= AdvanceEventHandler;
                    _sprITR2SchFAE.MouseDown -= MouseEventHandler;
                    _sprITR2SchFAE.Leave -= EventHandler;
                    _sprITR2SchFAE.Enter -= EventHandler1;
                }

                _sprITR2SchFAE = value;
                if (_sprITR2SchFAE != null)
                {
                    _sprITR2SchFAE.ComboCloseUp += EditorNotifyEventHandler;
                    _sprITR2SchFAE.Advance += AdvanceEventHandler;
                    _sprITR2SchFAE.MouseDown += MouseEventHandler;
                    _sprITR2SchFAE.Leave += EventHandler;
                    _sprITR2SchFAE.Enter += EventHandler1;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAE_Sheet1
        {
            get
            {
                return _sprITR2SchFAE_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprITR2SchFAE_Sheet1 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAD
        {
            get
            {
                return _sprITR2SchFAD;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EditorNotifyEventHandler EditorNotifyEventHandler = new EditorNotifyEventHandler(sprSchITR2FAD_ComboCloseUp);
                KeyEventHandler KeyEventHandler = new KeyEventHandler(sprITR2SchFAD_KeyDown);
                KeyEventHandler KeyEventHandler1 = new KeyEventHandler(sprITR2SchFAD_KeyUp);
                AdvanceEventHandler AdvanceEventHandler = new AdvanceEventHandler(sprITR2SchFAD_Advance);
                MouseEventHandler MouseEventHandler = new MouseEventHandler(sprITR2SchFAD_MouseDown);
                EventHandler EventHandler = new EventHandler(sprSchITR2FAD_Enter);
                EventHandler EventHandler1 = new EventHandler(sprITR2SchFAD_Leave);
                if (_sprITR2SchFAD != null)
                {
                    _sprITR2SchFAD.ComboCloseUp -= EditorNotifyEventHandler;
                    _sprITR2SchFAD.KeyDown -= KeyEventHandler;
                    _sprITR2SchFAD.KeyUp -= KeyEventHandler1;
                    _sprITR2SchFAD.Advance -= AdvanceEventHandler;
                    _sprITR2SchFAD.MouseDown -= MouseEventHandler;
                    _sprITR2SchFAD.Enter -= EventHandler;
                    _sprITR2SchFAD.Leave -= EventHandler1;
                }

                _sprITR2SchFAD = value;
                if (_sprITR2SchFAD != null)
                {
                    _sprITR2SchFAD.ComboCloseUp += EditorNotifyEventHandler;
                    _sprITR2SchFAD.KeyDown += KeyEventHandler;
                    _sprITR2SchFAD.KeyUp += KeyEventHandler1;
                    _sprITR2SchFAD.Advance += AdvanceEventHandler;
                    _sprITR2SchFAD.MouseDown += MouseEventHandler;
                    _sprITR2SchFAD.Enter += EventHandler;
                    _sprITR2SchFAD.Leave += EventHandler1;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAD_Sheet1
        {
            get
            {
                return _sprITR2SchFAD_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprITR2SchFAD_Sheet1 = value;
            }
        }
    }
}
