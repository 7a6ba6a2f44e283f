using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR2U_25 : Form
    {
        internal virtual GroupBox grbSal171
        {
            get
            {
                return _grbSal171;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _grbSal171 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprsal171
        {
            get
            {
                return _sprsal171;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler value2 = sprsal171_Change;
                MouseEventHandler value3 = sprsal171_MouseDown;
                FarPoint.Win.Spread.AdvanceEventHandler value4 = sprsal171_Advance;
                FarPoint.Win.Spread.FpSpread fpSpread = _sprsal171;
                if (fpSpread != null)
                {
                    fpSpread.Change -= value2;
                    ((Control)fpSpread).MouseDown -= value3;
                    fpSpread.Advance -= value4;
                }

                _sprsal171 = value;
                fpSpread = _sprsal171;
                if (fpSpread != null)
                {
                    fpSpread.Change += value2;
                    ((Control)fpSpread).MouseDown += value3;
                    fpSpread.Advance += value4;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprsal171_Sheet1
        {
            get
            {
                return _sprsal171_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprsal171_Sheet1 = value;
            }
        }

        internal virtual Button btnSal171
        {
            get
            {
                return _btnSal171;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = btnSal171_Click;
                Button button = _btnSal171;
                if (button != null)
                    button.Click -= handler;
                _btnSal171 = value;
                button = _btnSal171;
                if (button != null)
                    button.Click += handler;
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
                EventHandler handler = btnSal172_Click;
                Button button = _btnSal172;
                if (button != null)
                    button.Click -= handler;
                _btnSal172 = value;
                button = _btnSal172;
                if (button != null)
                    button.Click += handler;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprSal172
        {
            get
            {
                return _sprSal172;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler value2 = sprsal172_Change;
                MouseEventHandler value3 = sprsal172_MouseDown;
                FarPoint.Win.Spread.AdvanceEventHandler value4 = sprsal172_Advance;
                FarPoint.Win.Spread.FpSpread fpSpread = _sprSal172;
                if (fpSpread != null)
                {
                    fpSpread.Change -= value2;
                    ((Control)fpSpread).MouseDown -= value3;
                    fpSpread.Advance -= value4;
                }

                _sprSal172 = value;
                fpSpread = _sprSal172;
                if (fpSpread != null)
                {
                    fpSpread.Change += value2;
                    ((Control)fpSpread).MouseDown += value3;
                    fpSpread.Advance += value4;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprSal172_Sheet1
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
                EventHandler handler = btnSal173_Click;
                Button button = _btnSal173;
                if (button != null)
                    button.Click -= handler;
                _btnSal173 = value;
                button = _btnSal173;
                if (button != null)
                    button.Click += handler;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprSal173
        {
            get
            {
                return _sprSal173;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler value2 = sprsal173_Change;
                MouseEventHandler value3 = sprsal173_MouseDown;
                FarPoint.Win.Spread.AdvanceEventHandler value4 = sprsal173_Advance;
                FarPoint.Win.Spread.FpSpread fpSpread = _sprSal173;
                if (fpSpread != null)
                {
                    fpSpread.Change -= value2;
                    ((Control)fpSpread).MouseDown -= value3;
                    fpSpread.Advance -= value4;
                }

                _sprSal173 = value;
                fpSpread = _sprSal173;
                if (fpSpread != null)
                {
                    fpSpread.Change += value2;
                    ((Control)fpSpread).MouseDown += value3;
                    fpSpread.Advance += value4;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprSal173_Sheet1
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

        internal virtual FarPoint.Win.Spread.FpSpread sprSTCGLand
        {
            get
            {
                return _sprSTCGLand;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.EditorNotifyEventHandler value2 = sprSTCGLand_ButtonClicked;
                FarPoint.Win.Spread.ChangeEventHandler value3 = sprSTCGLand_Change;
                FarPoint.Win.Spread.AdvanceEventHandler value4 = sprSTCGLand_Advance;
                FarPoint.Win.Spread.FpSpread fpSpread = _sprSTCGLand;
                if (fpSpread != null)
                {
                    fpSpread.ButtonClicked -= value2;
                    fpSpread.Change -= value3;
                    fpSpread.Advance -= value4;
                }

                _sprSTCGLand = value;
                fpSpread = _sprSTCGLand;
                if (fpSpread != null)
                {
                    fpSpread.ButtonClicked += value2;
                    fpSpread.Change += value3;
                    fpSpread.Advance += value4;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprSTCGLand_Sheet1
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

        internal virtual FarPoint.Win.Spread.FpSpread sprLTCGLand
        {
            get
            {
                return _sprLTCGLand;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.EditorNotifyEventHandler value2 = sprLTCGLand_ButtonClicked;
                FarPoint.Win.Spread.ChangeEventHandler value3 = sprLTCGLand_Change;
                FarPoint.Win.Spread.AdvanceEventHandler value4 = sprLTCGLand_Advance;
                FarPoint.Win.Spread.FpSpread fpSpread = _sprLTCGLand;
                if (fpSpread != null)
                {
                    fpSpread.ButtonClicked -= value2;
                    fpSpread.Change -= value3;
                    fpSpread.Advance -= value4;
                }

                _sprLTCGLand = value;
                fpSpread = _sprLTCGLand;
                if (fpSpread != null)
                {
                    fpSpread.ButtonClicked += value2;
                    fpSpread.Change += value3;
                    fpSpread.Advance += value4;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprLTCGLand_Sheet1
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
                EventHandler handler = btnLTCG1_Click;
                Button button = _btnLTCG1;
                if (button != null)
                    button.Click -= handler;
                _btnLTCG1 = value;
                button = _btnLTCG1;
                if (button != null)
                    button.Click += handler;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprLTCGDeduct1
        {
            get
            {
                return _sprLTCGDeduct1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value2 = sprLTCGDeduct1_Advance;
                FarPoint.Win.Spread.FpSpread fpSpread = _sprLTCGDeduct1;
                if (fpSpread != null)
                {
                    fpSpread.Advance -= value2;
                }

                _sprLTCGDeduct1 = value;
                fpSpread = _sprLTCGDeduct1;
                if (fpSpread != null)
                {
                    fpSpread.Advance += value2;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprLTCGDeduct1_Sheet1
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
                LinkLabelLinkClickedEventHandler handler = LinkLabel1_LinkClicked;
                LinkLabel linkLabel = _LinkLabel1;
                if (linkLabel != null)
                    linkLabel.LinkClicked -= handler;
                _LinkLabel1 = value;
                linkLabel = _LinkLabel1;
                if (linkLabel != null)
                    linkLabel.LinkClicked += handler;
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
                EventHandler handler = btnITRDetails_Click;
                Button button = _btnITRDetails;
                if (button != null)
                    button.Click -= handler;
                _btnITRDetails = value;
                button = _btnITRDetails;
                if (button != null)
                    button.Click += handler;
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

        internal virtual FarPoint.Win.Spread.FpSpread sprITRDetails
        {
            get
            {
                return _sprITRDetails;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler value2 = sprITRDetails_Change;
                FarPoint.Win.Spread.AdvanceEventHandler value3 = sprITRDetails_Advance;
                MouseEventHandler value4 = sprITRDetails_MouseDown;
                FarPoint.Win.Spread.FpSpread fpSpread = _sprITRDetails;
                if (fpSpread != null)
                {
                    fpSpread.Change -= value2;
                    fpSpread.Advance -= value3;
                    ((Control)fpSpread).MouseDown -= value4;
                }

                _sprITRDetails = value;
                fpSpread = _sprITRDetails;
                if (fpSpread != null)
                {
                    fpSpread.Change += value2;
                    fpSpread.Advance += value3;
                    ((Control)fpSpread).MouseDown += value4;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprITRDetails_Sheet1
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

        internal virtual FarPoint.Win.Spread.FpSpread sprCG112A
        {
            get
            {
                return _sprCG112A;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value2 = sprCG112A_Advance;
                FarPoint.Win.Spread.ChangeEventHandler value3 = sprCG112A_Change;
                FarPoint.Win.Spread.EditorNotifyEventHandler value4 = sprCG112A_EditChange;
                MouseEventHandler value5 = sprCG112A_MouseDown;
                FarPoint.Win.Spread.EditorNotifyEventHandler value6 = sprCG112A_ComboSelChange;
                FarPoint.Win.Spread.FpSpread fpSpread = _sprCG112A;
                if (fpSpread != null)
                {
                    fpSpread.Advance -= value2;
                    fpSpread.Change -= value3;
                    fpSpread.EditChange -= value4;
                    ((Control)fpSpread).MouseDown -= value5;
                    fpSpread.ComboSelChange -= value6;
                }

                _sprCG112A = value;
                fpSpread = _sprCG112A;
                if (fpSpread != null)
                {
                    fpSpread.Advance += value2;
                    fpSpread.Change += value3;
                    fpSpread.EditChange += value4;
                    ((Control)fpSpread).MouseDown += value5;
                    fpSpread.ComboSelChange += value6;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprCG112A_Sheet1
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
                EventHandler handler = txtFamilyPension_TextChanged;
                TextBox textBox = _txtFamilyPension;
                if (textBox != null)
                    textBox.TextChanged -= handler;
                _txtFamilyPension = value;
                textBox = _txtFamilyPension;
                if (textBox != null)
                    textBox.TextChanged += handler;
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
    }
}
