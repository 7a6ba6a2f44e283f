/*
 * Handles printing, row growth and running totals for the ITR-7 form's spread sheets and text
 * boxes. Clicking a sheet records it in TPITRMod1.activeSpread, and the Print menu reads that
 * shared field, so a sheet must be clicked before printing. The print handler picks a rule by
 * sheet name. It prints only sheets that have rows, or whose matching total box is positive; the
 * latter also get a footer showing that total. Text-change handlers form a chain. TDS and TCS
 * boxes feed the paid boxes, taxes paid splits against aggregate liability into payable or refund,
 * and payable rounds itself.
 */
using System;
using System.Linq;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra;

public partial class frmITR7_26 : System.Windows.Forms.Form {
	private void mnuPrint_Click(object sender, System.EventArgs e) {
		// Stays null for sheets judged by row count, so PrintSpreadSheet gets no footer for them.
		string strFooter = null;
		// activeSpread is only set by the sheets' MouseDown handlers, so it is null until the user
		// has clicked some sheet.
		if (TPITRMod1.activeSpread is null) {
			System.Windows.Forms.MessageBox.Show("Click on sheet after that Click here.");
			return;
		}

		// ActiveControl.Tag is typed object, so late-bound AddObject joins it into the header,
		// followed by a final "/n". The "/n" codes and the text go unchanged to PrintSpreadSheet
		// as header markup.
		string HeaderString = Conversions.ToString(Operators.AddObject(Operators.AddObject("/n /n Assessee Name : " + txtFullName.Text + "/n /n A. Y.  : " + TPITRMod1.strAY + "/n /n Return of Income : ITR-7 /n /n", ActiveControl.Tag), "/n"));
		// A null Name becomes "" and matches no case. Sheets that have a MouseDown handler but no
		// case here, such as sprITRDetails or sprHPInterest, print nothing and show no message.
		switch (TPITRMod1.activeSpread.Name ?? "") {
			// Row-count rule: the sheet prints only when its NonEmptyRowCount is above zero. An
			// empty sheet is skipped silently.
			case "sprBusinessActivity":
				{
					if (sprBusinessActivity_Sheet1.NonEmptyRowCount > 0)
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, HeaderString, strFooter);

					break;
				}
			case "sprAuditDetails":
				{
					if (sprAuditDetails_Sheet1.NonEmptyRowCount > 0)
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, HeaderString, strFooter);

					break;
				}
			case "sprOtherDetailB1":
				{
					if (sprOtherDetailB1_Sheet1.NonEmptyRowCount > 0)
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, HeaderString, strFooter);

					break;
				}
			case "sprAmtAccumulatedDetail":
				{
					if (sprAmtAccumulatedDetail_Sheet1.NonEmptyRowCount > 0)
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, HeaderString, strFooter);

					break;
				}
			case "sprSchKPartB":
				{
					if (sprSchKPartB_Sheet1.NonEmptyRowCount > 0)
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, HeaderString, strFooter);

					break;
				}
			case "sprSchKPartC":
				{
					if (sprSchKPartC_Sheet1.NonEmptyRowCount > 0)
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, HeaderString, strFooter);

					break;
				}
			case "sprSchKPartD":
				{
					if (sprSchKPartD_Sheet1.NonEmptyRowCount > 0)
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, HeaderString, strFooter);

					break;
				}
			case "sprSchKPartE":
				{
					if (sprSchKPartE_Sheet1.NonEmptyRowCount > 0)
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, HeaderString, strFooter);

					break;
				}
			case "sprSchLAuthorName":
				{
					if (sprSchLAuthorName_Sheet1.NonEmptyRowCount > 0)
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, HeaderString, strFooter);

					break;
				}
			case "sprSchLNamePY":
				{
					if (sprSchLNamePY_Sheet1.NonEmptyRowCount > 0)
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, HeaderString, strFooter);

					break;
				}
			case "sprSchLContribution":
				{
					if (sprSchLContribution_Sheet1.NonEmptyRowCount > 0)
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, HeaderString, strFooter);

					break;
				}
			case "sprSchLRelativesName":
				{
					if (sprSchLRelativesName_Sheet1.NonEmptyRowCount > 0)
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, HeaderString, strFooter);

					break;
				}
			// Total-box rule: printing depends on a related text box, not the sheet's rows.
			// Conversion.Val reads only the leading number, so "2500" or "2500 Rs" gives 2500 and
			// prints, while "" or a negative value gives 0 or less and skips.
			case "sprHouseProperty":
				{
					if (Conversion.Val(txtHousePropIncome.Text) > 0d)
					{
						// The footer carries formatting codes before "Total:". Only this footer
						// puts a space between "Total:" and the value.
						strFooter = "/fz\"9\"/fb1/rTotal: " + txtHousePropIncome.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, HeaderString, strFooter);
					}

					break;
				}
			case "sprOSOther":
				{
					if (Conversion.Val(txtOtherGrossIncome.Text) > 0d)
					{
						strFooter = "/fz\"9\"/fb1/rTotal:" + txtOtherGrossIncome.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, HeaderString, strFooter);
					}

					break;
				}
			case "sprAdvanceTax":
				{
					if (Conversion.Val(txtTotalSATax.Text) > 0d)
					{
						strFooter = "/fz\"9\"/fb1/rTotal:" + txtTotalSATax.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, HeaderString, strFooter);
					}

					break;
				}
			case "sprTDS16":
				{
					if (Conversion.Val(txtTotalTDS16.Text) > 0d)
					{
						strFooter = "/fz\"9\"/fb1/rTotal:" + txtTotalTDS16.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, HeaderString, strFooter);
					}

					break;
				}
			case "sprTDS16A":
				{
					if (Conversion.Val(txtTDS16A.Text) > 0d)
					{
						strFooter = "/fz\"9\"/fb1/rTotal:" + txtTDS16A.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, HeaderString, strFooter);
					}

					break;
				}
			case "sprTDS26QB":
				{
					if (Conversion.Val(txtSellerTDS.Text) > 0d)
					{
						strFooter = "/fz\"9\"/fb1/rTotal:" + txtSellerTDS.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, HeaderString, strFooter);
					}

					break;
				}
			case "sprTCS":
				{
					if (Conversion.Val(txtTotalTCS.Text) > 0d)
					{
						strFooter = "/fz\"9\"/fb1/rTotal:" + txtTotalTCS.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, HeaderString, strFooter);
					}

					break;
				}
			case "sprITR2SchdTR":
				{
					if (Conversion.Val(txtTotTaxOnFSI.Text) > 0d)
					{
						strFooter = "/fz\"9\"/fb1/rTotal:" + txtTotTaxOnFSI.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, HeaderString, strFooter);
					}

					break;
				}
			// From here on, the remaining sheets again use the row-count rule with no footer.
			case "sprSchBA":
				{
					if (sprSchBA_Sheet1.NonEmptyRowCount > 0)
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, HeaderString, strFooter);

					break;
				}
			case "sprITR2SchdFSI":
				{
					if (sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0)
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, HeaderString, strFooter);

					break;
				}
			case "sprITR2SchFAC":
				{
					if (sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0)
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, HeaderString, strFooter);

					break;
				}
			case "sprITR2SchFAD":
				{
					if (sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0)
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, HeaderString, strFooter);

					break;
				}
			case "sprITR2SchFAE":
				{
					if (sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0)
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, HeaderString, strFooter);

					break;
				}
			case "sprITR2SchFAF":
				{
					if (sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0)
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, HeaderString, strFooter);

					break;
				}
			case "sprITR2SchFAG":
				{
					if (sprITR2SchFAG_Sheet1.NonEmptyRowCount > 0)
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, HeaderString, strFooter);

					break;
				}
			case "sprSchITR2FAA":
				{
					if (sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0)
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, HeaderString, strFooter);

					break;
				}
			case "sprITR2SchFAB":
				{
					if (sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0)
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, HeaderString, strFooter);

					break;
				}
			case "sprITR2CoOwnerProp":
				{
					if (sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0)
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, HeaderString, strFooter);

					break;
				}
			case "sprTenantDetails":
				{
					if (sprTenantDetails_Sheet1.NonEmptyRowCount > 0)
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, HeaderString, strFooter);

					break;
				}
		}
	}

	/// <summary>
	/// A forward advance appends one blank row, so the grid grows as the user moves ahead while
	/// entering data; other advances leave the row count alone.
	/// </summary>
	private void sprTenantDetails_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e) {
		if (e.AdvanceNext) {
			sprTenantDetails_Sheet1.RowCount += 1;
		}
	}

	/// <summary>
	/// Every MouseDown handler below only stores its own sheet in the shared activeSpread field,
	/// which mnuPrint_Click later reads to decide what to print.
	/// </summary>
	private void sprAdvanceTax_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e) {
		TPITRMod1.activeSpread = sprAdvanceTax;
	}

	private void sprAmtAccumulatedDetail_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e) {
		TPITRMod1.activeSpread = sprAmtAccumulatedDetail;
	}

	/// <summary>
	/// This sheet has no case in mnuPrint_Click, so clicking it and then Print does nothing.
	/// </summary>
	private void sprITRDetails_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e) {
		TPITRMod1.activeSpread = sprITRDetails;
	}

	private void sprAuditDetails_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e) {
		TPITRMod1.activeSpread = sprAuditDetails;
	}

	private void sprProjectOrInstDtls_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e) {
		TPITRMod1.activeSpread = sprProjectOrInstDtls;
	}

	private void sprRegApprUnderITADtls_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e) {
		TPITRMod1.activeSpread = sprRegApprUnderITADtls;
	}

	private void sprRegApprUnderOthITADtls_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e) {
		TPITRMod1.activeSpread = sprRegApprUnderOthITADtls;
	}

	private void sprHouseProperty_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e) {
		TPITRMod1.activeSpread = sprHouseProperty;
	}

	private void sprITR2CoOwnerProp_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e) {
		TPITRMod1.activeSpread = sprITR2CoOwnerProp;
	}

	private void sprITR2SchdFSI_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e) {
		TPITRMod1.activeSpread = sprITR2SchdFSI;
	}

	private void sprITR2SchdTR_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e) {
		TPITRMod1.activeSpread = sprITR2SchdTR;
	}

	private void sprITR2SchFAB_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e) {
		TPITRMod1.activeSpread = sprITR2SchFAB;
	}

	private void sprITR2SchFAC_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e) {
		TPITRMod1.activeSpread = sprITR2SchFAC;
	}

	private void sprITR2SchFAD_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e) {
		TPITRMod1.activeSpread = sprITR2SchFAD;
	}

	private void sprITR2SchFAE_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e) {
		TPITRMod1.activeSpread = sprITR2SchFAE;
	}

	private void sprITR2SchFAF_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e) {
		TPITRMod1.activeSpread = sprITR2SchFAF;
	}

	private void sprITR2SchFAG_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e) {
		TPITRMod1.activeSpread = sprITR2SchFAG;
	}

	private void sprOtherDetailB1_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e) {
		TPITRMod1.activeSpread = sprOtherDetailB1;
	}

	/// <summary>
	/// Same forward-advance row growth as sprTenantDetails, for the sprSchBA sheet.
	/// </summary>
	private void sprSchBA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e) {
		if (e.AdvanceNext) {
			sprSchBA_Sheet1.RowCount += 1;
		}
	}

	private void sprSchBA_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e) {
		TPITRMod1.activeSpread = sprSchBA;
	}

	private void sprSchITR2FAA_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e) {
		TPITRMod1.activeSpread = sprSchITR2FAA;
	}

	private void sprSchKPartB_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e) {
		TPITRMod1.activeSpread = sprSchKPartB;
	}

	private void sprSchKPartC_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e) {
		TPITRMod1.activeSpread = sprSchKPartC;
	}

	private void sprSchKPartD_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e) {
		TPITRMod1.activeSpread = sprSchKPartD;
	}

	private void sprSchKPartE_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e) {
		TPITRMod1.activeSpread = sprSchKPartE;
	}

	private void sprSchLAuthorName_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e) {
		TPITRMod1.activeSpread = sprSchLAuthorName;
	}

	private void sprSchLContribution_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e) {
		TPITRMod1.activeSpread = sprSchLContribution;
	}

	private void sprSchLNamePY_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e) {
		TPITRMod1.activeSpread = sprSchLNamePY;
	}

	private void sprSchLRelativesName_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e) {
		TPITRMod1.activeSpread = sprSchLRelativesName;
	}

	private void sprTCS_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e) {
		TPITRMod1.activeSpread = sprTCS;
	}

	private void sprTDS16_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e) {
		TPITRMod1.activeSpread = sprTDS16;
	}

	private void sprTDS16A_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e) {
		TPITRMod1.activeSpread = sprTDS16A;
	}

	private void sprTDS26QB_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e) {
		TPITRMod1.activeSpread = sprTDS26QB;
	}

	private void sprTenantDetails_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e) {
		TPITRMod1.activeSpread = sprTenantDetails;
	}

	/// <summary>
	/// Changes in column 0 skip HPCalculation; other columns pass their index cast to short.
	/// </summary>
	private void sprHouseProperty_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e) {
		if (e.Column > 0) {
			HPCalculation((short)e.Column);
		}

		// Runs for every column, including column 0. When row 4 of the changed column holds the
		// text "False", compared by binary (case-sensitive) comparison, row 5 of that column is
		// set to 1.
		if (Operators.ConditionalCompareObjectEqual(sprHouseProperty_Sheet1.Cells[4, e.Column].Value, "False", false)) {
			sprHouseProperty_Sheet1.Cells[5, e.Column].Value = 1;
		}
	}

	private void sprHPInterest_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e) {
		// Rebuilds the total from scratch on every change instead of adjusting it. The box is
		// cleared first; each pass re-reads its text with Val and adds column 7 of row r. Example:
		// rows holding 1200 and 800 give "1200", then "2000". With no non-empty rows, loopTo is -1
		// and the box stays "".
		short r;
		txttotHPInt.Text = "";
		var loopTo = (short)(sprHPInterest_Sheet1.NonEmptyRowCount - 1);
		for (r = 0; r <= loopTo; r++)
			txttotHPInt.Text = Conversions.ToString(Conversion.Val(txttotHPInt.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHPInterest_Sheet1.Cells[r, 7].Value)));
	}

	/// <summary>
	/// Same forward-advance row growth, for the interest sheet.
	/// </summary>
	private void sprHPInterest_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e) {
		if (e.AdvanceNext) {
			sprHPInterest_Sheet1.RowCount += 1;
		}
	}

	private void sprHPInterest_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e) {
		TPITRMod1.activeSpread = sprHPInterest;
	}

	/// <summary>
	/// Sets the hover hint that shows the F5 shortcut for this picture box.
	/// </summary>
	private void PicNonEReturnAckno_MouseEnter(object sender, System.EventArgs e) {
		this.ToolTip1.SetToolTip(this.PicNonEReturnAckno, "Non e-Return Acknowledgement [F5]");
	}

	/// <summary>
	/// Each validation row carries navigation data in its Tags: column 0 holds the tab to select
	/// and column 1 holds a control name. Rows whose column-1 Tag is "" are ignored.
	/// </summary>
	private void sprValidation_CellClick(object sender, FarPoint.Win.Spread.CellClickEventArgs e) {
		if (Operators.ConditionalCompareObjectNotEqual(sprValidation_Sheet1.Cells[e.Row, 1].Tag, "", false)) {
			// ITRTab is called late-bound, so the column-0 Tag is passed to SelectTab as whatever
			// object it holds.
			NewLateBinding.LateCall(ITRTab, null, "SelectTab", new object[] { sprValidation_Sheet1.Cells[e.Row, 0].Tag }, null, null, null, true);

			// Searches all nested controls for the named one and focuses the first match, after
			// its tab has been brought forward.
			this.Controls.Find(Conversions.ToString(sprValidation_Sheet1.Cells[e.Row, 1].Tag), true).FirstOrDefault().Focus();
		}
	}

	/// <summary>
	/// The same sum is written here and in txtSellerTDS_TextChanged, so txtTDSPaid stays current
	/// whichever box changes. Example: 1000 and 250 give "1250".
	/// </summary>
	void txtTDS16A_TextChanged(object sender, System.EventArgs e) {
		txtTDSPaid.Text = Conversions.ToString(Conversion.Val(txtTDS16A.Text) + Conversion.Val(txtSellerTDS.Text));
	}

	void txtSellerTDS_TextChanged(object sender, System.EventArgs e) {
		txtTDSPaid.Text = Conversions.ToString(Conversion.Val(txtTDS16A.Text) + Conversion.Val(txtSellerTDS.Text));
	}

	/// <summary>
	/// Passing the value through Val also normalizes the text, so "12abc" appears as "12" and "" as
	/// "0".
	/// </summary>
	private void txtTotalTCS_TextChanged(object sender, System.EventArgs e) {
		txtTCSPaid.Text = Conversions.ToString(Conversion.Val(txtTotalTCS.Text));
	}

	/// <summary>
	/// Only this box triggers the split; a later change to txtAggregateLiability alone does not
	/// recompute it. One of payable or refund always ends as "0".
	/// </summary>
	private void txtTotalTaxesPaid_TextChanged(object sender, System.EventArgs e) {
		// Example: liability 5000 and paid 3200 give payable "1800" and refund "0". Equal amounts
		// take the else branch, giving refund "0" and payable "0".
		if (Conversion.Val(txtAggregateLiability.Text) > Conversion.Val(txtTotalTaxesPaid.Text)) {
			txtTaxPayable.Text = Conversions.ToString(Conversion.Val(txtAggregateLiability.Text) - Conversion.Val(txtTotalTaxesPaid.Text));
			txtRefund.Text = "0";
		}
		else {
			txtRefund.Text = Conversions.ToString(Conversion.Val(txtTotalTaxesPaid.Text) - Conversion.Val(txtAggregateLiability.Text));
			txtTaxPayable.Text = "0";
		}
	}

	void txtTaxPayable_TextChanged(object sender, System.EventArgs e) {
		// Also runs when txtTotalTaxesPaid_TextChanged writes txtTaxPayable. The value goes
		// through TPITRMod1.RoundNumberToNearest10 and then Math.Round. Assigning Text from inside
		// its own TextChanged handler can raise this handler again.
		txtTaxPayable.Text = Conversions.ToString(Math.Round(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtTaxPayable.Text))));
	}
}
