using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;

namespace ElveTra
{
    public partial class frmITR2_24 : System.Windows.Forms.Form
    {
        internal virtual Button btnSal171
        {
            get
            {
                return _btnSal171;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_btnSal171 != null)
                {
                    _btnSal171.Click -= new EventHandler(btnSal171_Click);
                }

                _btnSal171 = value;
                if (_btnSal171 != null)
                {
                    _btnSal171.Click += new EventHandler(btnSal171_Click);
                }
            }
        }

        internal virtual GroupBox grbSal172
        {
            get
            {
                return _grbSal172;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _grbSal172 = value;
            }
        }

        internal virtual Button btnSal172
        {
            get
            {
                return _btnSal172;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_btnSal172 != null)
                {
                    _btnSal172.Click -= new EventHandler(btnSal172_Click);
                }

                _btnSal172 = value;
                if (_btnSal172 != null)
                {
                    _btnSal172.Click += new EventHandler(btnSal172_Click);
                }
            }
        }

        internal virtual FpSpread sprSal172
        {
            get
            {
                return _sprSal172;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_sprSal172 != null)
                {
                    _sprSal172.Change -= new ChangeEventHandler(sprsal172_Change);
                    ((Control)_sprSal172).MouseDown -= new MouseEventHandler(sprsal172_MouseDown);
                    _sprSal172.Advance -= new AdvanceEventHandler(sprsal172_Advance);
                }

                _sprSal172 = value;
                if (_sprSal172 != null)
                {
                    _sprSal172.Change += new ChangeEventHandler(sprsal172_Change);
                    ((Control)_sprSal172).MouseDown += new MouseEventHandler(sprsal172_MouseDown);
                    _sprSal172.Advance += new AdvanceEventHandler(sprsal172_Advance);
                }
            }
        }

        internal virtual SheetView sprSal172_Sheet1
        {
            get
            {
                return _sprSal172_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSal172_Sheet1 = value;
            }
        }

        internal virtual GroupBox grbSal173
        {
            get
            {
                return _grbSal173;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _grbSal173 = value;
            }
        }

        internal virtual Button btnSal173
        {
            get
            {
                return _btnSal173;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_btnSal173 != null)
                {
                    _btnSal173.Click -= new EventHandler(btnSal173_Click);
                }

                _btnSal173 = value;
                if (_btnSal173 != null)
                {
                    _btnSal173.Click += new EventHandler(btnSal173_Click);
                }
            }
        }

        internal virtual FpSpread sprSal173
        {
            get
            {
                return _sprSal173;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_sprSal173 != null)
                {
                    _sprSal173.Change -= new ChangeEventHandler(sprsal173_Change);
                    ((Control)_sprSal173).MouseDown -= new MouseEventHandler(sprsal173_MouseDown);
                    _sprSal173.Advance -= new AdvanceEventHandler(sprsal173_Advance);
                }

                _sprSal173 = value;
                if (_sprSal173 != null)
                {
                    _sprSal173.Change += new ChangeEventHandler(sprsal173_Change);
                    ((Control)_sprSal173).MouseDown += new MouseEventHandler(sprsal173_MouseDown);
                    _sprSal173.Advance += new AdvanceEventHandler(sprsal173_Advance);
                }
            }
        }

        internal virtual SheetView sprSal173_Sheet1
        {
            get
            {
                return _sprSal173_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSal173_Sheet1 = value;
            }
        }

        internal virtual FpSpread sprSTCGLand
        {
            get
            {
                return _sprSTCGLand;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_sprSTCGLand != null)
                {
                    _sprSTCGLand.ButtonClicked -= new EditorNotifyEventHandler(sprSTCGLand_ButtonClicked);
                    _sprSTCGLand.Change -= new ChangeEventHandler(sprSTCGLand_Change);
                    _sprSTCGLand.Advance -= new AdvanceEventHandler(sprSTCGLand_Advance);
                }

                _sprSTCGLand = value;
                if (_sprSTCGLand != null)
                {
                    _sprSTCGLand.ButtonClicked += new EditorNotifyEventHandler(sprSTCGLand_ButtonClicked);
                    _sprSTCGLand.Change += new ChangeEventHandler(sprSTCGLand_Change);
                    _sprSTCGLand.Advance += new AdvanceEventHandler(sprSTCGLand_Advance);
                }
            }
        }

        internal virtual SheetView sprSTCGLand_Sheet1
        {
            get
            {
                return _sprSTCGLand_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSTCGLand_Sheet1 = value;
            }
        }

        internal virtual FpSpread sprLTCGLand
        {
            get
            {
                return _sprLTCGLand;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_sprLTCGLand != null)
                {
                    _sprLTCGLand.ButtonClicked -= new EditorNotifyEventHandler(sprLTCGLand_ButtonClicked);
                    _sprLTCGLand.Change -= new ChangeEventHandler(sprLTCGLand_Change);
                    _sprLTCGLand.Advance -= new AdvanceEventHandler(sprLTCGLand_Advance);
                }

                _sprLTCGLand = value;
                if (_sprLTCGLand != null)
                {
                    _sprLTCGLand.ButtonClicked += new EditorNotifyEventHandler(sprLTCGLand_ButtonClicked);
                    _sprLTCGLand.Change += new ChangeEventHandler(sprLTCGLand_Change);
                    _sprLTCGLand.Advance += new AdvanceEventHandler(sprLTCGLand_Advance);
                }
            }
        }

        internal virtual SheetView sprLTCGLand_Sheet1
        {
            get
            {
                return _sprLTCGLand_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprLTCGLand_Sheet1 = value;
            }
        }

        internal virtual Panel pnlLTCG1
        {
            get
            {
                return _pnlLTCG1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _pnlLTCG1 = value;
            }
        }

        internal virtual Button btnLTCG1
        {
            get
            {
                return _btnLTCG1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_btnLTCG1 != null)
                {
                    _btnLTCG1.Click -= new EventHandler(btnLTCG1_Click);
                }

                _btnLTCG1 = value;
                if (_btnLTCG1 != null)
                {
                    _btnLTCG1.Click += new EventHandler(btnLTCG1_Click);
                }
            }
        }

        internal virtual FpSpread sprLTCGDeduct1
        {
            get
            {
                return _sprLTCGDeduct1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_sprLTCGDeduct1 != null)
                {
                    _sprLTCGDeduct1.Advance -= new AdvanceEventHandler(sprLTCGDeduct1_Advance);
                }

                _sprLTCGDeduct1 = value;
                if (_sprLTCGDeduct1 != null)
                {
                    _sprLTCGDeduct1.Advance += new AdvanceEventHandler(sprLTCGDeduct1_Advance);
                }
            }
        }

        internal virtual SheetView sprLTCGDeduct1_Sheet1
        {
            get
            {
                return _sprLTCGDeduct1_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprLTCGDeduct1_Sheet1 = value;
            }
        }

        internal virtual LinkLabel LinkLabel1
        {
            get
            {
                return _LinkLabel1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_LinkLabel1 != null)
                {
                    _LinkLabel1.LinkClicked -= new LinkLabelLinkClickedEventHandler(LinkLabel1_LinkClicked);
                }

                _LinkLabel1 = value;
                if (_LinkLabel1 != null)
                {
                    _LinkLabel1.LinkClicked += new LinkLabelLinkClickedEventHandler(LinkLabel1_LinkClicked);
                }
            }
        }

        internal virtual Label Label130
        {
            get
            {
                return _Label130;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label130 = value;
            }
        }

        internal virtual GroupBox grbITRDetails
        {
            get
            {
                return _grbITRDetails;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _grbITRDetails = value;
            }
        }

        internal virtual Button btnITRDetails
        {
            get
            {
                return _btnITRDetails;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_btnITRDetails != null)
                {
                    _btnITRDetails.Click -= new EventHandler(btnITRDetails_Click);
                }

                _btnITRDetails = value;
                if (_btnITRDetails != null)
                {
                    _btnITRDetails.Click += new EventHandler(btnITRDetails_Click);
                }
            }
        }

        internal virtual TextBox txtITRDetails
        {
            get
            {
                return _txtITRDetails;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtITRDetails = value;
            }
        }

        internal virtual FpSpread sprITRDetails
        {
            get
            {
                return _sprITRDetails;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_sprITRDetails != null)
                {
                    _sprITRDetails.Change -= new ChangeEventHandler(sprITRDetails_Change);
                    _sprITRDetails.Advance -= new AdvanceEventHandler(sprITRDetails_Advance);
                }

                _sprITRDetails = value;
                if (_sprITRDetails != null)
                {
                    _sprITRDetails.Change += new ChangeEventHandler(sprITRDetails_Change);
                    _sprITRDetails.Advance += new AdvanceEventHandler(sprITRDetails_Advance);
                }
            }
        }

        internal virtual SheetView sprITRDetails_Sheet1
        {
            get
            {
                return _sprITRDetails_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprITRDetails_Sheet1 = value;
            }
        }

        internal virtual TabPage TabPage21
        {
            get
            {
                return _TabPage21;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage21 = value;
            }
        }

        internal virtual TabPage TabPage22
        {
            get
            {
                return _TabPage22;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage22 = value;
            }
        }

        internal virtual FpSpread sprCG112A
        {
            get
            {
                return _sprCG112A;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_sprCG112A != null)
                {
                    _sprCG112A.Advance -= new AdvanceEventHandler(sprCG112A_Advance);
                    _sprCG112A.Change -= new ChangeEventHandler(sprCG112A_Change);
                    _sprCG112A.EditChange -= new EditorNotifyEventHandler(sprCG112A_EditChange);
                    ((Control)_sprCG112A).MouseDown -= new MouseEventHandler(sprCG112A_MouseDown);
                    _sprCG112A.ComboSelChange -= new EditorNotifyEventHandler(sprCG112A_ComboSelChange);
                }

                _sprCG112A = value;
                if (_sprCG112A != null)
                {
                    _sprCG112A.Advance += new AdvanceEventHandler(sprCG112A_Advance);
                    _sprCG112A.Change += new ChangeEventHandler(sprCG112A_Change);
                    _sprCG112A.EditChange += new EditorNotifyEventHandler(sprCG112A_EditChange);
                    ((Control)_sprCG112A).MouseDown += new MouseEventHandler(sprCG112A_MouseDown);
                    _sprCG112A.ComboSelChange += new EditorNotifyEventHandler(sprCG112A_ComboSelChange);
                }
            }
        }

        internal virtual SheetView sprCG112A_Sheet1
        {
            get
            {
                return _sprCG112A_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprCG112A_Sheet1 = value;
            }
        }

        internal virtual TextBox txtCostAcqWithoutIndx112A
        {
            get
            {
                return _txtCostAcqWithoutIndx112A;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtCostAcqWithoutIndx112A = value;
            }
        }

        internal virtual TextBox txtAcquisitionCost112A
        {
            get
            {
                return _txtAcquisitionCost112A;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtAcquisitionCost112A = value;
            }
        }

        internal virtual TextBox txtLTCGBeforelowerB1B2112A
        {
            get
            {
                return _txtLTCGBeforelowerB1B2112A;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtLTCGBeforelowerB1B2112A = value;
            }
        }

        internal virtual TextBox txtFairMktValueCapAst112A
        {
            get
            {
                return _txtFairMktValueCapAst112A;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtFairMktValueCapAst112A = value;
            }
        }

        internal virtual TextBox txtExpExclCnctTransfer112A
        {
            get
            {
                return _txtExpExclCnctTransfer112A;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtExpExclCnctTransfer112A = value;
            }
        }

        internal virtual TextBox txtDeductions112A
        {
            get
            {
                return _txtDeductions112A;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtDeductions112A = value;
            }
        }

        internal virtual TextBox txtSaleValue112A
        {
            get
            {
                return _txtSaleValue112A;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtSaleValue112A = value;
            }
        }

        internal virtual TextBox txtBalance112A
        {
            get
            {
                return _txtBalance112A;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtBalance112A = value;
            }
        }

        internal virtual TextBox txtFamilyPension
        {
            get
            {
                return _txtFamilyPension;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtFamilyPension != null)
                {
                    _txtFamilyPension.TextChanged -= new EventHandler(txtFamilyPension_TextChanged);
                }

                _txtFamilyPension = value;
                if (_txtFamilyPension != null)
                {
                    _txtFamilyPension.TextChanged += new EventHandler(txtFamilyPension_TextChanged);
                }
            }
        }

        internal virtual Label Label102
        {
            get
            {
                return _Label102;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label102 = value;
            }
        }

        internal virtual Label Label155
        {
            get
            {
                return _Label155;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label155 = value;
            }
        }

        internal virtual TextBox txtDeductionUs57iia
        {
            get
            {
                return _txtDeductionUs57iia;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtDeductionUs57iia = value;
            }
        }

        internal virtual Label Label178
        {
            get
            {
                return _Label178;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label178 = value;
            }
        }

        internal virtual ComboBox cboNonResJuri
        {
            get
            {
                return _cboNonResJuri;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboNonResJuri = value;
            }
        }

        internal virtual Label Label203
        {
            get
            {
                return _Label203;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label203 = value;
            }
        }

        internal virtual Label Label320
        {
            get
            {
                return _Label320;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label320 = value;
            }
        }

        internal virtual Label Label318
        {
            get
            {
                return _Label318;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label318 = value;
            }
        }

        internal virtual Label Label314
        {
            get
            {
                return _Label314;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label314 = value;
            }
        }

        internal virtual Label Label312
        {
            get
            {
                return _Label312;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label312 = value;
            }
        }

        internal virtual Label Label310
        {
            get
            {
                return _Label310;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label310 = value;
            }
        }

        internal virtual Label Label298
        {
            get
            {
                return _Label298;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label298 = value;
            }
        }

        internal virtual Label Label208
        {
            get
            {
                return _Label208;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label208 = value;
            }
        }

        internal virtual FpSpread sprCG115AD
        {
            get
            {
                return _sprCG115AD;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_sprCG115AD != null)
                {
                    _sprCG115AD.Change -= new ChangeEventHandler(sprCG115AD_Change);
                    _sprCG115AD.EditChange -= new EditorNotifyEventHandler(sprCG115AD_EditChange);
                    _sprCG115AD.Advance -= new AdvanceEventHandler(sprCG115AD_Advance);
                    ((Control)_sprCG115AD).MouseDown -= new MouseEventHandler(sprCG115AD_MouseDown);
                    _sprCG115AD.ComboSelChange -= new EditorNotifyEventHandler(sprCG115AD_ComboSelChange);
                }

                _sprCG115AD = value;
                if (_sprCG115AD != null)
                {
                    _sprCG115AD.Change += new ChangeEventHandler(sprCG115AD_Change);
                    _sprCG115AD.EditChange += new EditorNotifyEventHandler(sprCG115AD_EditChange);
                    _sprCG115AD.Advance += new AdvanceEventHandler(sprCG115AD_Advance);
                    ((Control)_sprCG115AD).MouseDown += new MouseEventHandler(sprCG115AD_MouseDown);
                    _sprCG115AD.ComboSelChange += new EditorNotifyEventHandler(sprCG115AD_ComboSelChange);
                }
            }
        }

        internal virtual SheetView sprCG115AD_Sheet1
        {
            get
            {
                return _sprCG115AD_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprCG115AD_Sheet1 = value;
            }
        }
    }
}
