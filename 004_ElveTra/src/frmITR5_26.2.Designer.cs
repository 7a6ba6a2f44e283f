using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using BriteRex;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR5_26 : Form
    {
        [AccessedThroughProperty("Label10")]
        private Label _Label10;
        [AccessedThroughProperty("txtAddress1")]
        private TextBox _txtAddress1;
        [AccessedThroughProperty("Label11")]
        private Label _Label11;
        [AccessedThroughProperty("txtAddress2")]
        private TextBox _txtAddress2;
        [AccessedThroughProperty("Label12")]
        private Label _Label12;
        [AccessedThroughProperty("txtAddress3")]
        private TextBox _txtAddress3;
        [AccessedThroughProperty("txtAddress4")]
        private TextBox _txtAddress4;
        [AccessedThroughProperty("Label13")]
        private Label _Label13;
        [AccessedThroughProperty("Label14")]
        private Label _Label14;
        [AccessedThroughProperty("cboState")]
        private ComboBox _cboState;
        [AccessedThroughProperty("txtCity")]
        private TextBox _txtCity;
        [AccessedThroughProperty("Label15")]
        private Label _Label15;
        [AccessedThroughProperty("Label16")]
        private Label _Label16;
        [AccessedThroughProperty("txtPIN")]
        private TextBox _txtPIN;
        [AccessedThroughProperty("Label17")]
        private Label _Label17;
        [AccessedThroughProperty("Label18")]
        private Label _Label18;
        [AccessedThroughProperty("txtEmail1")]
        private TextBox _txtEmail1;
        [AccessedThroughProperty("Label20")]
        private Label _Label20;
        [AccessedThroughProperty("txtSTDCode")]
        private TextBox _txtSTDCode;
        [AccessedThroughProperty("txtMobileNo1")]
        private TextBox _txtMobileNo1;
        [AccessedThroughProperty("txtPhoneNo")]
        private TextBox _txtPhoneNo;
        [AccessedThroughProperty("Label19")]
        private Label _Label19;
        [AccessedThroughProperty("Label204")]
        private Label _Label204;
        [AccessedThroughProperty("Label231")]
        private Label _Label231;
        [AccessedThroughProperty("txtReprName")]
        private TextBox _txtReprName;
        [AccessedThroughProperty("Label32")]
        private Label _Label32;
        [AccessedThroughProperty("Label31")]
        private Label _Label31;
        [AccessedThroughProperty("Label228")]
        private Label _Label228;
        [AccessedThroughProperty("Label209")]
        private Label _Label209;
        [AccessedThroughProperty("lblBS")]
        private Label _lblBS;
        [AccessedThroughProperty("lblpl")]
        private Label _lblpl;
        [AccessedThroughProperty("sprBalanceSheet")]
        private FarPoint.Win.Spread.FpSpread _sprBalanceSheet;
        [AccessedThroughProperty("sprBalanceSheet_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprBalanceSheet_Sheet1;
        [AccessedThroughProperty("txtBusinessIncome")]
        private TextBox _txtBusinessIncome;
        [AccessedThroughProperty("Label178")]
        private Label _Label178;
        [AccessedThroughProperty("txtPFFromSpecifiedBusiness")]
        private TextBox _txtPFFromSpecifiedBusiness;
        [AccessedThroughProperty("txtPFFromSpeculativeBusiness")]
        private TextBox _txtPFFromSpeculativeBusiness;
        [AccessedThroughProperty("txtPGFromBusiness")]
        private TextBox _txtPGFromBusiness;
        [AccessedThroughProperty("Label251")]
        private Label _Label251;
        [AccessedThroughProperty("Label250")]
        private Label _Label250;
        [AccessedThroughProperty("Label249")]
        private Label _Label249;
        [AccessedThroughProperty("Label142")]
        private Label _Label142;
        [AccessedThroughProperty("Label36")]
        private Label _Label36;
        [AccessedThroughProperty("txtSTCGAppRate")]
        private TextBox _txtSTCGAppRate;
        [AccessedThroughProperty("Label222")]
        private Label _Label222;
        [AccessedThroughProperty("Label37")]
        private Label _Label37;
        [AccessedThroughProperty("Label44")]
        private Label _Label44;
        [AccessedThroughProperty("Label45")]
        private Label _Label45;
        [AccessedThroughProperty("Label46")]
        private Label _Label46;
        [AccessedThroughProperty("Label47")]
        private Label _Label47;
        [AccessedThroughProperty("Label48")]
        private Label _Label48;
        [AccessedThroughProperty("Label49")]
        private Label _Label49;
        [AccessedThroughProperty("Label50")]
        private Label _Label50;
        [AccessedThroughProperty("txtHPIncome")]
        private TextBox _txtHPIncome;
        [AccessedThroughProperty("txtSTCG30Per")]
        private TextBox _txtSTCG30Per;
        [AccessedThroughProperty("txtTotalSTCG")]
        private TextBox _txtTotalSTCG;
        [AccessedThroughProperty("txtLTCG")]
        private TextBox _txtLTCG;
        [AccessedThroughProperty("txtCGIncome")]
        private TextBox _txtCGIncome;
        [AccessedThroughProperty("Label52")]
        private Label _Label52;
        [AccessedThroughProperty("txtDeemedTot115JC")]
        private TextBox _txtDeemedTot115JC;
        [AccessedThroughProperty("txtDeduction10A")]
        private TextBox _txtDeduction10A;
        [AccessedThroughProperty("txtDeductionChapVIA")]
        private TextBox _txtDeductionChapVIA;
        [AccessedThroughProperty("txtDeductVIAII")]
        private TextBox _txtDeductVIAII;
        [AccessedThroughProperty("txtDeductVIAI")]
        private TextBox _txtDeductVIAI;
        [AccessedThroughProperty("Label248")]
        private Label _Label248;
        [AccessedThroughProperty("Label247")]
        private Label _Label247;
        internal virtual Label Label10
        {
            get
            {
                return this._Label10;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label10 = value;
            }
        }
        internal virtual TextBox txtAddress1
        {
            get
            {
                return this._txtAddress1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtAddress1 = value;
            }
        }
        internal virtual Label Label11
        {
            get
            {
                return this._Label11;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label11 = value;
            }
        }
        internal virtual TextBox txtAddress2
        {
            get
            {
                return this._txtAddress2;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtAddress2 = value;
            }
        }
        internal virtual Label Label12
        {
            get
            {
                return this._Label12;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label12 = value;
            }
        }
        internal virtual TextBox txtAddress3
        {
            get
            {
                return this._txtAddress3;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtAddress3 = value;
            }
        }
        internal virtual TextBox txtAddress4
        {
            get
            {
                return this._txtAddress4;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtAddress4 = value;
            }
        }
        internal virtual Label Label13
        {
            get
            {
                return this._Label13;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label13 = value;
            }
        }
        internal virtual Label Label14
        {
            get
            {
                return this._Label14;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label14 = value;
            }
        }
        internal virtual ComboBox cboState
        {
            get
            {
                return this._cboState;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._cboState = value;
            }
        }
        internal virtual TextBox txtCity
        {
            get
            {
                return this._txtCity;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtCity = value;
            }
        }
        internal virtual Label Label15
        {
            get
            {
                return this._Label15;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label15 = value;
            }
        }
        internal virtual Label Label16
        {
            get
            {
                return this._Label16;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label16 = value;
            }
        }
        internal virtual TextBox txtPIN
        {
            get
            {
                return this._txtPIN;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtPIN = value;
            }
        }
        internal virtual Label Label17
        {
            get
            {
                return this._Label17;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label17 = value;
            }
        }
        internal virtual Label Label18
        {
            get
            {
                return this._Label18;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label18 = value;
            }
        }
        internal virtual TextBox txtEmail1
        {
            get
            {
                return this._txtEmail1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtEmail1 = value;
            }
        }
        internal virtual Label Label20
        {
            get
            {
                return this._Label20;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label20 = value;
            }
        }
        internal virtual TextBox txtSTDCode
        {
            get
            {
                return this._txtSTDCode;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtSTDCode = value;
            }
        }
        internal virtual TextBox txtMobileNo1
        {
            get
            {
                return this._txtMobileNo1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtMobileNo1 = value;
            }
        }
        internal virtual TextBox txtPhoneNo
        {
            get
            {
                return this._txtPhoneNo;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtPhoneNo = value;
            }
        }
        internal virtual Label Label19
        {
            get
            {
                return this._Label19;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label19 = value;
            }
        }
        internal virtual Label Label204
        {
            get
            {
                return this._Label204;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label204 = value;
            }
        }
        internal virtual Label Label231
        {
            get
            {
                return this._Label231;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label231 = value;
            }
        }
        internal virtual TextBox txtReprName
        {
            get
            {
                return this._txtReprName;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtReprName = value;
            }
        }
        internal virtual Label Label32
        {
            get
            {
                return this._Label32;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label32 = value;
            }
        }
        internal virtual Label Label31
        {
            get
            {
                return this._Label31;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label31 = value;
            }
        }
        internal virtual Label Label228
        {
            get
            {
                return this._Label228;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label228 = value;
            }
        }
        internal virtual Label Label209
        {
            get
            {
                return this._Label209;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label209 = value;
            }
        }
        internal virtual Label lblBS
        {
            get
            {
                return this._lblBS;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._lblBS = value;
            }
        }
        internal virtual Label lblpl
        {
            get
            {
                return this._lblpl;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._lblpl = value;
            }
        }
        internal virtual FarPoint.Win.Spread.FpSpread sprBalanceSheet
        {
            get
            {
                return this._sprBalanceSheet;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._sprBalanceSheet = value;
            }
        }
        internal virtual FarPoint.Win.Spread.SheetView sprBalanceSheet_Sheet1
        {
            get
            {
                return this._sprBalanceSheet_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._sprBalanceSheet_Sheet1 = value;
            }
        }
        internal virtual TextBox txtBusinessIncome
        {
            get
            {
                return this._txtBusinessIncome;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtHPIncome_TextChanged);
                TextBox textBox = this._txtBusinessIncome;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }
                this._txtBusinessIncome = value;
                textBox = this._txtBusinessIncome;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                }
            }
        }
        internal virtual Label Label178
        {
            get
            {
                return this._Label178;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label178 = value;
            }
        }
        internal virtual TextBox txtPFFromSpecifiedBusiness
        {
            get
            {
                return this._txtPFFromSpecifiedBusiness;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtPGFromBusiness_TextChanged);
                TextBox textBox = this._txtPFFromSpecifiedBusiness;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }
                this._txtPFFromSpecifiedBusiness = value;
                textBox = this._txtPFFromSpecifiedBusiness;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                }
            }
        }
        internal virtual TextBox txtPFFromSpeculativeBusiness
        {
            get
            {
                return this._txtPFFromSpeculativeBusiness;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtPGFromBusiness_TextChanged);
                TextBox textBox = this._txtPFFromSpeculativeBusiness;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }
                this._txtPFFromSpeculativeBusiness = value;
                textBox = this._txtPFFromSpeculativeBusiness;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                }
            }
        }
        internal virtual TextBox txtPGFromBusiness
        {
            get
            {
                return this._txtPGFromBusiness;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtPGFromBusiness_TextChanged);
                TextBox textBox = this._txtPGFromBusiness;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }
                this._txtPGFromBusiness = value;
                textBox = this._txtPGFromBusiness;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                }
            }
        }
        internal virtual Label Label251
        {
            get
            {
                return this._Label251;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label251 = value;
            }
        }
        internal virtual Label Label250
        {
            get
            {
                return this._Label250;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label250 = value;
            }
        }
        internal virtual Label Label249
        {
            get
            {
                return this._Label249;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label249 = value;
            }
        }
        internal virtual Label Label142
        {
            get
            {
                return this._Label142;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label142 = value;
            }
        }
        internal virtual Label Label36
        {
            get
            {
                return this._Label36;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label36 = value;
            }
        }
        internal virtual TextBox txtSTCGAppRate
        {
            get
            {
                return this._txtSTCGAppRate;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtSTCG30Per_TextChanged);
                TextBox textBox = this._txtSTCGAppRate;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }
                this._txtSTCGAppRate = value;
                textBox = this._txtSTCGAppRate;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                }
            }
        }
        internal virtual Label Label222
        {
            get
            {
                return this._Label222;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label222 = value;
            }
        }
        internal virtual Label Label37
        {
            get
            {
                return this._Label37;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label37 = value;
            }
        }
        internal virtual Label Label44
        {
            get
            {
                return this._Label44;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label44 = value;
            }
        }
        internal virtual Label Label45
        {
            get
            {
                return this._Label45;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label45 = value;
            }
        }
        internal virtual Label Label46
        {
            get
            {
                return this._Label46;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label46 = value;
            }
        }
        internal virtual Label Label47
        {
            get
            {
                return this._Label47;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label47 = value;
            }
        }
        internal virtual Label Label48
        {
            get
            {
                return this._Label48;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label48 = value;
            }
        }
        internal virtual Label Label49
        {
            get
            {
                return this._Label49;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label49 = value;
            }
        }
        internal virtual Label Label50
        {
            get
            {
                return this._Label50;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label50 = value;
            }
        }
        internal virtual TextBox txtHPIncome
        {
            get
            {
                return this._txtHPIncome;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtHPIncome_TextChanged);
                TextBox textBox = this._txtHPIncome;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }
                this._txtHPIncome = value;
                textBox = this._txtHPIncome;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                }
            }
        }
        internal virtual TextBox txtSTCG30Per
        {
            get
            {
                return this._txtSTCG30Per;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtSTCG30Per_TextChanged);
                TextBox textBox = this._txtSTCG30Per;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }
                this._txtSTCG30Per = value;
                textBox = this._txtSTCG30Per;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                }
            }
        }
        internal virtual TextBox txtTotalSTCG
        {
            get
            {
                return this._txtTotalSTCG;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtTotalSTCG_TextChanged);
                TextBox textBox = this._txtTotalSTCG;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }
                this._txtTotalSTCG = value;
                textBox = this._txtTotalSTCG;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                }
            }
        }
        internal virtual TextBox txtLTCG
        {
            get
            {
                return this._txtLTCG;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtTotalSTCG_TextChanged);
                TextBox textBox = this._txtLTCG;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }
                this._txtLTCG = value;
                textBox = this._txtLTCG;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                }
            }
        }
        internal virtual TextBox txtCGIncome
        {
            get
            {
                return this._txtCGIncome;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtHPIncome_TextChanged);
                TextBox textBox = this._txtCGIncome;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }
                this._txtCGIncome = value;
                textBox = this._txtCGIncome;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                }
            }
        }
        internal virtual Label Label52
        {
            get
            {
                return this._Label52;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label52 = value;
            }
        }
        internal virtual TextBox txtDeemedTot115JC
        {
            get
            {
                return this._txtDeemedTot115JC;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtDeemedTot115JC = value;
            }
        }
        internal virtual TextBox txtDeduction10A
        {
            get
            {
                return this._txtDeduction10A;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtDeduction10A = value;
            }
        }
        internal virtual TextBox txtDeductionChapVIA
        {
            get
            {
                return this._txtDeductionChapVIA;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtGrossTotalIncome_TextChanged);
                TextBox textBox = this._txtDeductionChapVIA;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }
                this._txtDeductionChapVIA = value;
                textBox = this._txtDeductionChapVIA;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                }
            }
        }
        internal virtual TextBox txtDeductVIAII
        {
            get
            {
                return this._txtDeductVIAII;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtDeductVIAI_TextChanged);
                TextBox textBox = this._txtDeductVIAII;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }
                this._txtDeductVIAII = value;
                textBox = this._txtDeductVIAII;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                }
            }
        }
        internal virtual TextBox txtDeductVIAI
        {
            get
            {
                return this._txtDeductVIAI;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtDeductVIAI_TextChanged);
                TextBox textBox = this._txtDeductVIAI;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }
                this._txtDeductVIAI = value;
                textBox = this._txtDeductVIAI;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                }
            }
        }
        internal virtual Label Label248
        {
            get
            {
                return this._Label248;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label248 = value;
            }
        }
        internal virtual Label Label247
        {
            get
            {
                return this._Label247;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label247 = value;
            }
        }
    }
}
