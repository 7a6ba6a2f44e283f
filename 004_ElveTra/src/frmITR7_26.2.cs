/*
 * Declares the form's controls as properties: FarPoint spreads with their sheet views, and
 * WinForms labels, text boxes and a masked date box. Most controls are plain auto-properties. The
 * spread and text box properties that have a backing field use their setter to move event handlers
 * from the old control to the new one, so events stay wired to whichever control is currently
 * assigned. Several text boxes share one TextChanged handler, so editing any of them runs the same
 * code. Handlers are only wired through these setters, so assigning a backing field directly
 * leaves the control with no handlers.
 */
using System.Data.OleDb;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using ElvaTec;
using FarPoint.Win;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR7_26 : System.Windows.Forms.Form
	{
		#region Fields && Properties

		/// <summary>
		/// Sheet views of the spreads are plain auto-properties with no event wiring, so assigning
		/// one hooks up no handlers.
		/// </summary>
		internal virtual FarPoint.Win.Spread.SheetView sprSchKPartB_Sheet1 { get; set; }

		internal virtual FarPoint.Win.Spread.SheetView sprSchKPartC_Sheet1 { get; set; }

		internal virtual FarPoint.Win.Spread.SheetView sprSchKPartD_Sheet1 { get; set; }

		internal virtual FarPoint.Win.Spread.SheetView sprSchKPartE_Sheet1 { get; set; }

		internal virtual FarPoint.Win.Spread.SheetView sprAmtAccumulatedDetail_Sheet1 { get; set; }

		/// <summary>
		/// Backing field for the part C spread. Write through the sprSchKPartC property instead so
		/// the handlers follow the control.
		/// </summary>
		private FarPoint.Win.Spread.FpSpread _sprSchKPartC;

		internal virtual FarPoint.Win.Spread.FpSpread sprSchKPartC
		{
			get
			{
				return _sprSchKPartC;
			}

			// Unhooks the five handlers from the old spread before storing the new one, then hooks
			// them to it. For example, if spread A is replaced by B, A stops raising into this
			// form and B starts. Assigning the same spread again removes and re-adds each handler,
			// so it is never subscribed twice. Assigning null only unhooks.
			set
			{
				if (_sprSchKPartC != null)
				{
					_sprSchKPartC.Advance -= sprSchKPartC_Advance;
					_sprSchKPartC.Change -= sprSchKPartC_Change;
					_sprSchKPartC.MouseDown -= sprSchKPartC_MouseDown;
					// Of the three wired spreads, only part C also subscribes Enter and Leave, so
					// focus changes on it run code that does not run for parts D and E.
					_sprSchKPartC.Enter -= sprSchKPartC_Enter;
					_sprSchKPartC.Leave -= sprSchKPartC_Leave;
				}

				_sprSchKPartC = value;
				if (_sprSchKPartC != null)
				{
					_sprSchKPartC.Advance += sprSchKPartC_Advance;
					_sprSchKPartC.Change += sprSchKPartC_Change;
					_sprSchKPartC.MouseDown += sprSchKPartC_MouseDown;
					_sprSchKPartC.Enter += sprSchKPartC_Enter;
					_sprSchKPartC.Leave += sprSchKPartC_Leave;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label514 { get; set; }

		internal virtual System.Windows.Forms.TextBox txtSchKPartC2 { get; set; }

		internal virtual System.Windows.Forms.TextBox txtSchKPartC1 { get; set; }

		internal virtual System.Windows.Forms.TextBox txtSchKPartC { get; set; }

		internal virtual System.Windows.Forms.TextBox txtSchKPartD2 { get; set; }

		internal virtual System.Windows.Forms.TextBox txtSchKPartD1 { get; set; }

		private FarPoint.Win.Spread.FpSpread _sprSchKPartD;

		internal virtual FarPoint.Win.Spread.FpSpread sprSchKPartD
		{
			get
			{
				return _sprSchKPartD;
			}

			set
			{
				// Moves Advance, Change and MouseDown from the old part D spread to the new one.
				// This follows the same detach-then-attach order as part C, but without the focus
				// events.
				if (_sprSchKPartD != null)
				{
					_sprSchKPartD.Advance -= sprSchKPartD_Advance;
					_sprSchKPartD.Change -= sprSchKPartD_Change;
					_sprSchKPartD.MouseDown -= sprSchKPartD_MouseDown;
				}

				_sprSchKPartD = value;
				if (_sprSchKPartD != null)
				{
					_sprSchKPartD.Advance += sprSchKPartD_Advance;
					_sprSchKPartD.Change += sprSchKPartD_Change;
					_sprSchKPartD.MouseDown += sprSchKPartD_MouseDown;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label515 { get; set; }

		internal virtual System.Windows.Forms.TextBox txtSchKPartE2 { get; set; }

		internal virtual System.Windows.Forms.TextBox txtSchKPartE1 { get; set; }

		internal virtual System.Windows.Forms.TextBox txtSchKPartE { get; set; }

		private FarPoint.Win.Spread.FpSpread _sprSchKPartE;

		internal virtual FarPoint.Win.Spread.FpSpread sprSchKPartE
		{
			get
			{
				return _sprSchKPartE;
			}

			set
			{
				// Moves the same three events as part D, using part E's own handlers.
				if (_sprSchKPartE != null)
				{
					_sprSchKPartE.Advance -= sprSchKPartE_Advance;
					_sprSchKPartE.Change -= sprSchKPartE_Change;
					_sprSchKPartE.MouseDown -= sprSchKPartE_MouseDown;
				}

				_sprSchKPartE = value;
				if (_sprSchKPartE != null)
				{
					_sprSchKPartE.Advance += sprSchKPartE_Advance;
					_sprSchKPartE.Change += sprSchKPartE_Change;
					_sprSchKPartE.MouseDown += sprSchKPartE_MouseDown;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label516 { get; set; }

		internal virtual System.Windows.Forms.Label Label47 { get; set; }

		internal virtual System.Windows.Forms.MaskedTextBox mskDate { get; set; }

		internal virtual System.Windows.Forms.Label Label51 { get; set; }

		internal virtual System.Windows.Forms.Label Label67 { get; set; }

		internal virtual System.Windows.Forms.TextBox txtVerfPlace { get; set; }

		/// <summary>
		/// Despite its name, txtPlace is declared as a Label, not a TextBox. Text typed by the user
		/// goes through txtVerfPlace instead.
		/// </summary>
		internal virtual System.Windows.Forms.Label txtPlace { get; set; }

		internal virtual System.Windows.Forms.TextBox txtVerfPAN { get; set; }

		internal virtual System.Windows.Forms.Label Label70 { get; set; }

		internal virtual System.Windows.Forms.TextBox txtFatherName { get; set; }

		internal virtual System.Windows.Forms.Label Label71 { get; set; }

		internal virtual System.Windows.Forms.TextBox txtFullName { get; set; }

		internal virtual System.Windows.Forms.Label Label72 { get; set; }

		private System.Windows.Forms.TextBox _txtCurrentYearLoss;

		internal virtual System.Windows.Forms.TextBox txtCurrentYearLoss
		{
			get
			{
				return _txtCurrentYearLoss;
			}

			set
			{
				// txtCurrentYearLoss and txtIncChargbleTotal both subscribe
				// txtIncChargbleTotal_TextChanged. A change in either box runs the same handler.
				if (_txtCurrentYearLoss != null)
				{
					_txtCurrentYearLoss.TextChanged -= txtIncChargbleTotal_TextChanged;
				}

				_txtCurrentYearLoss = value;
				if (_txtCurrentYearLoss != null)
				{
					_txtCurrentYearLoss.TextChanged += txtIncChargbleTotal_TextChanged;
				}
			}
		}

		private System.Windows.Forms.TextBox _txtIncChrgbleUS13A;

		internal virtual System.Windows.Forms.TextBox txtIncChrgbleUS13A
		{
			get
			{
				return _txtIncChrgbleUS13A;
			}

			set
			{
				if (_txtIncChrgbleUS13A != null)
				{
					// txtt2TotIncNotPart7And11Abv_TextChanged is also subscribed by
					// txtIncChagbleUS113, so an edit in either box reaches it.
					_txtIncChrgbleUS13A.TextChanged -= txtt2TotIncNotPart7And11Abv_TextChanged;
				}

				_txtIncChrgbleUS13A = value;
				if (_txtIncChrgbleUS13A != null)
				{
					_txtIncChrgbleUS13A.TextChanged += txtt2TotIncNotPart7And11Abv_TextChanged;
				}
			}
		}

		private System.Windows.Forms.TextBox _txtIncChagbleUS113;

		internal virtual System.Windows.Forms.TextBox txtIncChagbleUS113
		{
			get
			{
				return _txtIncChagbleUS113;
			}

			set
			{
				// txtIncChagbleUS113 subscribes two handlers. Multicast delegates run in
				// subscription order, so txtGrossIncome_TextChanged runs before
				// txtt2TotIncNotPart7And11Abv_TextChanged on each change. Keep both removals here
				// so that swapping the box does not leave either handler on the old control.
				if (_txtIncChagbleUS113 != null)
				{
					_txtIncChagbleUS113.TextChanged -= txtGrossIncome_TextChanged;
					_txtIncChagbleUS113.TextChanged -= txtt2TotIncNotPart7And11Abv_TextChanged;
				}

				_txtIncChagbleUS113 = value;
				if (_txtIncChagbleUS113 != null)
				{
					_txtIncChagbleUS113.TextChanged += txtGrossIncome_TextChanged;
					_txtIncChagbleUS113.TextChanged += txtt2TotIncNotPart7And11Abv_TextChanged;
				}
			}
		}

		private System.Windows.Forms.TextBox _txtExmptIncomeUS1023C;

		internal virtual System.Windows.Forms.TextBox txtExmptIncomeUS1023C
		{
			get
			{
				return _txtExmptIncomeUS1023C;
			}

			set
			{
				if (_txtExmptIncomeUS1023C != null)
				{
					// txtGrossIncome_TextChanged is shared by this box, txtExmpIncomeUS1021 and
					// txtIncChagbleUS113, so any of the three edits triggers it.
					_txtExmptIncomeUS1023C.TextChanged -= txtGrossIncome_TextChanged;
				}

				_txtExmptIncomeUS1023C = value;
				if (_txtExmptIncomeUS1023C != null)
				{
					_txtExmptIncomeUS1023C.TextChanged += txtGrossIncome_TextChanged;
				}
			}
		}

		private System.Windows.Forms.TextBox _txtExmpIncomeUS1021;

		internal virtual System.Windows.Forms.TextBox txtExmpIncomeUS1021
		{
			get
			{
				return _txtExmpIncomeUS1021;
			}

			set
			{
				if (_txtExmpIncomeUS1021 != null)
				{
					_txtExmpIncomeUS1021.TextChanged -= txtGrossIncome_TextChanged;
				}

				_txtExmpIncomeUS1021 = value;
				if (_txtExmpIncomeUS1021 != null)
				{
					_txtExmpIncomeUS1021.TextChanged += txtGrossIncome_TextChanged;
				}
			}
		}

		private System.Windows.Forms.TextBox _txtIncCharge115BBI;

		internal virtual System.Windows.Forms.TextBox txtIncCharge115BBI
		{
			get
			{
				return _txtIncCharge115BBI;
			}

			set
			{
				if (_txtIncCharge115BBI != null)
				{
					// txtGrossTotalIncome_TextChanged is subscribed by four boxes here:
					// txtIncCharge115BBI, txtAnonymousDonations, txtSpecialRateIncome and
					// txtGrossTotalIncome itself.
					_txtIncCharge115BBI.TextChanged -= txtGrossTotalIncome_TextChanged;
				}

				_txtIncCharge115BBI = value;
				if (_txtIncCharge115BBI != null)
				{
					_txtIncCharge115BBI.TextChanged += txtGrossTotalIncome_TextChanged;
				}
			}
		}

		private System.Windows.Forms.TextBox _txtAnonymousDonations;

		internal virtual System.Windows.Forms.TextBox txtAnonymousDonations
		{
			get
			{
				return _txtAnonymousDonations;
			}

			set
			{
				if (_txtAnonymousDonations != null)
				{
					_txtAnonymousDonations.TextChanged -= txtGrossTotalIncome_TextChanged;
				}

				_txtAnonymousDonations = value;
				if (_txtAnonymousDonations != null)
				{
					_txtAnonymousDonations.TextChanged += txtGrossTotalIncome_TextChanged;
				}
			}
		}

		private System.Windows.Forms.TextBox _txtNetAgriculturalIncome;

		internal virtual System.Windows.Forms.TextBox txtNetAgriculturalIncome
		{
			get
			{
				return _txtNetAgriculturalIncome;
			}

			set
			{
				if (_txtNetAgriculturalIncome != null)
				{
					// The agricultural income box is wired to txtt2GrossTotalIncome_TextChanged.
					// This is a different handler from the txtGrossTotalIncome_TextChanged used by
					// the neighbouring income boxes.
					_txtNetAgriculturalIncome.TextChanged -= txtt2GrossTotalIncome_TextChanged;
				}

				_txtNetAgriculturalIncome = value;
				if (_txtNetAgriculturalIncome != null)
				{
					_txtNetAgriculturalIncome.TextChanged += txtt2GrossTotalIncome_TextChanged;
				}
			}
		}

		private System.Windows.Forms.TextBox _txtSpecialRateIncome;

		internal virtual System.Windows.Forms.TextBox txtSpecialRateIncome
		{
			get
			{
				return _txtSpecialRateIncome;
			}

			set
			{
				if (_txtSpecialRateIncome != null)
				{
					// Same shared txtGrossTotalIncome_TextChanged handler as the other three
					// subscribers.
					_txtSpecialRateIncome.TextChanged -= txtGrossTotalIncome_TextChanged;
				}

				_txtSpecialRateIncome = value;
				if (_txtSpecialRateIncome != null)
				{
					_txtSpecialRateIncome.TextChanged += txtGrossTotalIncome_TextChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label387 { get; set; }

		internal virtual System.Windows.Forms.Label Label388 { get; set; }

		internal virtual System.Windows.Forms.Label Label390 { get; set; }

		internal virtual System.Windows.Forms.Label Label391 { get; set; }

		private System.Windows.Forms.TextBox _txtTotalCapGain;

		internal virtual System.Windows.Forms.TextBox txtTotalCapGain
		{
			get
			{
				return _txtTotalCapGain;
			}

			set
			{
				if (_txtTotalCapGain != null)
				{
					// The total capital gain box is wired to txtPartB1CGe_TextChanged rather than
					// a handler named after itself.
					_txtTotalCapGain.TextChanged -= txtPartB1CGe_TextChanged;
				}

				_txtTotalCapGain = value;
				if (_txtTotalCapGain != null)
				{
					_txtTotalCapGain.TextChanged += txtPartB1CGe_TextChanged;
				}
			}
		}

		private System.Windows.Forms.TextBox _txtLongTerm;

		internal virtual System.Windows.Forms.TextBox txtLongTerm
		{
			get
			{
				return _txtLongTerm;
			}

			set
			{
				if (_txtLongTerm != null)
				{
					// txtLongTerm and txtShortTerm each subscribe their own handler and share
					// none.
					_txtLongTerm.TextChanged -= txtLongTerm_TextChanged;
				}

				_txtLongTerm = value;
				if (_txtLongTerm != null)
				{
					_txtLongTerm.TextChanged += txtLongTerm_TextChanged;
				}
			}
		}

		private System.Windows.Forms.TextBox _txtShortTerm;

		internal virtual System.Windows.Forms.TextBox txtShortTerm
		{
			get
			{
				return _txtShortTerm;
			}

			set
			{
				if (_txtShortTerm != null)
				{
					_txtShortTerm.TextChanged -= txtShortTerm_TextChanged;
				}

				_txtShortTerm = value;
				if (_txtShortTerm != null)
				{
					_txtShortTerm.TextChanged += txtShortTerm_TextChanged;
				}
			}
		}

		private System.Windows.Forms.TextBox _txtProfitGains;

		internal virtual System.Windows.Forms.TextBox txtProfitGains
		{
			get
			{
				return _txtProfitGains;
			}

			set
			{
				if (_txtProfitGains != null)
				{
					// The profit and gains box raises txtHPIncome_TextChanged rather than a
					// handler named after itself.
					_txtProfitGains.TextChanged -= txtHPIncome_TextChanged;
				}

				_txtProfitGains = value;
				if (_txtProfitGains != null)
				{
					_txtProfitGains.TextChanged += txtHPIncome_TextChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label383 { get; set; }

		private System.Windows.Forms.TextBox _txtGrossTotalIncome;

		internal virtual System.Windows.Forms.TextBox txtGrossTotalIncome
		{
			get
			{
				return _txtGrossTotalIncome;
			}

			set
			{
				// txtGrossTotalIncome subscribes its own handler, so the handler runs when this
				// box changes, not only when the three boxes feeding the same handler change.
				if (_txtGrossTotalIncome != null)
				{
					_txtGrossTotalIncome.TextChanged -= txtGrossTotalIncome_TextChanged;
				}

				_txtGrossTotalIncome = value;
				if (_txtGrossTotalIncome != null)
				{
					_txtGrossTotalIncome.TextChanged += txtGrossTotalIncome_TextChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label384 { get; set; }

		private System.Windows.Forms.TextBox _txtIncChargbleTotal;

		internal virtual System.Windows.Forms.TextBox txtIncChargbleTotal
		{
			get
			{
				return _txtIncChargbleTotal;
			}

			set
			{
				if (_txtIncChargbleTotal != null)
				{
					// Holds the same shared handler as txtCurrentYearLoss. When swapping either
					// control, keep the detach step so that the old box stops triggering it.
					_txtIncChargbleTotal.TextChanged -= txtIncChargbleTotal_TextChanged;
				}

				_txtIncChargbleTotal = value;
				if (_txtIncChargbleTotal != null)
				{
					_txtIncChargbleTotal.TextChanged += txtIncChargbleTotal_TextChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label372 { get; set; }

		internal virtual System.Windows.Forms.Label Label374 { get; set; }
		#endregion

	}
}
