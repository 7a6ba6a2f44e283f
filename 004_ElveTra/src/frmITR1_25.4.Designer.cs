using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
namespace ElveTra
{
    public partial class frmITR1_25 : Form
    {
        internal virtual System.Windows.Forms.TextBox txtTotalCashDonat80G
        {
            get
            {
                return this._txtTotalCashDonat80G;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtTotalCashDonat80G = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtOthDonationD
        {
            get
            {
                return this._txtOthDonationD;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtOthDonationA_TextChanged);
                if (this._txtOthDonationD != null)
                {
                    this._txtOthDonationD.TextChanged -= eventHandler;
                }
                this._txtOthDonationD = value;
                if (this._txtOthDonationD != null)
                {
                    this._txtOthDonationD.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtCashDonationd
        {
            get
            {
                return this._txtCashDonationd;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtCashDonationA_TextChanged);
                if (this._txtCashDonationd != null)
                {
                    this._txtCashDonationd.TextChanged -= eventHandler;
                }
                this._txtCashDonationd = value;
                if (this._txtCashDonationd != null)
                {
                    this._txtCashDonationd.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TabPage TabPage9
        {
            get
            {
                return this._TabPage9;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._TabPage9 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread spr80GGA
        {
            get
            {
                return this._spr80GGA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value2 = new FarPoint.Win.Spread.AdvanceEventHandler(this.spr80GGA_Advance);
                FarPoint.Win.Spread.ChangeEventHandler value3 = new FarPoint.Win.Spread.ChangeEventHandler(this.spr80GGA_Change);
                FarPoint.Win.Spread.EditorNotifyEventHandler value4 = new FarPoint.Win.Spread.EditorNotifyEventHandler(this.spr80GGA_EditChange);
                MouseEventHandler value5 = new MouseEventHandler(this.spr80GGA_MouseDown);
                FarPoint.Win.Spread.FpSpread fpSpread = this._spr80GGA;
                if (fpSpread != null)
                {
                    fpSpread.Advance -= value2;
                    fpSpread.Change -= value3;
                    fpSpread.EditChange -= value4;
                    ((Control)fpSpread).MouseDown -= value5;
                }
                this._spr80GGA = value;
                fpSpread = this._spr80GGA;
                if (fpSpread != null)
                {
                    fpSpread.Advance += value2;
                    fpSpread.Change += value3;
                    fpSpread.EditChange += value4;
                    ((Control)fpSpread).MouseDown += value5;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView spr80GGA_Sheet1
        {
            get
            {
                return this._spr80GGA_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._spr80GGA_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label65
        {
            get
            {
                return this._Label65;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label65 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txt80GGAOthMode
        {
            get
            {
                return this._txt80GGAOthMode;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txt80GGAOthMode = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txt80GGACash
        {
            get
            {
                return this._txt80GGACash;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txt80GGACash = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txt80GGAEligibleDon
        {
            get
            {
                return this._txt80GGAEligibleDon;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txt80GGAEligibleDon = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txt80GGADonation
        {
            get
            {
                return this._txt80GGADonation;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txt80GGADonation = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboReturnType
        {
            get
            {
                return this._cboReturnType;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._cboReturnType = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label22
        {
            get
            {
                return this._Label22;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label22 = value;
            }
        }

        internal virtual System.Windows.Forms.LinkLabel LinkLabel1
        {
            get
            {
                return this._LinkLabel1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._LinkLabel1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label75
        {
            get
            {
                return this._Label75;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label75 = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboElectric
        {
            get
            {
                return this._cboElectric;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._cboElectric = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboTravelExpenses
        {
            get
            {
                return this._cboTravelExpenses;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._cboTravelExpenses = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtElectric
        {
            get
            {
                return this._txtElectric;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtElectric = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTravelExpenses
        {
            get
            {
                return this._txtTravelExpenses;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtTravelExpenses = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label103
        {
            get
            {
                return this._Label103;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label103 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label27
        {
            get
            {
                return this._Label27;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label27 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label91
        {
            get
            {
                return this._Label91;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label91 = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboSevenProvo
        {
            get
            {
                return this._cboSevenProvo;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.cboSevenProvo_SelectedIndexChanged);
                if (this._cboSevenProvo != null)
                {
                    this._cboSevenProvo.SelectedIndexChanged -= eventHandler;
                }
                this._cboSevenProvo = value;
                if (this._cboSevenProvo != null)
                {
                    this._cboSevenProvo.SelectedIndexChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label87
        {
            get
            {
                return this._Label87;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label87 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label70
        {
            get
            {
                return this._Label70;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label70 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label113
        {
            get
            {
                return this._Label113;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label113 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label114
        {
            get
            {
                return this._Label114;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label114 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label107
        {
            get
            {
                return this._Label107;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label107 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label79
        {
            get
            {
                return this._Label79;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label79 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label74
        {
            get
            {
                return this._Label74;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label74 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label115
        {
            get
            {
                return this._Label115;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label115 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label116
        {
            get
            {
                return this._Label116;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label116 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label117
        {
            get
            {
                return this._Label117;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label117 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label118
        {
            get
            {
                return this._Label118;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label118 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label119
        {
            get
            {
                return this._Label119;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label119 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label120
        {
            get
            {
                return this._Label120;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label120 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label121
        {
            get
            {
                return this._Label121;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label121 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label122
        {
            get
            {
                return this._Label122;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label122 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label123
        {
            get
            {
                return this._Label123;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label123 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtMedicalExpParentsSrCtzn
        {
            get
            {
                return this._txtMedicalExpParentsSrCtzn;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtHlthInsPremParentsSrCtzn_TextChanged);
                if (this._txtMedicalExpParentsSrCtzn != null)
                {
                    this._txtMedicalExpParentsSrCtzn.TextChanged -= eventHandler;
                }
                this._txtMedicalExpParentsSrCtzn = value;
                if (this._txtMedicalExpParentsSrCtzn != null)
                {
                    this._txtMedicalExpParentsSrCtzn.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtPrevHlthChckUpParentsSrCtzn
        {
            get
            {
                return this._txtPrevHlthChckUpParentsSrCtzn;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtHlthInsPremParentsSrCtzn_TextChanged);
                if (this._txtPrevHlthChckUpParentsSrCtzn != null)
                {
                    this._txtPrevHlthChckUpParentsSrCtzn.TextChanged -= eventHandler;
                }
                this._txtPrevHlthChckUpParentsSrCtzn = value;
                if (this._txtPrevHlthChckUpParentsSrCtzn != null)
                {
                    this._txtPrevHlthChckUpParentsSrCtzn.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtHlthInsPremParentsSrCtzn
        {
            get
            {
                return this._txtHlthInsPremParentsSrCtzn;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtHlthInsPremParentsSrCtzn_TextChanged);
                if (this._txtHlthInsPremParentsSrCtzn != null)
                {
                    this._txtHlthInsPremParentsSrCtzn.TextChanged -= eventHandler;
                }
                this._txtHlthInsPremParentsSrCtzn = value;
                if (this._txtHlthInsPremParentsSrCtzn != null)
                {
                    this._txtHlthInsPremParentsSrCtzn.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtPrevHlthChckUpParents
        {
            get
            {
                return this._txtPrevHlthChckUpParents;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtHlthInsPremParents_TextChanged);
                if (this._txtPrevHlthChckUpParents != null)
                {
                    this._txtPrevHlthChckUpParents.TextChanged -= eventHandler;
                }
                this._txtPrevHlthChckUpParents = value;
                if (this._txtPrevHlthChckUpParents != null)
                {
                    this._txtPrevHlthChckUpParents.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtHlthInsPremParents
        {
            get
            {
                return this._txtHlthInsPremParents;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtHlthInsPremParents_TextChanged);
                if (this._txtHlthInsPremParents != null)
                {
                    this._txtHlthInsPremParents.TextChanged -= eventHandler;
                }
                this._txtHlthInsPremParents = value;
                if (this._txtHlthInsPremParents != null)
                {
                    this._txtHlthInsPremParents.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtMedicalExpSlfFamSrCtzn
        {
            get
            {
                return this._txtMedicalExpSlfFamSrCtzn;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtHlthInsPremSlfFamSrCtzn_TextChanged);
                if (this._txtMedicalExpSlfFamSrCtzn != null)
                {
                    this._txtMedicalExpSlfFamSrCtzn.TextChanged -= eventHandler;
                }
                this._txtMedicalExpSlfFamSrCtzn = value;
                if (this._txtMedicalExpSlfFamSrCtzn != null)
                {
                    this._txtMedicalExpSlfFamSrCtzn.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtPrevHlthChckUpSlfFamSrCtzn
        {
            get
            {
                return this._txtPrevHlthChckUpSlfFamSrCtzn;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtHlthInsPremSlfFamSrCtzn_TextChanged);
                if (this._txtPrevHlthChckUpSlfFamSrCtzn != null)
                {
                    this._txtPrevHlthChckUpSlfFamSrCtzn.TextChanged -= eventHandler;
                }
                this._txtPrevHlthChckUpSlfFamSrCtzn = value;
                if (this._txtPrevHlthChckUpSlfFamSrCtzn != null)
                {
                    this._txtPrevHlthChckUpSlfFamSrCtzn.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtHlthInsPremSlfFamSrCtzn
        {
            get
            {
                return this._txtHlthInsPremSlfFamSrCtzn;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtHlthInsPremSlfFamSrCtzn_TextChanged);
                if (this._txtHlthInsPremSlfFamSrCtzn != null)
                {
                    this._txtHlthInsPremSlfFamSrCtzn.TextChanged -= eventHandler;
                }
                this._txtHlthInsPremSlfFamSrCtzn = value;
                if (this._txtHlthInsPremSlfFamSrCtzn != null)
                {
                    this._txtHlthInsPremSlfFamSrCtzn.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtPrevHlthChckUpSlfFam
        {
            get
            {
                return this._txtPrevHlthChckUpSlfFam;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtHealthInsPremSlfFam_TextChanged);
                if (this._txtPrevHlthChckUpSlfFam != null)
                {
                    this._txtPrevHlthChckUpSlfFam.TextChanged -= eventHandler;
                }
                this._txtPrevHlthChckUpSlfFam = value;
                if (this._txtPrevHlthChckUpSlfFam != null)
                {
                    this._txtPrevHlthChckUpSlfFam.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtHealthInsPremSlfFam
        {
            get
            {
                return this._txtHealthInsPremSlfFam;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtHealthInsPremSlfFam_TextChanged);
                if (this._txtHealthInsPremSlfFam != null)
                {
                    this._txtHealthInsPremSlfFam.TextChanged -= eventHandler;
                }
                this._txtHealthInsPremSlfFam = value;
                if (this._txtHealthInsPremSlfFam != null)
                {
                    this._txtHealthInsPremSlfFam.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtEligibleAmountOfDedn
        {
            get
            {
                return this._txtEligibleAmountOfDedn;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtEligibleAmountOfDedn = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboParentsSeniorCitizenFlag
        {
            get
            {
                return this._cboParentsSeniorCitizenFlag;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.cboParentsSeniorCitizenFlag_SelectedIndexChanged);
                if (this._cboParentsSeniorCitizenFlag != null)
                {
                    this._cboParentsSeniorCitizenFlag.SelectedIndexChanged -= eventHandler;
                }
                this._cboParentsSeniorCitizenFlag = value;
                if (this._cboParentsSeniorCitizenFlag != null)
                {
                    this._cboParentsSeniorCitizenFlag.SelectedIndexChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboSeniorCitizenFlag
        {
            get
            {
                return this._cboSeniorCitizenFlag;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.cboSeniorCitizenFlag_SelectedIndexChanged);
                if (this._cboSeniorCitizenFlag != null)
                {
                    this._cboSeniorCitizenFlag.SelectedIndexChanged -= eventHandler;
                }
                this._cboSeniorCitizenFlag = value;
                if (this._cboSeniorCitizenFlag != null)
                {
                    this._cboSeniorCitizenFlag.SelectedIndexChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtSelfAndFamily
        {
            get
            {
                return this._txtSelfAndFamily;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtSelfAndFamily_TextChanged);
                if (this._txtSelfAndFamily != null)
                {
                    this._txtSelfAndFamily.TextChanged -= eventHandler;
                }
                this._txtSelfAndFamily = value;
                if (this._txtSelfAndFamily != null)
                {
                    this._txtSelfAndFamily.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtSelfAndFamilySeniorCitizen
        {
            get
            {
                return this._txtSelfAndFamilySeniorCitizen;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtSelfAndFamily_TextChanged);
                if (this._txtSelfAndFamilySeniorCitizen != null)
                {
                    this._txtSelfAndFamilySeniorCitizen.TextChanged -= eventHandler;
                }
                this._txtSelfAndFamilySeniorCitizen = value;
                if (this._txtSelfAndFamilySeniorCitizen != null)
                {
                    this._txtSelfAndFamilySeniorCitizen.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtParentsSeniorCitizen
        {
            get
            {
                return this._txtParentsSeniorCitizen;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtSelfAndFamily_TextChanged);
                if (this._txtParentsSeniorCitizen != null)
                {
                    this._txtParentsSeniorCitizen.TextChanged -= eventHandler;
                }
                this._txtParentsSeniorCitizen = value;
                if (this._txtParentsSeniorCitizen != null)
                {
                    this._txtParentsSeniorCitizen.TextChanged += eventHandler;
                }
            }
        }
    }
}
