using System.Runtime.CompilerServices;

namespace ElveTra
{
    public partial class frmITR5_25 : System.Windows.Forms.Form
    {
        internal virtual System.Windows.Forms.MaskedTextBox mskFormDate
        {
            get
            {
                return _mskFormDate;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _mskFormDate = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtVerificationPAN
        {
            get
            {
                return _txtVerificationPAN;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtVerificationPAN != null)
                {
                    _txtVerificationPAN.TextChanged -= txtVerificationPAN_TextChanged;
                }

                _txtVerificationPAN = value;
                if (_txtVerificationPAN != null)
                {
                    _txtVerificationPAN.TextChanged += txtVerificationPAN_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtFatherName
        {
            get
            {
                return _txtFatherName;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtFatherName = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtFullName
        {
            get
            {
                return _txtFullName;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtFullName = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label129
        {
            get
            {
                return _Label129;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label129 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label136
        {
            get
            {
                return _Label136;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label136 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label205
        {
            get
            {
                return _Label205;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label205 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label137
        {
            get
            {
                return _Label137;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label137 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label206
        {
            get
            {
                return _Label206;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label206 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtArrearRent25B
        {
            get
            {
                return _txtArrearRent25B;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtArrearRent25B != null)
                {
                    _txtArrearRent25B.TextChanged -= txtArrearRent25B_TextChanged;
                }

                _txtArrearRent25B = value;
                if (_txtArrearRent25B != null)
                {
                    _txtArrearRent25B.TextChanged += txtArrearRent25B_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtHPTotal
        {
            get
            {
                return _txtHPTotal;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtHPTotal != null)
                {
                    _txtHPTotal.TextChanged -= txtHPTotal_TextChanged;
                }

                _txtHPTotal = value;
                if (_txtHPTotal != null)
                {
                    _txtHPTotal.TextChanged += txtHPTotal_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label179
        {
            get
            {
                return _Label179;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label179 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label167
        {
            get
            {
                return _Label167;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label167 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label168
        {
            get
            {
                return _Label168;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label168 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalLTCG
        {
            get
            {
                return _txtTotalLTCG;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtTotalLTCG != null)
                {
                    _txtTotalLTCG.TextChanged -= txtTotalLTCG_TextChanged;
                }

                _txtTotalLTCG = value;
                if (_txtTotalLTCG != null)
                {
                    _txtTotalLTCG.TextChanged += txtTotalLTCG_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label77
        {
            get
            {
                return _Label77;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label77 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label66
        {
            get
            {
                return _Label66;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label66 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtISchEITotal
        {
            get
            {
                return _txtISchEITotal;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtISchEITotal = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtOtherExemptIncome
        {
            get
            {
                return _txtOtherExemptIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtOtherExemptIncome != null)
                {
                    _txtOtherExemptIncome.TextChanged -= txtGrossAgri_TextChanged;
                }

                _txtOtherExemptIncome = value;
                if (_txtOtherExemptIncome != null)
                {
                    _txtOtherExemptIncome.TextChanged += txtGrossAgri_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtGrossAgri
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
                    _txtGrossAgri.TextChanged -= txtGrossAgri_TextChanged;
                    _txtGrossAgri.TextChanged -= txtGrossAgri_TextChanged;
                    _txtGrossAgri.TextChanged -= txtExpenditureIncome_TextChanged;
                }

                _txtGrossAgri = value;
                if (_txtGrossAgri != null)
                {
                    _txtGrossAgri.TextChanged += txtGrossAgri_TextChanged;
                    _txtGrossAgri.TextChanged += txtGrossAgri_TextChanged;
                    _txtGrossAgri.TextChanged += txtExpenditureIncome_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtInterestExmptIncome
        {
            get
            {
                return _txtInterestExmptIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtInterestExmptIncome != null)
                {
                    _txtInterestExmptIncome.TextChanged -= txtGrossAgri_TextChanged;
                }

                _txtInterestExmptIncome = value;
                if (_txtInterestExmptIncome != null)
                {
                    _txtInterestExmptIncome.TextChanged += txtGrossAgri_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label75
        {
            get
            {
                return _Label75;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label75 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalTDS2
        {
            get
            {
                return _txtTotalTDS2;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtTotalTDS2 != null)
                {
                    _txtTotalTDS2.TextChanged -= txtTotalTDS3_TextChanged;
                }

                _txtTotalTDS2 = value;
                if (_txtTotalTDS2 != null)
                {
                    _txtTotalTDS2.TextChanged += txtTotalTDS3_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalTDS3
        {
            get
            {
                return _txtTotalTDS3;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtTotalTDS3 != null)
                {
                    _txtTotalTDS3.TextChanged -= txtTotalTDS3_TextChanged;
                }

                _txtTotalTDS3 = value;
                if (_txtTotalTDS3 != null)
                {
                    _txtTotalTDS3.TextChanged += txtTotalTDS3_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label163
        {
            get
            {
                return _Label163;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label163 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtOSLoss
        {
            get
            {
                return _txtOSLoss;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtOSLoss != null)
                {
                    _txtOSLoss.TextChanged -= txtOSLoss_TextChanged;
                }

                _txtOSLoss = value;
                if (_txtOSLoss != null)
                {
                    _txtOSLoss.TextChanged += txtOSLoss_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtBPLoss
        {
            get
            {
                return _txtBPLoss;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtBPLoss != null)
                {
                    _txtBPLoss.TextChanged -= txtBPLoss_TextChanged;
                }

                _txtBPLoss = value;
                if (_txtBPLoss != null)
                {
                    _txtBPLoss.TextChanged += txtBPLoss_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtHPLoss
        {
            get
            {
                return _txtHPLoss;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtHPLoss != null)
                {
                    _txtHPLoss.TextChanged -= txtHPLoss_TextChanged;
                }

                _txtHPLoss = value;
                if (_txtHPLoss != null)
                {
                    _txtHPLoss.TextChanged += txtHPLoss_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label171
        {
            get
            {
                return _Label171;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label171 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprPLAccount
        {
            get
            {
                return _sprPLAccount;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_sprPLAccount != null)
                {
                    _sprPLAccount.Change -= sprPLAccount_Change;
                    _sprPLAccount.ButtonClicked -= sprPLAccount_ButtonClicked;
                }

                _sprPLAccount = value;
                if (_sprPLAccount != null)
                {
                    _sprPLAccount.Change += sprPLAccount_Change;
                    _sprPLAccount.ButtonClicked += sprPLAccount_ButtonClicked;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprPLAccount_Sheet1
        {
            get
            {
                return _sprPLAccount_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprPLAccount_Sheet1 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprOI
        {
            get
            {
                return _sprOI;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_sprOI != null)
                {
                    _sprOI.Change -= sprOI_Change;
                }

                _sprOI = value;
                if (_sprOI != null)
                {
                    _sprOI.Change += sprOI_Change;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprOI_Sheet1
        {
            get
            {
                return _sprOI_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprOI_Sheet1 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprFinishedProduct
        {
            get
            {
                return _sprFinishedProduct;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_sprFinishedProduct != null)
                {
                    _sprFinishedProduct.Advance -= sprFinishedProduct_Advance;
                    ((System.Windows.Forms.Control)_sprFinishedProduct).MouseDown -= sprFinishedProduct_MouseDown;
                }

                _sprFinishedProduct = value;
                if (_sprFinishedProduct != null)
                {
                    _sprFinishedProduct.Advance += sprFinishedProduct_Advance;
                    ((System.Windows.Forms.Control)_sprFinishedProduct).MouseDown += sprFinishedProduct_MouseDown;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprFinishedProduct_Sheet1
        {
            get
            {
                return _sprFinishedProduct_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprFinishedProduct_Sheet1 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprRawmaterial
        {
            get
            {
                return _sprRawmaterial;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_sprRawmaterial != null)
                {
                    _sprRawmaterial.Advance -= sprRawmaterial_Advance;
                    ((System.Windows.Forms.Control)_sprRawmaterial).MouseDown -= sprRawmaterial_MouseDown;
                }

                _sprRawmaterial = value;
                if (_sprRawmaterial != null)
                {
                    _sprRawmaterial.Advance += sprRawmaterial_Advance;
                    ((System.Windows.Forms.Control)_sprRawmaterial).MouseDown += sprRawmaterial_MouseDown;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprRawmaterial_Sheet1
        {
            get
            {
                return _sprRawmaterial_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprRawmaterial_Sheet1 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprGoodsTraded
        {
            get
            {
                return _sprGoodsTraded;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_sprGoodsTraded != null)
                {
                    _sprGoodsTraded.Advance -= sprGoodsTraded_Advance;
                    ((System.Windows.Forms.Control)_sprGoodsTraded).MouseDown -= sprGoodsTraded_MouseDown;
                }

                _sprGoodsTraded = value;
                if (_sprGoodsTraded != null)
                {
                    _sprGoodsTraded.Advance += sprGoodsTraded_Advance;
                    ((System.Windows.Forms.Control)_sprGoodsTraded).MouseDown += sprGoodsTraded_MouseDown;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprGoodsTraded_Sheet1
        {
            get
            {
                return _sprGoodsTraded_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprGoodsTraded_Sheet1 = value;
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
                if (_sprITR2CoOwnerProp != null)
                {
                    _sprITR2CoOwnerProp.Advance -= sprITR2CoOwnerProp_Advance;
                    ((System.Windows.Forms.Control)_sprITR2CoOwnerProp).MouseDown -= sprITR2CoOwnerProp_MouseDown;
                }

                _sprITR2CoOwnerProp = value;
                if (_sprITR2CoOwnerProp != null)
                {
                    _sprITR2CoOwnerProp.Advance += sprITR2CoOwnerProp_Advance;
                    ((System.Windows.Forms.Control)_sprITR2CoOwnerProp).MouseDown += sprITR2CoOwnerProp_MouseDown;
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

        internal virtual FarPoint.Win.Spread.FpSpread sprBPSetOff
        {
            get
            {
                return _sprBPSetOff;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_sprBPSetOff != null)
                {
                    _sprBPSetOff.Change -= sprBPSetOff_Change;
                }

                _sprBPSetOff = value;
                if (_sprBPSetOff != null)
                {
                    _sprBPSetOff.Change += sprBPSetOff_Change;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprBPSetOff_Sheet1
        {
            get
            {
                return _sprBPSetOff_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprBPSetOff_Sheet1 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprSchBP
        {
            get
            {
                return _sprSchBP;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_sprSchBP != null)
                {
                    _sprSchBP.Change -= sprSchBP_Change;
                    _sprSchBP.ButtonClicked -= sprSchBP_ButtonClicked;
                }

                _sprSchBP = value;
                if (_sprSchBP != null)
                {
                    _sprSchBP.Change += sprSchBP_Change;
                    _sprSchBP.ButtonClicked += sprSchBP_ButtonClicked;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprSchBP_Sheet1
        {
            get
            {
                return _sprSchBP_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSchBP_Sheet1 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprDOA
        {
            get
            {
                return _sprDOA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_sprDOA != null)
                {
                    _sprDOA.Change -= sprDOA_Change;
                }

                _sprDOA = value;
                if (_sprDOA != null)
                {
                    _sprDOA.Change += sprDOA_Change;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprDOA_Sheet1
        {
            get
            {
                return _sprDOA_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprDOA_Sheet1 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprDPM
        {
            get
            {
                return _sprDPM;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_sprDPM != null)
                {
                    _sprDPM.Change -= sprDPM_Change;
                }

                _sprDPM = value;
                if (_sprDPM != null)
                {
                    _sprDPM.Change += sprDPM_Change;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprDPM_Sheet1
        {
            get
            {
                return _sprDPM_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprDPM_Sheet1 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprDeduction35
        {
            get
            {
                return _sprDeduction35;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprDeduction35 = value;
            }
        }
    }
}
