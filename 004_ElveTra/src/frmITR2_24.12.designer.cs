using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR2_24 : System.Windows.Forms.Form
    {
        internal virtual System.Windows.Forms.TextBox txtdeemedIncome
        {
            get
            {
                return _txtdeemedIncome;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value1 = new System.EventHandler(txtDeemedSurcharge_TextChanged);
                var _txtdeemedIncome = this._txtdeemedIncome;
                if (_txtdeemedIncome != null)
                {
                    _txtdeemedIncome.TextChanged -= value1;
                }

                this._txtdeemedIncome = value;
                _txtdeemedIncome = this._txtdeemedIncome;
                if (_txtdeemedIncome != null)
                {
                    _txtdeemedIncome.TextChanged += value1;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtHPPassInc
        {
            get
            {
                return _txtHPPassInc;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value1 = new System.EventHandler(txtTotalHousePropIncome_TextChanged);
                var _txtHPPassInc = this._txtHPPassInc;
                if (_txtHPPassInc != null)
                {
                    _txtHPPassInc.TextChanged -= value1;
                }

                this._txtHPPassInc = value;
                _txtHPPassInc = this._txtHPPassInc;
                if (_txtHPPassInc != null)
                {
                    _txtHPPassInc.TextChanged += value1;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtHPArrears
        {
            get
            {
                return _txtHPArrears;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtHPArrears = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread spr80GGA
        {
            get
            {
                return _spr80GGA;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value1 = new FarPoint.Win.Spread.AdvanceEventHandler(spr80GGA_Advance);
                FarPoint.Win.Spread.ChangeEventHandler value2 = new FarPoint.Win.Spread.ChangeEventHandler(spr80GGA_Change);
                FarPoint.Win.Spread.EditorNotifyEventHandler value3 = new FarPoint.Win.Spread.EditorNotifyEventHandler(spr80GGA_EditChange);
                System.Windows.Forms.MouseEventHandler value4 = new System.Windows.Forms.MouseEventHandler(spr80GGA_MouseDown);
                var _spr80GGA = this._spr80GGA;
                if (_spr80GGA != null)
                {
                    _spr80GGA.Advance -= value1;
                    _spr80GGA.Change -= value2;
                    _spr80GGA.EditChange -= value3;
                    _spr80GGA.MouseDown -= value4;
                }

                this._spr80GGA = value;
                _spr80GGA = this._spr80GGA;
                if (_spr80GGA != null)
                {
                    _spr80GGA.Advance += value1;
                    _spr80GGA.Change += value2;
                    _spr80GGA.EditChange += value3;
                    _spr80GGA.MouseDown += value4;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView spr80GGA_Sheet1
        {
            get
            {
                return _spr80GGA_Sheet1;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _spr80GGA_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label139
        {
            get
            {
                return _Label139;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label139 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txt80GGAOthMode
        {
            get
            {
                return _txt80GGAOthMode;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txt80GGAOthMode = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txt80GGACash
        {
            get
            {
                return _txt80GGACash;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txt80GGACash = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txt80GGAEligibleDon
        {
            get
            {
                return _txt80GGAEligibleDon;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txt80GGAEligibleDon = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txt80GGADonation
        {
            get
            {
                return _txt80GGADonation;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txt80GGADonation = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboRepCapacity
        {
            get
            {
                return _cboRepCapacity;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboRepCapacity = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label140
        {
            get
            {
                return _Label140;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label140 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtExemptDTAA
        {
            get
            {
                return _txtExemptDTAA;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value1 = new System.EventHandler(txtGrossAgri_TextChanged);
                var _txtExemptDTAA = this._txtExemptDTAA;
                if (_txtExemptDTAA != null)
                {
                    _txtExemptDTAA.TextChanged -= value1;
                }

                this._txtExemptDTAA = value;
                _txtExemptDTAA = this._txtExemptDTAA;
                if (_txtExemptDTAA != null)
                {
                    _txtExemptDTAA.TextChanged += value1;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtExemptPass
        {
            get
            {
                return _txtExemptPass;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value1 = new System.EventHandler(txtGrossAgri_TextChanged);
                var _txtExemptPass = this._txtExemptPass;
                if (_txtExemptPass != null)
                {
                    _txtExemptPass.TextChanged -= value1;
                }

                this._txtExemptPass = value;
                _txtExemptPass = this._txtExemptPass;
                if (_txtExemptPass != null)
                {
                    _txtExemptPass.TextChanged += value1;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprOSAccruDtls
        {
            get
            {
                return _sprOSAccruDtls;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprOSAccruDtls = value;
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprOSAccruDtls_Sheet1
        {
            get
            {
                return _sprOSAccruDtls_Sheet1;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprOSAccruDtls_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label315
        {
            get
            {
                return _Label315;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label315 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprSchITR2FA2
        {
            get
            {
                return _sprSchITR2FA2;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.EditorNotifyEventHandler value1 = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprSchITR2FA2_ComboCloseUp);
                System.Windows.Forms.MouseEventHandler value2 = new System.Windows.Forms.MouseEventHandler(sprSchITR2FA2_MouseDown);
                FarPoint.Win.Spread.AdvanceEventHandler value3 = new FarPoint.Win.Spread.AdvanceEventHandler(sprSchITR2FA2_Advance);
                var _sprSchITR2FA2 = this._sprSchITR2FA2;
                if (_sprSchITR2FA2 != null)
                {
                    _sprSchITR2FA2.ComboCloseUp -= value1;
                    _sprSchITR2FA2.MouseDown -= value2;
                    _sprSchITR2FA2.Advance -= value3;
                }

                this._sprSchITR2FA2 = value;
                _sprSchITR2FA2 = this._sprSchITR2FA2;
                if (_sprSchITR2FA2 != null)
                {
                    _sprSchITR2FA2.ComboCloseUp += value1;
                    _sprSchITR2FA2.MouseDown += value2;
                    _sprSchITR2FA2.Advance += value3;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprSchITR2FA2_Sheet1
        {
            get
            {
                return _sprSchITR2FA2_Sheet1;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprSchITR2FA2_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label111
        {
            get
            {
                return _Label111;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label111 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label316
        {
            get
            {
                return _Label316;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label316 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprSchITR2FA3
        {
            get
            {
                return _sprSchITR2FA3;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.EditorNotifyEventHandler value1 = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprSchITR2FA3_ComboCloseUp);
                System.Windows.Forms.MouseEventHandler value2 = new System.Windows.Forms.MouseEventHandler(sprSchITR2FA3_MouseDown);
                FarPoint.Win.Spread.AdvanceEventHandler value3 = new FarPoint.Win.Spread.AdvanceEventHandler(sprSchITR2FA3_Advance);
                var _sprSchITR2FA3 = this._sprSchITR2FA3;
                if (_sprSchITR2FA3 != null)
                {
                    _sprSchITR2FA3.ComboCloseUp -= value1;
                    _sprSchITR2FA3.MouseDown -= value2;
                    _sprSchITR2FA3.Advance -= value3;
                }

                this._sprSchITR2FA3 = value;
                _sprSchITR2FA3 = this._sprSchITR2FA3;
                if (_sprSchITR2FA3 != null)
                {
                    _sprSchITR2FA3.ComboCloseUp += value1;
                    _sprSchITR2FA3.MouseDown += value2;
                    _sprSchITR2FA3.Advance += value3;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprSchITR2FA3_Sheet1
        {
            get
            {
                return _sprSchITR2FA3_Sheet1;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprSchITR2FA3_Sheet1 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprSchITR2FA4
        {
            get
            {
                return _sprSchITR2FA4;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.EditorNotifyEventHandler value1 = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprSchITR2FA4_ComboCloseUp);
                System.Windows.Forms.MouseEventHandler value2 = new System.Windows.Forms.MouseEventHandler(sprSchITR2FA4_MouseDown);
                FarPoint.Win.Spread.AdvanceEventHandler value3 = new FarPoint.Win.Spread.AdvanceEventHandler(sprSchITR2FA4_Advance);
                var _sprSchITR2FA4 = this._sprSchITR2FA4;
                if (_sprSchITR2FA4 != null)
                {
                    _sprSchITR2FA4.ComboCloseUp -= value1;
                    _sprSchITR2FA4.MouseDown -= value2;
                    _sprSchITR2FA4.Advance -= value3;
                }

                this._sprSchITR2FA4 = value;
                _sprSchITR2FA4 = this._sprSchITR2FA4;
                if (_sprSchITR2FA4 != null)
                {
                    _sprSchITR2FA4.ComboCloseUp += value1;
                    _sprSchITR2FA4.MouseDown += value2;
                    _sprSchITR2FA4.Advance += value3;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label393
        {
            get
            {
                return _Label393;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label393 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprSchITR2FA4_Sheet1
        {
            get
            {
                return _sprSchITR2FA4_Sheet1;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprSchITR2FA4_Sheet1 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprLTCGBuyer
        {
            get
            {
                return _sprLTCGBuyer;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.Windows.Forms.MouseEventHandler value1 = new System.Windows.Forms.MouseEventHandler(sprlTCGBuyer_MouseDown);
                var _sprLTCGBuyer = this._sprLTCGBuyer;
                if (_sprLTCGBuyer != null)
                {
                    _sprLTCGBuyer.MouseDown -= value1;
                }

                this._sprLTCGBuyer = value;
                _sprLTCGBuyer = this._sprLTCGBuyer;
                if (_sprLTCGBuyer != null)
                {
                    _sprLTCGBuyer.MouseDown += value1;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprLTCGBuyer_Sheet1
        {
            get
            {
                return _sprLTCGBuyer_Sheet1;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprLTCGBuyer_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.GroupBox grbLTCGBuyer
        {
            get
            {
                return _grbLTCGBuyer;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _grbLTCGBuyer = value;
            }
        }

        internal virtual System.Windows.Forms.Button btnCGBuyer
        {
            get
            {
                return _btnCGBuyer;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value1 = new System.EventHandler(btnCGBuyer_Click);
                var _btnCGBuyer = this._btnCGBuyer;
                if (_btnCGBuyer != null)
                {
                    _btnCGBuyer.Click -= value1;
                }

                this._btnCGBuyer = value;
                _btnCGBuyer = this._btnCGBuyer;
                if (_btnCGBuyer != null)
                {
                    _btnCGBuyer.Click += value1;
                }
            }
        }

        internal virtual System.Windows.Forms.GroupBox grbSTCGBuyer
        {
            get
            {
                return _grbSTCGBuyer;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _grbSTCGBuyer = value;
            }
        }

        internal virtual System.Windows.Forms.Button btnSTCGLand
        {
            get
            {
                return _btnSTCGLand;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value1 = new System.EventHandler(btnSTCGLand_Click);
                var _btnSTCGLand = this._btnSTCGLand;
                if (_btnSTCGLand != null)
                {
                    _btnSTCGLand.Click -= value1;
                }

                this._btnSTCGLand = value;
                _btnSTCGLand = this._btnSTCGLand;
                if (_btnSTCGLand != null)
                {
                    _btnSTCGLand.Click += value1;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprSTCGBuyer
        {
            get
            {
                return _sprSTCGBuyer;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.Windows.Forms.MouseEventHandler value1 = new System.Windows.Forms.MouseEventHandler(sprSTCGBuyer_MouseDown);
                var _sprSTCGBuyer = this._sprSTCGBuyer;
                if (_sprSTCGBuyer != null)
                {
                    _sprSTCGBuyer.MouseDown -= value1;
                }

                this._sprSTCGBuyer = value;
                _sprSTCGBuyer = this._sprSTCGBuyer;
                if (_sprSTCGBuyer != null)
                {
                    _sprSTCGBuyer.MouseDown += value1;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprSTCGBuyer_Sheet1
        {
            get
            {
                return _sprSTCGBuyer_Sheet1;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprSTCGBuyer_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalGrossSalary
        {
            get
            {
                return _txtTotalGrossSalary;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value1 = new System.EventHandler(txtTotalGrossSalary_TextChanged);
                var _txtTotalGrossSalary = this._txtTotalGrossSalary;
                if (_txtTotalGrossSalary != null)
                {
                    _txtTotalGrossSalary.TextChanged -= value1;
                }

                this._txtTotalGrossSalary = value;
                _txtTotalGrossSalary = this._txtTotalGrossSalary;
                if (_txtTotalGrossSalary != null)
                {
                    _txtTotalGrossSalary.TextChanged += value1;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label16
        {
            get
            {
                return _Label16;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label16 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label23
        {
            get
            {
                return _Label23;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label23 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label6
        {
            get
            {
                return _Label6;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label6 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtNetSalary
        {
            get
            {
                return _txtNetSalary;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value1 = new System.EventHandler(txtNetSalary_TextChanged);
                var _txtNetSalary = this._txtNetSalary;
                if (_txtNetSalary != null)
                {
                    _txtNetSalary.TextChanged -= value1;
                }

                this._txtNetSalary = value;
                _txtNetSalary = this._txtNetSalary;
                if (_txtNetSalary != null)
                {
                    _txtNetSalary.TextChanged += value1;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label396
        {
            get
            {
                return _Label396;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label396 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label395
        {
            get
            {
                return _Label395;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label395 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label394
        {
            get
            {
                return _Label394;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label394 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label231
        {
            get
            {
                return _Label231;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label231 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtDeductionUS16
        {
            get
            {
                return _txtDeductionUS16;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value1 = new System.EventHandler(txtNetSalary_TextChanged);
                var _txtDeductionUS16 = this._txtDeductionUS16;
                if (_txtDeductionUS16 != null)
                {
                    _txtDeductionUS16.TextChanged -= value1;
                }

                this._txtDeductionUS16 = value;
                _txtDeductionUS16 = this._txtDeductionUS16;
                if (_txtDeductionUS16 != null)
                {
                    _txtDeductionUS16.TextChanged += value1;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtSal16ii
        {
            get
            {
                return _txtSal16ii;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value1 = new System.EventHandler(txtSal16ia_TextChanged);
                var _txtSal16ii = this._txtSal16ii;
                if (_txtSal16ii != null)
                {
                    _txtSal16ii.TextChanged -= value1;
                }

                this._txtSal16ii = value;
                _txtSal16ii = this._txtSal16ii;
                if (_txtSal16ii != null)
                {
                    _txtSal16ii.TextChanged += value1;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtSal16iii
        {
            get
            {
                return _txtSal16iii;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value1 = new System.EventHandler(txtSal16ia_TextChanged);
                var _txtSal16iii = this._txtSal16iii;
                if (_txtSal16iii != null)
                {
                    _txtSal16iii.TextChanged -= value1;
                }

                this._txtSal16iii = value;
                _txtSal16iii = this._txtSal16iii;
                if (_txtSal16iii != null)
                {
                    _txtSal16iii.TextChanged += value1;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtSal16ia
        {
            get
            {
                return _txtSal16ia;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value1 = new System.EventHandler(txtSal16ia_TextChanged);
                var _txtSal16ia = this._txtSal16ia;
                if (_txtSal16ia != null)
                {
                    _txtSal16ia.TextChanged -= value1;
                }

                this._txtSal16ia = value;
                _txtSal16ia = this._txtSal16ia;
                if (_txtSal16ia != null)
                {
                    _txtSal16ia.TextChanged += value1;
                }
            }
        }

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

        internal virtual FarPoint.Win.Spread.FpSpread sprsal171
        {
            get
            {
                return _sprsal171;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler value1 = new FarPoint.Win.Spread.ChangeEventHandler(sprsal171_Change);
                System.Windows.Forms.MouseEventHandler value2 = new System.Windows.Forms.MouseEventHandler(sprsal171_MouseDown);
                FarPoint.Win.Spread.AdvanceEventHandler value3 = new FarPoint.Win.Spread.AdvanceEventHandler(sprsal171_Advance);
                var _sprsal171 = this._sprsal171;
                if (_sprsal171 != null)
                {
                    _sprsal171.Change -= value1;
                    _sprsal171.MouseDown -= value2;
                    _sprsal171.Advance -= value3;
                }

                this._sprsal171 = value;
                _sprsal171 = this._sprsal171;
                if (_sprsal171 != null)
                {
                    _sprsal171.Change += value1;
                    _sprsal171.MouseDown += value2;
                    _sprsal171.Advance += value3;
                }
            }
        }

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
    }
}
