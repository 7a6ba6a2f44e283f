/*
 * Copies stored house-property loan interest rows into the sprHPInterest grid, and keeps two total
 * boxes updated as their input boxes change. FillHPInterestonBorrowedcapital selects rows for
 * TPITRMod1.intAssesseeNo and strAY, writes them into the sheet, then calls sprHPInterest_Change.
 */
using System;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using MySql.Data.MySqlClient;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR6U_25 : Form
	{

		/// <summary>
		/// Each of the four tax-paid handlers recomputes the same sum, so editing any one box
		/// refreshes txtTotalTaxesPaid. Conversion.Val reads empty or non-numeric text as 0, so
		/// "1500", "", "abc" and "300" give 1800.
		/// </summary>
		private void txtAdvTaxPaid_TextChanged(object sender, EventArgs e)
		{
			txtTotalTaxesPaid.Text = Conversions.ToString(Conversion.Val(txtAdvTaxPaid.Text) + Conversion.Val(txtTDSPaid.Text) + Conversion.Val(txtTCSPaid.Text) + Conversion.Val(txtSATaxPaid.Text));
		}
		private void txtTDSPaid_TextChanged(object sender, EventArgs e)
		{
			txtTotalTaxesPaid.Text = Conversions.ToString(Conversion.Val(txtAdvTaxPaid.Text) + Conversion.Val(txtTDSPaid.Text) + Conversion.Val(txtTCSPaid.Text) + Conversion.Val(txtSATaxPaid.Text));
		}
		private void txtTCSPaid_TextChanged(object sender, EventArgs e)
		{
			txtTotalTaxesPaid.Text = Conversions.ToString(Conversion.Val(txtAdvTaxPaid.Text) + Conversion.Val(txtTDSPaid.Text) + Conversion.Val(txtTCSPaid.Text) + Conversion.Val(txtSATaxPaid.Text));
		}
		private void txtSATaxPaid_TextChanged(object sender, EventArgs e)
		{
			txtTotalTaxesPaid.Text = Conversions.ToString(Conversion.Val(txtAdvTaxPaid.Text) + Conversion.Val(txtTDSPaid.Text) + Conversion.Val(txtTCSPaid.Text) + Conversion.Val(txtSATaxPaid.Text));
		}
		/// <summary>
		/// Gross liability is tax on total income plus surcharge plus cess, recomputed here when
		/// the cess box changes.
		/// </summary>
		private void txtEduCess_TextChanged(object sender, EventArgs e)
		{
			txtGrossTaxLiability.Text = Conversions.ToString(Conversion.Val(txtTaxPayableOnTotalIncome.Text) + Conversion.Val(txtTotalSur.Text) + Conversion.Val(txtEduCess.Text));
		}
		private void FillHPInterestonBorrowedcapital()
		{
			DataTable MyTable = default;
			short i = default;
			// A null AY is escaped as an empty string.
			TPITRMod1.strsql = "Select * From HPIntBorrowCap WHERE " + " AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + MySqlHelper.EscapeString(TPITRMod1.strAY ?? "") + "'";
			MyTable = Connect.GetTable(TPITRMod1.strsql);
			if (MyTable.Rows.Count > 0)
			{
				// The counter is a short under checked arithmetic, so a table of more than 32767
				// rows throws OverflowException.
				var loopTo = checked((short)(MyTable.Rows.Count - 1));
				for (i = 0; i <= loopTo; i = checked((short)(i + 1)))
				{
					// The sheet grows one row at a time when needed. Sheet rows beyond the table's
					// row count are left as they were.
					if (i >= sprHPInterest_Sheet1.RowCount)
					{
						sprHPInterest_Sheet1.RowCount = checked(sprHPInterest_Sheet1.RowCount + 1);
					}
					sprHPInterest_Sheet1.Cells[i, 0].Text = MyTable.Rows[i]["HPNo"].ToString();
					sprHPInterest_Sheet1.Cells[i, 1].Text = MyTable.Rows[i]["InterestFrom"].ToString();
					sprHPInterest_Sheet1.Cells[i, 2].Text = MyTable.Rows[i]["BankName"].ToString();
					sprHPInterest_Sheet1.Cells[i, 3].Text = MyTable.Rows[i]["LoanACNo"].ToString();
					// The sanction date is written only when it parses as a date. Otherwise the
					// cell keeps its previous text.
					if (Information.IsDate(MyTable.Rows[i]["LoanSanctionDate"].ToString()))
					{
						sprHPInterest_Sheet1.Cells[i, 4].Text = MyTable.Rows[i]["LoanSanctionDate"].ToString();
					}
					// Amounts pass through Val, so an empty value shows as "0".
					sprHPInterest_Sheet1.Cells[i, 5].Text = Conversions.ToString(Conversion.Val(MyTable.Rows[i]["LoanTotAmt"].ToString()));
					sprHPInterest_Sheet1.Cells[i, 6].Text = Conversions.ToString(Conversion.Val(MyTable.Rows[i]["LoanOutStandingAmt"].ToString()));
					sprHPInterest_Sheet1.Cells[i, 7].Text = Conversions.ToString(Conversion.Val(MyTable.Rows[i]["IntAmt"].ToString()));
				}
			}
			// The grid's change handler is called directly, with null sender and args, once all
			// rows are loaded.
			sprHPInterest_Change(null, null);
		}
	}
}
