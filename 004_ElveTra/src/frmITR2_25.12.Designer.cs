using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
namespace ElveTra
{
    public partial class frmITR2_25 : Form
    {
            internal virtual TextBox txtGrossTaxPayable
        {
            get
            {
                return _txtGrossTaxPayable;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtGrossTaxPayable_TextChanged;
                TextBox txtGrossTaxPayable = _txtGrossTaxPayable;
                if (txtGrossTaxPayable != null)
                {
                    txtGrossTaxPayable.TextChanged -= value2;
                }
                _txtGrossTaxPayable = value;
                txtGrossTaxPayable = _txtGrossTaxPayable;
                if (txtGrossTaxPayable != null)
                {
                    txtGrossTaxPayable.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label390
        {
            get
            {
                return _Label390;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label390 = value;
            }
        }

        internal virtual TextBox txtTaxPayable115JD
        {
            get
            {
                return _txtTaxPayable115JD;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtTaxPayable115JD_TextChanged;
                TextBox txtTaxPayable115JD = _txtTaxPayable115JD;
                if (txtTaxPayable115JD != null)
                {
                    txtTaxPayable115JD.TextChanged -= value2;
                }
                _txtTaxPayable115JD = value;
                txtTaxPayable115JD = _txtTaxPayable115JD;
                if (txtTaxPayable115JD != null)
                {
                    txtTaxPayable115JD.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtOSPassInc
        {
            get
            {
                return _txtOSPassInc;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtOSbnksaving_TextChanged;
                TextBox txtOSPassInc = _txtOSPassInc;
                if (txtOSPassInc != null)
                {
                    txtOSPassInc.TextChanged -= value2;
                }
                _txtOSPassInc = value;
                txtOSPassInc = _txtOSPassInc;
                if (txtOSPassInc != null)
                {
                    txtOSPassInc.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtdeemedIncome
        {
            get
            {
                return _txtdeemedIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtDeemedSurcharge_TextChanged;
                TextBox txtdeemedIncome = _txtdeemedIncome;
                if (txtdeemedIncome != null)
                {
                    txtdeemedIncome.TextChanged -= value2;
                }
                _txtdeemedIncome = value;
                txtdeemedIncome = _txtdeemedIncome;
                if (txtdeemedIncome != null)
                {
                    txtdeemedIncome.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtHPPassInc
        {
            get
            {
                return _txtHPPassInc;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtTotalHousePropIncome_TextChanged;
                TextBox txtHPPassInc = _txtHPPassInc;
                if (txtHPPassInc != null)
                {
                    txtHPPassInc.TextChanged -= value2;
                }
                _txtHPPassInc = value;
                txtHPPassInc = _txtHPPassInc;
                if (txtHPPassInc != null)
                {
                    txtHPPassInc.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtHPArrears
        {
            get
            {
                return _txtHPArrears;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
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

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value2 = spr80GGA_Advance;
                FarPoint.Win.Spread.ChangeEventHandler value3 = spr80GGA_Change;
                FarPoint.Win.Spread.EditorNotifyEventHandler value4 = spr80GGA_EditChange;
                MouseEventHandler value5 = spr80GGA_MouseDown;
                FarPoint.Win.Spread.FpSpread fpSpread = _spr80GGA;
                if (fpSpread != null)
                {
                    fpSpread.Advance -= value2;
                    fpSpread.Change -= value3;
                    fpSpread.EditChange -= value4;
                    fpSpread.MouseDown -= value5;
                }
                _spr80GGA = value;
                fpSpread = _spr80GGA;
                if (fpSpread != null)
                {
                    fpSpread.Advance += value2;
                    fpSpread.Change += value3;
                    fpSpread.EditChange += value4;
                    fpSpread.MouseDown += value5;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView spr80GGA_Sheet1
        {
            get
            {
                return _spr80GGA_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _spr80GGA_Sheet1 = value;
            }
        }

        internal virtual Label Label139
        {
            get
            {
                return _Label139;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label139 = value;
            }
        }

        internal virtual TextBox txt80GGAOthMode
        {
            get
            {
                return _txt80GGAOthMode;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txt80GGAOthMode = value;
            }
        }

        internal virtual TextBox txt80GGACash
        {
            get
            {
                return _txt80GGACash;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txt80GGACash = value;
            }
        }

        internal virtual TextBox txt80GGAEligibleDon
        {
            get
            {
                return _txt80GGAEligibleDon;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txt80GGAEligibleDon = value;
            }
        }

        internal virtual TextBox txt80GGADonation
        {
            get
            {
                return _txt80GGADonation;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txt80GGADonation = value;
            }
        }

        internal virtual ComboBox cboRepCapacity
        {
            get
            {
                return _cboRepCapacity;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboRepCapacity = value;
            }
        }

        internal virtual Label Label140
        {
            get
            {
                return _Label140;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label140 = value;
            }
        }

        internal virtual TextBox txtExemptDTAA
        {
            get
            {
                return _txtExemptDTAA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtGrossAgri_TextChanged;
                TextBox txtExemptDTAA = _txtExemptDTAA;
                if (txtExemptDTAA != null)
                {
                    txtExemptDTAA.TextChanged -= value2;
                }
                _txtExemptDTAA = value;
                txtExemptDTAA = _txtExemptDTAA;
                if (txtExemptDTAA != null)
                {
                    txtExemptDTAA.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtExemptPass
        {
            get
            {
                return _txtExemptPass;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtGrossAgri_TextChanged;
                TextBox txtExemptPass = _txtExemptPass;
                if (txtExemptPass != null)
                {
                    txtExemptPass.TextChanged -= value2;
                }
                _txtExemptPass = value;
                txtExemptPass = _txtExemptPass;
                if (txtExemptPass != null)
                {
                    txtExemptPass.TextChanged += value2;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprOSAccruDtls
        {
            get
            {
                return _sprOSAccruDtls;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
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

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprOSAccruDtls_Sheet1 = value;
            }
        }

        internal virtual Label Label315
        {
            get
            {
                return _Label315;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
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

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.EditorNotifyEventHandler value2 = sprSchITR2FA2_ComboCloseUp;
                MouseEventHandler value3 = sprSchITR2FA2_MouseDown;
                FarPoint.Win.Spread.AdvanceEventHandler value4 = sprSchITR2FA2_Advance;
                FarPoint.Win.Spread.FpSpread fpSpread = _sprSchITR2FA2;
                if (fpSpread != null)
                {
                    fpSpread.ComboCloseUp -= value2;
                    fpSpread.MouseDown -= value3;
                    fpSpread.Advance -= value4;
                }
                _sprSchITR2FA2 = value;
                fpSpread = _sprSchITR2FA2;
                if (fpSpread != null)
                {
                    fpSpread.ComboCloseUp += value2;
                    fpSpread.MouseDown += value3;
                    fpSpread.Advance += value4;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprSchITR2FA2_Sheet1
        {
            get
            {
                return _sprSchITR2FA2_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSchITR2FA2_Sheet1 = value;
            }
        }

        internal virtual Label Label111
        {
            get
            {
                return _Label111;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label111 = value;
            }
        }

        internal virtual Label Label316
        {
            get
            {
                return _Label316;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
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

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.EditorNotifyEventHandler value2 = sprSchITR2FA3_ComboCloseUp;
                MouseEventHandler value3 = sprSchITR2FA3_MouseDown;
                FarPoint.Win.Spread.AdvanceEventHandler value4 = sprSchITR2FA3_Advance;
                FarPoint.Win.Spread.FpSpread fpSpread = _sprSchITR2FA3;
                if (fpSpread != null)
                {
                    fpSpread.ComboCloseUp -= value2;
                    fpSpread.MouseDown -= value3;
                    fpSpread.Advance -= value4;
                }
                _sprSchITR2FA3 = value;
                fpSpread = _sprSchITR2FA3;
                if (fpSpread != null)
                {
                    fpSpread.ComboCloseUp += value2;
                    fpSpread.MouseDown += value3;
                    fpSpread.Advance += value4;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprSchITR2FA3_Sheet1
        {
            get
            {
                return _sprSchITR2FA3_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSchITR2FA3_Sheet1 = value;
            }
        }

        internal virtual Label Label393
        {
            get
            {
                return _Label393;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label393 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprSchITR2FA4
        {
            get
            {
                return _sprSchITR2FA4;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.EditorNotifyEventHandler value2 = sprSchITR2FA4_ComboCloseUp;
                MouseEventHandler value3 = sprSchITR2FA4_MouseDown;
                FarPoint.Win.Spread.AdvanceEventHandler value4 = sprSchITR2FA4_Advance;
                FarPoint.Win.Spread.FpSpread fpSpread = _sprSchITR2FA4;
                if (fpSpread != null)
                {
                    fpSpread.ComboCloseUp -= value2;
                    fpSpread.MouseDown -= value3;
                    fpSpread.Advance -= value4;
                }
                _sprSchITR2FA4 = value;
                fpSpread = _sprSchITR2FA4;
                if (fpSpread != null)
                {
                    fpSpread.ComboCloseUp += value2;
                    fpSpread.MouseDown += value3;
                    fpSpread.Advance += value4;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprSchITR2FA4_Sheet1
        {
            get
            {
                return _sprSchITR2FA4_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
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

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                MouseEventHandler value2 = sprlTCGBuyer_MouseDown;
                FarPoint.Win.Spread.FpSpread fpSpread = _sprLTCGBuyer;
                if (fpSpread != null)
                {
                    fpSpread.MouseDown -= value2;
                }
                _sprLTCGBuyer = value;
                fpSpread = _sprLTCGBuyer;
                if (fpSpread != null)
                {
                    fpSpread.MouseDown += value2;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprLTCGBuyer_Sheet1
        {
            get
            {
                return _sprLTCGBuyer_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprLTCGBuyer_Sheet1 = value;
            }
        }

        internal virtual GroupBox grbLTCGBuyer
        {
            get
            {
                return _grbLTCGBuyer;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _grbLTCGBuyer = value;
            }
        }

        internal virtual Button btnCGBuyer
        {
            get
            {
                return _btnCGBuyer;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = btnCGBuyer_Click;
                Button btnCGBuyer = _btnCGBuyer;
                if (btnCGBuyer != null)
                {
                    btnCGBuyer.Click -= value2;
                }
                _btnCGBuyer = value;
                btnCGBuyer = _btnCGBuyer;
                if (btnCGBuyer != null)
                {
                    btnCGBuyer.Click += value2;
                }
            }
        }

        internal virtual GroupBox grbSTCGBuyer
        {
            get
            {
                return _grbSTCGBuyer;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _grbSTCGBuyer = value;
            }
        }

        internal virtual Button btnSTCGLand
        {
            get
            {
                return _btnSTCGLand;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = btnSTCGLand_Click;
                Button btnSTCGLand = _btnSTCGLand;
                if (btnSTCGLand != null)
                {
                    btnSTCGLand.Click -= value2;
                }
                _btnSTCGLand = value;
                btnSTCGLand = _btnSTCGLand;
                if (btnSTCGLand != null)
                {
                    btnSTCGLand.Click += value2;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprSTCGBuyer
        {
            get
            {
                return _sprSTCGBuyer;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                MouseEventHandler value2 = sprSTCGBuyer_MouseDown;
                FarPoint.Win.Spread.FpSpread fpSpread = _sprSTCGBuyer;
                if (fpSpread != null)
                {
                    fpSpread.MouseDown -= value2;
                }
                _sprSTCGBuyer = value;
                fpSpread = _sprSTCGBuyer;
                if (fpSpread != null)
                {
                    fpSpread.MouseDown += value2;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprSTCGBuyer_Sheet1
        {
            get
            {
                return _sprSTCGBuyer_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSTCGBuyer_Sheet1 = value;
            }
        }

        internal virtual TextBox txtTotalGrossSalary
        {
            get
            {
                return _txtTotalGrossSalary;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtTotalGrossSalary_TextChanged;
                TextBox txtTotalGrossSalary = _txtTotalGrossSalary;
                if (txtTotalGrossSalary != null)
                {
                    txtTotalGrossSalary.TextChanged -= value2;
                }
                _txtTotalGrossSalary = value;
                txtTotalGrossSalary = _txtTotalGrossSalary;
                if (txtTotalGrossSalary != null)
                {
                    txtTotalGrossSalary.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label16
        {
            get
            {
                return _Label16;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label16 = value;
            }
        }

        internal virtual Label Label23
        {
            get
            {
                return _Label23;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label23 = value;
            }
        }

        internal virtual Label Label6
        {
            get
            {
                return _Label6;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label6 = value;
            }
        }

        internal virtual TextBox txtNetSalary
        {
            get
            {
                return _txtNetSalary;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtNetSalary_TextChanged;
                TextBox txtNetSalary = _txtNetSalary;
                if (txtNetSalary != null)
                {
                    txtNetSalary.TextChanged -= value2;
                }
                _txtNetSalary = value;
                txtNetSalary = _txtNetSalary;
                if (txtNetSalary != null)
                {
                    txtNetSalary.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label396
        {
            get
            {
                return _Label396;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label396 = value;
            }
        }

        internal virtual Label Label395
        {
            get
            {
                return _Label395;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label395 = value;
            }
        }

        internal virtual Label Label394
        {
            get
            {
                return _Label394;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label394 = value;
            }
        }

        internal virtual Label Label231
        {
            get
            {
                return _Label231;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label231 = value;
            }
        }

        internal virtual TextBox txtDeductionUS16
        {
            get
            {
                return _txtDeductionUS16;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtNetSalary_TextChanged;
                TextBox txtDeductionUS = _txtDeductionUS16;
                if (txtDeductionUS != null)
                {
                    txtDeductionUS.TextChanged -= value2;
                }
                _txtDeductionUS16 = value;
                txtDeductionUS = _txtDeductionUS16;
                if (txtDeductionUS != null)
                {
                    txtDeductionUS.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtSal16ii
        {
            get
            {
                return _txtSal16ii;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtSal16ia_TextChanged;
                TextBox txtSal16ii = _txtSal16ii;
                if (txtSal16ii != null)
                {
                    txtSal16ii.TextChanged -= value2;
                }
                _txtSal16ii = value;
                txtSal16ii = _txtSal16ii;
                if (txtSal16ii != null)
                {
                    txtSal16ii.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtSal16iii
        {
            get
            {
                return _txtSal16iii;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtSal16ia_TextChanged;
                TextBox txtSal16iii = _txtSal16iii;
                if (txtSal16iii != null)
                {
                    txtSal16iii.TextChanged -= value2;
                }
                _txtSal16iii = value;
                txtSal16iii = _txtSal16iii;
                if (txtSal16iii != null)
                {
                    txtSal16iii.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtSal16ia
        {
            get
            {
                return _txtSal16ia;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtSal16ia_TextChanged;
                TextBox txtSal16ia = _txtSal16ia;
                if (txtSal16ia != null)
                {
                    txtSal16ia.TextChanged -= value2;
                }
                _txtSal16ia = value;
                txtSal16ia = _txtSal16ia;
                if (txtSal16ia != null)
                {
                    txtSal16ia.TextChanged += value2;
                }
            }
        }
    }
}
