using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR7U_24 : Form
	{
		[AccessedThroughProperty("Label419")]
		private Label _Label419;

		[AccessedThroughProperty("Label612")]
		private Label _Label612;

		[AccessedThroughProperty("Label635")]
		private Label _Label635;

		[AccessedThroughProperty("Label636")]
		private Label _Label636;

		[AccessedThroughProperty("Label637")]
		private Label _Label637;

		[AccessedThroughProperty("Label639")]
		private Label _Label639;

		[AccessedThroughProperty("Label641")]
		private Label _Label641;

		[AccessedThroughProperty("Label642")]
		private Label _Label642;

		[AccessedThroughProperty("Label643")]
		private Label _Label643;

		[AccessedThroughProperty("Label644")]
		private Label _Label644;

		[AccessedThroughProperty("Label655")]
		private Label _Label655;

		[AccessedThroughProperty("lblDITLogin")]
		private Label _lblDITLogin;

		[AccessedThroughProperty("Label638")]
		private Label _Label638;

		[AccessedThroughProperty("Label656")]
		private Label _Label656;

		[AccessedThroughProperty("txtTotSurcharge")]
		private TextBox _txtTotSurcharge;

		[AccessedThroughProperty("Label658")]
		private Label _Label658;

		[AccessedThroughProperty("txtSurcharge25")]
		private TextBox _txtSurcharge25;

		[AccessedThroughProperty("Label657")]
		private Label _Label657;

		[AccessedThroughProperty("Label155")]
		private Label _Label155;

		[AccessedThroughProperty("Label666")]
		private Label _Label666;

		[AccessedThroughProperty("Label665")]
		private Label _Label665;

		[AccessedThroughProperty("Label664")]
		private Label _Label664;

		[AccessedThroughProperty("Label663")]
		private Label _Label663;

		[AccessedThroughProperty("Label662")]
		private Label _Label662;

		[AccessedThroughProperty("Label661")]
		private Label _Label661;

		[AccessedThroughProperty("Label659")]
		private Label _Label659;

		[AccessedThroughProperty("Label427")]
		private Label _Label427;

		[AccessedThroughProperty("txtSchAITotal")]
		private TextBox _txtSchAITotal;

		[AccessedThroughProperty("txtSchAIAgri")]
		private TextBox _txtSchAIAgri;

		[AccessedThroughProperty("txtSchAIInterest")]
		private TextBox _txtSchAIInterest;

		[AccessedThroughProperty("txtSchAIDivident")]
		private TextBox _txtSchAIDivident;

		[AccessedThroughProperty("txtSchAICommission")]
		private TextBox _txtSchAICommission;

		[AccessedThroughProperty("txtSchAIRent")]
		private TextBox _txtSchAIRent;

		[AccessedThroughProperty("txtSchAIIncidental")]
		private TextBox _txtSchAIIncidental;

		[AccessedThroughProperty("txtSchAIMainObject")]
		private TextBox _txtSchAIMainObject;

		[AccessedThroughProperty("txtSchAIOthers")]
		private TextBox _txtSchAIOthers;

		[AccessedThroughProperty("TabPage22")]
		private TabPage _TabPage22;

		[AccessedThroughProperty("sprSchER")]
		private FarPoint.Win.Spread.FpSpread _sprSchER;

		[AccessedThroughProperty("sprSchER_Sheet1")]
		private FarPoint.Win.Spread.SheetView _sprSchER_Sheet1;

		[AccessedThroughProperty("txtOtherDonation")]
		private TextBox _txtOtherDonation;

		[AccessedThroughProperty("txtGrantsReceivedFormGovt")]
		private TextBox _txtGrantsReceivedFormGovt;

		[AccessedThroughProperty("Label536")]
		private Label _Label536;

		[AccessedThroughProperty("txtGrantsReceivedFromCompanie")]
		private TextBox _txtGrantsReceivedFromCompanie;

		[AccessedThroughProperty("Label676")]
		private Label _Label676;

		[AccessedThroughProperty("Label678")]
		private Label _Label678;

		[AccessedThroughProperty("txtOthCurpusTotal")]
		private TextBox _txtOthCurpusTotal;

		[AccessedThroughProperty("Label677")]
		private Label _Label677;

		[AccessedThroughProperty("Label680")]
		private Label _Label680;

		[AccessedThroughProperty("sprSch115TDetail")]
		private FarPoint.Win.Spread.FpSpread _sprSch115TDetail;

		[AccessedThroughProperty("sprOtherAudit")]
		private FarPoint.Win.Spread.FpSpread _sprOtherAudit;

		[AccessedThroughProperty("sprOtherAudit_Sheet1")]
		private FarPoint.Win.Spread.SheetView _sprOtherAudit_Sheet1;

		[AccessedThroughProperty("Label544")]
		private Label _Label544;

		[AccessedThroughProperty("Label679")]
		private Label _Label679;

		[AccessedThroughProperty("sprMember")]
		private FarPoint.Win.Spread.FpSpread _sprMember;

		[AccessedThroughProperty("sprMember_Sheet1")]
		private FarPoint.Win.Spread.SheetView _sprMember_Sheet1;

		[AccessedThroughProperty("sprSch115TDetail_Sheet1")]
		private FarPoint.Win.Spread.SheetView _sprSch115TDetail_Sheet1;

		[AccessedThroughProperty("sprExmpIncomeUS1021")]
		private FarPoint.Win.Spread.FpSpread _sprExmpIncomeUS1021;

		internal virtual Label Label419
		{
			get
			{
				return _Label419;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label419 = value;
			}
		}

		internal virtual Label Label612
		{
			get
			{
				return _Label612;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label612 = value;
			}
		}

		internal virtual Label Label635
		{
			get
			{
				return _Label635;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label635 = value;
			}
		}

		internal virtual Label Label636
		{
			get
			{
				return _Label636;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label636 = value;
			}
		}

		internal virtual Label Label637
		{
			get
			{
				return _Label637;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label637 = value;
			}
		}

		internal virtual Label Label639
		{
			get
			{
				return _Label639;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label639 = value;
			}
		}

		internal virtual Label Label641
		{
			get
			{
				return _Label641;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label641 = value;
			}
		}

		internal virtual Label Label642
		{
			get
			{
				return _Label642;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label642 = value;
			}
		}

		internal virtual Label Label643
		{
			get
			{
				return _Label643;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label643 = value;
			}
		}

		internal virtual Label Label644
		{
			get
			{
				return _Label644;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label644 = value;
			}
		}

		internal virtual Label Label655
		{
			get
			{
				return _Label655;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label655 = value;
			}
		}

		internal virtual Label lblDITLogin
		{
			get
			{
				return _lblDITLogin;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = lblDITLogin_Click;
				Label lblDITLogin = _lblDITLogin;
				if (lblDITLogin != null)
				{
					lblDITLogin.Click -= value2;
				}
				_lblDITLogin = value;
				lblDITLogin = _lblDITLogin;
				if (lblDITLogin != null)
				{
					lblDITLogin.Click += value2;
				}
			}
		}

		internal virtual Label Label638
		{
			get
			{
				return _Label638;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label638 = value;
			}
		}

		internal virtual Label Label656
		{
			get
			{
				return _Label656;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label656 = value;
			}
		}

		internal virtual TextBox txtTotSurcharge
		{
			get
			{
				return _txtTotSurcharge;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtTotSurcharge = value;
			}
		}

		internal virtual Label Label658
		{
			get
			{
				return _Label658;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label658 = value;
			}
		}

		internal virtual TextBox txtSurcharge25
		{
			get
			{
				return _txtSurcharge25;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtSurcharge25_TextChanged;
				TextBox txtSurcharge = _txtSurcharge25;
				if (txtSurcharge != null)
				{
					txtSurcharge.TextChanged -= value2;
				}
				_txtSurcharge25 = value;
				txtSurcharge = _txtSurcharge25;
				if (txtSurcharge != null)
				{
					txtSurcharge.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label657
		{
			get
			{
				return _Label657;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label657 = value;
			}
		}

		internal virtual Label Label155
		{
			get
			{
				return _Label155;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label155 = value;
			}
		}

		internal virtual Label Label666
		{
			get
			{
				return _Label666;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label666 = value;
			}
		}

		internal virtual Label Label665
		{
			get
			{
				return _Label665;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label665 = value;
			}
		}

		internal virtual Label Label664
		{
			get
			{
				return _Label664;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label664 = value;
			}
		}

		internal virtual Label Label663
		{
			get
			{
				return _Label663;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label663 = value;
			}
		}

		internal virtual Label Label662
		{
			get
			{
				return _Label662;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label662 = value;
			}
		}

		internal virtual Label Label661
		{
			get
			{
				return _Label661;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label661 = value;
			}
		}

		internal virtual Label Label659
		{
			get
			{
				return _Label659;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label659 = value;
			}
		}

		internal virtual Label Label427
		{
			get
			{
				return _Label427;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label427 = value;
			}
		}

		internal virtual TextBox txtSchAITotal
		{
			get
			{
				return _txtSchAITotal;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtSchAITotal_TextChanged;
				TextBox txtSchAITotal = _txtSchAITotal;
				if (txtSchAITotal != null)
				{
					txtSchAITotal.TextChanged -= value2;
				}
				_txtSchAITotal = value;
				txtSchAITotal = _txtSchAITotal;
				if (txtSchAITotal != null)
				{
					txtSchAITotal.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtSchAIAgri
		{
			get
			{
				return _txtSchAIAgri;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtSchAIOthers_TextChanged;
				TextBox txtSchAIAgri = _txtSchAIAgri;
				if (txtSchAIAgri != null)
				{
					txtSchAIAgri.TextChanged -= value2;
				}
				_txtSchAIAgri = value;
				txtSchAIAgri = _txtSchAIAgri;
				if (txtSchAIAgri != null)
				{
					txtSchAIAgri.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtSchAIInterest
		{
			get
			{
				return _txtSchAIInterest;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtSchAIOthers_TextChanged;
				TextBox txtSchAIInterest = _txtSchAIInterest;
				if (txtSchAIInterest != null)
				{
					txtSchAIInterest.TextChanged -= value2;
				}
				_txtSchAIInterest = value;
				txtSchAIInterest = _txtSchAIInterest;
				if (txtSchAIInterest != null)
				{
					txtSchAIInterest.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtSchAIDivident
		{
			get
			{
				return _txtSchAIDivident;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtSchAIOthers_TextChanged;
				TextBox txtSchAIDivident = _txtSchAIDivident;
				if (txtSchAIDivident != null)
				{
					txtSchAIDivident.TextChanged -= value2;
				}
				_txtSchAIDivident = value;
				txtSchAIDivident = _txtSchAIDivident;
				if (txtSchAIDivident != null)
				{
					txtSchAIDivident.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtSchAICommission
		{
			get
			{
				return _txtSchAICommission;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtSchAIOthers_TextChanged;
				TextBox txtSchAICommission = _txtSchAICommission;
				if (txtSchAICommission != null)
				{
					txtSchAICommission.TextChanged -= value2;
				}
				_txtSchAICommission = value;
				txtSchAICommission = _txtSchAICommission;
				if (txtSchAICommission != null)
				{
					txtSchAICommission.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtSchAIRent
		{
			get
			{
				return _txtSchAIRent;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtSchAIOthers_TextChanged;
				TextBox txtSchAIRent = _txtSchAIRent;
				if (txtSchAIRent != null)
				{
					txtSchAIRent.TextChanged -= value2;
				}
				_txtSchAIRent = value;
				txtSchAIRent = _txtSchAIRent;
				if (txtSchAIRent != null)
				{
					txtSchAIRent.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtSchAIIncidental
		{
			get
			{
				return _txtSchAIIncidental;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtSchAIOthers_TextChanged;
				TextBox txtSchAIIncidental = _txtSchAIIncidental;
				if (txtSchAIIncidental != null)
				{
					txtSchAIIncidental.TextChanged -= value2;
				}
				_txtSchAIIncidental = value;
				txtSchAIIncidental = _txtSchAIIncidental;
				if (txtSchAIIncidental != null)
				{
					txtSchAIIncidental.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtSchAIMainObject
		{
			get
			{
				return _txtSchAIMainObject;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtSchAIOthers_TextChanged;
				TextBox txtSchAIMainObject = _txtSchAIMainObject;
				if (txtSchAIMainObject != null)
				{
					txtSchAIMainObject.TextChanged -= value2;
				}
				_txtSchAIMainObject = value;
				txtSchAIMainObject = _txtSchAIMainObject;
				if (txtSchAIMainObject != null)
				{
					txtSchAIMainObject.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtSchAIOthers
		{
			get
			{
				return _txtSchAIOthers;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtSchAIOthers_TextChanged;
				EventHandler value3 = txtSchAIOthers_TextChanged;
				TextBox txtSchAIOthers = _txtSchAIOthers;
				if (txtSchAIOthers != null)
				{
					txtSchAIOthers.TextChanged -= value2;
					txtSchAIOthers.TextChanged -= value3;
				}
				_txtSchAIOthers = value;
				txtSchAIOthers = _txtSchAIOthers;
				if (txtSchAIOthers != null)
				{
					txtSchAIOthers.TextChanged += value2;
					txtSchAIOthers.TextChanged += value3;
				}
			}
		}

		internal virtual TabPage TabPage22
		{
			get
			{
				return _TabPage22;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TabPage22 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprSchER
		{
			get
			{
				return _sprSchER;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.EditorNotifyEventHandler value2 = sprSchER_ButtonClicked;
				FarPoint.Win.Spread.ChangeEventHandler value3 = sprSchER_Change;
				FarPoint.Win.Spread.FpSpread sprSchER = _sprSchER;
				if (sprSchER != null)
				{
					sprSchER.ButtonClicked -= value2;
					sprSchER.Change -= value3;
				}
				_sprSchER = value;
				sprSchER = _sprSchER;
				if (sprSchER != null)
				{
					sprSchER.ButtonClicked += value2;
					sprSchER.Change += value3;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprSchER_Sheet1
		{
			get
			{
				return _sprSchER_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprSchER_Sheet1 = value;
			}
		}

		internal virtual TextBox txtOtherDonation
		{
			get
			{
				return _txtOtherDonation;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtGrantsReceivedFormGovt_TextChanged;
				TextBox txtOtherDonation = _txtOtherDonation;
				if (txtOtherDonation != null)
				{
					txtOtherDonation.TextChanged -= value2;
				}
				_txtOtherDonation = value;
				txtOtherDonation = _txtOtherDonation;
				if (txtOtherDonation != null)
				{
					txtOtherDonation.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtGrantsReceivedFormGovt
		{
			get
			{
				return _txtGrantsReceivedFormGovt;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtGrantsReceivedFormGovt_TextChanged;
				TextBox txtGrantsReceivedFormGovt = _txtGrantsReceivedFormGovt;
				if (txtGrantsReceivedFormGovt != null)
				{
					txtGrantsReceivedFormGovt.TextChanged -= value2;
				}
				_txtGrantsReceivedFormGovt = value;
				txtGrantsReceivedFormGovt = _txtGrantsReceivedFormGovt;
				if (txtGrantsReceivedFormGovt != null)
				{
					txtGrantsReceivedFormGovt.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label536
		{
			get
			{
				return _Label536;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label536 = value;
			}
		}

		internal virtual TextBox txtGrantsReceivedFromCompanie
		{
			get
			{
				return _txtGrantsReceivedFromCompanie;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtGrantsReceivedFormGovt_TextChanged;
				TextBox txtGrantsReceivedFromCompanie = _txtGrantsReceivedFromCompanie;
				if (txtGrantsReceivedFromCompanie != null)
				{
					txtGrantsReceivedFromCompanie.TextChanged -= value2;
				}
				_txtGrantsReceivedFromCompanie = value;
				txtGrantsReceivedFromCompanie = _txtGrantsReceivedFromCompanie;
				if (txtGrantsReceivedFromCompanie != null)
				{
					txtGrantsReceivedFromCompanie.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label676
		{
			get
			{
				return _Label676;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label676 = value;
			}
		}

		internal virtual Label Label678
		{
			get
			{
				return _Label678;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label678 = value;
			}
		}

		internal virtual TextBox txtOthCurpusTotal
		{
			get
			{
				return _txtOthCurpusTotal;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtCorpusFundDonation_TextChanged;
				TextBox txtOthCurpusTotal = _txtOthCurpusTotal;
				if (txtOthCurpusTotal != null)
				{
					txtOthCurpusTotal.TextChanged -= value2;
				}
				_txtOthCurpusTotal = value;
				txtOthCurpusTotal = _txtOthCurpusTotal;
				if (txtOthCurpusTotal != null)
				{
					txtOthCurpusTotal.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label677
		{
			get
			{
				return _Label677;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label677 = value;
			}
		}

		internal virtual Label Label680
		{
			get
			{
				return _Label680;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label680 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprSch115TDetail
		{
			get
			{
				return _sprSch115TDetail;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.ChangeEventHandler value2 = sprSch115TDetail_Change;
				FarPoint.Win.Spread.FpSpread sprSch115TDetail = _sprSch115TDetail;
				if (sprSch115TDetail != null)
				{
					sprSch115TDetail.Change -= value2;
				}
				_sprSch115TDetail = value;
				sprSch115TDetail = _sprSch115TDetail;
				if (sprSch115TDetail != null)
				{
					sprSch115TDetail.Change += value2;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprOtherAudit
		{
			get
			{
				return _sprOtherAudit;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler value2 = sprOtherAudit_Advance;
				FarPoint.Win.Spread.FpSpread sprOtherAudit = _sprOtherAudit;
				if (sprOtherAudit != null)
				{
					sprOtherAudit.Advance -= value2;
				}
				_sprOtherAudit = value;
				sprOtherAudit = _sprOtherAudit;
				if (sprOtherAudit != null)
				{
					sprOtherAudit.Advance += value2;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprOtherAudit_Sheet1
		{
			get
			{
				return _sprOtherAudit_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprOtherAudit_Sheet1 = value;
			}
		}

		internal virtual Label Label544
		{
			get
			{
				return _Label544;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label544 = value;
			}
		}

		internal virtual Label Label679
		{
			get
			{
				return _Label679;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label679 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprMember
		{
			get
			{
				return _sprMember;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler value2 = sprMember_Advance;
				FarPoint.Win.Spread.FpSpread sprMember = _sprMember;
				if (sprMember != null)
				{
					sprMember.Advance -= value2;
				}
				_sprMember = value;
				sprMember = _sprMember;
				if (sprMember != null)
				{
					sprMember.Advance += value2;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprMember_Sheet1
		{
			get
			{
				return _sprMember_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprMember_Sheet1 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprSch115TDetail_Sheet1
		{
			get
			{
				return _sprSch115TDetail_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprSch115TDetail_Sheet1 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprExmpIncomeUS1021
		{
			get
			{
				return _sprExmpIncomeUS1021;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler value2 = sprExmpIncomeUS1021_Advance;
				FarPoint.Win.Spread.ChangeEventHandler value3 = sprExmpIncomeUS1021_Change;
				System.EventHandler value4 = sprExmpIncomeUS1021_MouseHover;
				FarPoint.Win.Spread.FpSpread sprExmpIncomeUS = _sprExmpIncomeUS1021;
				if (sprExmpIncomeUS != null)
				{
					sprExmpIncomeUS.Advance -= value2;
					sprExmpIncomeUS.Change -= value3;
					((Control)sprExmpIncomeUS).MouseHover -= value4;
				}
				_sprExmpIncomeUS1021 = value;
				sprExmpIncomeUS = _sprExmpIncomeUS1021;
				if (sprExmpIncomeUS != null)
				{
					sprExmpIncomeUS.Advance += value2;
					sprExmpIncomeUS.Change += value3;
					((Control)sprExmpIncomeUS).MouseHover += value4;
				}
			}
		}
	}
}
