namespace ElveTra
{
    public partial class frmITR6U_25 : System.Windows.Forms.Form
    {
        internal virtual System.Windows.Forms.Label Label216
        {
            get
            {
                return _Label216;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label216 = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboSec44AAYesNo
        {
            get
            {
                return _cboSec44AAYesNo;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboSec44AAYesNo = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label215
        {
            get
            {
                return _Label215;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label215 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtAuditorMembershipNo
        {
            get
            {
                return _txtAuditorMembershipNo;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtAuditorMembershipNo = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label207
        {
            get
            {
                return _Label207;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label207 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label214
        {
            get
            {
                return _Label214;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label214 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtAuditorNameProprietorshipFirm
        {
            get
            {
                return _txtAuditorNameProprietorshipFirm;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtAuditorNameProprietorshipFirm = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboSec44ABabYesNo
        {
            get
            {
                return _cboSec44ABabYesNo;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new System.EventHandler(cboSec44ABabYesNo_SelectedIndexChanged);
                if (_cboSec44ABabYesNo != null)
                {
                    _cboSec44ABabYesNo.SelectedIndexChanged -= eventHandler;
                }

                _cboSec44ABabYesNo = value;
                if (_cboSec44ABabYesNo != null)
                {
                    _cboSec44ABabYesNo.SelectedIndexChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label213
        {
            get
            {
                return _Label213;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label213 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox mskAuditorPAN
        {
            get
            {
                return _mskAuditorPAN;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _mskAuditorPAN = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label210
        {
            get
            {
                return _Label210;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label210 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label212
        {
            get
            {
                return _Label212;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label212 = value;
            }
        }

        internal virtual System.Windows.Forms.MaskedTextBox mskDateofAuditReport1
        {
            get
            {
                return _mskDateofAuditReport1;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _mskDateofAuditReport1 = value;
            }
        }

        internal virtual System.Windows.Forms.MaskedTextBox mskFurnishingDate
        {
            get
            {
                return _mskFurnishingDate;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _mskFurnishingDate = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label211
        {
            get
            {
                return _Label211;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label211 = value;
            }
        }

        internal virtual System.Windows.Forms.TabPage TabPage24
        {
            get
            {
                return _TabPage24;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage24 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label224
        {
            get
            {
                return _Label224;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label224 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprBalanceSheet
        {
            get
            {
                return _sprBalanceSheet;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprBalanceSheet_ButtonClicked);
                if (_sprBalanceSheet != null)
                {
                    _sprBalanceSheet.ButtonClicked -= eventHandler;
                }

                _sprBalanceSheet = value;
                if (_sprBalanceSheet != null)
                {
                    _sprBalanceSheet.ButtonClicked += eventHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprBalanceSheet_Sheet1
        {
            get
            {
                return _sprBalanceSheet_Sheet1;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprBalanceSheet_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.TabPage TabPage25
        {
            get
            {
                return _TabPage25;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage25 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprPLAccount
        {
            get
            {
                return _sprPLAccount;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprPLAccount_ButtonClicked);
                var eventHandler1 = new FarPoint.Win.Spread.ChangeEventHandler(sprPLAccount_Change);
                if (_sprPLAccount != null)
                {
                    _sprPLAccount.ButtonClicked -= eventHandler;
                    _sprPLAccount.Change -= eventHandler1;
                }

                _sprPLAccount = value;
                if (_sprPLAccount != null)
                {
                    _sprPLAccount.ButtonClicked += eventHandler;
                    _sprPLAccount.Change += eventHandler1;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprPLAccount_Sheet1
        {
            get
            {
                return _sprPLAccount_Sheet1;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprPLAccount_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label229
        {
            get
            {
                return _Label229;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label229 = value;
            }
        }

        internal virtual System.Windows.Forms.TabPage TabPage26
        {
            get
            {
                return _TabPage26;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage26 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprOI
        {
            get
            {
                return _sprOI;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprOI = value;
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprOI_Sheet1
        {
            get
            {
                return _sprOI_Sheet1;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprOI_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label237
        {
            get
            {
                return _Label237;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label237 = value;
            }
        }

        internal virtual System.Windows.Forms.TabPage TabPage27
        {
            get
            {
                return _TabPage27;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage27 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label244
        {
            get
            {
                return _Label244;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label244 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprFinishedProduct
        {
            get
            {
                return _sprFinishedProduct;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprFinishedProduct_Advance);
                var eventHandler1 = new System.Windows.Forms.MouseEventHandler(sprFinishedProduct_MouseDown);
                if (_sprFinishedProduct != null)
                {
                    _sprFinishedProduct.Advance -= eventHandler;
                    _sprFinishedProduct.MouseDown -= eventHandler1;
                }

                _sprFinishedProduct = value;
                if (_sprFinishedProduct != null)
                {
                    _sprFinishedProduct.Advance += eventHandler;
                    _sprFinishedProduct.MouseDown += eventHandler1;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprFinishedProduct_Sheet1
        {
            get
            {
                return _sprFinishedProduct_Sheet1;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprRawmaterial_Advance);
                var eventHandler1 = new System.Windows.Forms.MouseEventHandler(sprRawmaterial_MouseDown);
                if (_sprRawmaterial != null)
                {
                    _sprRawmaterial.Advance -= eventHandler;
                    _sprRawmaterial.MouseDown -= eventHandler1;
                }

                _sprRawmaterial = value;
                if (_sprRawmaterial != null)
                {
                    _sprRawmaterial.Advance += eventHandler;
                    _sprRawmaterial.MouseDown += eventHandler1;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprRawmaterial_Sheet1
        {
            get
            {
                return _sprRawmaterial_Sheet1;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprRawmaterial_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label243
        {
            get
            {
                return _Label243;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label243 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label242
        {
            get
            {
                return _Label242;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label242 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label241
        {
            get
            {
                return _Label241;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label241 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprGoodsTraded
        {
            get
            {
                return _sprGoodsTraded;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprGoodsTraded_Advance);
                var eventHandler1 = new System.Windows.Forms.MouseEventHandler(sprGoodsTraded_MouseDown);
                if (_sprGoodsTraded != null)
                {
                    _sprGoodsTraded.Advance -= eventHandler;
                    _sprGoodsTraded.MouseDown -= eventHandler1;
                }

                _sprGoodsTraded = value;
                if (_sprGoodsTraded != null)
                {
                    _sprGoodsTraded.Advance += eventHandler;
                    _sprGoodsTraded.MouseDown += eventHandler1;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprGoodsTraded_Sheet1
        {
            get
            {
                return _sprGoodsTraded_Sheet1;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprGoodsTraded_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label239
        {
            get
            {
                return _Label239;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label239 = value;
            }
        }

        internal virtual System.Windows.Forms.TabPage TabPage2
        {
            get
            {
                return _TabPage2;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage2 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtBusinessIncome
        {
            get
            {
                return _txtBusinessIncome;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new System.EventHandler(txtBusinessIncome_TextChanged);
                if (_txtBusinessIncome != null)
                {
                    _txtBusinessIncome.TextChanged -= eventHandler;
                }

                _txtBusinessIncome = value;
                if (_txtBusinessIncome != null)
                {
                    _txtBusinessIncome.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label178
        {
            get
            {
                return _Label178;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label178 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtPFFromSpecifiedBusiness
        {
            get
            {
                return _txtPFFromSpecifiedBusiness;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new System.EventHandler(txtPGFromBusiness_TextChanged);
                if (_txtPFFromSpecifiedBusiness != null)
                {
                    _txtPFFromSpecifiedBusiness.TextChanged -= eventHandler;
                }

                _txtPFFromSpecifiedBusiness = value;
                if (_txtPFFromSpecifiedBusiness != null)
                {
                    _txtPFFromSpecifiedBusiness.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtPFFromSpeculativeBusiness
        {
            get
            {
                return _txtPFFromSpeculativeBusiness;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new System.EventHandler(txtPGFromBusiness_TextChanged);
                if (_txtPFFromSpeculativeBusiness != null)
                {
                    _txtPFFromSpeculativeBusiness.TextChanged -= eventHandler;
                }

                _txtPFFromSpeculativeBusiness = value;
                if (_txtPFFromSpeculativeBusiness != null)
                {
                    _txtPFFromSpeculativeBusiness.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtPGFromBusiness
        {
            get
            {
                return _txtPGFromBusiness;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new System.EventHandler(txtPGFromBusiness_TextChanged);
                if (_txtPGFromBusiness != null)
                {
                    _txtPGFromBusiness.TextChanged -= eventHandler;
                }

                _txtPGFromBusiness = value;
                if (_txtPGFromBusiness != null)
                {
                    _txtPGFromBusiness.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtDeduction10A
        {
            get
            {
                return _txtDeduction10A;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new System.EventHandler(txtDeduction10A_TextChanged);
                if (_txtDeduction10A != null)
                {
                    _txtDeduction10A.TextChanged -= eventHandler;
                }

                _txtDeduction10A = value;
                if (_txtDeduction10A != null)
                {
                    _txtDeduction10A.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtDeductionChapVIA
        {
            get
            {
                return _txtDeductionChapVIA;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new System.EventHandler(txtDeductionChapVIA_TextChanged);
                if (_txtDeductionChapVIA != null)
                {
                    _txtDeductionChapVIA.TextChanged -= eventHandler;
                }

                _txtDeductionChapVIA = value;
                if (_txtDeductionChapVIA != null)
                {
                    _txtDeductionChapVIA.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtDeductVIAII
        {
            get
            {
                return _txtDeductVIAII;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new System.EventHandler(txtDeductVIAII_TextChanged);
                if (_txtDeductVIAII != null)
                {
                    _txtDeductVIAII.TextChanged -= eventHandler;
                }

                _txtDeductVIAII = value;
                if (_txtDeductVIAII != null)
                {
                    _txtDeductVIAII.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtDeductVIAI
        {
            get
            {
                return _txtDeductVIAI;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new System.EventHandler(txtDeductVIAI_TextChanged);
                if (_txtDeductVIAI != null)
                {
                    _txtDeductVIAI.TextChanged -= eventHandler;
                }

                _txtDeductVIAI = value;
                if (_txtDeductVIAI != null)
                {
                    _txtDeductVIAI.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label251
        {
            get
            {
                return _Label251;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label251 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label250
        {
            get
            {
                return _Label250;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label250 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label249
        {
            get
            {
                return _Label249;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label249 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label248
        {
            get
            {
                return _Label248;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label248 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label247
        {
            get
            {
                return _Label247;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label247 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label246
        {
            get
            {
                return _Label246;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label246 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label245
        {
            get
            {
                return _Label245;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label245 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label142
        {
            get
            {
                return _Label142;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label142 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotal
        {
            get
            {
                return _txtTotal;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new System.EventHandler(txtTotal_TextChanged);
                if (_txtTotal != null)
                {
                    _txtTotal.TextChanged -= eventHandler;
                }

                _txtTotal = value;
                if (_txtTotal != null)
                {
                    _txtTotal.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtDeemedncome115JB
        {
            get
            {
                return _txtDeemedncome115JB;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtDeemedncome115JB = value;
            }
        }
    }
}
