using System;
using System.Windows.Forms;
using FarPoint.Win.Spread;

namespace ElveTra
{
    public partial class frmITR4_26 : Form
    {
                private TextBox _txtMedicalExpSlfFamSrCtzn;
        internal virtual TextBox txtMedicalExpSlfFamSrCtzn
        {
            get
            {
                return _txtMedicalExpSlfFamSrCtzn;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(txtHlthInsPremSlfFamSrCtzn_TextChanged);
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

                private TextBox _txtPrevHlthChckUpSlfFamSrCtzn;
        internal virtual TextBox txtPrevHlthChckUpSlfFamSrCtzn
        {
            get
            {
                return _txtPrevHlthChckUpSlfFamSrCtzn;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value2 = new System.EventHandler(this.txtHlthInsPremSlfFamSrCtzn_TextChanged);
                System.Windows.Forms.TextBox txtPrevHlthChckUpSlfFamSrCtzn = this._txtPrevHlthChckUpSlfFamSrCtzn;
                if (txtPrevHlthChckUpSlfFamSrCtzn != null)
                {
                    txtPrevHlthChckUpSlfFamSrCtzn.TextChanged -= value2;
                }
                this._txtPrevHlthChckUpSlfFamSrCtzn = value;
                txtPrevHlthChckUpSlfFamSrCtzn = this._txtPrevHlthChckUpSlfFamSrCtzn;
                if (txtPrevHlthChckUpSlfFamSrCtzn != null)
                {
                    txtPrevHlthChckUpSlfFamSrCtzn.TextChanged += value2;
                }
            }
        }

        private TextBox _txtHlthInsPremSlfFamSrCtzn;
        internal virtual TextBox txtHlthInsPremSlfFamSrCtzn
        {
            get
            {
                return _txtHlthInsPremSlfFamSrCtzn;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(txtHlthInsPremSlfFamSrCtzn_TextChanged);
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


                private TextBox _txtPrevHlthChckUpSlfFam;
        internal virtual TextBox txtPrevHlthChckUpSlfFam
        {
            get
            {
                return _txtPrevHlthChckUpSlfFam;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(txtHealthInsPremSlfFam_TextChanged);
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


        private TextBox _txtHealthInsPremSlfFam;
        internal virtual TextBox txtHealthInsPremSlfFam
        {
            get
            {
                return _txtHealthInsPremSlfFam;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(txtHealthInsPremSlfFam_TextChanged);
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

        private Label _Label34;
        internal virtual Label Label34
        {
            get
            {
                return _Label34;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label34 = value;
            }
        }


        private Label _Label86;
        internal virtual Label Label86
        {
            get
            {
                return _Label86;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label86 = value;
            }
        }

        private Label _Label95;
        internal virtual Label Label95
        {
            get
            {
                return _Label95;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label95 = value;
            }
        }

        private Label _Label119;
        internal virtual Label Label119
        {
            get
            {
                return _Label119;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label119 = value;
            }
        }

        private Label _Label97;
        internal virtual Label Label97
        {
            get
            {
                return _Label97;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label97 = value;
            }
        }

        private Label _Label107;
        internal virtual Label Label107
        {
            get
            {
                return _Label107;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label107 = value;
            }
        }

        private Label _Label110;
        internal virtual Label Label110
        {
            get
            {
                return _Label110;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label110 = value;
            }
        }


        private Label _Label124;
        internal virtual Label Label124
        {
            get
            {
                return _Label124;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label124 = value;
            }
        }

        private Label _Label158;
        internal virtual Label Label158
        {
            get
            {
                return _Label158;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label158 = value;
            }
        }

        private Label _Label159;
        internal virtual Label Label159
        {
            get
            {
                return _Label159;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label159 = value;
            }
        }


        private Label _Label160;
        internal virtual Label Label160
        {
            get
            {
                return _Label160;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label160 = value;
            }
        }

        private Label _Label167;
        internal virtual Label Label167
        {
            get
            {
                return _Label167;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label167 = value;
            }
        }


        private Label _Label168;
        internal virtual Label Label168
        {
            get
            {
                return _Label168;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label168 = value;
            }
        }


        private Label _Label169;
        internal virtual Label Label169
        {
            get
            {
                return _Label169;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label169 = value;
            }
        }

        private Label _Label170;
        internal virtual Label Label170
        {
            get
            {
                return _Label170;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label170 = value;
            }
        }


        private Label _Label171;
        internal virtual Label Label171
        {
            get
            {
                return _Label171;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label171 = value;
            }
        }
        private Label _Label172;
        internal virtual Label Label172
        {
            get
            {
                return _Label172;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label172 = value;
            }
        }

        private TabPage _TabPage4;
        internal virtual TabPage TabPage4
        {
            get
            {
                return this._TabPage4;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._TabPage4 = value;
            }
        }


        private TextBox _txtDeductionUs16;
        internal virtual TextBox txtDeductionUs16
        {
            get
            {
                return this._txtDeductionUs16;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._txtDeductionUs16 = value;
            }
        }

        private Label _Label176;
        internal virtual Label Label176
        {
            get
            {
                return this._Label176;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label176 = value;
            }
        }

        private Label _Label177;
        internal virtual Label Label177
        {
            get
            {
                return this._Label177;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label177 = value;
            }
        }

        private TextBox _txtEmailAddressSec;
        internal virtual TextBox txtEmailAddressSec
        {
            get
            {
                return this._txtEmailAddressSec;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(txtEmail_Leave);
                TextBox txtEmailAddressSec = _txtEmailAddressSec;
                if (txtEmailAddressSec != null)
                {
                    txtEmailAddressSec.Leave -= value2;
                }
                _txtEmailAddressSec = value;
                txtEmailAddressSec = _txtEmailAddressSec;
                if (txtEmailAddressSec != null)
                {
                    txtEmailAddressSec.Leave += value2;
                }
            }
        }

        private Label _Label315;
        internal virtual Label Label315
        {
            get
            {
                return this._Label315;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label315 = value;
            }
        }
        private FpSpread _sprOSAccruDtls;
        internal virtual FpSpread sprOSAccruDtls
        {
            get
            {
                return this._sprOSAccruDtls;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._sprOSAccruDtls = value;
            }
        }


        private SheetView _sprOSAccruDtls_Sheet1;
        internal virtual SheetView sprOSAccruDtls_Sheet1
        {
            get
            {
                return this._sprOSAccruDtls_Sheet1;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._sprOSAccruDtls_Sheet1 = value;
            }
        }
        private FpSpread _sprclauseiv7provisio139iType;
        internal virtual FpSpread sprclauseiv7provisio139iType
        {
            get
            {
                return this._sprclauseiv7provisio139iType;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._sprclauseiv7provisio139iType = value;
            }
        }


        private SheetView _sprclauseiv7provisio139iType_Sheet1;
        internal virtual SheetView sprclauseiv7provisio139iType_Sheet1
        {
            get
            {
                return this._sprclauseiv7provisio139iType_Sheet1;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._sprclauseiv7provisio139iType_Sheet1 = value;
            }
        }
        private ComboBox _cboclauseiv7provisio139i;
        internal virtual ComboBox cboclauseiv7provisio139i
        {
            get
            {
                return this._cboclauseiv7provisio139i;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._cboclauseiv7provisio139i = value;
            }
        }

        private Label _Label179;
        internal virtual Label Label179
        {
            get
            {
                return this._Label179;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label179 = value;
            }
        }

        private ComboBox _cboNewTaxRegime;
        internal virtual ComboBox cboNewTaxRegime
        {
            get
            {
                return this._cboNewTaxRegime;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._cboNewTaxRegime = value;
            }
        }

                private Label _lblITR4;
        internal virtual Label lblITR4
        {
            get
            {
                return this._lblITR4;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._lblITR4 = value;
            }
        }


        private TextBox _txtGTO44ADACash;
        internal virtual TextBox txtGTO44ADACash
        {
            get
            {
                return _txtGTO44ADACash;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(txtGTO44ADAOther_TextChanged);
                TextBox txtGTO44ADACash = _txtGTO44ADACash;
                if (txtGTO44ADACash != null)
                {
                    txtGTO44ADACash.TextChanged -= value2;
                }
                _txtGTO44ADACash = value;
                txtGTO44ADACash = _txtGTO44ADACash;
                if (txtGTO44ADACash != null)
                {
                    txtGTO44ADACash.TextChanged += value2;
                }
            }
        }

                private Label _Label186;
        internal virtual Label Label186
        {
            get
            {
                return this._Label186;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label186 = value;
            }
        }

                private Label _Label187;
        internal virtual Label Label187
        {
            get
            {
                return this._Label187;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label187 = value;
            }
        }

        private TextBox _txtGTO44ADAOther;
        internal virtual TextBox txtGTO44ADAOther
        {
            get
            {
                return _txtGTO44ADAOther;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(txtGTO44ADAOther_TextChanged);
                TextBox txtGTO44ADAOther = _txtGTO44ADAOther;
                if (txtGTO44ADAOther != null)
                {
                    txtGTO44ADAOther.TextChanged -= value2;
                }
                _txtGTO44ADAOther = value;
                txtGTO44ADAOther = _txtGTO44ADAOther;
                if (txtGTO44ADAOther != null)
                {
                    txtGTO44ADAOther.TextChanged += value2;
                }
            }
        }

        private TextBox _txtGTO44ADAaccount;
        internal virtual TextBox txtGTO44ADAaccount
        {
            get
            {
                return _txtGTO44ADAaccount;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(txtGTO44ADAOther_TextChanged);
                TextBox txtGTO44ADAaccount = _txtGTO44ADAaccount;
                if (txtGTO44ADAaccount != null)
                {
                    txtGTO44ADAaccount.TextChanged -= value2;
                }
                _txtGTO44ADAaccount = value;
                txtGTO44ADAaccount = _txtGTO44ADAaccount;
                if (txtGTO44ADAaccount != null)
                {
                    txtGTO44ADAaccount.TextChanged += value2;
                }
            }
        }

                private Label _Label188;
        internal virtual Label Label188
        {
            get
            {
                return this._Label188;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label188 = value;
            }
        }

                private TextBox _txtGTOCash;
        internal virtual TextBox txtGTOCash
        {
            get
            {
                return _txtGTOCash;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(txtGTOother_TextChanged);
                TextBox txtGTOCash = _txtGTOCash;
                if (txtGTOCash != null)
                {
                    txtGTOCash.TextChanged -= value2;
                }
                _txtGTOCash = value;
                txtGTOCash = _txtGTOCash;
                if (txtGTOCash != null)
                {
                    txtGTOCash.TextChanged += value2;
                }
            }
        }

                private Label _Label174;
        internal virtual Label Label174
        {
            get
            {
                return this._Label174;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label174 = value;
            }
        }

                private Label _Label189;
        internal virtual Label Label189
        {
            get
            {
                return this._Label189;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label189 = value;
            }
        }

        private Label _Label480;
        internal virtual Label Label480
        {
            get
            {
                return this._Label480;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label480 = value;
            }
        }

                private FpSpread _spr80U;
        internal virtual FpSpread spr80U
        {
            get
            {
                return _spr80U;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler value2 = new AdvanceEventHandler(spr80U_Advance);
                EventHandler value3 = new EventHandler(spr80U_Enter);
                EventHandler value4 = new EventHandler(spr80U_Leave);
                MouseEventHandler value5 = new MouseEventHandler(spr80U_MouseDown);
                FpSpread spr80U = _spr80U;
                if (spr80U != null)
                {
                    spr80U.Advance -= value2;
                    spr80U.Enter -= value3;
                    spr80U.Leave -= value4;
                    spr80U.MouseDown -= value5;
                }
                _spr80U = value;
                spr80U = _spr80U;
                if (spr80U != null)
                {
                    spr80U.Advance += value2;
                    spr80U.Enter += value3;
                    spr80U.Leave += value4;
                    spr80U.MouseDown += value5;
                }
            }
        }

            private SheetView _spr80U_Sheet1;
        internal virtual SheetView spr80U_Sheet1
        {
            get
            {
                return _spr80U_Sheet1;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _spr80U_Sheet1 = value;
            }
        }

        private Label _Label474;
        internal virtual Label Label474
        {
            get
            {
                return this._Label474;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label474 = value;
            }
        }

        private FpSpread _spr80DD;
        internal virtual FpSpread spr80DD
        {
            get
            {
                return _spr80DD;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler value2 = new AdvanceEventHandler(spr80DD_Advance);
                EventHandler value3 = new EventHandler(spr80DD_Enter);
                EventHandler value4 = new EventHandler(spr80DD_Leave);
                MouseEventHandler value5 = new MouseEventHandler(spr80DD_MouseDown);
                FpSpread spr80DD = _spr80DD;
                if (spr80DD != null)
                {
                    spr80DD.Advance -= value2;
                    spr80DD.Enter -= value3;
                    spr80DD.Leave -= value4;
                    spr80DD.MouseDown -= value5;
                }
                _spr80DD = value;
                spr80DD = _spr80DD;
                if (spr80DD != null)
                {
                    spr80DD.Advance += value2;
                    spr80DD.Enter += value3;
                    spr80DD.Leave += value4;
                    spr80DD.MouseDown += value5;
                }
            }
        }


            private SheetView _spr80DD_Sheet1;
        internal virtual SheetView spr80DD_Sheet1
        {
            get
            {
                return _spr80DD_Sheet1;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _spr80DD_Sheet1 = value;
            }
        }

        private TextBox _txt80GGCOther;
        internal virtual TextBox txt80GGCOther
        {
            get
            {
                return this._txt80GGCOther;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._txt80GGCOther = value;
            }
        }

        private TextBox _txt80GGCCash;
        internal virtual TextBox txt80GGCCash
        {
            get
            {
                return this._txt80GGCCash;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._txt80GGCCash = value;
            }
        }


        private TextBox _txt80GGCeligibleamt;
        internal virtual TextBox txt80GGCeligibleamt
        {
            get
            {
                return this._txt80GGCeligibleamt;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._txt80GGCeligibleamt = value;
            }
        }
        private TextBox _txt80GGCTotal;
        internal virtual TextBox txt80GGCTotal
        {
            get
            {
                return this._txt80GGCTotal;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._txt80GGCTotal = value;
            }
        }

        private Label _Label473;
        internal virtual Label Label473
        {
            get
            {
                return this._Label473;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label473 = value;
            }
        }

        private FpSpread _spr80GGC;
        internal virtual FpSpread spr80GGC
        {
            get
            {
                return this._spr80GGC;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler value2 = new AdvanceEventHandler(spr80GGC_Advance);
                MouseEventHandler value3 = new MouseEventHandler(spr80GGC_MouseDown);
                EventHandler value4 = new EventHandler(spr80GGC_Leave);
                EventHandler value5 = new EventHandler(spr80GGC_Enter);
                ChangeEventHandler value6 = new ChangeEventHandler(spr80GGC_Change);
                FpSpread spr80GGC = this._spr80GGC;
                if (spr80GGC != null)
                {
                    spr80GGC.Advance -= value2;
                    spr80GGC.MouseDown -= value3;
                    spr80GGC.Leave -= value4;
                    spr80GGC.Enter -= value5;
                    spr80GGC.Change -= value6;
                }
                this._spr80GGC = value;
                spr80GGC = this._spr80GGC;
                if (spr80GGC != null)
                {
                    spr80GGC.Advance += value2;
                    spr80GGC.MouseDown += value3;
                    spr80GGC.Leave += value4;
                    spr80GGC.Enter += value5;
                    spr80GGC.Change += value6;
                }
            }
        }


        private SheetView _spr80GGC_Sheet1;
        internal virtual SheetView spr80GGC_Sheet1
        {
            get
            {
                return this._spr80GGC_Sheet1;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _spr80GGC_Sheet1 = value;
            }
        }
    }
}
