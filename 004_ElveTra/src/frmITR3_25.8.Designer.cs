using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR3_25 : System.Windows.Forms.Form
    {
        private Label _Label345;

        internal virtual Label Label345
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
        private TextBox _txtPartCDeductionAllowable;

        internal virtual TextBox txtPartCDeductionAllowable
        {
            get
            {
                return _txtPartCDeductionAllowable;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txtPartBDeductionAllowable_TextChanged;
                if (_txtPartCDeductionAllowable != null)
                {
                    _txtPartCDeductionAllowable.TextChanged -= obj;
                }

                _txtPartCDeductionAllowable = value;
                if (_txtPartCDeductionAllowable != null)
                {
                    _txtPartCDeductionAllowable.TextChanged += obj;
                }
            }
        }
        private TextBox _txtPartCDeduction;

        internal virtual TextBox txtPartCDeduction
        {
            get
            {
                return _txtPartCDeduction;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txtPartBDeduction_TextChanged;
                if (_txtPartCDeduction != null)
                {
                    _txtPartCDeduction.TextChanged -= obj;
                }

                _txtPartCDeduction = value;
                if (_txtPartCDeduction != null)
                {
                    _txtPartCDeduction.TextChanged += obj;
                }
            }
        }
        private Label _Label346;

        internal virtual Label Label346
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
        private TextBox _txtPartBDeductionAllowable;

        internal virtual TextBox txtPartBDeductionAllowable
        {
            get
            {
                return _txtPartBDeductionAllowable;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txtPartBDeductionAllowable_TextChanged;
                if (_txtPartBDeductionAllowable != null)
                {
                    _txtPartBDeductionAllowable.TextChanged -= obj;
                }

                _txtPartBDeductionAllowable = value;
                if (_txtPartBDeductionAllowable != null)
                {
                    _txtPartBDeductionAllowable.TextChanged += obj;
                }
            }
        }
        private TextBox _txtPartBDeduction;

        internal virtual TextBox txtPartBDeduction
        {
            get
            {
                return _txtPartBDeduction;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txtPartBDeduction_TextChanged;
                if (_txtPartBDeduction != null)
                {
                    _txtPartBDeduction.TextChanged -= obj;
                }

                _txtPartBDeduction = value;
                if (_txtPartBDeduction != null)
                {
                    _txtPartBDeduction.TextChanged += obj;
                }
            }
        }
        private Label _Label348;

        internal virtual Label Label348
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
        private TextBox _txtPartCAandDDeductionAllowable;

        internal virtual TextBox txtPartCAandDDeductionAllowable
        {
            get
            {
                return _txtPartCAandDDeductionAllowable;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txtPartBDeductionAllowable_TextChanged;
                if (_txtPartCAandDDeductionAllowable != null)
                {
                    _txtPartCAandDDeductionAllowable.TextChanged -= obj;
                }

                _txtPartCAandDDeductionAllowable = value;
                if (_txtPartCAandDDeductionAllowable != null)
                {
                    _txtPartCAandDDeductionAllowable.TextChanged += obj;
                }
            }
        }
        private TextBox _txtPartCAandDDeduction;

        internal virtual TextBox txtPartCAandDDeduction
        {
            get
            {
                return _txtPartCAandDDeduction;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txtPartBDeduction_TextChanged;
                if (_txtPartCAandDDeduction != null)
                {
                    _txtPartCAandDDeduction.TextChanged -= obj;
                }

                _txtPartCAandDDeduction = value;
                if (_txtPartCAandDDeduction != null)
                {
                    _txtPartCAandDDeduction.TextChanged += obj;
                }
            }
        }
        private Label _Label347;

        internal virtual Label Label347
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
        private Label _Label343;

        internal virtual Label Label343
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
        private Label _Label344;

        internal virtual Label Label344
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
        private FarPoint.Win.Spread.FpSpread _sprOtherExemptDetails;

        internal virtual FarPoint.Win.Spread.FpSpread sprOtherExemptDetails
        {
            get
            {
                return _sprOtherExemptDetails;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler obj = sprOtherExemptDetails_Advance;
                FarPoint.Win.Spread.ChangeEventHandler obj2 = sprOtherExemptDetails_Change;
                MouseEventHandler obj3 = sprOtherExemptDetails_MouseDown;
                if (_sprOtherExemptDetails != null)
                {
                    _sprOtherExemptDetails.Advance -= obj;
                    _sprOtherExemptDetails.Change -= obj2;
                    _sprOtherExemptDetails.MouseDown -= obj3;
                }

                _sprOtherExemptDetails = value;
                if (_sprOtherExemptDetails != null)
                {
                    _sprOtherExemptDetails.Advance += obj;
                    _sprOtherExemptDetails.Change += obj2;
                    _sprOtherExemptDetails.MouseDown += obj3;
                }
            }
        }
        private FarPoint.Win.Spread.SheetView _sprOtherExemptDetails_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprOtherExemptDetails_Sheet1
        {
            get
            {
                return _sprOtherExemptDetails_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprOtherExemptDetails_Sheet1 = value;
            }
        }
        private FarPoint.Win.Spread.SheetView _sprCGDeduction115F_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprCGDeduction115F_Sheet1
        {
            get
            {
                return _sprCGDeduction115F_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprCGDeduction115F_Sheet1 = value;
            }
        }
        private Label _Label336;

        internal virtual Label Label336
        {
            get
            {
                return _Label336;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label336 = value;
            }
        }
        private Label _Label338;

        internal virtual Label Label338
        {
            get
            {
                return _Label338;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label338 = value;
            }
        }
        private Label _Label339;

        internal virtual Label Label339
        {
            get
            {
                return _Label339;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label339 = value;
            }
        }
        private TextBox _txtTotalOtherAllowance;

        internal virtual TextBox txtTotalOtherAllowance
        {
            get
            {
                return _txtTotalOtherAllowance;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txtTotalGrossSalary_TextChanged;
                if (_txtTotalOtherAllowance != null)
                {
                    _txtTotalOtherAllowance.TextChanged -= obj;
                }

                _txtTotalOtherAllowance = value;
                if (_txtTotalOtherAllowance != null)
                {
                    _txtTotalOtherAllowance.TextChanged += obj;
                }
            }
        }
        private Button _btnSavePL;

        internal virtual Button btnSavePL
        {
            get
            {
                return _btnSavePL;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = btnSavePL_Click;
                if (_btnSavePL != null)
                {
                    _btnSavePL.Click -= obj;
                }

                _btnSavePL = value;
                if (_btnSavePL != null)
                {
                    _btnSavePL.Click += obj;
                }
            }
        }
        private ComboBox _cboCapacity;

        internal virtual ComboBox cboCapacity
        {
            get
            {
                return _cboCapacity;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboCapacity = value;
            }
        }
        private TextBox _txtOSotherinterest;

        internal virtual TextBox txtOSotherinterest
        {
            get
            {
                return _txtOSotherinterest;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txtOSbnksaving_TextChanged;
                if (_txtOSotherinterest != null)
                {
                    _txtOSotherinterest.TextChanged -= obj;
                }

                _txtOSotherinterest = value;
                if (_txtOSotherinterest != null)
                {
                    _txtOSotherinterest.TextChanged += obj;
                }
            }
        }
        private TextBox _txtOSTaxRefund;

        internal virtual TextBox txtOSTaxRefund
        {
            get
            {
                return _txtOSTaxRefund;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txtOSbnksaving_TextChanged;
                if (_txtOSTaxRefund != null)
                {
                    _txtOSTaxRefund.TextChanged -= obj;
                }

                _txtOSTaxRefund = value;
                if (_txtOSTaxRefund != null)
                {
                    _txtOSTaxRefund.TextChanged += obj;
                }
            }
        }
        private TextBox _txtOSTermDeposit;

        internal virtual TextBox txtOSTermDeposit
        {
            get
            {
                return _txtOSTermDeposit;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txtOSbnksaving_TextChanged;
                if (_txtOSTermDeposit != null)
                {
                    _txtOSTermDeposit.TextChanged -= obj;
                }

                _txtOSTermDeposit = value;
                if (_txtOSTermDeposit != null)
                {
                    _txtOSTermDeposit.TextChanged += obj;
                }
            }
        }
        private TextBox _txtOSbnksaving;

        internal virtual TextBox txtOSbnksaving
        {
            get
            {
                return _txtOSbnksaving;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txtOSbnksaving_TextChanged;
                if (_txtOSbnksaving != null)
                {
                    _txtOSbnksaving.TextChanged -= obj;
                }

                _txtOSbnksaving = value;
                if (_txtOSbnksaving != null)
                {
                    _txtOSbnksaving.TextChanged += obj;
                }
            }
        }
        private Label _Label355;

        internal virtual Label Label355
        {
            get
            {
                return _Label355;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label355 = value;
            }
        }
        private Label _Label356;

        internal virtual Label Label356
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
        private Label _Label357;

        internal virtual Label Label357
        {
            get
            {
                return _Label357;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label357 = value;
            }
        }
        private Label _Label358;

        internal virtual Label Label358
        {
            get
            {
                return _Label358;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label358 = value;
            }
        }
        private CheckBox _chkAutoCalculatrDEM;

        internal virtual CheckBox chkAutoCalculatrDEM
        {
            get
            {
                return _chkAutoCalculatrDEM;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = chkAutoCalculatrDEM_CheckedChanged;
                if (_chkAutoCalculatrDEM != null)
                {
                    _chkAutoCalculatrDEM.CheckedChanged -= obj;
                }

                _chkAutoCalculatrDEM = value;
                if (_chkAutoCalculatrDEM != null)
                {
                    _chkAutoCalculatrDEM.CheckedChanged += obj;
                }
            }
        }
        private TextBox _txtSITotInc;

        internal virtual TextBox txtSITotInc
        {
            get
            {
                return _txtSITotInc;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txtSchdSITotal_TextChanged;
                if (_txtSITotInc != null)
                {
                    _txtSITotInc.TextChanged -= obj;
                }

                _txtSITotInc = value;
                if (_txtSITotInc != null)
                {
                    _txtSITotInc.TextChanged += obj;
                }
            }
        }
        private Button _btnSaveToComputation;

        internal virtual Button btnSaveToComputation
        {
            get
            {
                return _btnSaveToComputation;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = btnSaveToComputation_Click;
                if (_btnSaveToComputation != null)
                {
                    _btnSaveToComputation.Click -= obj;
                }

                _btnSaveToComputation = value;
                if (_btnSaveToComputation != null)
                {
                    _btnSaveToComputation.Click += obj;
                }
            }
        }
        private GroupBox _grbSal172;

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
        private Button _btnSal172;

        internal virtual Button btnSal172
        {
            get
            {
                return _btnSal172;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = btnSal172_Click;
                if (_btnSal172 != null)
                {
                    _btnSal172.Click -= obj;
                }

                _btnSal172 = value;
                if (_btnSal172 != null)
                {
                    _btnSal172.Click += obj;
                }
            }
        }
        private FarPoint.Win.Spread.FpSpread _sprSal172;

        internal virtual FarPoint.Win.Spread.FpSpread sprSal172
        {
            get
            {
                return _sprSal172;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler obj = sprsal172_Change;
                MouseEventHandler obj2 = sprsal172_MouseDown;
                FarPoint.Win.Spread.AdvanceEventHandler obj3 = sprsal172_Advance;
                if (_sprSal172 != null)
                {
                    _sprSal172.Change -= obj;
                    _sprSal172.MouseDown -= obj2;
                    _sprSal172.Advance -= obj3;
                }

                _sprSal172 = value;
                if (_sprSal172 != null)
                {
                    _sprSal172.Change += obj;
                    _sprSal172.MouseDown += obj2;
                    _sprSal172.Advance += obj3;
                }
            }
        }
        private FarPoint.Win.Spread.SheetView _sprSal172_Sheet1;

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
        private GroupBox _grbSal173;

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
        private Button _btnSal173;

        internal virtual Button btnSal173
        {
            get
            {
                return _btnSal173;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = btnSal173_Click;
                if (_btnSal173 != null)
                {
                    _btnSal173.Click -= obj;
                }

                _btnSal173 = value;
                if (_btnSal173 != null)
                {
                    _btnSal173.Click += obj;
                }
            }
        }
        private FarPoint.Win.Spread.FpSpread _sprSal173;

        internal virtual FarPoint.Win.Spread.FpSpread sprSal173
        {
            get
            {
                return _sprSal173;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler obj = sprsal173_Change;
                MouseEventHandler obj2 = sprsal173_MouseDown;
                FarPoint.Win.Spread.AdvanceEventHandler obj3 = sprsal173_Advance;
                if (_sprSal173 != null)
                {
                    _sprSal173.Change -= obj;
                    _sprSal173.MouseDown -= obj2;
                    _sprSal173.Advance -= obj3;
                }

                _sprSal173 = value;
                if (_sprSal173 != null)
                {
                    _sprSal173.Change += obj;
                    _sprSal173.MouseDown += obj2;
                    _sprSal173.Advance += obj3;
                }
            }
        }
        private FarPoint.Win.Spread.SheetView _sprSal173_Sheet1;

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
        private GroupBox _grbSal171;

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
        private Button _btnSal171;

        internal virtual Button btnSal171
        {
            get
            {
                return _btnSal171;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = btnSal171_Click;
                if (_btnSal171 != null)
                {
                    _btnSal171.Click -= obj;
                }

                _btnSal171 = value;
                if (_btnSal171 != null)
                {
                    _btnSal171.Click += obj;
                }
            }
        }
        private FarPoint.Win.Spread.FpSpread _sprsal171;

        internal virtual FarPoint.Win.Spread.FpSpread sprsal171
        {
            get
            {
                return _sprsal171;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler obj = sprsal171_Change;
                MouseEventHandler obj2 = sprsal171_MouseDown;
                FarPoint.Win.Spread.AdvanceEventHandler obj3 = sprsal171_Advance;
                if (_sprsal171 != null)
                {
                    _sprsal171.Change -= obj;
                    _sprsal171.MouseDown -= obj2;
                    _sprsal171.Advance -= obj3;
                }

                _sprsal171 = value;
                if (_sprsal171 != null)
                {
                    _sprsal171.Change += obj;
                    _sprsal171.MouseDown += obj2;
                    _sprsal171.Advance += obj3;
                }
            }
        }
        private FarPoint.Win.Spread.SheetView _sprsal171_Sheet1;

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
        private TextBox _txtTotalGrossSalary;

        internal virtual TextBox txtTotalGrossSalary
        {
            get
            {
                return _txtTotalGrossSalary;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txtTotalGrossSalary_TextChanged;
                if (_txtTotalGrossSalary != null)
                {
                    _txtTotalGrossSalary.TextChanged -= obj;
                }

                _txtTotalGrossSalary = value;
                if (_txtTotalGrossSalary != null)
                {
                    _txtTotalGrossSalary.TextChanged += obj;
                }
            }
        }
        private Label _Label294;

        internal virtual Label Label294
        {
            get
            {
                return _Label294;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label294 = value;
            }
        }
        private Label _Label359;

        internal virtual Label Label359
        {
            get
            {
                return _Label359;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label359 = value;
            }
        }
        private TextBox _txtDeductionUS16;

        internal virtual TextBox txtDeductionUS16
        {
            get
            {
                return _txtDeductionUS16;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txtNetSalary_TextChanged;
                if (_txtDeductionUS16 != null)
                {
                    _txtDeductionUS16.TextChanged -= obj;
                }

                _txtDeductionUS16 = value;
                if (_txtDeductionUS16 != null)
                {
                    _txtDeductionUS16.TextChanged += obj;
                }
            }
        }
        private TextBox _txtSal16ii;

        internal virtual TextBox txtSal16ii
        {
            get
            {
                return _txtSal16ii;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txtSal16ia_TextChanged;
                if (_txtSal16ii != null)
                {
                    _txtSal16ii.TextChanged -= obj;
                }

                _txtSal16ii = value;
                if (_txtSal16ii != null)
                {
                    _txtSal16ii.TextChanged += obj;
                }
            }
        }
        private TextBox _txtSal16iii;

        internal virtual TextBox txtSal16iii
        {
            get
            {
                return _txtSal16iii;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txtSal16ia_TextChanged;
                if (_txtSal16iii != null)
                {
                    _txtSal16iii.TextChanged -= obj;
                }

                _txtSal16iii = value;
                if (_txtSal16iii != null)
                {
                    _txtSal16iii.TextChanged += obj;
                }
            }
        }
    }
}
