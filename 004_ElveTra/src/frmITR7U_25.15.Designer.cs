namespace ElveTra
{
	public partial class frmITR7U_25 : System.Windows.Forms.Form
	{
		internal System.Windows.Forms.Label _Label826;
        internal System.Windows.Forms.Label Label826
		{
			get { return _Label826; }
			set
			{
				_Label826 = value;
			}
		}
		internal System.Windows.Forms.Label _Label827;
        internal System.Windows.Forms.Label Label827
		{
			get { return _Label827; }
			set
			{
				_Label827 = value;
			}
		}
		internal System.Windows.Forms.Label _Label820;
        internal System.Windows.Forms.Label Label820
		{
			get { return _Label820; }
			set
			{
				_Label820 = value;
			}
		}
		internal System.Windows.Forms.Label _Label821;
        internal System.Windows.Forms.Label Label821
		{
			get { return _Label821; }
			set
			{
				_Label821 = value;
			}
		}
		internal System.Windows.Forms.TextBox _txtPartB33ii;
		internal System.Windows.Forms.TextBox txtPartB33ii
		{
			get { return _txtPartB33ii; }
			set
			{
				if (_txtPartB33ii != null) {
					_txtPartB33ii.TextChanged -= txtPartB33ix_TextChanged;
				}
				_txtPartB33ii = value;
				if (_txtPartB33ii != null) {
					_txtPartB33ii.TextChanged += txtPartB33ix_TextChanged;
				}
			}
		}
		internal System.Windows.Forms.TextBox _txtPartB33v;
		internal System.Windows.Forms.TextBox txtPartB33v
		{
			get { return _txtPartB33v; }
			set
			{
				if (_txtPartB33v != null) {
					_txtPartB33v.TextChanged -= txtPartB33ix_TextChanged;
				}
				_txtPartB33v = value;
				if (_txtPartB33v != null) {
					_txtPartB33v.TextChanged += txtPartB33ix_TextChanged;
				}
			}
		}
		internal System.Windows.Forms.TextBox _txtPartB33vi;
		internal System.Windows.Forms.TextBox txtPartB33vi
		{
			get { return _txtPartB33vi; }
			set
			{
				if (_txtPartB33vi != null) {
					_txtPartB33vi.TextChanged -= txtPartB33ix_TextChanged;
				}
				_txtPartB33vi = value;
				if (_txtPartB33vi != null) {
					_txtPartB33vi.TextChanged += txtPartB33ix_TextChanged;
				}
			}
		}
		internal System.Windows.Forms.TextBox _txtPartB33iii;
		internal System.Windows.Forms.TextBox txtPartB33iii
		{
			get { return _txtPartB33iii; }
			set
			{
				if (_txtPartB33iii != null) {
					_txtPartB33iii.TextChanged -= txtPartB33ix_TextChanged;
				}
				_txtPartB33iii = value;
				if (_txtPartB33iii != null) {
					_txtPartB33iii.TextChanged += txtPartB33ix_TextChanged;
				}
			}
		}
		internal System.Windows.Forms.TextBox _txtPartB33iv;
		internal System.Windows.Forms.TextBox txtPartB33iv
		{
			get { return _txtPartB33iv; }
			set
			{
				if (_txtPartB33iv != null) {
					_txtPartB33iv.TextChanged -= txtPartB33ix_TextChanged;
				}
				_txtPartB33iv = value;
				if (_txtPartB33iv != null) {
					_txtPartB33iv.TextChanged += txtPartB33ix_TextChanged;
				}
			}
		}
		internal System.Windows.Forms.Label _Label814;
        internal System.Windows.Forms.Label Label814
		{
			get { return _Label814; }
			set
			{
				_Label814 = value;
			}
		}
		internal System.Windows.Forms.Label _Label815;
        internal System.Windows.Forms.Label Label815
		{
			get { return _Label815; }
			set
			{
				_Label815 = value;
			}
		}
		internal System.Windows.Forms.Label _Label816;
        internal System.Windows.Forms.Label Label816
		{
			get { return _Label816; }
			set
			{
				_Label816 = value;
			}
		}
		internal System.Windows.Forms.Label _Label817;
        internal System.Windows.Forms.Label Label817
		{
			get { return _Label817; }
			set
			{
				_Label817 = value;
			}
		}
		internal System.Windows.Forms.Label _Label818;
        internal System.Windows.Forms.Label Label818
		{
			get { return _Label818; }
			set
			{
				_Label818 = value;
			}
		}
		internal System.Windows.Forms.Label _Label819;
        internal System.Windows.Forms.Label Label819
		{
			get { return _Label819; }
			set
			{
				_Label819 = value;
			}
		}
		internal System.Windows.Forms.Label _Label594;
        internal System.Windows.Forms.Label Label594
		{
			get { return _Label594; }
			set
			{
				_Label594 = value;
			}
		}
		internal System.Windows.Forms.TextBox _txtPartB33i;
		internal System.Windows.Forms.TextBox txtPartB33i
		{
			get { return _txtPartB33i; }
			set
			{
				if (_txtPartB33i != null) {
					_txtPartB33i.TextChanged -= txtPartB33ix_TextChanged;
				}
				_txtPartB33i = value;
				if (_txtPartB33i != null) {
					_txtPartB33i.TextChanged += txtPartB33ix_TextChanged;
				}
			}
		}
		internal System.Windows.Forms.TextBox _txtPartB32;
		internal System.Windows.Forms.TextBox txtPartB32
		{
			get { return _txtPartB32; }
			set
			{
				if (_txtPartB32 != null) {
					_txtPartB32.TextChanged -= txtPartB35_TextChanged;
				}
				_txtPartB32 = value;
				if (_txtPartB32 != null) {
					_txtPartB32.TextChanged += txtPartB35_TextChanged;
				}
			}
		}
		internal System.Windows.Forms.TextBox _txtPartB31;
		internal System.Windows.Forms.TextBox txtPartB31
		{
			get { return _txtPartB31; }
			set
			{
				if (_txtPartB31 != null) {
					_txtPartB31.TextChanged -= txtPartB35_TextChanged;
				}
				_txtPartB31 = value;
				if (_txtPartB31 != null) {
					_txtPartB31.TextChanged += txtPartB35_TextChanged;
				}
			}
		}
		internal System.Windows.Forms.Label _Label595;
        internal System.Windows.Forms.Label Label595
		{
			get { return _Label595; }
			set
			{
				_Label595 = value;
			}
		}
		internal System.Windows.Forms.Label _Label667;
        internal System.Windows.Forms.Label Label667
		{
			get { return _Label667; }
			set
			{
				_Label667 = value;
			}
		}
		internal System.Windows.Forms.ComboBox _cboPartB3Ia;
		internal System.Windows.Forms.ComboBox cboPartB3Ia
		{
			get { return _cboPartB3Ia; }
			set
			{
				_cboPartB3Ia = value;
			}
		}
		internal System.Windows.Forms.ComboBox _cboPartB3Ib;
		internal System.Windows.Forms.ComboBox cboPartB3Ib
		{
			get { return _cboPartB3Ib; }
			set
			{
				_cboPartB3Ib = value;
			}
		}
		internal System.Windows.Forms.ComboBox _cboPartB3Ic;
		internal System.Windows.Forms.ComboBox cboPartB3Ic
		{
			get { return _cboPartB3Ic; }
			set
			{
				_cboPartB3Ic = value;
			}
		}
		internal System.Windows.Forms.ComboBox _cboPartB3Id;
		internal System.Windows.Forms.ComboBox cboPartB3Id
		{
			get { return _cboPartB3Id; }
			set
			{
				_cboPartB3Id = value;
			}
		}
		internal System.Windows.Forms.Label _Label775;
        internal System.Windows.Forms.Label Label775
		{
			get { return _Label775; }
			set
			{
				_Label775 = value;
			}
		}
		internal System.Windows.Forms.Label _Label809;
        internal System.Windows.Forms.Label Label809
		{
			get { return _Label809; }
			set
			{
				_Label809 = value;
			}
		}
		internal System.Windows.Forms.Label _Label813;
        internal System.Windows.Forms.Label Label813
		{
			get { return _Label813; }
			set
			{
				_Label813 = value;
			}
		}
		internal System.Windows.Forms.TextBox _txtTaxIncChargUs115BBI;
		internal System.Windows.Forms.TextBox txtTaxIncChargUs115BBI
		{
			get { return _txtTaxIncChargUs115BBI; }
			set
			{
				_txtTaxIncChargUs115BBI = value;
			}
		}
		internal System.Windows.Forms.Label _Label856;
        internal System.Windows.Forms.Label Label856
		{
			get { return _Label856; }
			set
			{
				_Label856 = value;
			}
		}
		internal System.Windows.Forms.TextBox _txtCGC3;
		internal System.Windows.Forms.TextBox txtCGC3
		{
			get { return _txtCGC3; }
			set
			{
				_txtCGC3 = value;
			}
		}
		internal System.Windows.Forms.Label _Label763;
        internal System.Windows.Forms.Label Label763
		{
			get { return _Label763; }
			set
			{
				_Label763 = value;
			}
		}
		internal System.Windows.Forms.TextBox _txtCGC2;
		internal System.Windows.Forms.TextBox txtCGC2
		{
			get { return _txtCGC2; }
			set
			{
				if (_txtCGC2 != null) {
					_txtCGC2.TextChanged -= txtTotalCG_TextChanged;
					_txtCGC2.TextChanged -= txtCGC2_TextChanged;
				}
				_txtCGC2 = value;
				if (_txtCGC2 != null) {
					_txtCGC2.TextChanged += txtTotalCG_TextChanged;
					_txtCGC2.TextChanged += txtCGC2_TextChanged;
				}
			}
		}
		internal System.Windows.Forms.Label _Label760;
        internal System.Windows.Forms.Label Label760
		{
			get { return _Label760; }
			set
			{
				_Label760 = value;
			}
		}
		internal System.Windows.Forms.Label _Label857;
        internal System.Windows.Forms.Label Label857
		{
			get { return _Label857; }
			set
			{
				_Label857 = value;
			}
		}
		internal System.Windows.Forms.Label _Label767;
        internal System.Windows.Forms.Label Label767
		{
			get { return _Label767; }
			set
			{
				_Label767 = value;
			}
		}
		internal System.Windows.Forms.Label _Label766;
        internal System.Windows.Forms.Label Label766
		{
			get { return _Label766; }
			set
			{
				_Label766 = value;
			}
		}
		internal System.Windows.Forms.TabPage _TabPage29;
		internal System.Windows.Forms.TabPage TabPage29
		{
			get { return _TabPage29; }
			set
			{
				_TabPage29 = value;
			}
		}
		internal FarPoint.Win.Spread.FpSpread _spr115BBI;

		internal FarPoint.Win.Spread.FpSpread spr115BBI {
			get { return _spr115BBI; }
			set {
				if (_spr115BBI != null) {
					_spr115BBI.Change -= spr115BBI_Change;
				}
				_spr115BBI = value;
				if (_spr115BBI != null) {
					_spr115BBI.Change += spr115BBI_Change;
				}
			}
		}
		
		internal FarPoint.Win.Spread.SheetView _spr115BBI_Sheet1;

		internal FarPoint.Win.Spread.SheetView spr115BBI_Sheet1 {
			get { return _spr115BBI_Sheet1; }
			set {
				_spr115BBI_Sheet1 = value;
			}
		}
		
		internal FarPoint.Win.Spread.FpSpread _SprScheduleR;

		internal FarPoint.Win.Spread.FpSpread SprScheduleR {
			get { return _SprScheduleR; }
			set {
				if (_SprScheduleR != null) {
					_SprScheduleR.Change -= SprScheduleR_Change;
					_SprScheduleR.Advance -= SprScheduleR_Advance;
				}
				_SprScheduleR = value;
				if (_SprScheduleR != null) {
					_SprScheduleR.Change += SprScheduleR_Change;
					_SprScheduleR.Advance += SprScheduleR_Advance;
				}
			}
		}
		
		internal FarPoint.Win.Spread.SheetView _SprScheduleR_Sheet1;

		internal FarPoint.Win.Spread.SheetView SprScheduleR_Sheet1 {
			get { return _SprScheduleR_Sheet1; }
			set {
				_SprScheduleR_Sheet1 = value;
			}
		}
		internal System.Windows.Forms.Label _Label859;
        internal System.Windows.Forms.Label Label859
		{
			get { return _Label859; }
			set
			{
				_Label859 = value;
			}
		}
		internal System.Windows.Forms.Label _Label858;
        internal System.Windows.Forms.Label Label858
		{
			get { return _Label858; }
			set
			{
				_Label858 = value;
			}
		}
		internal System.Windows.Forms.Label _Label66;
        internal System.Windows.Forms.Label Label66
		{
			get { return _Label66; }
			set
			{
				_Label66 = value;
			}
		}
		internal System.Windows.Forms.Label _Label25;
        internal System.Windows.Forms.Label Label25
		{
			get { return _Label25; }
			set
			{
				_Label25 = value;
			}
		}
		internal System.Windows.Forms.TextBox _txtTotAmtDepositedBack2;
		internal System.Windows.Forms.TextBox txtTotAmtDepositedBack2
		{
			get { return _txtTotAmtDepositedBack2; }
			set
			{
				_txtTotAmtDepositedBack2 = value;
			}
		}
		internal System.Windows.Forms.TextBox _txtAmtTaxed;
		internal System.Windows.Forms.TextBox txtAmtTaxed
		{
			get { return _txtAmtTaxed; }
			set
			{
				_txtAmtTaxed = value;
			}
		}
		internal System.Windows.Forms.TextBox _txtA2TotInvestment_11_5;
		internal System.Windows.Forms.TextBox txtA2TotInvestment_11_5
		{
			get { return _txtA2TotInvestment_11_5; }
			set
			{
				_txtA2TotInvestment_11_5 = value;
			}
		}
		internal FarPoint.Win.Spread.FpSpread _sprScheduleD;

		internal FarPoint.Win.Spread.FpSpread sprScheduleD {
			get { return _sprScheduleD; }
			set {
				if (_sprScheduleD != null) {
					_sprScheduleD.Change -= sprScheduleD_Change;
					_sprScheduleD.Advance -= sprScheduleD_Advance;
				}
				_sprScheduleD = value;
				if (_sprScheduleD != null) {
					_sprScheduleD.Change += sprScheduleD_Change;
					_sprScheduleD.Advance += sprScheduleD_Advance;
				}
			}
		}
		
		internal FarPoint.Win.Spread.SheetView _sprScheduleD_Sheet1;

		internal FarPoint.Win.Spread.SheetView sprScheduleD_Sheet1 {
			get { return _sprScheduleD_Sheet1; }
			set {
				_sprScheduleD_Sheet1 = value;
			}
		}
		internal System.Windows.Forms.ComboBox _cboIE2IncomeFromOS;
		internal System.Windows.Forms.ComboBox cboIE2IncomeFromOS
		{
			get { return _cboIE2IncomeFromOS; }
			set
			{
				_cboIE2IncomeFromOS = value;
			}
		}
		internal System.Windows.Forms.ComboBox _cboIE2IncomeFromCG;
		internal System.Windows.Forms.ComboBox cboIE2IncomeFromCG
		{
			get { return _cboIE2IncomeFromCG; }
			set
			{
				_cboIE2IncomeFromCG = value;
			}
		}
		internal System.Windows.Forms.ComboBox _cboIE2IncomeFromBP;
		internal System.Windows.Forms.ComboBox cboIE2IncomeFromBP
		{
			get { return _cboIE2IncomeFromBP; }
			set
			{
				_cboIE2IncomeFromBP = value;
			}
		}
		internal System.Windows.Forms.ComboBox _cboIE2IncomeFromHP;
		internal System.Windows.Forms.ComboBox cboIE2IncomeFromHP
		{
			get { return _cboIE2IncomeFromHP; }
			set
			{
				_cboIE2IncomeFromHP = value;
			}
		}
		internal System.Windows.Forms.TextBox _txtTotDA;
		internal System.Windows.Forms.TextBox txtTotDA
		{
			get { return _txtTotDA; }
			set
			{
				_txtTotDA = value;
			}
		}
		internal System.Windows.Forms.TextBox _txtTotIA;
		internal System.Windows.Forms.TextBox txtTotIA
		{
			get { return _txtTotIA; }
			set
			{
				_txtTotIA = value;
			}
		}
		internal System.Windows.Forms.Label _Label747;
        internal System.Windows.Forms.Label Label747
		{
			get { return _Label747; }
			set
			{
				_Label747 = value;
			}
		}
		internal System.Windows.Forms.Label _Label746;
        internal System.Windows.Forms.Label Label746
		{
			get { return _Label746; }
			set
			{
				_Label746 = value;
			}
		}
		internal System.Windows.Forms.Label _Label745;
        internal System.Windows.Forms.Label Label745
		{
			get { return _Label745; }
			set
			{
				_Label745 = value;
			}
		}
		internal System.Windows.Forms.Label _Label711;
        internal System.Windows.Forms.Label Label711
		{
			get { return _Label711; }
			set
			{
				_Label711 = value;
			}
		}
		internal System.Windows.Forms.Label _Label675;
        internal System.Windows.Forms.Label Label675
		{
			get { return _Label675; }
			set
			{
				_Label675 = value;
			}
		}
		internal System.Windows.Forms.Label _Label674;
        internal System.Windows.Forms.Label Label674
		{
			get { return _Label674; }
			set
			{
				_Label674 = value;
			}
		}
		internal System.Windows.Forms.Label _Label673;
        internal System.Windows.Forms.Label Label673
		{
			get { return _Label673; }
			set
			{
				_Label673 = value;
			}
		}
		internal System.Windows.Forms.Label _Label670;
        internal System.Windows.Forms.Label Label670
		{
			get { return _Label670; }
			set
			{
				_Label670 = value;
			}
		}
	}
}
