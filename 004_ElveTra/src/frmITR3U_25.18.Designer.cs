using System.Windows.Forms;
namespace ElveTra
{
    public partial class frmITR3U_25 : Form
    {
        private System.Windows.Forms.TextBox _txtAmtDonationB;

        internal virtual System.Windows.Forms.TextBox txtAmtDonationB
        {
            get
            {
                return _txtAmtDonationB;
            }

            set
            {
                if (_txtAmtDonationB != null)
                {
                    _txtAmtDonationB.TextChanged -= txtAmtDonationA_TextChanged;
                }

                _txtAmtDonationB = value;
                if (_txtAmtDonationB != null)
                {
                    _txtAmtDonationB.TextChanged += txtAmtDonationA_TextChanged;
                }
            }
        }

        private System.Windows.Forms.Label _Label269;

        internal virtual System.Windows.Forms.Label Label269
        {
            get
            {
                return _Label269;
            }

            set
            {
                _Label269 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprSch10AA;

        internal virtual FarPoint.Win.Spread.FpSpread sprSch10AA
        {
            get
            {
                return _sprSch10AA;
            }

            set
            {
                if (_sprSch10AA != null)
                {
                    _sprSch10AA.Change -= sprSch10AA_Change;
                    _sprSch10AA.Advance -= sprSch10AA_Advance;
                    _sprSch10AA.MouseDown -= sprSch10AA_MouseDown;
                }

                _sprSch10AA = value;
                if (_sprSch10AA != null)
                {
                    _sprSch10AA.Change += sprSch10AA_Change;
                    _sprSch10AA.Advance += sprSch10AA_Advance;
                    _sprSch10AA.MouseDown += sprSch10AA_MouseDown;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprSch10AA_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprSch10AA_Sheet1
        {
            get
            {
                return _sprSch10AA_Sheet1;
            }

            set
            {
                _sprSch10AA_Sheet1 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtTotalSch10AA;

        internal virtual System.Windows.Forms.TextBox txtTotalSch10AA
        {
            get
            {
                return _txtTotalSch10AA;
            }

            set
            {
                if (_txtTotalSch10AA != null)
                {
                    _txtTotalSch10AA.TextChanged -= txtTotalSch10A_TextChanged;
                }

                _txtTotalSch10AA = value;
                if (_txtTotalSch10AA != null)
                {
                    _txtTotalSch10AA.TextChanged += txtTotalSch10A_TextChanged;
                }
            }
        }

        private System.Windows.Forms.Label _Label267;

        internal virtual System.Windows.Forms.Label Label267
        {
            get
            {
                return _Label267;
            }

            set
            {
                _Label267 = value;
            }
        }

        private System.Windows.Forms.Label _Label70;

        internal virtual System.Windows.Forms.Label Label70
        {
            get
            {
                return _Label70;
            }

            set
            {
                _Label70 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _spr80GA;

        internal virtual FarPoint.Win.Spread.FpSpread spr80GA
        {
            get
            {
                return _spr80GA;
            }

            set
            {
                if (_spr80GA != null)
                {
                    _spr80GA.Advance -= spr80GA_Advance;
                    _spr80GA.MouseDown -= spr80GA_MouseDown;
                    _spr80GA.Change -= spr80GA_Change;
                    _spr80GA.EditChange -= spr80GA_EditChange;
                }

                _spr80GA = value;
                if (_spr80GA != null)
                {
                    _spr80GA.Advance += spr80GA_Advance;
                    _spr80GA.MouseDown += spr80GA_MouseDown;
                    _spr80GA.Change += spr80GA_Change;
                    _spr80GA.EditChange += spr80GA_EditChange;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _spr80GA_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView spr80GA_Sheet1
        {
            get
            {
                return _spr80GA_Sheet1;
            }

            set
            {
                if (_spr80GA_Sheet1 != null)
                {
                    _spr80GA_Sheet1.CellChanged -= spr80GA_Sheet1_CellChanged;
                }

                _spr80GA_Sheet1 = value;
                if (_spr80GA_Sheet1 != null)
                {
                    _spr80GA_Sheet1.CellChanged += spr80GA_Sheet1_CellChanged;
                }
            }
        }

        private System.Windows.Forms.Label _Label181;

        internal virtual System.Windows.Forms.Label Label181
        {
            get
            {
                return _Label181;
            }

            set
            {
                _Label181 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _spr80GD;

        internal virtual FarPoint.Win.Spread.FpSpread spr80GD
        {
            get
            {
                return _spr80GD;
            }

            set
            {
                if (_spr80GD != null)
                {
                    _spr80GD.Advance -= spr80GD_Advance;
                    _spr80GD.MouseDown -= spr80GD_MouseDown;
                    _spr80GD.Change -= spr80GD_Change;
                    _spr80GD.EditChange -= spr80GD_EditChange;
                }

                _spr80GD = value;
                if (_spr80GD != null)
                {
                    _spr80GD.Advance += spr80GD_Advance;
                    _spr80GD.MouseDown += spr80GD_MouseDown;
                    _spr80GD.Change += spr80GD_Change;
                    _spr80GD.EditChange += spr80GD_EditChange;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _spr80GD_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView spr80GD_Sheet1
        {
            get
            {
                return _spr80GD_Sheet1;
            }

            set
            {
                if (_spr80GD_Sheet1 != null)
                {
                    _spr80GD_Sheet1.CellChanged -= spr80GD_Sheet1_CellChanged;
                }

                _spr80GD_Sheet1 = value;
                if (_spr80GD_Sheet1 != null)
                {
                    _spr80GD_Sheet1.CellChanged += spr80GD_Sheet1_CellChanged;
                }
            }
        }

        private FarPoint.Win.Spread.FpSpread _spr80GC;

        internal virtual FarPoint.Win.Spread.FpSpread spr80GC
        {
            get
            {
                return _spr80GC;
            }

            set
            {
                if (_spr80GC != null)
                {
                    _spr80GC.Advance -= spr80GC_Advance;
                    _spr80GC.MouseDown -= spr80GC_MouseDown;
                    _spr80GC.Change -= spr80GC_Change;
                    _spr80GC.EditChange -= spr80GC_EditChange;
                }

                _spr80GC = value;
                if (_spr80GC != null)
                {
                    _spr80GC.Advance += spr80GC_Advance;
                    _spr80GC.MouseDown += spr80GC_MouseDown;
                    _spr80GC.Change += spr80GC_Change;
                    _spr80GC.EditChange += spr80GC_EditChange;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _spr80GC_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView spr80GC_Sheet1
        {
            get
            {
                return _spr80GC_Sheet1;
            }

            set
            {
                if (_spr80GC_Sheet1 != null)
                {
                    _spr80GC_Sheet1.CellChanged -= spr80GC_Sheet1_CellChanged;
                }

                _spr80GC_Sheet1 = value;
                if (_spr80GC_Sheet1 != null)
                {
                    _spr80GC_Sheet1.CellChanged += spr80GC_Sheet1_CellChanged;
                }
            }
        }

        private System.Windows.Forms.Label _Label185;

        internal virtual System.Windows.Forms.Label Label185
        {
            get
            {
                return _Label185;
            }

            set
            {
                _Label185 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _spr80GB;

        internal virtual FarPoint.Win.Spread.FpSpread spr80GB
        {
            get
            {
                return _spr80GB;
            }

            set
            {
                if (_spr80GB != null)
                {
                    _spr80GB.Advance -= spr80GB_Advance;
                    _spr80GB.MouseDown -= spr80GB_MouseDown;
                    _spr80GB.Change -= spr80GB_Change;
                    _spr80GB.EditChange -= spr80GB_EditChange;
                }

                _spr80GB = value;
                if (_spr80GB != null)
                {
                    _spr80GB.Advance += spr80GB_Advance;
                    _spr80GB.MouseDown += spr80GB_MouseDown;
                    _spr80GB.Change += spr80GB_Change;
                    _spr80GB.EditChange += spr80GB_EditChange;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _spr80GB_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView spr80GB_Sheet1
        {
            get
            {
                return _spr80GB_Sheet1;
            }

            set
            {
                if (_spr80GB_Sheet1 != null)
                {
                    _spr80GB_Sheet1.CellChanged -= spr80GB_Sheet1_CellChanged;
                }

                _spr80GB_Sheet1 = value;
                if (_spr80GB_Sheet1 != null)
                {
                    _spr80GB_Sheet1.CellChanged += spr80GB_Sheet1_CellChanged;
                }
            }
        }

        private System.Windows.Forms.Label _Label184;

        internal virtual System.Windows.Forms.Label Label184
        {
            get
            {
                return _Label184;
            }

            set
            {
                _Label184 = value;
            }
        }

        private System.Windows.Forms.Label _Label183;

        internal virtual System.Windows.Forms.Label Label183
        {
            get
            {
                return _Label183;
            }

            set
            {
                _Label183 = value;
            }
        }

        private System.Windows.Forms.Label _Label182;

        internal virtual System.Windows.Forms.Label Label182
        {
            get
            {
                return _Label182;
            }

            set
            {
                _Label182 = value;
            }
        }

        private System.Windows.Forms.CheckBox _chkprintdate;

        internal virtual System.Windows.Forms.CheckBox chkprintdate
        {
            get
            {
                return _chkprintdate;
            }

            set
            {
                _chkprintdate = value;
            }
        }

        private System.Windows.Forms.CheckBox _ChkuploadITR;

        internal virtual System.Windows.Forms.CheckBox ChkuploadITR
        {
            get
            {
                return _ChkuploadITR;
            }

            set
            {
                _ChkuploadITR = value;
            }
        }

        private System.Windows.Forms.Label _Label28;

        internal virtual System.Windows.Forms.Label Label28
        {
            get
            {
                return _Label28;
            }

            set
            {
                _Label28 = value;
            }
        }

        private System.Windows.Forms.Label _Label2;

        internal virtual System.Windows.Forms.Label Label2
        {
            get
            {
                return _Label2;
            }

            set
            {
                _Label2 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _FpSpread1;

        internal virtual FarPoint.Win.Spread.FpSpread FpSpread1
        {
            get
            {
                return _FpSpread1;
            }

            set
            {
                _FpSpread1 = value;
            }
        }

        private FarPoint.Win.Spread.SheetView _SheetView1;

        internal virtual FarPoint.Win.Spread.SheetView SheetView1
        {
            get
            {
                return _SheetView1;
            }

            set
            {
                _SheetView1 = value;
            }
        }

        private System.Windows.Forms.Label _Label483;

        internal virtual System.Windows.Forms.Label Label483
        {
            get
            {
                return _Label483;
            }

            set
            {
                _Label483 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtESOPDpiit;

        internal virtual System.Windows.Forms.TextBox txtESOPDpiit
        {
            get
            {
                return _txtESOPDpiit;
            }

            set
            {
                _txtESOPDpiit = value;
            }
        }

        private System.Windows.Forms.Label _Label485;

        internal virtual System.Windows.Forms.Label Label485
        {
            get
            {
                return _Label485;
            }

            set
            {
                _Label485 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtESOPPan;

        internal virtual System.Windows.Forms.TextBox txtESOPPan
        {
            get
            {
                return _txtESOPPan;
            }

            set
            {
                _txtESOPPan = value;
            }
        }

        private System.Windows.Forms.Label _Label484;

        internal virtual System.Windows.Forms.Label Label484
        {
            get
            {
                return _Label484;
            }

            set
            {
                _Label484 = value;
            }
        }

        private System.Windows.Forms.ComboBox _cboCYLAFlag;

        internal virtual System.Windows.Forms.ComboBox cboCYLAFlag
        {
            get
            {
                return _cboCYLAFlag;
            }

            set
            {
                _cboCYLAFlag = value;
            }
        }

        private System.Windows.Forms.Label _Label486;

        internal virtual System.Windows.Forms.Label Label486
        {
            get
            {
                return _Label486;
            }

            set
            {
                _Label486 = value;
            }
        }

        private System.Windows.Forms.ComboBox _cboAuditAct;

        internal virtual System.Windows.Forms.ComboBox cboAuditAct
        {
            get
            {
                return _cboAuditAct;
            }

            set
            {
                _cboAuditAct = value;
            }
        }

        private System.Windows.Forms.Label _Label102;

        internal virtual System.Windows.Forms.Label Label102
        {
            get
            {
                return _Label102;
            }

            set
            {
                _Label102 = value;
            }
        }

        private System.Windows.Forms.Label _Label491;

        internal virtual System.Windows.Forms.Label Label491
        {
            get
            {
                return _Label491;
            }

            set
            {
                _Label491 = value;
            }
        }

        private System.Windows.Forms.Label _Label490;

        internal virtual System.Windows.Forms.Label Label490
        {
            get
            {
                return _Label490;
            }

            set
            {
                _Label490 = value;
            }
        }

        private System.Windows.Forms.Label _Label489;

        internal virtual System.Windows.Forms.Label Label489
        {
            get
            {
                return _Label489;
            }

            set
            {
                _Label489 = value;
            }
        }

        private System.Windows.Forms.Label _Label488;

        internal virtual System.Windows.Forms.Label Label488
        {
            get
            {
                return _Label488;
            }

            set
            {
                _Label488 = value;
            }
        }

        private System.Windows.Forms.Label _Label487;

        internal virtual System.Windows.Forms.Label Label487
        {
            get
            {
                return _Label487;
            }

            set
            {
                _Label487 = value;
            }
        }

        private System.Windows.Forms.Label _Label492;

        internal virtual System.Windows.Forms.Label Label492
        {
            get
            {
                return _Label492;
            }

            set
            {
                _Label492 = value;
            }
        }

        private System.Windows.Forms.CheckBox _ChkMultipleIncomeFromFirm;

        internal virtual System.Windows.Forms.CheckBox ChkMultipleIncomeFromFirm
        {
            get
            {
                return _ChkMultipleIncomeFromFirm;
            }

            set
            {
                _ChkMultipleIncomeFromFirm = value;
            }
        }

        private System.Windows.Forms.CheckBox _chkEditGCSetoff;

        internal virtual System.Windows.Forms.CheckBox chkEditGCSetoff
        {
            get
            {
                return _chkEditGCSetoff;
            }

            set
            {
                _chkEditGCSetoff = value;
            }
        }

        private System.Windows.Forms.CheckBox _chkPDF;

        internal virtual System.Windows.Forms.CheckBox chkPDF
        {
            get
            {
                return _chkPDF;
            }

            set
            {
                _chkPDF = value;
            }
        }

        private System.Windows.Forms.GroupBox _PanelNewTR;

        internal virtual System.Windows.Forms.GroupBox PanelNewTR
        {
            get
            {
                return _PanelNewTR;
            }

            set
            {
                _PanelNewTR = value;
            }
        }

        private System.Windows.Forms.Label _Label493;

        internal virtual System.Windows.Forms.Label Label493
        {
            get
            {
                return _Label493;
            }

            set
            {
                _Label493 = value;
            }
        }

        private System.Windows.Forms.Label _Label494;

        internal virtual System.Windows.Forms.Label Label494
        {
            get
            {
                return _Label494;
            }

            set
            {
                _Label494 = value;
            }
        }

        private System.Windows.Forms.Label _Label495;

        internal virtual System.Windows.Forms.Label Label495
        {
            get
            {
                return _Label495;
            }

            set
            {
                _Label495 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtForm10IEAAckNo3;

        internal virtual System.Windows.Forms.TextBox txtForm10IEAAckNo3
        {
            get
            {
                return _txtForm10IEAAckNo3;
            }

            set
            {
                _txtForm10IEAAckNo3 = value;
            }
        }

        private System.Windows.Forms.MaskedTextBox _mskForm10IEADate3;

        internal virtual System.Windows.Forms.MaskedTextBox mskForm10IEADate3
        {
            get
            {
                return _mskForm10IEADate3;
            }

            set
            {
                _mskForm10IEADate3 = value;
            }
        }

        private System.Windows.Forms.Label _Label496;

        internal virtual System.Windows.Forms.Label Label496
        {
            get
            {
                return _Label496;
            }

            set
            {
                _Label496 = value;
            }
        }

        private System.Windows.Forms.ComboBox _cbo3;

        internal virtual System.Windows.Forms.ComboBox cbo3
        {
            get
            {
                return _cbo3;
            }

            set
            {
                _cbo3 = value;
            }
        }

        private System.Windows.Forms.Label _Label497;

        internal virtual System.Windows.Forms.Label Label497
        {
            get
            {
                return _Label497;
            }

            set
            {
                _Label497 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtForm10IEAAckNo2;

        internal virtual System.Windows.Forms.TextBox txtForm10IEAAckNo2
        {
            get
            {
                return _txtForm10IEAAckNo2;
            }

            set
            {
                _txtForm10IEAAckNo2 = value;
            }
        }

        private System.Windows.Forms.MaskedTextBox _mskForm10IEADate2;

        internal virtual System.Windows.Forms.MaskedTextBox mskForm10IEADate2
        {
            get
            {
                return _mskForm10IEADate2;
            }

            set
            {
                _mskForm10IEADate2 = value;
            }
        }

        private System.Windows.Forms.Label _Label498;

        internal virtual System.Windows.Forms.Label Label498
        {
            get
            {
                return _Label498;
            }

            set
            {
                _Label498 = value;
            }
        }

        private System.Windows.Forms.ComboBox _cbo2;

        internal virtual System.Windows.Forms.ComboBox cbo2
        {
            get
            {
                return _cbo2;
            }

            set
            {
                _cbo2 = value;
            }
        }
    }
}
