using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR1_24 : Form
    {
        internal virtual TextBox txtOthDonationD
        {
            get
            {
                return _txtOthDonationD;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtOthDonationA_TextChanged;
                TextBox txtOthDonationD = _txtOthDonationD;
                if (txtOthDonationD != null)
                {
                    txtOthDonationD.TextChanged -= value2;
                }

                _txtOthDonationD = value;
                txtOthDonationD = _txtOthDonationD;
                if (txtOthDonationD != null)
                {
                    txtOthDonationD.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtCashDonationd
        {
            get
            {
                return _txtCashDonationd;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtCashDonationA_TextChanged;
                TextBox txtCashDonationd = _txtCashDonationd;
                if (txtCashDonationd != null)
                {
                    txtCashDonationd.TextChanged -= value2;
                }

                _txtCashDonationd = value;
                txtCashDonationd = _txtCashDonationd;
                if (txtCashDonationd != null)
                {
                    txtCashDonationd.TextChanged += value2;
                }
            }
        }

        internal virtual TabPage TabPage9
        {
            get
            {
                return _TabPage9;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage9 = value;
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
                FarPoint.Win.Spread.FpSpread spr80GGA = _spr80GGA;
                if (spr80GGA != null)
                {
                    spr80GGA.Advance -= value2;
                    spr80GGA.Change -= value3;
                    spr80GGA.EditChange -= value4;
                    ((Control)spr80GGA).MouseDown -= value5;
                }

                _spr80GGA = value;
                spr80GGA = _spr80GGA;
                if (spr80GGA != null)
                {
                    spr80GGA.Advance += value2;
                    spr80GGA.Change += value3;
                    spr80GGA.EditChange += value4;
                    ((Control)spr80GGA).MouseDown += value5;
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

        internal virtual Label Label65
        {
            get
            {
                return _Label65;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label65 = value;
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

        internal virtual ComboBox cboReturnType
        {
            get
            {
                return _cboReturnType;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboReturnType = value;
            }
        }

        internal virtual Label Label22
        {
            get
            {
                return _Label22;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label22 = value;
            }
        }

        internal virtual LinkLabel LinkLabel1
        {
            get
            {
                return _LinkLabel1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _LinkLabel1 = value;
            }
        }

        internal virtual Label Label75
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

        internal virtual ComboBox cboElectric
        {
            get
            {
                return _cboElectric;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboElectric = value;
            }
        }

        internal virtual ComboBox cboTravelExpenses
        {
            get
            {
                return _cboTravelExpenses;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboTravelExpenses = value;
            }
        }

        internal virtual TextBox txtElectric
        {
            get
            {
                return _txtElectric;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtElectric = value;
            }
        }

        internal virtual TextBox txtTravelExpenses
        {
            get
            {
                return _txtTravelExpenses;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTravelExpenses = value;
            }
        }

        internal virtual Label Label103
        {
            get
            {
                return _Label103;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label103 = value;
            }
        }

        internal virtual Label Label27
        {
            get
            {
                return _Label27;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label27 = value;
            }
        }

        internal virtual Label Label91
        {
            get
            {
                return _Label91;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label91 = value;
            }
        }

        internal virtual ComboBox cboSevenProvo
        {
            get
            {
                return _cboSevenProvo;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = cboSevenProvo_SelectedIndexChanged;
                ComboBox cboSevenProvo = _cboSevenProvo;
                if (cboSevenProvo != null)
                {
                    cboSevenProvo.SelectedIndexChanged -= value2;
                }

                _cboSevenProvo = value;
                cboSevenProvo = _cboSevenProvo;
                if (cboSevenProvo != null)
                {
                    cboSevenProvo.SelectedIndexChanged += value2;
                }
            }
        }

        internal virtual Label Label87
        {
            get
            {
                return _Label87;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label87 = value;
            }
        }

        internal virtual Label Label70
        {
            get
            {
                return _Label70;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label70 = value;
            }
        }

        internal virtual Label Label113
        {
            get
            {
                return _Label113;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label113 = value;
            }
        }

        internal virtual Label Label114
        {
            get
            {
                return _Label114;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label114 = value;
            }
        }

        internal virtual Label Label107
        {
            get
            {
                return _Label107;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label107 = value;
            }
        }

        internal virtual Label Label79
        {
            get
            {
                return _Label79;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label79 = value;
            }
        }

        internal virtual Label Label74
        {
            get
            {
                return _Label74;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label74 = value;
            }
        }

        internal virtual Label Label115
        {
            get
            {
                return _Label115;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label115 = value;
            }
        }

        internal virtual Label Label116
        {
            get
            {
                return _Label116;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label116 = value;
            }
        }

        internal virtual Label Label117
        {
            get
            {
                return _Label117;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label117 = value;
            }
        }

        internal virtual Label Label118
        {
            get
            {
                return _Label118;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label118 = value;
            }
        }

        internal virtual Label Label119
        {
            get
            {
                return _Label119;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label119 = value;
            }
        }

        internal virtual Label Label120
        {
            get
            {
                return _Label120;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label120 = value;
            }
        }

        internal virtual Label Label121
        {
            get
            {
                return _Label121;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label121 = value;
            }
        }

        internal virtual Label Label122
        {
            get
            {
                return _Label122;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label122 = value;
            }
        }

        internal virtual Label Label123
        {
            get
            {
                return _Label123;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label123 = value;
            }
        }

        internal virtual TextBox txtMedicalExpParentsSrCtzn
        {
            get
            {
                return _txtMedicalExpParentsSrCtzn;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtHlthInsPremParentsSrCtzn_TextChanged;
                TextBox txtMedicalExpParentsSrCtzn = _txtMedicalExpParentsSrCtzn;
                if (txtMedicalExpParentsSrCtzn != null)
                {
                    txtMedicalExpParentsSrCtzn.TextChanged -= value2;
                }

                _txtMedicalExpParentsSrCtzn = value;
                txtMedicalExpParentsSrCtzn = _txtMedicalExpParentsSrCtzn;
                if (txtMedicalExpParentsSrCtzn != null)
                {
                    txtMedicalExpParentsSrCtzn.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtPrevHlthChckUpParentsSrCtzn
        {
            get
            {
                return _txtPrevHlthChckUpParentsSrCtzn;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtHlthInsPremParentsSrCtzn_TextChanged;
                TextBox txtPrevHlthChckUpParentsSrCtzn = _txtPrevHlthChckUpParentsSrCtzn;
                if (txtPrevHlthChckUpParentsSrCtzn != null)
                {
                    txtPrevHlthChckUpParentsSrCtzn.TextChanged -= value2;
                }

                _txtPrevHlthChckUpParentsSrCtzn = value;
                txtPrevHlthChckUpParentsSrCtzn = _txtPrevHlthChckUpParentsSrCtzn;
                if (txtPrevHlthChckUpParentsSrCtzn != null)
                {
                    txtPrevHlthChckUpParentsSrCtzn.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtHlthInsPremParentsSrCtzn
        {
            get
            {
                return _txtHlthInsPremParentsSrCtzn;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtHlthInsPremParentsSrCtzn_TextChanged;
                TextBox txtHlthInsPremParentsSrCtzn = _txtHlthInsPremParentsSrCtzn;
                if (txtHlthInsPremParentsSrCtzn != null)
                {
                    txtHlthInsPremParentsSrCtzn.TextChanged -= value2;
                }

                _txtHlthInsPremParentsSrCtzn = value;
                txtHlthInsPremParentsSrCtzn = _txtHlthInsPremParentsSrCtzn;
                if (txtHlthInsPremParentsSrCtzn != null)
                {
                    txtHlthInsPremParentsSrCtzn.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtPrevHlthChckUpParents
        {
            get
            {
                return _txtPrevHlthChckUpParents;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtHlthInsPremParents_TextChanged;
                TextBox txtPrevHlthChckUpParents = _txtPrevHlthChckUpParents;
                if (txtPrevHlthChckUpParents != null)
                {
                    txtPrevHlthChckUpParents.TextChanged -= value2;
                }

                _txtPrevHlthChckUpParents = value;
                txtPrevHlthChckUpParents = _txtPrevHlthChckUpParents;
                if (txtPrevHlthChckUpParents != null)
                {
                    txtPrevHlthChckUpParents.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtHlthInsPremParents
        {
            get
            {
                return _txtHlthInsPremParents;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtHlthInsPremParents_TextChanged;
                TextBox txtHlthInsPremParents = _txtHlthInsPremParents;
                if (txtHlthInsPremParents != null)
                {
                    txtHlthInsPremParents.TextChanged -= value2;
                }

                _txtHlthInsPremParents = value;
                txtHlthInsPremParents = _txtHlthInsPremParents;
                if (txtHlthInsPremParents != null)
                {
                    txtHlthInsPremParents.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtMedicalExpSlfFamSrCtzn
        {
            get
            {
                return _txtMedicalExpSlfFamSrCtzn;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtHlthInsPremSlfFamSrCtzn_TextChanged;
                TextBox txtMedicalExpSlfFamSrCtzn = _txtMedicalExpSlfFamSrCtzn;
                if (txtMedicalExpSlfFamSrCtzn != null)
                {
                    txtMedicalExpSlfFamSrCtzn.TextChanged -= value2;
                }

                _txtMedicalExpSlfFamSrCtzn = value;
                txtMedicalExpSlfFamSrCtzn = _txtMedicalExpSlfFamSrCtzn;
                if (txtMedicalExpSlfFamSrCtzn != null)
                {
                    txtMedicalExpSlfFamSrCtzn.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtPrevHlthChckUpSlfFamSrCtzn
        {
            get
            {
                return _txtPrevHlthChckUpSlfFamSrCtzn;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtHlthInsPremSlfFamSrCtzn_TextChanged;
                TextBox txtPrevHlthChckUpSlfFamSrCtzn = _txtPrevHlthChckUpSlfFamSrCtzn;
                if (txtPrevHlthChckUpSlfFamSrCtzn != null)
                {
                    txtPrevHlthChckUpSlfFamSrCtzn.TextChanged -= value2;
                }

                _txtPrevHlthChckUpSlfFamSrCtzn = value;
                txtPrevHlthChckUpSlfFamSrCtzn = _txtPrevHlthChckUpSlfFamSrCtzn;
                if (txtPrevHlthChckUpSlfFamSrCtzn != null)
                {
                    txtPrevHlthChckUpSlfFamSrCtzn.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtHlthInsPremSlfFamSrCtzn
        {
            get
            {
                return _txtHlthInsPremSlfFamSrCtzn;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtHlthInsPremSlfFamSrCtzn_TextChanged;
                TextBox txtHlthInsPremSlfFamSrCtzn = _txtHlthInsPremSlfFamSrCtzn;
                if (txtHlthInsPremSlfFamSrCtzn != null)
                {
                    txtHlthInsPremSlfFamSrCtzn.TextChanged -= value2;
                }

                _txtHlthInsPremSlfFamSrCtzn = value;
                txtHlthInsPremSlfFamSrCtzn = _txtHlthInsPremSlfFamSrCtzn;
                if (txtHlthInsPremSlfFamSrCtzn != null)
                {
                    txtHlthInsPremSlfFamSrCtzn.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtPrevHlthChckUpSlfFam
        {
            get
            {
                return _txtPrevHlthChckUpSlfFam;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtHealthInsPremSlfFam_TextChanged;
                TextBox txtPrevHlthChckUpSlfFam = _txtPrevHlthChckUpSlfFam;
                if (txtPrevHlthChckUpSlfFam != null)
                {
                    txtPrevHlthChckUpSlfFam.TextChanged -= value2;
                }

                _txtPrevHlthChckUpSlfFam = value;
                txtPrevHlthChckUpSlfFam = _txtPrevHlthChckUpSlfFam;
                if (txtPrevHlthChckUpSlfFam != null)
                {
                    txtPrevHlthChckUpSlfFam.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtHealthInsPremSlfFam
        {
            get
            {
                return _txtHealthInsPremSlfFam;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtHealthInsPremSlfFam_TextChanged;
                TextBox txtHealthInsPremSlfFam = _txtHealthInsPremSlfFam;
                if (txtHealthInsPremSlfFam != null)
                {
                    txtHealthInsPremSlfFam.TextChanged -= value2;
                }

                _txtHealthInsPremSlfFam = value;
                txtHealthInsPremSlfFam = _txtHealthInsPremSlfFam;
                if (txtHealthInsPremSlfFam != null)
                {
                    txtHealthInsPremSlfFam.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtEligibleAmountOfDedn
        {
            get
            {
                return _txtEligibleAmountOfDedn;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtEligibleAmountOfDedn = value;
            }
        }

        internal virtual ComboBox cboParentsSeniorCitizenFlag
        {
            get
            {
                return _cboParentsSeniorCitizenFlag;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = cboParentsSeniorCitizenFlag_SelectedIndexChanged;
                ComboBox cboParentsSeniorCitizenFlag = _cboParentsSeniorCitizenFlag;
                if (cboParentsSeniorCitizenFlag != null)
                {
                    cboParentsSeniorCitizenFlag.SelectedIndexChanged -= value2;
                }

                _cboParentsSeniorCitizenFlag = value;
                cboParentsSeniorCitizenFlag = _cboParentsSeniorCitizenFlag;
                if (cboParentsSeniorCitizenFlag != null)
                {
                    cboParentsSeniorCitizenFlag.SelectedIndexChanged += value2;
                }
            }
        }

        internal virtual ComboBox cboSeniorCitizenFlag
        {
            get
            {
                return _cboSeniorCitizenFlag;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = cboSeniorCitizenFlag_SelectedIndexChanged;
                ComboBox cboSeniorCitizenFlag = _cboSeniorCitizenFlag;
                if (cboSeniorCitizenFlag != null)
                {
                    cboSeniorCitizenFlag.SelectedIndexChanged -= value2;
                }

                _cboSeniorCitizenFlag = value;
                cboSeniorCitizenFlag = _cboSeniorCitizenFlag;
                if (cboSeniorCitizenFlag != null)
                {
                    cboSeniorCitizenFlag.SelectedIndexChanged += value2;
                }
            }
        }

        internal virtual TextBox txtSelfAndFamily
        {
            get
            {
                return _txtSelfAndFamily;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtSelfAndFamily_TextChanged;
                TextBox txtSelfAndFamily = _txtSelfAndFamily;
                if (txtSelfAndFamily != null)
                {
                    txtSelfAndFamily.TextChanged -= value2;
                }

                _txtSelfAndFamily = value;
                txtSelfAndFamily = _txtSelfAndFamily;
                if (txtSelfAndFamily != null)
                {
                    txtSelfAndFamily.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtSelfAndFamilySeniorCitizen
        {
            get
            {
                return _txtSelfAndFamilySeniorCitizen;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtSelfAndFamily_TextChanged;
                TextBox txtSelfAndFamilySeniorCitizen = _txtSelfAndFamilySeniorCitizen;
                if (txtSelfAndFamilySeniorCitizen != null)
                {
                    txtSelfAndFamilySeniorCitizen.TextChanged -= value2;
                }

                _txtSelfAndFamilySeniorCitizen = value;
                txtSelfAndFamilySeniorCitizen = _txtSelfAndFamilySeniorCitizen;
                if (txtSelfAndFamilySeniorCitizen != null)
                {
                    txtSelfAndFamilySeniorCitizen.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtParentsSeniorCitizen
        {
            get
            {
                return _txtParentsSeniorCitizen;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtSelfAndFamily_TextChanged;
                TextBox txtParentsSeniorCitizen = _txtParentsSeniorCitizen;
                if (txtParentsSeniorCitizen != null)
                {
                    txtParentsSeniorCitizen.TextChanged -= value2;
                }

                _txtParentsSeniorCitizen = value;
                txtParentsSeniorCitizen = _txtParentsSeniorCitizen;
                if (txtParentsSeniorCitizen != null)
                {
                    txtParentsSeniorCitizen.TextChanged += value2;
                }
            }
        }
    }
}
