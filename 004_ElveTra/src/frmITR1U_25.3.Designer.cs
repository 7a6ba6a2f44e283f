namespace ElveTra
{
    public partial class frmITR1U_25 : System.Windows.Forms.Form
    {
        internal virtual global::System.Windows.Forms.TextBox txtTotalCashDonat80G
        {
            get
            {
                return _txtTotalCashDonat80G;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalCashDonat80G = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtOthDonationD
        {
            get
            {
                return _txtOthDonationD;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new System.EventHandler(txtOthDonationA_TextChanged);
                if (_txtOthDonationD is not null)
                {
                    _txtOthDonationD.TextChanged -= eventHandler;
                }

                _txtOthDonationD = value;
                if (_txtOthDonationD is not null)
                {
                    _txtOthDonationD.TextChanged += eventHandler;
                }
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtCashDonationd
        {
            get
            {
                return _txtCashDonationd;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new System.EventHandler(txtCashDonationA_TextChanged);
                if (_txtCashDonationd is not null)
                {
                    _txtCashDonationd.TextChanged -= eventHandler;
                }

                _txtCashDonationd = value;
                if (_txtCashDonationd is not null)
                {
                    _txtCashDonationd.TextChanged += eventHandler;
                }
            }
        }

        internal virtual global::System.Windows.Forms.TabPage TabPage9
        {
            get
            {
                return _TabPage9;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage9 = value;
            }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread spr80GGA
        {
            get
            {
                return _spr80GGA;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var advanceEventHandler = new global::FarPoint.Win.Spread.AdvanceEventHandler(spr80GGA_Advance);
                var changeEventHandler = new global::FarPoint.Win.Spread.ChangeEventHandler(spr80GGA_Change);
                var editChangeEventHandler = new global::FarPoint.Win.Spread.EditorNotifyEventHandler(spr80GGA_EditChange);
                var mouseEventHandler = new global::System.Windows.Forms.MouseEventHandler(spr80GGA_MouseDown);
                if (_spr80GGA is not null)
                {
                    _spr80GGA.Advance -= advanceEventHandler;
                    _spr80GGA.Change -= changeEventHandler;
                    _spr80GGA.EditChange -= editChangeEventHandler;
                    ((global::System.Windows.Forms.Control)_spr80GGA).MouseDown -= mouseEventHandler;
                }

                _spr80GGA = value;
                if (_spr80GGA is not null)
                {
                    _spr80GGA.Advance += advanceEventHandler;
                    _spr80GGA.Change += changeEventHandler;
                    _spr80GGA.EditChange += editChangeEventHandler;
                    ((global::System.Windows.Forms.Control)_spr80GGA).MouseDown += mouseEventHandler;
                }
            }
        }

        internal virtual global::FarPoint.Win.Spread.SheetView spr80GGA_Sheet1
        {
            get
            {
                return _spr80GGA_Sheet1;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _spr80GGA_Sheet1 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label65
        {
            get
            {
                return _Label65;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label65 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txt80GGAOthMode
        {
            get
            {
                return _txt80GGAOthMode;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txt80GGAOthMode = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txt80GGACash
        {
            get
            {
                return _txt80GGACash;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txt80GGACash = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txt80GGAEligibleDon
        {
            get
            {
                return _txt80GGAEligibleDon;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txt80GGAEligibleDon = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txt80GGADonation
        {
            get
            {
                return _txt80GGADonation;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txt80GGADonation = value;
            }
        }

        internal virtual global::System.Windows.Forms.ComboBox cboReturnType
        {
            get
            {
                return _cboReturnType;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboReturnType = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label22
        {
            get
            {
                return _Label22;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label22 = value;
            }
        }

        internal virtual global::System.Windows.Forms.LinkLabel LinkLabel1
        {
            get
            {
                return _LinkLabel1;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _LinkLabel1 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label75
        {
            get
            {
                return _Label75;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label75 = value;
            }
        }

        internal virtual global::System.Windows.Forms.ComboBox cboElectric
        {
            get
            {
                return _cboElectric;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboElectric = value;
            }
        }

        internal virtual global::System.Windows.Forms.ComboBox cboTravelExpenses
        {
            get
            {
                return _cboTravelExpenses;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboTravelExpenses = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtElectric
        {
            get
            {
                return _txtElectric;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtElectric = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtTravelExpenses
        {
            get
            {
                return _txtTravelExpenses;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTravelExpenses = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label103
        {
            get
            {
                return _Label103;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label103 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label27
        {
            get
            {
                return _Label27;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label27 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label91
        {
            get
            {
                return _Label91;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label91 = value;
            }
        }

        internal virtual global::System.Windows.Forms.ComboBox cboSevenProvo
        {
            get
            {
                return _cboSevenProvo;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new System.EventHandler(cboSevenProvo_SelectedIndexChanged);
                if (_cboSevenProvo is not null)
                {
                    _cboSevenProvo.SelectedIndexChanged -= eventHandler;
                }

                _cboSevenProvo = value;
                if (_cboSevenProvo is not null)
                {
                    _cboSevenProvo.SelectedIndexChanged += eventHandler;
                }
            }
        }

        internal virtual global::System.Windows.Forms.Label Label87
        {
            get
            {
                return _Label87;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label87 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label70
        {
            get
            {
                return _Label70;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label70 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label113
        {
            get
            {
                return _Label113;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label113 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label114
        {
            get
            {
                return _Label114;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label114 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label107
        {
            get
            {
                return _Label107;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label107 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label79
        {
            get
            {
                return _Label79;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label79 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label74
        {
            get
            {
                return _Label74;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label74 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label115
        {
            get
            {
                return _Label115;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label115 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label116
        {
            get
            {
                return _Label116;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label116 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label117
        {
            get
            {
                return _Label117;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label117 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label118
        {
            get
            {
                return _Label118;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label118 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label119
        {
            get
            {
                return _Label119;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label119 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label120
        {
            get
            {
                return _Label120;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label120 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label121
        {
            get
            {
                return _Label121;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label121 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label122
        {
            get
            {
                return _Label122;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label122 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label123
        {
            get
            {
                return _Label123;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label123 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtMedicalExpParentsSrCtzn
        {
            get
            {
                return _txtMedicalExpParentsSrCtzn;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new System.EventHandler(txtHlthInsPremParentsSrCtzn_TextChanged);
                if (_txtMedicalExpParentsSrCtzn is not null)
                {
                    _txtMedicalExpParentsSrCtzn.TextChanged -= eventHandler;
                }

                _txtMedicalExpParentsSrCtzn = value;
                if (_txtMedicalExpParentsSrCtzn is not null)
                {
                    _txtMedicalExpParentsSrCtzn.TextChanged += eventHandler;
                }
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtPrevHlthChckUpParentsSrCtzn
        {
            get
            {
                return _txtPrevHlthChckUpParentsSrCtzn;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new System.EventHandler(txtHlthInsPremParentsSrCtzn_TextChanged);
                if (_txtPrevHlthChckUpParentsSrCtzn is not null)
                {
                    _txtPrevHlthChckUpParentsSrCtzn.TextChanged -= eventHandler;
                }

                _txtPrevHlthChckUpParentsSrCtzn = value;
                if (_txtPrevHlthChckUpParentsSrCtzn is not null)
                {
                    _txtPrevHlthChckUpParentsSrCtzn.TextChanged += eventHandler;
                }
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtHlthInsPremParentsSrCtzn
        {
            get
            {
                return _txtHlthInsPremParentsSrCtzn;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new System.EventHandler(txtHlthInsPremParentsSrCtzn_TextChanged);
                if (_txtHlthInsPremParentsSrCtzn is not null)
                {
                    _txtHlthInsPremParentsSrCtzn.TextChanged -= eventHandler;
                }

                _txtHlthInsPremParentsSrCtzn = value;
                if (_txtHlthInsPremParentsSrCtzn is not null)
                {
                    _txtHlthInsPremParentsSrCtzn.TextChanged += eventHandler;
                }
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtPrevHlthChckUpParents
        {
            get
            {
                return _txtPrevHlthChckUpParents;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new System.EventHandler(txtHlthInsPremParents_TextChanged);
                if (_txtPrevHlthChckUpParents is not null)
                {
                    _txtPrevHlthChckUpParents.TextChanged -= eventHandler;
                }

                _txtPrevHlthChckUpParents = value;
                if (_txtPrevHlthChckUpParents is not null)
                {
                    _txtPrevHlthChckUpParents.TextChanged += eventHandler;
                }
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtHlthInsPremParents
        {
            get
            {
                return _txtHlthInsPremParents;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new System.EventHandler(txtHlthInsPremParents_TextChanged);
                if (_txtHlthInsPremParents is not null)
                {
                    _txtHlthInsPremParents.TextChanged -= eventHandler;
                }

                _txtHlthInsPremParents = value;
                if (_txtHlthInsPremParents is not null)
                {
                    _txtHlthInsPremParents.TextChanged += eventHandler;
                }
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtMedicalExpSlfFamSrCtzn
        {
            get
            {
                return _txtMedicalExpSlfFamSrCtzn;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new System.EventHandler(txtHlthInsPremSlfFamSrCtzn_TextChanged);
                if (_txtMedicalExpSlfFamSrCtzn is not null)
                {
                    _txtMedicalExpSlfFamSrCtzn.TextChanged -= eventHandler;
                }

                _txtMedicalExpSlfFamSrCtzn = value;
                if (_txtMedicalExpSlfFamSrCtzn is not null)
                {
                    _txtMedicalExpSlfFamSrCtzn.TextChanged += eventHandler;
                }
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtPrevHlthChckUpSlfFamSrCtzn
        {
            get
            {
                return _txtPrevHlthChckUpSlfFamSrCtzn;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new System.EventHandler(txtHlthInsPremSlfFamSrCtzn_TextChanged);
                if (_txtPrevHlthChckUpSlfFamSrCtzn is not null)
                {
                    _txtPrevHlthChckUpSlfFamSrCtzn.TextChanged -= eventHandler;
                }

                _txtPrevHlthChckUpSlfFamSrCtzn = value;
                if (_txtPrevHlthChckUpSlfFamSrCtzn is not null)
                {
                    _txtPrevHlthChckUpSlfFamSrCtzn.TextChanged += eventHandler;
                }
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtHlthInsPremSlfFamSrCtzn
        {
            get
            {
                return _txtHlthInsPremSlfFamSrCtzn;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new System.EventHandler(txtHlthInsPremSlfFamSrCtzn_TextChanged);
                if (_txtHlthInsPremSlfFamSrCtzn is not null)
                {
                    _txtHlthInsPremSlfFamSrCtzn.TextChanged -= eventHandler;
                }

                _txtHlthInsPremSlfFamSrCtzn = value;
                if (_txtHlthInsPremSlfFamSrCtzn is not null)
                {
                    _txtHlthInsPremSlfFamSrCtzn.TextChanged += eventHandler;
                }
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtPrevHlthChckUpSlfFam
        {
            get
            {
                return _txtPrevHlthChckUpSlfFam;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new System.EventHandler(txtHealthInsPremSlfFam_TextChanged);
                if (_txtPrevHlthChckUpSlfFam is not null)
                {
                    _txtPrevHlthChckUpSlfFam.TextChanged -= eventHandler;
                }

                _txtPrevHlthChckUpSlfFam = value;
                if (_txtPrevHlthChckUpSlfFam is not null)
                {
                    _txtPrevHlthChckUpSlfFam.TextChanged += eventHandler;
                }
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtHealthInsPremSlfFam
        {
            get
            {
                return _txtHealthInsPremSlfFam;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new System.EventHandler(txtHealthInsPremSlfFam_TextChanged);
                if (_txtHealthInsPremSlfFam is not null)
                {
                    _txtHealthInsPremSlfFam.TextChanged -= eventHandler;
                }

                _txtHealthInsPremSlfFam = value;
                if (_txtHealthInsPremSlfFam is not null)
                {
                    _txtHealthInsPremSlfFam.TextChanged += eventHandler;
                }
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtEligibleAmountOfDedn
        {
            get
            {
                return _txtEligibleAmountOfDedn;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtEligibleAmountOfDedn = value;
            }
        }

        internal virtual global::System.Windows.Forms.ComboBox cboParentsSeniorCitizenFlag
        {
            get
            {
                return _cboParentsSeniorCitizenFlag;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new System.EventHandler(cboParentsSeniorCitizenFlag_SelectedIndexChanged);
                if (_cboParentsSeniorCitizenFlag is not null)
                {
                    _cboParentsSeniorCitizenFlag.SelectedIndexChanged -= eventHandler;
                }

                _cboParentsSeniorCitizenFlag = value;
                if (_cboParentsSeniorCitizenFlag is not null)
                {
                    _cboParentsSeniorCitizenFlag.SelectedIndexChanged += eventHandler;
                }
            }
        }

        internal virtual global::System.Windows.Forms.ComboBox cboSeniorCitizenFlag
        {
            get
            {
                return _cboSeniorCitizenFlag;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new System.EventHandler(cboSeniorCitizenFlag_SelectedIndexChanged);
                if (_cboSeniorCitizenFlag is not null)
                {
                    _cboSeniorCitizenFlag.SelectedIndexChanged -= eventHandler;
                }

                _cboSeniorCitizenFlag = value;
                if (_cboSeniorCitizenFlag is not null)
                {
                    _cboSeniorCitizenFlag.SelectedIndexChanged += eventHandler;
                }
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtSelfAndFamily
        {
            get
            {
                return _txtSelfAndFamily;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new System.EventHandler(txtSelfAndFamily_TextChanged);
                if (_txtSelfAndFamily is not null)
                {
                    _txtSelfAndFamily.TextChanged -= eventHandler;
                }

                _txtSelfAndFamily = value;
                if (_txtSelfAndFamily is not null)
                {
                    _txtSelfAndFamily.TextChanged += eventHandler;
                }
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtSelfAndFamilySeniorCitizen
        {
            get
            {
                return _txtSelfAndFamilySeniorCitizen;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new System.EventHandler(txtSelfAndFamily_TextChanged);
                if (_txtSelfAndFamilySeniorCitizen is not null)
                {
                    _txtSelfAndFamilySeniorCitizen.TextChanged -= eventHandler;
                }

                _txtSelfAndFamilySeniorCitizen = value;
                if (_txtSelfAndFamilySeniorCitizen is not null)
                {
                    _txtSelfAndFamilySeniorCitizen.TextChanged += eventHandler;
                }
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtParentsSeniorCitizen
        {
            get
            {
                return _txtParentsSeniorCitizen;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new System.EventHandler(txtSelfAndFamily_TextChanged);
                if (_txtParentsSeniorCitizen is not null)
                {
                    _txtParentsSeniorCitizen.TextChanged -= eventHandler;
                }

                _txtParentsSeniorCitizen = value;
                if (_txtParentsSeniorCitizen is not null)
                {
                    _txtParentsSeniorCitizen.TextChanged += eventHandler;
                }
            }
        }
    }
}
