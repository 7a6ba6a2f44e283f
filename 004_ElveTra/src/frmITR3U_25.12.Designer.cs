using System;

namespace ElveTra
{
    public partial class frmITR3U_25 : System.Windows.Forms.Form
    {
        private System.Windows.Forms.Label _Label345;

        internal virtual System.Windows.Forms.Label Label345
        {
            get
            {
                return _Label345;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label345 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtPartCDeductionAllowable;

        internal virtual System.Windows.Forms.TextBox txtPartCDeductionAllowable
        {
            get
            {
                return _txtPartCDeductionAllowable;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(txtPartBDeductionAllowable_TextChanged);
                if (_txtPartCDeductionAllowable != null)
                {
                    _txtPartCDeductionAllowable.TextChanged -= eventHandler;
                }

                _txtPartCDeductionAllowable = value;
                if (_txtPartCDeductionAllowable != null)
                {
                    _txtPartCDeductionAllowable.TextChanged += eventHandler;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtPartCDeduction;

        internal virtual System.Windows.Forms.TextBox txtPartCDeduction
        {
            get
            {
                return _txtPartCDeduction;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(txtPartBDeduction_TextChanged);
                if (_txtPartCDeduction != null)
                {
                    _txtPartCDeduction.TextChanged -= eventHandler;
                }

                _txtPartCDeduction = value;
                if (_txtPartCDeduction != null)
                {
                    _txtPartCDeduction.TextChanged += eventHandler;
                }
            }
        }

        private System.Windows.Forms.Label _Label346;

        internal virtual System.Windows.Forms.Label Label346
        {
            get
            {
                return _Label346;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label346 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtPartBDeductionAllowable;

        internal virtual System.Windows.Forms.TextBox txtPartBDeductionAllowable
        {
            get
            {
                return _txtPartBDeductionAllowable;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(txtPartBDeductionAllowable_TextChanged);
                if (_txtPartBDeductionAllowable != null)
                {
                    _txtPartBDeductionAllowable.TextChanged -= eventHandler;
                }

                _txtPartBDeductionAllowable = value;
                if (_txtPartBDeductionAllowable != null)
                {
                    _txtPartBDeductionAllowable.TextChanged += eventHandler;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtPartBDeduction;

        internal virtual System.Windows.Forms.TextBox txtPartBDeduction
        {
            get
            {
                return _txtPartBDeduction;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(txtPartBDeduction_TextChanged);
                if (_txtPartBDeduction != null)
                {
                    _txtPartBDeduction.TextChanged -= eventHandler;
                }

                _txtPartBDeduction = value;
                if (_txtPartBDeduction != null)
                {
                    _txtPartBDeduction.TextChanged += eventHandler;
                }
            }
        }

        private System.Windows.Forms.Label _Label348;

        internal virtual System.Windows.Forms.Label Label348
        {
            get
            {
                return _Label348;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label348 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtPartCAandDDeductionAllowable;

        internal virtual System.Windows.Forms.TextBox txtPartCAandDDeductionAllowable
        {
            get
            {
                return _txtPartCAandDDeductionAllowable;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(txtPartBDeductionAllowable_TextChanged);
                if (_txtPartCAandDDeductionAllowable != null)
                {
                    _txtPartCAandDDeductionAllowable.TextChanged -= eventHandler;
                }

                _txtPartCAandDDeductionAllowable = value;
                if (_txtPartCAandDDeductionAllowable != null)
                {
                    _txtPartCAandDDeductionAllowable.TextChanged += eventHandler;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtPartCAandDDeduction;

        internal virtual System.Windows.Forms.TextBox txtPartCAandDDeduction
        {
            get
            {
                return _txtPartCAandDDeduction;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(txtPartBDeduction_TextChanged);
                if (_txtPartCAandDDeduction != null)
                {
                    _txtPartCAandDDeduction.TextChanged -= eventHandler;
                }

                _txtPartCAandDDeduction = value;
                if (_txtPartCAandDDeduction != null)
                {
                    _txtPartCAandDDeduction.TextChanged += eventHandler;
                }
            }
        }

        private System.Windows.Forms.Label _Label347;

        internal virtual System.Windows.Forms.Label Label347
        {
            get
            {
                return _Label347;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label347 = value;
            }
        }

        private System.Windows.Forms.Label _Label343;

        internal virtual System.Windows.Forms.Label Label343
        {
            get
            {
                return _Label343;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label343 = value;
            }
        }

        private System.Windows.Forms.Label _Label344;

        internal virtual System.Windows.Forms.Label Label344
        {
            get
            {
                return _Label344;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprOtherExemptDetails_Advance);
                FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprOtherExemptDetails_Change);
                System.Windows.Forms.MouseEventHandler mouseEventHandler = new System.Windows.Forms.MouseEventHandler(sprOtherExemptDetails_MouseDown);
                if (_sprOtherExemptDetails != null)
                {
                    _sprOtherExemptDetails.Advance -= advanceEventHandler;
                    _sprOtherExemptDetails.Change -= changeEventHandler;
                    _sprOtherExemptDetails.MouseDown -= mouseEventHandler;
                }

                _sprOtherExemptDetails = value;
                if (_sprOtherExemptDetails != null)
                {
                    _sprOtherExemptDetails.Advance += advanceEventHandler;
                    _sprOtherExemptDetails.Change += changeEventHandler;
                    _sprOtherExemptDetails.MouseDown += mouseEventHandler;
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

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprCGDeduction115F_Sheet1 = value;
            }
        }

        private System.Windows.Forms.Label _Label336;

        internal virtual System.Windows.Forms.Label Label336
        {
            get
            {
                return _Label336;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label336 = value;
            }
        }

        private System.Windows.Forms.Label _Label338;

        internal virtual System.Windows.Forms.Label Label338
        {
            get
            {
                return _Label338;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label338 = value;
            }
        }

        private System.Windows.Forms.Label _Label339;

        internal virtual System.Windows.Forms.Label Label339
        {
            get
            {
                return _Label339;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label339 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtTotalOtherAllowance;

        internal virtual System.Windows.Forms.TextBox txtTotalOtherAllowance
        {
            get
            {
                return _txtTotalOtherAllowance;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(txtTotalGrossSalary_TextChanged);
                if (_txtTotalOtherAllowance != null)
                {
                    _txtTotalOtherAllowance.TextChanged -= eventHandler;
                }

                _txtTotalOtherAllowance = value;
                if (_txtTotalOtherAllowance != null)
                {
                    _txtTotalOtherAllowance.TextChanged += eventHandler;
                }
            }
        }

        private System.Windows.Forms.Button _btnSavePL;

        internal virtual System.Windows.Forms.Button btnSavePL
        {
            get
            {
                return _btnSavePL;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(btnSavePL_Click);
                if (_btnSavePL != null)
                {
                    _btnSavePL.Click -= eventHandler;
                }

                _btnSavePL = value;
                if (_btnSavePL != null)
                {
                    _btnSavePL.Click += eventHandler;
                }
            }
        }

        private System.Windows.Forms.ComboBox _cboCapacity;

        internal virtual System.Windows.Forms.ComboBox cboCapacity
        {
            get
            {
                return _cboCapacity;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboCapacity = value;
            }
        }

        private System.Windows.Forms.TextBox _txtOSotherinterest;

        internal virtual System.Windows.Forms.TextBox txtOSotherinterest
        {
            get
            {
                return _txtOSotherinterest;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(txtOSbnksaving_TextChanged);
                if (_txtOSotherinterest != null)
                {
                    _txtOSotherinterest.TextChanged -= eventHandler;
                }

                _txtOSotherinterest = value;
                if (_txtOSotherinterest != null)
                {
                    _txtOSotherinterest.TextChanged += eventHandler;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtOSTaxRefund;

        internal virtual System.Windows.Forms.TextBox txtOSTaxRefund
        {
            get
            {
                return _txtOSTaxRefund;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(txtOSbnksaving_TextChanged);
                if (_txtOSTaxRefund != null)
                {
                    _txtOSTaxRefund.TextChanged -= eventHandler;
                }

                _txtOSTaxRefund = value;
                if (_txtOSTaxRefund != null)
                {
                    _txtOSTaxRefund.TextChanged += eventHandler;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtOSTermDeposit;

        internal virtual System.Windows.Forms.TextBox txtOSTermDeposit
        {
            get
            {
                return _txtOSTermDeposit;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(txtOSbnksaving_TextChanged);
                if (_txtOSTermDeposit != null)
                {
                    _txtOSTermDeposit.TextChanged -= eventHandler;
                }

                _txtOSTermDeposit = value;
                if (_txtOSTermDeposit != null)
                {
                    _txtOSTermDeposit.TextChanged += eventHandler;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtOSbnksaving;

        internal virtual System.Windows.Forms.TextBox txtOSbnksaving
        {
            get
            {
                return _txtOSbnksaving;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(txtOSbnksaving_TextChanged);
                if (_txtOSbnksaving != null)
                {
                    _txtOSbnksaving.TextChanged -= eventHandler;
                }

                _txtOSbnksaving = value;
                if (_txtOSbnksaving != null)
                {
                    _txtOSbnksaving.TextChanged += eventHandler;
                }
            }
        }

        private System.Windows.Forms.Label _Label355;

        internal virtual System.Windows.Forms.Label Label355
        {
            get
            {
                return _Label355;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label355 = value;
            }
        }

        private System.Windows.Forms.Label _Label356;

        internal virtual System.Windows.Forms.Label Label356
        {
            get
            {
                return _Label356;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label356 = value;
            }
        }

        private System.Windows.Forms.Label _Label357;

        internal virtual System.Windows.Forms.Label Label357
        {
            get
            {
                return _Label357;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label357 = value;
            }
        }

        private System.Windows.Forms.Label _Label358;

        internal virtual System.Windows.Forms.Label Label358
        {
            get
            {
                return _Label358;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label358 = value;
            }
        }

        private System.Windows.Forms.CheckBox _chkAutoCalculatrDEM;

        internal virtual System.Windows.Forms.CheckBox chkAutoCalculatrDEM
        {
            get
            {
                return _chkAutoCalculatrDEM;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(chkAutoCalculatrDEM_CheckedChanged);
                if (_chkAutoCalculatrDEM != null)
                {
                    _chkAutoCalculatrDEM.CheckedChanged -= eventHandler;
                }

                _chkAutoCalculatrDEM = value;
                if (_chkAutoCalculatrDEM != null)
                {
                    _chkAutoCalculatrDEM.CheckedChanged += eventHandler;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtSITotInc;

        internal virtual System.Windows.Forms.TextBox txtSITotInc
        {
            get
            {
                return _txtSITotInc;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(txtSchdSITotal_TextChanged);
                if (_txtSITotInc != null)
                {
                    _txtSITotInc.TextChanged -= eventHandler;
                }

                _txtSITotInc = value;
                if (_txtSITotInc != null)
                {
                    _txtSITotInc.TextChanged += eventHandler;
                }
            }
        }

        private System.Windows.Forms.Button _btnSaveToComputation;

        internal virtual System.Windows.Forms.Button btnSaveToComputation
        {
            get
            {
                return _btnSaveToComputation;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(btnSaveToComputation_Click);
                if (_btnSaveToComputation != null)
                {
                    _btnSaveToComputation.Click -= eventHandler;
                }

                _btnSaveToComputation = value;
                if (_btnSaveToComputation != null)
                {
                    _btnSaveToComputation.Click += eventHandler;
                }
            }
        }

        private System.Windows.Forms.GroupBox _grbSal172;

        internal virtual System.Windows.Forms.GroupBox grbSal172
        {
            get
            {
                return _grbSal172;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _grbSal172 = value;
            }
        }

        private System.Windows.Forms.Button _btnSal172;

        internal virtual System.Windows.Forms.Button btnSal172
        {
            get
            {
                return _btnSal172;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(btnSal172_Click);
                if (_btnSal172 != null)
                {
                    _btnSal172.Click -= eventHandler;
                }

                _btnSal172 = value;
                if (_btnSal172 != null)
                {
                    _btnSal172.Click += eventHandler;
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

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprsal172_Change);
                System.Windows.Forms.MouseEventHandler mouseEventHandler = new System.Windows.Forms.MouseEventHandler(sprsal172_MouseDown);
                FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprsal172_Advance);
                if (_sprSal172 != null)
                {
                    _sprSal172.Change -= changeEventHandler;
                    _sprSal172.MouseDown -= mouseEventHandler;
                    _sprSal172.Advance -= advanceEventHandler;
                }

                _sprSal172 = value;
                if (_sprSal172 != null)
                {
                    _sprSal172.Change += changeEventHandler;
                    _sprSal172.MouseDown += mouseEventHandler;
                    _sprSal172.Advance += advanceEventHandler;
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

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprSal172_Sheet1 = value;
            }
        }

        private System.Windows.Forms.GroupBox _grbSal173;

        internal virtual System.Windows.Forms.GroupBox grbSal173
        {
            get
            {
                return _grbSal173;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _grbSal173 = value;
            }
        }

        private System.Windows.Forms.Button _btnSal173;

        internal virtual System.Windows.Forms.Button btnSal173
        {
            get
            {
                return _btnSal173;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(btnSal173_Click);
                if (_btnSal173 != null)
                {
                    _btnSal173.Click -= eventHandler;
                }

                _btnSal173 = value;
                if (_btnSal173 != null)
                {
                    _btnSal173.Click += eventHandler;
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

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprsal173_Change);
                System.Windows.Forms.MouseEventHandler mouseEventHandler = new System.Windows.Forms.MouseEventHandler(sprsal173_MouseDown);
                FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprsal173_Advance);
                if (_sprSal173 != null)
                {
                    _sprSal173.Change -= changeEventHandler;
                    _sprSal173.MouseDown -= mouseEventHandler;
                    _sprSal173.Advance -= advanceEventHandler;
                }

                _sprSal173 = value;
                if (_sprSal173 != null)
                {
                    _sprSal173.Change += changeEventHandler;
                    _sprSal173.MouseDown += mouseEventHandler;
                    _sprSal173.Advance += advanceEventHandler;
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

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprSal173_Sheet1 = value;
            }
        }

        private System.Windows.Forms.GroupBox _grbSal171;

        internal virtual System.Windows.Forms.GroupBox grbSal171
        {
            get
            {
                return _grbSal171;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _grbSal171 = value;
            }
        }

        private System.Windows.Forms.Button _btnSal171;

        internal virtual System.Windows.Forms.Button btnSal171
        {
            get
            {
                return _btnSal171;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(btnSal171_Click);
                if (_btnSal171 != null)
                {
                    _btnSal171.Click -= eventHandler;
                }

                _btnSal171 = value;
                if (_btnSal171 != null)
                {
                    _btnSal171.Click += eventHandler;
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

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprsal171_Change);
                System.Windows.Forms.MouseEventHandler mouseEventHandler = new System.Windows.Forms.MouseEventHandler(sprsal171_MouseDown);
                FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprsal171_Advance);
                if (_sprsal171 != null)
                {
                    _sprsal171.Change -= changeEventHandler;
                    _sprsal171.MouseDown -= mouseEventHandler;
                    _sprsal171.Advance -= advanceEventHandler;
                }

                _sprsal171 = value;
                if (_sprsal171 != null)
                {
                    _sprsal171.Change += changeEventHandler;
                    _sprsal171.MouseDown += mouseEventHandler;
                    _sprsal171.Advance += advanceEventHandler;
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

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprsal171_Sheet1 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtTotalGrossSalary;

        internal virtual System.Windows.Forms.TextBox txtTotalGrossSalary
        {
            get
            {
                return _txtTotalGrossSalary;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(txtTotalGrossSalary_TextChanged);
                if (_txtTotalGrossSalary != null)
                {
                    _txtTotalGrossSalary.TextChanged -= eventHandler;
                }

                _txtTotalGrossSalary = value;
                if (_txtTotalGrossSalary != null)
                {
                    _txtTotalGrossSalary.TextChanged += eventHandler;
                }
            }
        }

        private System.Windows.Forms.Label _Label294;

        internal virtual System.Windows.Forms.Label Label294
        {
            get
            {
                return _Label294;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label294 = value;
            }
        }

        private System.Windows.Forms.Label _Label359;

        internal virtual System.Windows.Forms.Label Label359
        {
            get
            {
                return _Label359;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label359 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtDeductionUS16;

        internal virtual System.Windows.Forms.TextBox txtDeductionUS16
        {
            get
            {
                return _txtDeductionUS16;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(txtNetSalary_TextChanged);
                if (_txtDeductionUS16 != null)
                {
                    _txtDeductionUS16.TextChanged -= eventHandler;
                }

                _txtDeductionUS16 = value;
                if (_txtDeductionUS16 != null)
                {
                    _txtDeductionUS16.TextChanged += eventHandler;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtSal16ii;

        internal virtual System.Windows.Forms.TextBox txtSal16ii
        {
            get
            {
                return _txtSal16ii;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(txtSal16ia_TextChanged);
                if (_txtSal16ii != null)
                {
                    _txtSal16ii.TextChanged -= eventHandler;
                }

                _txtSal16ii = value;
                if (_txtSal16ii != null)
                {
                    _txtSal16ii.TextChanged += eventHandler;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtSal16iii;

        internal virtual System.Windows.Forms.TextBox txtSal16iii
        {
            get
            {
                return _txtSal16iii;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(txtSal16ia_TextChanged);
                if (_txtSal16iii != null)
                {
                    _txtSal16iii.TextChanged -= eventHandler;
                }

                _txtSal16iii = value;
                if (_txtSal16iii != null)
                {
                    _txtSal16iii.TextChanged += eventHandler;
                }
            }
        }
    }
}
