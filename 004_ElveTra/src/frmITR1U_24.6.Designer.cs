using Microsoft.VisualBasic.CompilerServices;
using System.CodeDom.Compiler;
using System.Windows.Forms;
namespace ElveTra
{
	public partial class frmITR1U_24 : System.Windows.Forms.Form
	{

		internal virtual FarPoint.Win.Spread.FpSpread sprITRUReasons
		{
			get
			{
				return _sprITRUReasons;
			}

			set
			{
				var withEventsField_sprReasons = _sprITRUReasons;
				if (withEventsField_sprReasons != null)
				{
					withEventsField_sprReasons.Advance -= sprReasons_Advance;
					withEventsField_sprReasons.MouseDown -= sprITRUReasons_MouseDown;
				}

				_sprITRUReasons = value;
				if (_sprITRUReasons != null)
				{
					_sprITRUReasons.Advance += sprReasons_Advance;
					_sprITRUReasons.MouseDown += sprITRUReasons_MouseDown;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprITRUReasons_Sheet1
		{
			get
			{
				return _sprITRUReasons_Sheet1;
			}

			set
			{
				_sprITRUReasons_Sheet1 = value;
			}
		}

		internal virtual System.Windows.Forms.ComboBox cboITRUTaxcredit
		{
			get
			{
				return _cboITRUTaxcredit;
			}

			set
			{
				_cboITRUTaxcredit = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label130
		{
			get
			{
				return _Label130;
			}

			set
			{
				_Label130 = value;
			}
		}

		internal virtual System.Windows.Forms.ComboBox cboITRUAssyr
		{
			get
			{
				return _cboITRUAssyr;
			}

			set
			{
				var withEventsField_cboITRUAssyr = _cboITRUAssyr;
				if (withEventsField_cboITRUAssyr != null)
				{
					withEventsField_cboITRUAssyr.SelectedIndexChanged -= cboITRUAssyr_SelectedIndexChanged;
				}

				_cboITRUAssyr = value;
				if (_cboITRUAssyr != null)
				{
					_cboITRUAssyr.SelectedIndexChanged += cboITRUAssyr_SelectedIndexChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label131
		{
			get
			{
				return _Label131;
			}

			set
			{
				_Label131 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label132
		{
			get
			{
				return _Label132;
			}

			set
			{
				_Label132 = value;
			}
		}

		internal virtual System.Windows.Forms.ComboBox cboITRUField139
		{
			get
			{
				return _cboITRUField139;
			}

			set
			{
				_cboITRUField139 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label133
		{
			get
			{
				return _Label133;
			}

			set
			{
				_Label133 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtITRUAssesseeName
		{
			get
			{
				return _txtITRUAssesseeName;
			}

			set
			{
				_txtITRUAssesseeName = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label134
		{
			get
			{
				return _Label134;
			}

			set
			{
				_Label134 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label135
		{
			get
			{
				return _Label135;
			}

			set
			{
				_Label135 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label136
		{
			get
			{
				return _Label136;
			}

			set
			{
				_Label136 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label137
		{
			get
			{
				return _Label137;
			}

			set
			{
				_Label137 = value;
			}
		}

		internal virtual System.Windows.Forms.ComboBox cboITRUpdatingInc
		{
			get
			{
				return _cboITRUpdatingInc;
			}

			set
			{
				_cboITRUpdatingInc = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label138
		{
			get
			{
				return _Label138;
			}

			set
			{
				_Label138 = value;
			}
		}

		internal virtual System.Windows.Forms.ComboBox cboITRUfill139
		{
			get
			{
				return _cboITRUfill139;
			}

			set
			{
				_cboITRUfill139 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label139
		{
			get
			{
				return _Label139;
			}

			set
			{
				_Label139 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label167
		{
			get
			{
				return _Label167;
			}

			set
			{
				_Label167 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtITRUAdhaarId
		{
			get
			{
				return _txtITRUAdhaarId;
			}

			set
			{
				_txtITRUAdhaarId = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label168
		{
			get
			{
				return _Label168;
			}

			set
			{
				_Label168 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label169
		{
			get
			{
				return _Label169;
			}

			set
			{
				_Label169 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtITRUAdhaarNo
		{
			get
			{
				return _txtITRUAdhaarNo;
			}

			set
			{
				_txtITRUAdhaarNo = value;
			}
		}

		internal virtual System.Windows.Forms.MaskedTextBox mskITRUDate
		{
			get
			{
				return _mskITRUDate;
			}

			set
			{
				var withEventsField_mskITRUDate = _mskITRUDate;
				if (withEventsField_mskITRUDate != null)
				{
					withEventsField_mskITRUDate.TextChanged -= txtITRUAck_TextChanged;
				}

				_mskITRUDate = value;
				if (_mskITRUDate != null)
				{
					_mskITRUDate.TextChanged += txtITRUAck_TextChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtITRUAck
		{
			get
			{
				return _txtITRUAck;
			}

			set
			{
				var withEventsField__txtITRUAck = _txtITRUAck;
				if (withEventsField__txtITRUAck != null)
				{
					withEventsField__txtITRUAck.TextChanged -= txtITRUAck_TextChanged;
				}

				_txtITRUAck = value;
				if (_txtITRUAck != null)
				{
					_txtITRUAck.TextChanged += txtITRUAck_TextChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label170
		{
			get
			{
				return _Label170;
			}

			set
			{
				_Label170 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label171
		{
			get
			{
				return _Label171;
			}

			set
			{
				_Label171 = value;
			}
		}

		internal virtual System.Windows.Forms.TabPage TabPage11
		{
			get
			{
				return _TabPage11;
			}

			set
			{
				_TabPage11 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprITRUTxPayment2
		{
			get
			{
				return _sprITRUTxPayment2;
			}

			set
			{
				var withEventsField__sprITRUTxPayment2 = _sprITRUTxPayment2;
				if (withEventsField__sprITRUTxPayment2 != null)
				{
					withEventsField__sprITRUTxPayment2.Advance -= sprITRUTxPayment2_Advance;
					withEventsField__sprITRUTxPayment2.Change -= sprITRUTxPayment2_Change;
					withEventsField__sprITRUTxPayment2.MouseDown -= sprITRUTxPayment2_MouseDown;
				}

				_sprITRUTxPayment2 = value;
				if (_sprITRUTxPayment2 != null)
				{
					_sprITRUTxPayment2.Advance += sprITRUTxPayment2_Advance;
					_sprITRUTxPayment2.Change += sprITRUTxPayment2_Change;
					_sprITRUTxPayment2.MouseDown += sprITRUTxPayment2_MouseDown;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprITRUTxPayment2_Sheet1
		{
			get
			{
				return _sprITRUTxPayment2_Sheet1;
			}

			set
			{
				_sprITRUTxPayment2_Sheet1 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtITRU140B2
		{
			get
			{
				return _txtITRU140B2;
			}

			set
			{
				_txtITRU140B2 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtITRURelifamt
		{
			get
			{
				return _txtITRURelifamt;
			}

			set
			{
				_txtITRURelifamt = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label173
		{
			get
			{
				return _Label173;
			}

			set
			{
				_Label173 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label174
		{
			get
			{
				return _Label174;
			}

			set
			{
				_Label174 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label175
		{
			get
			{
				return _Label175;
			}

			set
			{
				_Label175 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprITRUTxPayment
		{
			get
			{
				return _sprITRUTxPayment;
			}

			set
			{
				var withEventsField__sprITRUTxPayment = _sprITRUTxPayment;
				if (withEventsField__sprITRUTxPayment != null)
				{
					withEventsField__sprITRUTxPayment.Advance -= sprITRUTxPayment_Advance;
					withEventsField__sprITRUTxPayment.Change -= sprITRUTxPayment_Change;
					withEventsField__sprITRUTxPayment.MouseDown -= sprITRUTxPayment_MouseDown;
				}

				_sprITRUTxPayment = value;
				if (_sprITRUTxPayment != null)
				{
					_sprITRUTxPayment.Advance += sprITRUTxPayment_Advance;
					_sprITRUTxPayment.Change += sprITRUTxPayment_Change;
					_sprITRUTxPayment.MouseDown += sprITRUTxPayment_MouseDown;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprITRUTxPayment_Sheet1
		{
			get
			{
				return _sprITRUTxPayment_Sheet1;
			}

			set
			{
				_sprITRUTxPayment_Sheet1 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtITRU140B
		{
			get
			{
				return _txtITRU140B;
			}

			set
			{
				var withEventsField__txtITRU140B = _txtITRU140B;
				if (withEventsField__txtITRU140B != null)
				{
					withEventsField__txtITRU140B.TextChanged -= txtITRU140B_TextChanged;
				}

				_txtITRU140B = value;
				if (_txtITRU140B != null)
				{
					_txtITRU140B.TextChanged += txtITRU140B_TextChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label176
		{
			get
			{
				return _Label176;
			}

			set
			{
				_Label176 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label177
		{
			get
			{
				return _Label177;
			}

			set
			{
				_Label177 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label140
		{
			get
			{
				return _Label140;
			}

			set
			{
				_Label140 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtITRUTax140B
		{
			get
			{
				return _txtITRUTax140B;
			}

			set
			{
				var withEventsField__txtITRUTax140B = _txtITRUTax140B;
				if (withEventsField__txtITRUTax140B != null)
				{
					withEventsField__txtITRUTax140B.TextChanged -= txtITRUTax140B_TextChanged;
				}

				_txtITRUTax140B = value;
				if (_txtITRUTax140B != null)
				{
					_txtITRUTax140B.TextChanged += txtITRUTax140B_TextChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtITRURegularSA
		{
			get
			{
				return _txtITRURegularSA;
			}

			set
			{
				var withEventsField__txtITRURegularSA = _txtITRURegularSA;
				if (withEventsField__txtITRURegularSA != null)
				{
					withEventsField__txtITRURegularSA.TextChanged -= txtITRUAmtPayable_TextChanged;
				}

				_txtITRURegularSA = value;
				if (_txtITRURegularSA != null)
				{
					_txtITRURegularSA.TextChanged += txtITRUAmtPayable_TextChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtITRU234F
		{
			get
			{
				return _txtITRU234F;
			}

			set
			{
				var withEventsField__txtITRU234F = _txtITRU234F;
				if (withEventsField__txtITRU234F != null)
				{
					withEventsField__txtITRU234F.TextChanged -= txtAggTaxLiaRefundNotIssue_TextChanged;
				}

				_txtITRU234F = value;
				if (_txtITRU234F != null)
				{
					_txtITRU234F.TextChanged += txtAggTaxLiaRefundNotIssue_TextChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtITRURefundIssue
		{
			get
			{
				return _txtITRURefundIssue;
			}

			set
			{
				var withEventsField__txtITRURefundIssue = _txtITRURefundIssue;
				if (withEventsField__txtITRURefundIssue != null)
				{
					withEventsField__txtITRURefundIssue.TextChanged -= txtITRUAmtPayable_TextChanged;
				}

				_txtITRURefundIssue = value;
				if (_txtITRURefundIssue != null)
				{
					_txtITRURefundIssue.TextChanged += txtITRUAmtPayable_TextChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtITRURefundClaimed
		{
			get
			{
				return _txtITRURefundClaimed;
			}

			set
			{
				var withEventsField__txtITRURefundClaimed = _txtITRURefundClaimed;
				if (withEventsField__txtITRURefundClaimed != null)
				{
					withEventsField__txtITRURefundClaimed.TextChanged -= txtITRUAmtPayable_TextChanged;
				}

				_txtITRURefundClaimed = value;
				if (_txtITRURefundClaimed != null)
				{
					_txtITRURefundClaimed.TextChanged += txtITRUAmtPayable_TextChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtITRUAmtPayableonLastValidRet
		{
			get
			{
				return _txtITRUAmtPayableonLastValidRet;
			}

			set
			{
				var withEventsField__txtITRUAmtPayableonLastValidRet = _txtITRUAmtPayableonLastValidRet;
				if (withEventsField__txtITRUAmtPayableonLastValidRet != null)
				{
					withEventsField__txtITRUAmtPayableonLastValidRet.TextChanged -= txtITRUAmtPayable_TextChanged;
				}

				_txtITRUAmtPayableonLastValidRet = value;
				if (_txtITRUAmtPayableonLastValidRet != null)
				{
					_txtITRUAmtPayableonLastValidRet.TextChanged += txtITRUAmtPayable_TextChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtITRUAmtPayable
		{
			get
			{
				return _txtITRUAmtPayable;
			}

			set
			{
				var withEventsField__txtITRUAmtPayable = _txtITRUAmtPayable;
				if (withEventsField__txtITRUAmtPayable != null)
				{
					withEventsField__txtITRUAmtPayable.TextChanged -= txtITRUAmtPayable_TextChanged;
				}

				_txtITRUAmtPayable = value;
				if (_txtITRUAmtPayable != null)
				{
					_txtITRUAmtPayable.TextChanged += txtITRUAmtPayable_TextChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtITRUTaxDue
		{
			get
			{
				return _txtITRUTaxDue;
			}

			set
			{
				_txtITRUTaxDue = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtITRUNetAmtPayable
		{
			get
			{
				return _txtITRUNetAmtPayable;
			}

			set
			{
				_txtITRUNetAmtPayable = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtITRUAddiTaxLia
		{
			get
			{
				return _txtITRUAddiTaxLia;
			}

			set
			{
				var withEventsField__txtITRUAddiTaxLia = _txtITRUAddiTaxLia;
				if (withEventsField__txtITRUAddiTaxLia != null)
				{
					withEventsField__txtITRUAddiTaxLia.TextChanged -= txtITRUAddiTaxLia_TextChanged;
				}

				_txtITRUAddiTaxLia = value;
				if (_txtITRUAddiTaxLia != null)
				{
					_txtITRUAddiTaxLia.TextChanged += txtITRUAddiTaxLia_TextChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtITRUAggTaxLiaRefundNotIssue
		{
			get
			{
				return _txtITRUAggTaxLiaRefundNotIssue;
			}

			set
			{
				var withEventsField__txtITRUAggTaxLiaRefundNotIssue = _txtITRUAggTaxLiaRefundNotIssue;
				if (withEventsField__txtITRUAggTaxLiaRefundNotIssue != null)
				{
					withEventsField__txtITRUAggTaxLiaRefundNotIssue.TextChanged -= txtAggTaxLiaRefundNotIssue_TextChanged;
				}

				_txtITRUAggTaxLiaRefundNotIssue = value;
				if (_txtITRUAggTaxLiaRefundNotIssue != null)
				{
					_txtITRUAggTaxLiaRefundNotIssue.TextChanged += txtAggTaxLiaRefundNotIssue_TextChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtITRUAggTaxLiaRefundIssue
		{
			get
			{
				return _txtITRUAggTaxLiaRefundIssue;
			}

			set
			{
				var withEventsField__txtITRUAggTaxLiaRefundIssue = _txtITRUAggTaxLiaRefundIssue;
				if (withEventsField__txtITRUAggTaxLiaRefundIssue != null)
				{
					withEventsField__txtITRUAggTaxLiaRefundIssue.TextChanged -= txtAggTaxLiaRefundNotIssue_TextChanged;
				}

				_txtITRUAggTaxLiaRefundIssue = value;
				if (_txtITRUAggTaxLiaRefundIssue != null)
				{
					_txtITRUAggTaxLiaRefundIssue.TextChanged += txtAggTaxLiaRefundNotIssue_TextChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label143
		{
			get
			{
				return _Label143;
			}

			set
			{
				_Label143 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label144
		{
			get
			{
				return _Label144;
			}

			set
			{
				_Label144 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label145
		{
			get
			{
				return _Label145;
			}

			set
			{
				_Label145 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label146
		{
			get
			{
				return _Label146;
			}

			set
			{
				_Label146 = value;
			}
		}
	}
}
