using System.Runtime.CompilerServices;

namespace ElveTra
{
    public partial class frmITR6U_24 : System.Windows.Forms.Form
    {
        internal virtual System.Windows.Forms.Label Label216
        {
            get { return _Label216; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label216 = value; }
        }

        internal virtual System.Windows.Forms.ComboBox cboSec44AAYesNo
        {
            get { return _cboSec44AAYesNo; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _cboSec44AAYesNo = value; }
        }

        internal virtual System.Windows.Forms.Label Label215
        {
            get { return _Label215; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label215 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtAuditorMembershipNo
        {
            get { return _txtAuditorMembershipNo; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtAuditorMembershipNo = value; }
        }

        internal virtual System.Windows.Forms.Label Label207
        {
            get { return _Label207; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label207 = value; }
        }

        internal virtual System.Windows.Forms.Label Label214
        {
            get { return _Label214; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label214 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtAuditorNameProprietorshipFirm
        {
            get { return _txtAuditorNameProprietorshipFirm; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtAuditorNameProprietorshipFirm = value; }
        }

        internal virtual System.Windows.Forms.ComboBox cboSec44ABabYesNo
        {
            get { return _cboSec44ABabYesNo; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler = new System.EventHandler(cboSec44ABabYesNo_SelectedIndexChanged);
                System.Windows.Forms.ComboBox combo = _cboSec44ABabYesNo;
                if (combo != null)
                {
                    combo.SelectedIndexChanged -= handler;
                }
                _cboSec44ABabYesNo = value;
                combo = _cboSec44ABabYesNo;
                if (combo != null)
                {
                    combo.SelectedIndexChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label213
        {
            get { return _Label213; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label213 = value; }
        }

        internal virtual System.Windows.Forms.TextBox mskAuditorPAN
        {
            get { return _mskAuditorPAN; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _mskAuditorPAN = value; }
        }

        internal virtual System.Windows.Forms.Label Label210
        {
            get { return _Label210; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label210 = value; }
        }

        internal virtual System.Windows.Forms.Label Label212
        {
            get { return _Label212; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label212 = value; }
        }

        internal virtual System.Windows.Forms.MaskedTextBox mskDateofAuditReport1
        {
            get { return _mskDateofAuditReport1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _mskDateofAuditReport1 = value; }
        }

        internal virtual System.Windows.Forms.MaskedTextBox mskFurnishingDate
        {
            get { return _mskFurnishingDate; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _mskFurnishingDate = value; }
        }

        internal virtual System.Windows.Forms.Label Label211
        {
            get { return _Label211; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label211 = value; }
        }

        internal virtual System.Windows.Forms.TabPage TabPage24
        {
            get { return _TabPage24; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TabPage24 = value; }
        }

        internal virtual System.Windows.Forms.Label Label224
        {
            get { return _Label224; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label224 = value; }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprBalanceSheet
        {
            get { return _sprBalanceSheet; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.EditorNotifyEventHandler buttonHandler = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprBalanceSheet_ButtonClicked);
                FarPoint.Win.Spread.FpSpread spread = _sprBalanceSheet;
                if ((object)spread != null)
                {
                    spread.ButtonClicked -= buttonHandler;
                }
                _sprBalanceSheet = value;
                spread = _sprBalanceSheet;
                if ((object)spread != null)
                {
                    spread.ButtonClicked += buttonHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprBalanceSheet_Sheet1
        {
            get { return _sprBalanceSheet_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprBalanceSheet_Sheet1 = value; }
        }

        internal virtual System.Windows.Forms.TabPage TabPage25
        {
            get { return _TabPage25; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TabPage25 = value; }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprPLAccount
        {
            get { return _sprPLAccount; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.EditorNotifyEventHandler buttonHandler = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprPLAccount_ButtonClicked);
                FarPoint.Win.Spread.ChangeEventHandler changeHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprPLAccount_Change);
                FarPoint.Win.Spread.FpSpread spread = _sprPLAccount;
                if ((object)spread != null)
                {
                    spread.ButtonClicked -= buttonHandler;
                    spread.Change -= changeHandler;
                }
                _sprPLAccount = value;
                spread = _sprPLAccount;
                if ((object)spread != null)
                {
                    spread.ButtonClicked += buttonHandler;
                    spread.Change += changeHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprPLAccount_Sheet1
        {
            get { return _sprPLAccount_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprPLAccount_Sheet1 = value; }
        }

        internal virtual System.Windows.Forms.Label Label229
        {
            get { return _Label229; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label229 = value; }
        }

        internal virtual System.Windows.Forms.TabPage TabPage26
        {
            get { return _TabPage26; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TabPage26 = value; }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprOI
        {
            get { return _sprOI; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprOI = value; }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprOI_Sheet1
        {
            get { return _sprOI_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprOI_Sheet1 = value; }
        }

        internal virtual System.Windows.Forms.Label Label237
        {
            get { return _Label237; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label237 = value; }
        }

        internal virtual System.Windows.Forms.TabPage TabPage27
        {
            get { return _TabPage27; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TabPage27 = value; }
        }

        internal virtual System.Windows.Forms.Label Label244
        {
            get { return _Label244; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label244 = value; }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprFinishedProduct
        {
            get { return _sprFinishedProduct; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprFinishedProduct_Advance);
                System.Windows.Forms.MouseEventHandler mouseDownHandler = new System.Windows.Forms.MouseEventHandler(sprFinishedProduct_MouseDown);
                FarPoint.Win.Spread.FpSpread spread = _sprFinishedProduct;
                if ((object)spread != null)
                {
                    spread.Advance -= advanceHandler;
                    ((System.Windows.Forms.Control)spread).MouseDown -= mouseDownHandler;
                }
                _sprFinishedProduct = value;
                spread = _sprFinishedProduct;
                if ((object)spread != null)
                {
                    spread.Advance += advanceHandler;
                    ((System.Windows.Forms.Control)spread).MouseDown += mouseDownHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprFinishedProduct_Sheet1
        {
            get { return _sprFinishedProduct_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprFinishedProduct_Sheet1 = value; }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprRawmaterial
        {
            get { return _sprRawmaterial; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprRawmaterial_Advance);
                System.Windows.Forms.MouseEventHandler mouseDownHandler = new System.Windows.Forms.MouseEventHandler(sprRawmaterial_MouseDown);
                FarPoint.Win.Spread.FpSpread spread = _sprRawmaterial;
                if ((object)spread != null)
                {
                    spread.Advance -= advanceHandler;
                    ((System.Windows.Forms.Control)spread).MouseDown -= mouseDownHandler;
                }
                _sprRawmaterial = value;
                spread = _sprRawmaterial;
                if ((object)spread != null)
                {
                    spread.Advance += advanceHandler;
                    ((System.Windows.Forms.Control)spread).MouseDown += mouseDownHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprRawmaterial_Sheet1
        {
            get { return _sprRawmaterial_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprRawmaterial_Sheet1 = value; }
        }

        internal virtual System.Windows.Forms.Label Label243
        {
            get { return _Label243; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label243 = value; }
        }

        internal virtual System.Windows.Forms.Label Label242
        {
            get { return _Label242; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label242 = value; }
        }

        internal virtual System.Windows.Forms.Label Label241
        {
            get { return _Label241; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label241 = value; }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprGoodsTraded
        {
            get { return _sprGoodsTraded; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprGoodsTraded_Advance);
                System.Windows.Forms.MouseEventHandler mouseDownHandler = new System.Windows.Forms.MouseEventHandler(sprGoodsTraded_MouseDown);
                FarPoint.Win.Spread.FpSpread spread = _sprGoodsTraded;
                if ((object)spread != null)
                {
                    spread.Advance -= advanceHandler;
                    ((System.Windows.Forms.Control)spread).MouseDown -= mouseDownHandler;
                }
                _sprGoodsTraded = value;
                spread = _sprGoodsTraded;
                if ((object)spread != null)
                {
                    spread.Advance += advanceHandler;
                    ((System.Windows.Forms.Control)spread).MouseDown += mouseDownHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprGoodsTraded_Sheet1
        {
            get { return _sprGoodsTraded_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprGoodsTraded_Sheet1 = value; }
        }

        internal virtual System.Windows.Forms.Label Label239
        {
            get { return _Label239; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label239 = value; }
        }

        internal virtual System.Windows.Forms.TabPage TabPage2
        {
            get { return _TabPage2; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TabPage2 = value; }
        }
        
        internal virtual System.Windows.Forms.TextBox txtBusinessIncome
        {
            get { return _txtBusinessIncome; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler = new System.EventHandler(txtBusinessIncome_TextChanged);
                System.Windows.Forms.TextBox textBox = _txtBusinessIncome;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                _txtBusinessIncome = value;
                textBox = _txtBusinessIncome;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label178
        {
            get { return _Label178; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label178 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtPFFromSpecifiedBusiness
        {
            get { return _txtPFFromSpecifiedBusiness; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler = new System.EventHandler(txtPGFromBusiness_TextChanged);
                System.Windows.Forms.TextBox textBox = _txtPFFromSpecifiedBusiness;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                _txtPFFromSpecifiedBusiness = value;
                textBox = _txtPFFromSpecifiedBusiness;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtPFFromSpeculativeBusiness
        {
            get { return _txtPFFromSpeculativeBusiness; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler = new System.EventHandler(txtPGFromBusiness_TextChanged);
                System.Windows.Forms.TextBox textBox = _txtPFFromSpeculativeBusiness;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                _txtPFFromSpeculativeBusiness = value;
                textBox = _txtPFFromSpeculativeBusiness;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtPGFromBusiness
        {
            get { return _txtPGFromBusiness; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler = new System.EventHandler(txtPGFromBusiness_TextChanged);
                System.Windows.Forms.TextBox textBox = _txtPGFromBusiness;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                _txtPGFromBusiness = value;
                textBox = _txtPGFromBusiness;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtDeduction10A
        {
            get { return _txtDeduction10A; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler = new System.EventHandler(txtDeduction10A_TextChanged);
                System.Windows.Forms.TextBox textBox = _txtDeduction10A;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                _txtDeduction10A = value;
                textBox = _txtDeduction10A;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtDeductionChapVIA
        {
            get { return _txtDeductionChapVIA; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler = new System.EventHandler(txtDeductionChapVIA_TextChanged);
                System.Windows.Forms.TextBox textBox = _txtDeductionChapVIA;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                _txtDeductionChapVIA = value;
                textBox = _txtDeductionChapVIA;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtDeductVIAII
        {
            get { return _txtDeductVIAII; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler = new System.EventHandler(txtDeductVIAII_TextChanged);
                System.Windows.Forms.TextBox textBox = _txtDeductVIAII;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                _txtDeductVIAII = value;
                textBox = _txtDeductVIAII;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtDeductVIAI
        {
            get { return _txtDeductVIAI; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler = new System.EventHandler(txtDeductVIAI_TextChanged);
                System.Windows.Forms.TextBox textBox = _txtDeductVIAI;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                _txtDeductVIAI = value;
                textBox = _txtDeductVIAI;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label251
        {
            get { return _Label251; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label251 = value; }
        }

        internal virtual System.Windows.Forms.Label Label250
        {
            get { return _Label250; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label250 = value; }
        }

        internal virtual System.Windows.Forms.Label Label249
        {
            get { return _Label249; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label249 = value; }
        }

        internal virtual System.Windows.Forms.Label Label248
        {
            get { return _Label248; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label248 = value; }
        }

        internal virtual System.Windows.Forms.Label Label247
        {
            get { return _Label247; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label247 = value; }
        }

        internal virtual System.Windows.Forms.Label Label246
        {
            get { return _Label246; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label246 = value; }
        }

        internal virtual System.Windows.Forms.Label Label245
        {
            get { return _Label245; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label245 = value; }
        }

        internal virtual System.Windows.Forms.Label Label142
        {
            get { return _Label142; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label142 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtTotal
        {
            get { return _txtTotal; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler = new System.EventHandler(txtTotal_TextChanged);
                System.Windows.Forms.TextBox textBox = _txtTotal;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                _txtTotal = value;
                textBox = _txtTotal;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtDeemedncome115JB
        {
            get { return _txtDeemedncome115JB; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtDeemedncome115JB = value; }
        }
    }
}
