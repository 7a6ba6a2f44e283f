namespace ElveTra {
    using Microsoft.VisualBasic.CompilerServices;
    using System;
    using System.Runtime.CompilerServices;
    using System.Windows.Forms;

    public partial class frmITR3_26 : Form {
        internal virtual Label Label174 {
            get {
                return this._Label174;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._Label174 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprPLAccount {
            get {
                return this._sprPLAccount;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                FarPoint.Win.Spread.ChangeEventHandler value2 = new FarPoint.Win.Spread.ChangeEventHandler(this.sprPLAccount_Change);
                FarPoint.Win.Spread.EditorNotifyEventHandler value3 = new FarPoint.Win.Spread.EditorNotifyEventHandler(this.sprPLAccount_ButtonClicked);
                FarPoint.Win.Spread.FpSpread sprPLAccount = this._sprPLAccount;

                if (sprPLAccount != null) {
                    sprPLAccount.Change -= value2;
                    sprPLAccount.ButtonClicked -= value3;
                }
                this._sprPLAccount = value;
                sprPLAccount = this._sprPLAccount;

                if (sprPLAccount != null) {
                    sprPLAccount.Change += value2;
                    sprPLAccount.ButtonClicked += value3;
                }
            }
        }

        internal virtual TextBox txtDeduction10A {
            get {
                return this._txtDeduction10A;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                EventHandler value2 = new EventHandler(this.txtGrossTotalIncome_TextChanged);
                TextBox txtDeduction10A = this._txtDeduction10A;
                if (txtDeduction10A != null) {
                    txtDeduction10A.TextChanged -= value2;
                }
                this._txtDeduction10A = value;
                txtDeduction10A = this._txtDeduction10A;
                if (txtDeduction10A != null) {
                    txtDeduction10A.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtDeductionChapVIA {
            get {
                return this._txtDeductionChapVIA;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                EventHandler value2 = new EventHandler(this.txtGrossTotalIncome_TextChanged);
                EventHandler value3 = new EventHandler(this.txtDeductionChapVIA_TextChanged);
                TextBox txtDeductionChapVIA = this._txtDeductionChapVIA;
                if (txtDeductionChapVIA != null) {
                    txtDeductionChapVIA.TextChanged -= value2;
                    txtDeductionChapVIA.TextChanged -= value3;
                }
                this._txtDeductionChapVIA = value;
                txtDeductionChapVIA = this._txtDeductionChapVIA;
                if (txtDeductionChapVIA != null) {
                    txtDeductionChapVIA.TextChanged += value2;
                    txtDeductionChapVIA.TextChanged += value3;
                }
            }
        }

        internal virtual TextBox txtDeductVIAII {
            get {
                return this._txtDeductVIAII;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                EventHandler value2 = new EventHandler(this.txtDeductVIAI_TextChanged);
                TextBox txtDeductVIAII = this._txtDeductVIAII;
                if (txtDeductVIAII != null) {
                    txtDeductVIAII.TextChanged -= value2;
                }
                this._txtDeductVIAII = value;
                txtDeductVIAII = this._txtDeductVIAII;
                if (txtDeductVIAII != null) {
                    txtDeductVIAII.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtDeductVIAI {
            get {
                return this._txtDeductVIAI;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                EventHandler value2 = new EventHandler(this.txtDeductVIAI_TextChanged);
                TextBox txtDeductVIAI = this._txtDeductVIAI;
                if (txtDeductVIAI != null) {
                    txtDeductVIAI.TextChanged -= value2;
                }
                this._txtDeductVIAI = value;
                txtDeductVIAI = this._txtDeductVIAI;
                if (txtDeductVIAI != null) {
                    txtDeductVIAI.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtBusinessIncome {
            get {
                return this._txtBusinessIncome;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                EventHandler value2 = new EventHandler(this.txtSalIncome_TextChanged);
                TextBox txtBusinessIncome = this._txtBusinessIncome;
                if (txtBusinessIncome != null) {
                    txtBusinessIncome.TextChanged -= value2;
                }
                this._txtBusinessIncome = value;
                txtBusinessIncome = this._txtBusinessIncome;
                if (txtBusinessIncome != null) {
                    txtBusinessIncome.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label178 {
            get {
                return this._Label178;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._Label178 = value;
            }
        }

        internal virtual TextBox txtPFFromSpecifiedBusiness {
            get {
                return this._txtPFFromSpecifiedBusiness;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                EventHandler value2 = new EventHandler(this.txtPGFromBusiness_TextChanged);
                TextBox txtPFFromSpecifiedBusiness = this._txtPFFromSpecifiedBusiness;
                if (txtPFFromSpecifiedBusiness != null) {
                    txtPFFromSpecifiedBusiness.TextChanged -= value2;
                }
                this._txtPFFromSpecifiedBusiness = value;
                txtPFFromSpecifiedBusiness = this._txtPFFromSpecifiedBusiness;
                if (txtPFFromSpecifiedBusiness != null) {
                    txtPFFromSpecifiedBusiness.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtPFFromSpeculativeBusiness {
            get {
                return this._txtPFFromSpeculativeBusiness;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                EventHandler value2 = new EventHandler(this.txtPGFromBusiness_TextChanged);
                TextBox txtPFFromSpeculativeBusiness = this._txtPFFromSpeculativeBusiness;
                if (txtPFFromSpeculativeBusiness != null) {
                    txtPFFromSpeculativeBusiness.TextChanged -= value2;
                }
                this._txtPFFromSpeculativeBusiness = value;
                txtPFFromSpeculativeBusiness = this._txtPFFromSpeculativeBusiness;
                if (txtPFFromSpeculativeBusiness != null) {
                    txtPFFromSpeculativeBusiness.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtPGFromBusiness {
            get {
                return this._txtPGFromBusiness;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                EventHandler value2 = new EventHandler(this.txtPGFromBusiness_TextChanged);
                TextBox txtPGFromBusiness = this._txtPGFromBusiness;
                if (txtPGFromBusiness != null) {
                    txtPGFromBusiness.TextChanged -= value2;
                }
                this._txtPGFromBusiness = value;
                txtPGFromBusiness = this._txtPGFromBusiness;
                if (txtPGFromBusiness != null) {
                    txtPGFromBusiness.TextChanged += value2;
                }
            }
        }

        internal virtual TabPage TabPage8 {
            get {
                return this._TabPage8;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._TabPage8 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprSchBP {
            get {
                return this._sprSchBP;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                FarPoint.Win.Spread.ChangeEventHandler value2 = new FarPoint.Win.Spread.ChangeEventHandler(this.sprSchBP_Change);
                FarPoint.Win.Spread.EditorNotifyEventHandler value3 = new FarPoint.Win.Spread.EditorNotifyEventHandler(this.sprSchBP_ButtonClicked);
                FarPoint.Win.Spread.FpSpread sprSchBP = this._sprSchBP;
                if (sprSchBP != null) {
                    sprSchBP.Change -= value2;
                    sprSchBP.ButtonClicked -= value3;
                }
                this._sprSchBP = value;
                sprSchBP = this._sprSchBP;
                if (sprSchBP != null) {
                    sprSchBP.Change += value2;
                    sprSchBP.ButtonClicked += value3;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprSchBP_Sheet1 {
            get {
                return this._sprSchBP_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._sprSchBP_Sheet1 = value;
            }
        }

        internal virtual Label Label179 {
            get {
                return this._Label179;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._Label179 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprBPSetOff {
            get {
                return this._sprBPSetOff;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._sprBPSetOff = value;
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprBPSetOff_Sheet1 {
            get {
                return this._sprBPSetOff_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._sprBPSetOff_Sheet1 = value;
            }
        }

        internal virtual TextBox txtNetTotalFromBP {
            get {
                return this._txtNetTotalFromBP;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._txtNetTotalFromBP = value;
            }
        }

        internal virtual Label Label270 {
            get {
                return this._Label270;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._Label270 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprDPM {
            get {
                return this._sprDPM;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                FarPoint.Win.Spread.ChangeEventHandler value2 = new FarPoint.Win.Spread.ChangeEventHandler(this.sprDPM_Change);
                FarPoint.Win.Spread.FpSpread sprDPM = this._sprDPM;
                if (sprDPM != null) {
                    sprDPM.Change -= value2;
                }
                this._sprDPM = value;
                sprDPM = this._sprDPM;
                if (sprDPM != null) {
                    sprDPM.Change += value2;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprDPM_Sheet1 {
            get {
                return this._sprDPM_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._sprDPM_Sheet1 = value;
            }
        }

        internal virtual Label Label167 {
            get {
                return this._Label167;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._Label167 = value;
            }
        }

        internal virtual Label Label168 {
            get {
                return this._Label168;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._Label168 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprDOA {
            get {
                return this._sprDOA;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                FarPoint.Win.Spread.ChangeEventHandler value2 = new FarPoint.Win.Spread.ChangeEventHandler(this.sprDOA_Change);
                FarPoint.Win.Spread.FpSpread sprDOA = this._sprDOA;
                if (sprDOA != null) {
                    sprDOA.Change -= value2;
                }
                this._sprDOA = value;
                sprDOA = this._sprDOA;
                if (sprDOA != null) {
                    sprDOA.Change += value2;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprDOA_Sheet1 {
            get {
                return this._sprDOA_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._sprDOA_Sheet1 = value;
            }
        }

        internal virtual TabPage TabPage17 {
            get {
                return this._TabPage17;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._TabPage17 = value;
            }
        }

        internal virtual Label Label169 {
            get {
                return this._Label169;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._Label169 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprDEP {
            get {
                return this._sprDEP;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                FarPoint.Win.Spread.ChangeEventHandler value2 = new FarPoint.Win.Spread.ChangeEventHandler(this.sprDEP_Change);
                FarPoint.Win.Spread.FpSpread sprDEP = this._sprDEP;
                if (sprDEP != null) {
                    sprDEP.Change -= value2;
                }
                this._sprDEP = value;
                sprDEP = this._sprDEP;
                if (sprDEP != null) {
                    sprDEP.Change += value2;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprDEP_Sheet1 {
            get {
                return this._sprDEP_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._sprDEP_Sheet1 = value;
            }
        }

        internal virtual Label Label170 {
            get {
                return this._Label170;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._Label170 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprDCG {
            get {
                return this._sprDCG;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._sprDCG = value;
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprDCG_Sheet1 {
            get {
                return this._sprDCG_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._sprDCG_Sheet1 = value;
            }
        }

        internal virtual Label Label271 {
            get {
                return this._Label271;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._Label271 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprDeduction35 {
            get {
                return this._sprDeduction35;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._sprDeduction35 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprDeduction35_Sheet1 {
            get {
                return this._sprDeduction35_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._sprDeduction35_Sheet1 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprLTCG {
            get {
                return this._sprLTCG;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                FarPoint.Win.Spread.ChangeEventHandler value2 = new FarPoint.Win.Spread.ChangeEventHandler(this.sprLTCG_Change);
                FarPoint.Win.Spread.EditorNotifyEventHandler value3 = new FarPoint.Win.Spread.EditorNotifyEventHandler(this.sprLTCG_ButtonClicked);
                EventHandler value4 = new EventHandler(this.sprLTCG_MouseEnter);
                FarPoint.Win.Spread.CellClickEventHandler value5 = new FarPoint.Win.Spread.CellClickEventHandler(this.sprLTCG_CellClick);
                FarPoint.Win.Spread.FpSpread sprLTCG = this._sprLTCG;
                if (sprLTCG != null) {
                    sprLTCG.Change -= value2;
                    sprLTCG.ButtonClicked -= value3;
                    ((Control)sprLTCG).MouseEnter -= value4;
                    sprLTCG.CellClick -= value5;
                }
                this._sprLTCG = value;
                sprLTCG = this._sprLTCG;
                if (sprLTCG != null) {
                    sprLTCG.Change += value2;
                    sprLTCG.ButtonClicked += value3;
                    ((Control)sprLTCG).MouseEnter += value4;
                    sprLTCG.CellClick += value5;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprLTCG_Sheet1 {
            get {
                return this._sprLTCG_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._sprLTCG_Sheet1 = value;
            }
        }

        internal virtual TextBox txtTaxPayable115JD {
            get {
                return this._txtTaxPayable115JD;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                EventHandler value2 = new EventHandler(this.txtTaxPayable115JD_TextChanged);
                TextBox txtTaxPayable115JD = this._txtTaxPayable115JD;
                if (txtTaxPayable115JD != null) {
                    txtTaxPayable115JD.TextChanged -= value2;
                }
                this._txtTaxPayable115JD = value;
                txtTaxPayable115JD = this._txtTaxPayable115JD;
                if (txtTaxPayable115JD != null) {
                    txtTaxPayable115JD.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label80 {
            get {
                return this._Label80;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._Label80 = value;
            }
        }

        internal virtual TextBox txtTaxPaid115JD {
            get {
                return this._txtTaxPaid115JD;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                EventHandler value2 = new EventHandler(this.txtGrossTaxPayable_TextChanged);
                TextBox txtTaxPaid115JD = this._txtTaxPaid115JD;
                if (txtTaxPaid115JD != null) {
                    txtTaxPaid115JD.TextChanged -= value2;
                }
                this._txtTaxPaid115JD = value;
                txtTaxPaid115JD = this._txtTaxPaid115JD;
                if (txtTaxPaid115JD != null) {
                    txtTaxPaid115JD.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label81 {
            get {
                return this._Label81;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._Label81 = value;
            }
        }

        internal virtual TextBox txtGrossTaxPayable {
            get {
                return this._txtGrossTaxPayable;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                EventHandler value2 = new EventHandler(this.txtGrossTaxPayable_TextChanged);
                TextBox txtGrossTaxPayable = this._txtGrossTaxPayable;
                if (txtGrossTaxPayable != null) {
                    txtGrossTaxPayable.TextChanged -= value2;
                }
                this._txtGrossTaxPayable = value;
                txtGrossTaxPayable = this._txtGrossTaxPayable;
                if (txtGrossTaxPayable != null) {
                    txtGrossTaxPayable.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label82 {
            get {
                return this._Label82;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._Label82 = value;
            }
        }

        internal virtual TextBox txtdeemedTax {
            get {
                return this._txtdeemedTax;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                EventHandler value2 = new EventHandler(this.txtdeemedTax_TextChanged);
                TextBox txtdeemedTax = this._txtdeemedTax;
                if (txtdeemedTax != null) {
                    txtdeemedTax.TextChanged -= value2;
                }
                this._txtdeemedTax = value;
                txtdeemedTax = this._txtdeemedTax;
                if (txtdeemedTax != null) {
                    txtdeemedTax.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label83 {
            get {
                return this._Label83;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._Label83 = value;
            }
        }

        internal virtual TextBox txtdeemedEducation {
            get {
                return this._txtdeemedEducation;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                EventHandler value2 = new EventHandler(this.txtdeemedEducation_TextChanged);
                TextBox txtdeemedEducation = this._txtdeemedEducation;
                if (txtdeemedEducation != null) {
                    txtdeemedEducation.TextChanged -= value2;
                }
                this._txtdeemedEducation = value;
                txtdeemedEducation = this._txtdeemedEducation;
                if (txtdeemedEducation != null) {
                    txtdeemedEducation.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label84 {
            get {
                return this._Label84;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._Label84 = value;
            }
        }

        internal virtual TextBox txtDeemedSurcharge {
            get {
                return this._txtDeemedSurcharge;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                EventHandler value2 = new EventHandler(this.txtDeemedSurcharge_TextChanged);
                TextBox txtDeemedSurcharge = this._txtDeemedSurcharge;
                if (txtDeemedSurcharge != null) {
                    txtDeemedSurcharge.TextChanged -= value2;
                }
                this._txtDeemedSurcharge = value;
                txtDeemedSurcharge = this._txtDeemedSurcharge;
                if (txtDeemedSurcharge != null) {
                    txtDeemedSurcharge.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtdeemedIncome {
            get {
                return this._txtdeemedIncome;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                EventHandler value2 = new EventHandler(this.txtdeemedIncome_TextChanged);
                TextBox txtdeemedIncome = this._txtdeemedIncome;
                if (txtdeemedIncome != null) {
                    txtdeemedIncome.TextChanged -= value2;
                }
                this._txtdeemedIncome = value;
                txtdeemedIncome = this._txtdeemedIncome;
                if (txtdeemedIncome != null) {
                    txtdeemedIncome.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label254 {
            get {
                return this._Label254;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._Label254 = value;
            }
        }

        internal virtual Label Label85 {
            get {
                return this._Label85;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._Label85 = value;
            }
        }

        internal virtual TextBox txtTCSPaid {
            get {
                return this._txtTCSPaid;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                EventHandler value2 = new EventHandler(this.txtAdvTaxPaid_TextChanged);
                TextBox txtTCSPaid = this._txtTCSPaid;
                if (txtTCSPaid != null) {
                    txtTCSPaid.TextChanged -= value2;
                }
                this._txtTCSPaid = value;
                txtTCSPaid = this._txtTCSPaid;
                if (txtTCSPaid != null) {
                    txtTCSPaid.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label162 {
            get {
                return this._Label162;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._Label162 = value;
            }
        }
    }
}
