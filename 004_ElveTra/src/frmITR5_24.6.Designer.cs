using System.Runtime.CompilerServices;

namespace ElveTra
{
    public partial class frmITR5_24 : global::System.Windows.Forms.Form
    {
        private global::System.Windows.Forms.MaskedTextBox _mskFormDate;

        private global::System.Windows.Forms.TextBox _txtVerificationPAN;

        private global::System.Windows.Forms.TextBox _txtFatherName;

        private global::System.Windows.Forms.TextBox _txtFullName;

        private global::System.Windows.Forms.Label _Label129;

        private global::System.Windows.Forms.Label _Label136;

        private global::System.Windows.Forms.Label _Label205;

        private global::System.Windows.Forms.Label _Label137;

        private global::System.Windows.Forms.Label _Label206;

        private global::System.Windows.Forms.TextBox _txtArrearRent25B;

        private global::System.Windows.Forms.TextBox _txtHPTotal;

        private global::System.Windows.Forms.Label _Label179;

        private global::System.Windows.Forms.Label _Label167;

        private global::System.Windows.Forms.Label _Label168;

        private global::System.Windows.Forms.TextBox _txtTotalLTCG;

        private global::System.Windows.Forms.Label _Label77;

        private global::System.Windows.Forms.Label _Label66;

        private global::System.Windows.Forms.TextBox _txtISchEITotal;

        private global::System.Windows.Forms.TextBox _txtOtherExemptIncome;

        private global::System.Windows.Forms.TextBox _txtGrossAgri;

        private global::System.Windows.Forms.TextBox _txtInterestExmptIncome;

        private global::System.Windows.Forms.Label _Label75;

        private global::System.Windows.Forms.TextBox _txtTotalTDS2;

        private global::System.Windows.Forms.TextBox _txtTotalTDS3;

        private global::System.Windows.Forms.Label _Label163;

        private global::System.Windows.Forms.TextBox _txtOSLoss;

        private global::System.Windows.Forms.TextBox _txtBPLoss;

        private global::System.Windows.Forms.TextBox _txtHPLoss;

        private global::System.Windows.Forms.Label _Label171;
        internal virtual global::System.Windows.Forms.MaskedTextBox mskFormDate
        {
            get
            {
                return _mskFormDate;
            }

            [MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _mskFormDate = value;
            }
        }
        internal virtual global::System.Windows.Forms.TextBox txtVerificationPAN
        {
            get
            {
                return _txtVerificationPAN;
            }

            [MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler obj = txtVerificationPAN_TextChanged;
                global::System.Windows.Forms.TextBox txtVerificationPAN = _txtVerificationPAN;
                if (txtVerificationPAN != null)
                {
                    txtVerificationPAN.TextChanged -= obj;
                }

                _txtVerificationPAN = value;
                txtVerificationPAN = _txtVerificationPAN;
                if (txtVerificationPAN != null)
                {
                    txtVerificationPAN.TextChanged += obj;
                }
            }
        }
        internal virtual global::System.Windows.Forms.TextBox txtFatherName
        {
            get
            {
                return _txtFatherName;
            }

            [MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtFatherName = value;
            }
        }
        internal virtual global::System.Windows.Forms.TextBox txtFullName
        {
            get
            {
                return _txtFullName;
            }

            [MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtFullName = value;
            }
        }
        internal virtual global::System.Windows.Forms.Label Label129
        {
            get
            {
                return _Label129;
            }

            [MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label129 = value;
            }
        }
        internal virtual global::System.Windows.Forms.Label Label136
        {
            get
            {
                return _Label136;
            }

            [MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label136 = value;
            }
        }
        internal virtual global::System.Windows.Forms.Label Label205
        {
            get
            {
                return _Label205;
            }

            [MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label205 = value;
            }
        }
        internal virtual global::System.Windows.Forms.Label Label137
        {
            get
            {
                return _Label137;
            }

            [MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label137 = value;
            }
        }
        internal virtual global::System.Windows.Forms.Label Label206
        {
            get
            {
                return _Label206;
            }

            [MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label206 = value;
            }
        }
        internal virtual global::System.Windows.Forms.TextBox txtArrearRent25B
        {
            get
            {
                return _txtArrearRent25B;
            }

            [MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler obj = txtArrearRent25B_TextChanged;
                global::System.Windows.Forms.TextBox txtArrearRent25B = _txtArrearRent25B;
                if (txtArrearRent25B != null)
                {
                    txtArrearRent25B.TextChanged -= obj;
                }

                _txtArrearRent25B = value;
                txtArrearRent25B = _txtArrearRent25B;
                if (txtArrearRent25B != null)
                {
                    txtArrearRent25B.TextChanged += obj;
                }
            }
        }
        internal virtual global::System.Windows.Forms.TextBox txtHPTotal
        {
            get
            {
                return _txtHPTotal;
            }

            [MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler obj = txtHPTotal_TextChanged;
                global::System.Windows.Forms.TextBox txtHPTotal = _txtHPTotal;
                if (txtHPTotal != null)
                {
                    txtHPTotal.TextChanged -= obj;
                }

                _txtHPTotal = value;
                txtHPTotal = _txtHPTotal;
                if (txtHPTotal != null)
                {
                    txtHPTotal.TextChanged += obj;
                }
            }
        }
        internal virtual global::System.Windows.Forms.Label Label179
        {
            get
            {
                return _Label179;
            }

            [MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label179 = value;
            }
        }
        internal virtual global::System.Windows.Forms.Label Label167
        {
            get
            {
                return _Label167;
            }

            [MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label167 = value;
            }
        }
        internal virtual global::System.Windows.Forms.Label Label168
        {
            get
            {
                return _Label168;
            }

            [MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label168 = value;
            }
        }
        internal virtual global::System.Windows.Forms.TextBox txtTotalLTCG
        {
            get
            {
                return _txtTotalLTCG;
            }

            [MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler obj = txtTotalLTCG_TextChanged;
                global::System.Windows.Forms.TextBox txtTotalLTCG = _txtTotalLTCG;
                if (txtTotalLTCG != null)
                {
                    txtTotalLTCG.TextChanged -= obj;
                }

                _txtTotalLTCG = value;
                txtTotalLTCG = _txtTotalLTCG;
                if (txtTotalLTCG != null)
                {
                    txtTotalLTCG.TextChanged += obj;
                }
            }
        }
        internal virtual global::System.Windows.Forms.Label Label77
        {
            get
            {
                return _Label77;
            }

            [MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label77 = value;
            }
        }
        internal virtual global::System.Windows.Forms.Label Label66
        {
            get
            {
                return _Label66;
            }

            [MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label66 = value;
            }
        }
        internal virtual global::System.Windows.Forms.TextBox txtISchEITotal
        {
            get
            {
                return _txtISchEITotal;
            }

            [MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtISchEITotal = value;
            }
        }
        internal virtual global::System.Windows.Forms.TextBox txtOtherExemptIncome
        {
            get
            {
                return _txtOtherExemptIncome;
            }

            [MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler obj = txtGrossAgri_TextChanged;
                global::System.Windows.Forms.TextBox txtOtherExemptIncome = _txtOtherExemptIncome;
                if (txtOtherExemptIncome != null)
                {
                    txtOtherExemptIncome.TextChanged -= obj;
                }

                _txtOtherExemptIncome = value;
                txtOtherExemptIncome = _txtOtherExemptIncome;
                if (txtOtherExemptIncome != null)
                {
                    txtOtherExemptIncome.TextChanged += obj;
                }
            }
        }
        internal virtual global::System.Windows.Forms.TextBox txtGrossAgri
        {
            get
            {
                return _txtGrossAgri;
            }

            [MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler obj = txtGrossAgri_TextChanged;
                global::System.EventHandler obj2 = txtGrossAgri_TextChanged;
                global::System.EventHandler obj3 = txtExpenditureIncome_TextChanged;
                global::System.Windows.Forms.TextBox txtGrossAgri = _txtGrossAgri;
                if (txtGrossAgri != null)
                {
                    txtGrossAgri.TextChanged -= obj;
                    txtGrossAgri.TextChanged -= obj2;
                    txtGrossAgri.TextChanged -= obj3;
                }

                _txtGrossAgri = value;
                txtGrossAgri = _txtGrossAgri;
                if (txtGrossAgri != null)
                {
                    txtGrossAgri.TextChanged += obj;
                    txtGrossAgri.TextChanged += obj2;
                    txtGrossAgri.TextChanged += obj3;
                }
            }
        }
        internal virtual global::System.Windows.Forms.TextBox txtInterestExmptIncome
        {
            get
            {
                return _txtInterestExmptIncome;
            }

            [MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler obj = txtGrossAgri_TextChanged;
                global::System.Windows.Forms.TextBox txtInterestExmptIncome = _txtInterestExmptIncome;
                if (txtInterestExmptIncome != null)
                {
                    txtInterestExmptIncome.TextChanged -= obj;
                }

                _txtInterestExmptIncome = value;
                txtInterestExmptIncome = _txtInterestExmptIncome;
                if (txtInterestExmptIncome != null)
                {
                    txtInterestExmptIncome.TextChanged += obj;
                }
            }
        }
        internal virtual global::System.Windows.Forms.Label Label75
        {
            get
            {
                return _Label75;
            }

            [MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label75 = value;
            }
        }
        internal virtual global::System.Windows.Forms.TextBox txtTotalTDS2
        {
            get
            {
                return _txtTotalTDS2;
            }

            [MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler obj = txtTotalTDS3_TextChanged;
                global::System.Windows.Forms.TextBox txtTotalTDS = _txtTotalTDS2;
                if (txtTotalTDS != null)
                {
                    txtTotalTDS.TextChanged -= obj;
                }

                _txtTotalTDS2 = value;
                txtTotalTDS = _txtTotalTDS2;
                if (txtTotalTDS != null)
                {
                    txtTotalTDS.TextChanged += obj;
                }
            }
        }
        internal virtual global::System.Windows.Forms.TextBox txtTotalTDS3
        {
            get
            {
                return _txtTotalTDS3;
            }

            [MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler obj = txtTotalTDS3_TextChanged;
                global::System.Windows.Forms.TextBox txtTotalTDS = _txtTotalTDS3;
                if (txtTotalTDS != null)
                {
                    txtTotalTDS.TextChanged -= obj;
                }

                _txtTotalTDS3 = value;
                txtTotalTDS = _txtTotalTDS3;
                if (txtTotalTDS != null)
                {
                    txtTotalTDS.TextChanged += obj;
                }
            }
        }
        internal virtual global::System.Windows.Forms.Label Label163
        {
            get
            {
                return _Label163;
            }

            [MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label163 = value;
            }
        }
        internal virtual global::System.Windows.Forms.TextBox txtOSLoss
        {
            get
            {
                return _txtOSLoss;
            }

            [MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler obj = txtOSLoss_TextChanged;
                global::System.Windows.Forms.TextBox txtOSLoss = _txtOSLoss;
                if (txtOSLoss != null)
                {
                    txtOSLoss.TextChanged -= obj;
                }

                _txtOSLoss = value;
                txtOSLoss = _txtOSLoss;
                if (txtOSLoss != null)
                {
                    txtOSLoss.TextChanged += obj;
                }
            }
        }
        internal virtual global::System.Windows.Forms.TextBox txtBPLoss
        {
            get
            {
                return _txtBPLoss;
            }

            [MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler obj = txtBPLoss_TextChanged;
                global::System.Windows.Forms.TextBox txtBPLoss = _txtBPLoss;
                if (txtBPLoss != null)
                {
                    txtBPLoss.TextChanged -= obj;
                }

                _txtBPLoss = value;
                txtBPLoss = _txtBPLoss;
                if (txtBPLoss != null)
                {
                    txtBPLoss.TextChanged += obj;
                }
            }
        }
        internal virtual global::System.Windows.Forms.TextBox txtHPLoss
        {
            get
            {
                return _txtHPLoss;
            }

            [MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler obj = txtHPLoss_TextChanged;
                global::System.Windows.Forms.TextBox txtHPLoss = _txtHPLoss;
                if (txtHPLoss != null)
                {
                    txtHPLoss.TextChanged -= obj;
                }

                _txtHPLoss = value;
                txtHPLoss = _txtHPLoss;
                if (txtHPLoss != null)
                {
                    txtHPLoss.TextChanged += obj;
                }
            }
        }
        internal virtual global::System.Windows.Forms.Label Label171
        {
            get
            {
                return _Label171;
            }

            [MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label171 = value;
            }
        }

        private global::FarPoint.Win.Spread.FpSpread _sprPLAccount;
        internal virtual global::FarPoint.Win.Spread.FpSpread sprPLAccount
        {
            get
            {
                return _sprPLAccount;
            }
            [MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::FarPoint.Win.Spread.ChangeEventHandler value2 = sprPLAccount_Change;
                global::FarPoint.Win.Spread.EditorNotifyEventHandler value3 = sprPLAccount_ButtonClicked;
                global::FarPoint.Win.Spread.FpSpread sprPLAccount = _sprPLAccount;
                if (sprPLAccount != null)
                {
                    sprPLAccount.Change -= value2;
                    sprPLAccount.ButtonClicked -= value3;
                }

                _sprPLAccount = value;
                sprPLAccount = _sprPLAccount;
                if (sprPLAccount != null)
                {
                    sprPLAccount.Change += value2;
                    sprPLAccount.ButtonClicked += value3;
                }
            }
        }

        private global::FarPoint.Win.Spread.SheetView _sprPLAccount_Sheet1;
        internal virtual global::FarPoint.Win.Spread.SheetView sprPLAccount_Sheet1
        {
            get
            {
                return _sprPLAccount_Sheet1;
            }
            [MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprPLAccount_Sheet1 = value;
            }
        }

        private global::FarPoint.Win.Spread.FpSpread _sprOI;
        internal virtual global::FarPoint.Win.Spread.FpSpread sprOI
        {
            get
            {
                return _sprOI;
            }
            [MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::FarPoint.Win.Spread.ChangeEventHandler value2 = sprOI_Change;
                global::FarPoint.Win.Spread.FpSpread sprOI = _sprOI;
                if (sprOI != null)
                {
                    sprOI.Change -= value2;
                }

                _sprOI = value;
                sprOI = _sprOI;
                if (sprOI != null)
                {
                    sprOI.Change += value2;
                }
            }
        }

        private global::FarPoint.Win.Spread.SheetView _sprOI_Sheet1;
        internal virtual global::FarPoint.Win.Spread.SheetView sprOI_Sheet1
        {
            get
            {
                return _sprOI_Sheet1;
            }
            [MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprOI_Sheet1 = value;
            }
        }

        private global::FarPoint.Win.Spread.FpSpread _sprFinishedProduct;
        internal virtual global::FarPoint.Win.Spread.FpSpread sprFinishedProduct
        {
            get
            {
                return _sprFinishedProduct;
            }
            [MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::FarPoint.Win.Spread.AdvanceEventHandler value2 = sprFinishedProduct_Advance;
                global::System.Windows.Forms.MouseEventHandler value3 = sprFinishedProduct_MouseDown;
                global::FarPoint.Win.Spread.FpSpread sprFinishedProduct = _sprFinishedProduct;
                if (sprFinishedProduct != null)
                {
                    sprFinishedProduct.Advance -= value2;
                    sprFinishedProduct.MouseDown -= value3;
                }

                _sprFinishedProduct = value;
                sprFinishedProduct = _sprFinishedProduct;
                if (sprFinishedProduct != null)
                {
                    sprFinishedProduct.Advance += value2;
                    sprFinishedProduct.MouseDown += value3;
                }
            }
        }

        private global::FarPoint.Win.Spread.SheetView _sprFinishedProduct_Sheet1;
        internal virtual global::FarPoint.Win.Spread.SheetView sprFinishedProduct_Sheet1
        {
            get
            {
                return _sprFinishedProduct_Sheet1;
            }
            [MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprFinishedProduct_Sheet1 = value;
            }
        }

        private global::FarPoint.Win.Spread.FpSpread _sprRawmaterial;
        internal virtual global::FarPoint.Win.Spread.FpSpread sprRawmaterial
        {
            get
            {
                return _sprRawmaterial;
            }
            [MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::FarPoint.Win.Spread.AdvanceEventHandler value2 = sprRawmaterial_Advance;
                global::System.Windows.Forms.MouseEventHandler value3 = sprRawmaterial_MouseDown;
                global::FarPoint.Win.Spread.FpSpread sprRawmaterial = _sprRawmaterial;
                if (sprRawmaterial != null)
                {
                    sprRawmaterial.Advance -= value2;
                    sprRawmaterial.MouseDown -= value3;
                }

                _sprRawmaterial = value;
                sprRawmaterial = _sprRawmaterial;
                if (sprRawmaterial != null)
                {
                    sprRawmaterial.Advance += value2;
                    sprRawmaterial.MouseDown += value3;
                }
            }
        }

        private global::FarPoint.Win.Spread.SheetView _sprRawmaterial_Sheet1;
        internal virtual global::FarPoint.Win.Spread.SheetView sprRawmaterial_Sheet1
        {
            get
            {
                return _sprRawmaterial_Sheet1;
            }
            [MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprRawmaterial_Sheet1 = value;
            }
        }

        private global::FarPoint.Win.Spread.FpSpread _sprGoodsTraded;
        internal virtual global::FarPoint.Win.Spread.FpSpread sprGoodsTraded
        {
            get
            {
                return _sprGoodsTraded;
            }
            [MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::FarPoint.Win.Spread.AdvanceEventHandler value2 = sprGoodsTraded_Advance;
                global::System.Windows.Forms.MouseEventHandler value3 = sprGoodsTraded_MouseDown;
                global::FarPoint.Win.Spread.FpSpread sprGoodsTraded = _sprGoodsTraded;
                if (sprGoodsTraded != null)
                {
                    sprGoodsTraded.Advance -= value2;
                    sprGoodsTraded.MouseDown -= value3;
                }

                _sprGoodsTraded = value;
                sprGoodsTraded = _sprGoodsTraded;
                if (sprGoodsTraded != null)
                {
                    sprGoodsTraded.Advance += value2;
                    sprGoodsTraded.MouseDown += value3;
                }
            }
        }

        private global::FarPoint.Win.Spread.SheetView _sprGoodsTraded_Sheet1;
        internal virtual global::FarPoint.Win.Spread.SheetView sprGoodsTraded_Sheet1
        {
            get
            {
                return _sprGoodsTraded_Sheet1;
            }
            [MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprGoodsTraded_Sheet1 = value;
            }
        }

        private global::System.Windows.Forms.GroupBox _grpITR2CoOwnProperty;
        internal virtual global::System.Windows.Forms.GroupBox grpITR2CoOwnProperty
        {
            get
            {
                return _grpITR2CoOwnProperty;
            }
            [MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _grpITR2CoOwnProperty = value;
            }
        }

        private global::FarPoint.Win.Spread.FpSpread _sprITR2CoOwnerProp;
        internal virtual global::FarPoint.Win.Spread.FpSpread sprITR2CoOwnerProp
        {
            get
            {
                return _sprITR2CoOwnerProp;
            }
            [MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::FarPoint.Win.Spread.AdvanceEventHandler value2 = sprITR2CoOwnerProp_Advance;
                global::System.Windows.Forms.MouseEventHandler value3 = sprITR2CoOwnerProp_MouseDown;
                global::FarPoint.Win.Spread.FpSpread sprITR2CoOwnerProp = _sprITR2CoOwnerProp;
                if (sprITR2CoOwnerProp != null)
                {
                    sprITR2CoOwnerProp.Advance -= value2;
                    sprITR2CoOwnerProp.MouseDown -= value3;
                }

                _sprITR2CoOwnerProp = value;
                sprITR2CoOwnerProp = _sprITR2CoOwnerProp;
                if (sprITR2CoOwnerProp != null)
                {
                    sprITR2CoOwnerProp.Advance += value2;
                    sprITR2CoOwnerProp.MouseDown += value3;
                }
            }
        }

        private global::FarPoint.Win.Spread.SheetView _sprITR2CoOwnerProp_Sheet1;
        internal virtual global::FarPoint.Win.Spread.SheetView sprITR2CoOwnerProp_Sheet1
        {
            get
            {
                return _sprITR2CoOwnerProp_Sheet1;
            }
            [MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprITR2CoOwnerProp_Sheet1 = value;
            }
        }

        private global::FarPoint.Win.Spread.FpSpread _sprBPSetOff;
        internal virtual global::FarPoint.Win.Spread.FpSpread sprBPSetOff
        {
            get
            {
                return _sprBPSetOff;
            }
            [MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::FarPoint.Win.Spread.ChangeEventHandler value2 = sprBPSetOff_Change;
                global::FarPoint.Win.Spread.FpSpread sprBPSetOff = _sprBPSetOff;
                if (sprBPSetOff != null)
                {
                    sprBPSetOff.Change -= value2;
                }

                _sprBPSetOff = value;
                sprBPSetOff = _sprBPSetOff;
                if (sprBPSetOff != null)
                {
                    sprBPSetOff.Change += value2;
                }
            }
        }

        private global::FarPoint.Win.Spread.SheetView _sprBPSetOff_Sheet1;
        internal virtual global::FarPoint.Win.Spread.SheetView sprBPSetOff_Sheet1
        {
            get
            {
                return _sprBPSetOff_Sheet1;
            }
            [MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprBPSetOff_Sheet1 = value;
            }
        }

        private global::FarPoint.Win.Spread.FpSpread _sprSchBP;
        internal virtual global::FarPoint.Win.Spread.FpSpread sprSchBP
        {
            get
            {
                return _sprSchBP;
            }
            [MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::FarPoint.Win.Spread.ChangeEventHandler value2 = sprSchBP_Change;
                global::FarPoint.Win.Spread.EditorNotifyEventHandler value3 = sprSchBP_ButtonClicked;
                global::FarPoint.Win.Spread.FpSpread sprSchBP = _sprSchBP;
                if (sprSchBP != null)
                {
                    sprSchBP.Change -= value2;
                    sprSchBP.ButtonClicked -= value3;
                }

                _sprSchBP = value;
                sprSchBP = _sprSchBP;
                if (sprSchBP != null)
                {
                    sprSchBP.Change += value2;
                    sprSchBP.ButtonClicked += value3;
                }
            }
        }

        private global::FarPoint.Win.Spread.SheetView _sprSchBP_Sheet1;
        internal virtual global::FarPoint.Win.Spread.SheetView sprSchBP_Sheet1
        {
            get
            {
                return _sprSchBP_Sheet1;
            }
            [MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprSchBP_Sheet1 = value;
            }
        }

        private global::FarPoint.Win.Spread.FpSpread _sprDOA;
        internal virtual global::FarPoint.Win.Spread.FpSpread sprDOA
        {
            get
            {
                return _sprDOA;
            }
            [MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::FarPoint.Win.Spread.ChangeEventHandler value2 = sprDOA_Change;
                global::FarPoint.Win.Spread.FpSpread sprDOA = _sprDOA;
                if (sprDOA != null)
                {
                    sprDOA.Change -= value2;
                }

                _sprDOA = value;
                sprDOA = _sprDOA;
                if (sprDOA != null)
                {
                    sprDOA.Change += value2;
                }
            }
        }

        private global::FarPoint.Win.Spread.SheetView _sprDOA_Sheet1;
        internal virtual global::FarPoint.Win.Spread.SheetView sprDOA_Sheet1
        {
            get
            {
                return _sprDOA_Sheet1;
            }
            [MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprDOA_Sheet1 = value;
            }
        }

        private global::FarPoint.Win.Spread.FpSpread _sprDPM;
        internal virtual global::FarPoint.Win.Spread.FpSpread sprDPM
        {
            get
            {
                return _sprDPM;
            }
            [MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::FarPoint.Win.Spread.ChangeEventHandler value2 = sprDPM_Change;
                global::FarPoint.Win.Spread.FpSpread sprDPM = _sprDPM;
                if (sprDPM != null)
                {
                    sprDPM.Change -= value2;
                }

                _sprDPM = value;
                sprDPM = _sprDPM;
                if (sprDPM != null)
                {
                    sprDPM.Change += value2;
                }
            }
        }

        private global::FarPoint.Win.Spread.SheetView _sprDPM_Sheet1;
        internal virtual global::FarPoint.Win.Spread.SheetView sprDPM_Sheet1
        {
            get
            {
                return _sprDPM_Sheet1;
            }
            [MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprDPM_Sheet1 = value;
            }
        }

        private global::FarPoint.Win.Spread.FpSpread _sprDeduction35;
        internal virtual global::FarPoint.Win.Spread.FpSpread sprDeduction35
        {
            get
            {
                return _sprDeduction35;
            }
            [MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprDeduction35 = value;
            }
        }
    }
}
