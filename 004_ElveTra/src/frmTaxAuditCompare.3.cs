/*
 * Fills cells of the other-income sheet for the assessee and assessment year held in TPITRMod1.
 * fillSchOS totals the per-type differences from OthIncomeImmovable into one cell, then adds each
 * section 2(22)(e) dividend from OthIncome into the next row. fillschESR resets row 115 and sums
 * matching add/less amounts found in its table. Both methods write their SQL into the shared
 * TPITRMod1.strsql before reading.
 */
namespace ElveTra
{
	public partial class frmTaxAuditCompare : System.Windows.Forms.Form
	{
		private void fillSchOS()
		{
			double OthInc52 = 0d;
			double OthInc56Immovable = 0d;
			double OthInc56Money = 0d;
			double OthInc56WithConsideration = 0d;
			double OthInc56WithoutConsideration = 0d;
			// Grouping by AssetType gives one summed Difference row per type.
			TPITRMod1.strsql = "Select AssetType,sum(Difference) as Difference from OthIncomeImmovable where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'group by AssetType";
			var Tbl = Connect.GetTable(TPITRMod1.strsql);
			for (int i = 0; i <= Tbl.Rows.Count - 1; i++) {
				switch (Tbl.Rows[i]["AssetType"].ToString())
				{
					case "Money":
						// Val reads the leading number of the text, so a non-numeric value counts
						// as zero.
						OthInc56Money = Microsoft.VisualBasic.Conversion.Val(Tbl.Rows[i]["Difference"].ToString());
						break;
					case "ImmovableWithoutConsideration":
						OthInc56Immovable = Microsoft.VisualBasic.Conversion.Val(Tbl.Rows[i]["Difference"].ToString());
						break;
					case "OthWithoutConsideration":
						OthInc56WithoutConsideration = Microsoft.VisualBasic.Conversion.Val(Tbl.Rows[i]["Difference"].ToString());
						break;
					case "OthInadequateConsideration":
						OthInc56WithConsideration = Microsoft.VisualBasic.Conversion.Val(Tbl.Rows[i]["Difference"].ToString());
						break;
					default:
						// Any asset type not named in the cases above lands here.
						OthInc52 = Microsoft.VisualBasic.Conversion.Val(Tbl.Rows[i]["Difference"].ToString());
						break;
				}
			}
			// For example, Money 5000 plus ImmovableWithoutConsideration 2000 and no other rows
			// puts 7000 in row 111.
			double OthInc57 = OthInc56Money + OthInc56Immovable + OthInc56WithoutConsideration + OthInc56WithConsideration + OthInc52;
			sprOI_Sheet1.Cells[111, 4].Value = OthInc57;

			//dividend
			TPITRMod1.strsql = "select * from OthIncome where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "'  and AY='" + TPITRMod1.strAY.ToString() + "' and MinorNo='0'";
			var Tbl1 = Connect.GetTable(TPITRMod1.strsql);
			for (int i = 0; i <= Tbl1.Rows.Count - 1; i++) {
				// Upper-casing lets the source text match regardless of letter case.
				switch (Microsoft.VisualBasic.Strings.UCase(Tbl1.Rows[i]["strOthIncomeSource"].ToString()))
				{
					case "DIVIDEND INCOME U/S 2(22)(E)":
						// AddObject adds to the cell's current value, so several matching dividend
						// rows accumulate.
						sprOI_Sheet1.Cells[112, 4].Value = Microsoft.VisualBasic.CompilerServices.Operators.AddObject(sprOI_Sheet1.Cells[112, 4].Value, Microsoft.VisualBasic.Conversion.Val(Tbl1.Rows[i]["OthIncome"].ToString()));
						break;
				}
			}
		}

		private void fillschESR()
		{
			System.Data.DataTable Dt = new System.Data.DataTable();
			TPITRMod1.strsql = "SELECT * FROM BussAddLess WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() + " And AY = '" + TPITRMod1.strAY + "' ";
			if (Dt.Rows.Count > 0) {
				// The cell is reset to zero first so the loop below sums from scratch.
				sprOI_Sheet1.Cells[115, 4].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(0);
				int i = 0;

				for (i = 0; i <= Dt.Rows.Count - 1; i++) {
					// With the false argument the description must match exactly, letter case
					// included.
					if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(Dt.Rows[i]["AddLessDesc"].ToString(), "Deduction u/s 35 in excess of amount debited to P & L A/c", false) == 0) {
						sprOI_Sheet1.Cells[115, 4].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.CompilerServices.Operators.AddObject(sprOI_Sheet1.Cells[115, 4].Value, Microsoft.VisualBasic.Conversion.Val(Dt.Rows[i]["AddLessAmt"].ToString())));
					}
				}
			}
		}
	}
}
