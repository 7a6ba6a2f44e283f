/*
 * Copies parsed ITR-3 return data into this form's data tables, grid sheets and total text boxes.
 * ImportCGDeduction walks a late-bound collection of deduction objects and adds one row per item
 * to one of two DataTables chosen by a tag. ImportSchedule112A fills the 112A and 115AD sheets and
 * their totals, using the shared field i as its row cursor and resetting it before each schedule.
 * ImportScheduleVDA fills the VDA sheet with a local counter instead. Each schedule importer grows
 * its sheet as rows arrive, then calls the matching Change handler with null arguments.
 */
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR3_26 : global::System.Windows.Forms.Form
	{
		// Imports the deductions of the Capital Gain Sections
		private void ImportCGDeduction(string strTag, ref object ITR3)
		{
			global::System.Collections.IEnumerator enumerator;
			// The cast throws InvalidCastException if ITR3 is not enumerable, before any row is
			// created.
			enumerator = ((global::System.Collections.IEnumerable)ITR3).GetEnumerator();
			// dRow is declared outside the loop, so each iteration reassigns it from the table
			// picked by the tag.
			global::System.Data.DataRow dRow = default(global::System.Data.DataRow);
			try {
				while (enumerator.MoveNext()) {
					object CGD = RuntimeHelpers.GetObjectValue(enumerator.Current);
					string tempLoopVar_strTag = strTag;
					// The comparison is binary, so it is case-sensitive: "ltcg_2dded" matches
					// neither table.
					if (Operators.CompareString(tempLoopVar_strTag, "LTCG_2dDed", false) == 0) {
						dRow = dtLTCG_2dDed.NewRow();
					} else if (Operators.CompareString(tempLoopVar_strTag, "LTCG_10dDed", false) == 0) {
						dRow = dtLTCG_10dDed.NewRow();
					}

					dRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
					dRow["AY"] = TPITRMod1.strAY;
					dRow["Description"] = strTag;
					// ExemptionSecCode and ExemptionAmount are read by name at run time, so an
					// item lacking either property throws MissingMemberException.
					dRow["Col1"] = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(CGD, null, "ExemptionSecCode", new object[] {  }, null, null, null));
					dRow["Col2"] = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(CGD, null, "ExemptionAmount", new object[] {  }, null, null, null));

					dRow["ITRType"] = "ITR-3";

					string tempLoopVar_strTag2 = strTag;
					// The same tag selects the table again, so the row goes back to the table
					// whose NewRow created it; DataTable.Rows.Add rejects a row that belongs to a
					// different table.
					if (Operators.CompareString(tempLoopVar_strTag2, "LTCG_2dDed", false) == 0) {
						dtLTCG_2dDed.Rows.Add(dRow);
					} else if (Operators.CompareString(tempLoopVar_strTag2, "LTCG_10dDed", false) == 0) {
						dtLTCG_10dDed.Rows.Add(dRow);
					}
				}
			} finally {
				// This matches what foreach does: the enumerator is disposed only when it
				// implements IDisposable, even if an item fails midway.
				if (enumerator is global::System.IDisposable) {
					(enumerator as global::System.IDisposable).Dispose();
				}
			}
		}

		private void ImportSchedule112A(ref global::BriteRex.API21.ITR3_26MainJson.ITRJSon.ITR3JSon ITR3)
		{
			global::FarPoint.Win.Spread.SheetView tempLoopVar_sprCGP212A_Sheet1;
			if (ITR3.Schedule112A != null) {
				// i is a class field here, not a local, and it is set to 0 so the first detail
				// lands on row 0.
				i = 0;
				if (ITR3.Schedule112A.Schedule112ADtls != null) {
					var tempLoopVar_Schedule112ADtl = ITR3.Schedule112A.Schedule112ADtls;
					foreach (BriteRex.API21.ITR3_26MainJson.ITRJSon.Schedule112AJSon.Schedule112ADtlsJson Schedule112ADtl in tempLoopVar_Schedule112ADtl) {
						var withBlock = Schedule112ADtl;
						// The sheet grows once i reaches RowCount - 1, which keeps a spare row
						// after the data. For example, with RowCount 5 and i = 4, RowCount becomes
						// 6, row 4 is filled and row 5 stays empty.
						if (i >= sprCG112A_Sheet1.RowCount - 1) {
							tempLoopVar_sprCGP212A_Sheet1 = sprCG112A_Sheet1;
							tempLoopVar_sprCGP212A_Sheet1.RowCount = tempLoopVar_sprCGP212A_Sheet1.RowCount + 1;
						}

						// Column 0 takes the raw value rather than text, and column 1 is never
						// written.
						sprCG112A_Sheet1.Cells[i, 0].Value = withBlock.ShareOnOrBefore;
						sprCG112A_Sheet1.Cells[i, 2].Text = withBlock.ISINCode;
						sprCG112A_Sheet1.Cells[i, 3].Text = withBlock.ShareUnitName;
						sprCG112A_Sheet1.Cells[i, 4].Text = Conversions.ToString(withBlock.NumSharesUnits);
						sprCG112A_Sheet1.Cells[i, 5].Text = Conversions.ToString(withBlock.SalePricePerShareUnit);
						sprCG112A_Sheet1.Cells[i, 6].Text = Conversions.ToString(withBlock.TotSaleValue);
						sprCG112A_Sheet1.Cells[i, 7].Text = Conversions.ToString(withBlock.CostAcqWithoutIndx);
						sprCG112A_Sheet1.Cells[i, 8].Text = Conversions.ToString(withBlock.AcquisitionCost);
						sprCG112A_Sheet1.Cells[i, 9].Text = Conversions.ToString(withBlock.LTCGBeforelower6and11);
						sprCG112A_Sheet1.Cells[i, 10].Text = Conversions.ToString(withBlock.FairMktValuePerShareunit);
						sprCG112A_Sheet1.Cells[i, 11].Text = Conversions.ToString(withBlock.TotFairMktValueCapAst);
						sprCG112A_Sheet1.Cells[i, 12].Text = Conversions.ToString(withBlock.ExpExclCnctTransfer);
						sprCG112A_Sheet1.Cells[i, 13].Text = Conversions.ToString(withBlock.TotalDeductions);
						sprCG112A_Sheet1.Cells[i, 14].Text = Conversions.ToString(withBlock.Balance);
						i += 1;
					}
				}
				// The totals come from schedule-level fields, not from the rows. They are written
				// even when the detail list is null.
				txtSaleValue112A.Text = Conversions.ToString(ITR3.Schedule112A.SaleValue112A);
				txtCostAcqWithoutIndx112A.Text = Conversions.ToString(ITR3.Schedule112A.CostAcqWithoutIndx112A);
				txtAcquisitionCost112A.Text = Conversions.ToString(ITR3.Schedule112A.AcquisitionCost112A);
				txtLTCGBeforelowerB1B2112A.Text = Conversions.ToString(ITR3.Schedule112A.LTCGBeforelowerB1B2112A);
				txtFairMktValueCapAst112A.Text = Conversions.ToString(ITR3.Schedule112A.FairMktValueCapAst112A);
				txtExpExclCnctTransfer112A.Text = Conversions.ToString(ITR3.Schedule112A.ExpExclCnctTransfer112A);
				txtDeductions112A.Text = Conversions.ToString(ITR3.Schedule112A.Deductions112A);
				txtBalance112A.Text = Conversions.ToString(ITR3.Schedule112A.Balance112A);
				// The handler is called directly with null sender and arguments, so it must cope
				// with both being null.
				sprCG112A_Change(null, null);
			}

			// The counter is reset even when Schedule112A is absent, so 115AD rows also start at
			// row 0.
			i = 0;
			if (ITR3.Schedule115AD != null) {
				if (ITR3.Schedule115AD.Schedule115ADDtls != null) {
					var tempLoopVar_Schedule115ADDtl = ITR3.Schedule115AD.Schedule115ADDtls;
					foreach (BriteRex.API21.ITR3_26MainJson.ITRJSon.Schedule115ADJSon.Schedule115ADDtlsJson Schedule115ADDtl in tempLoopVar_Schedule115ADDtl) {
						var withBlock1 = Schedule115ADDtl;
						if (i >= sprCG115AD_Sheet1.RowCount - 1) {
							// The variable named for the 112A sheet is only an alias here and now
							// points at the 115AD sheet.
							tempLoopVar_sprCGP212A_Sheet1 = sprCG115AD_Sheet1;
							tempLoopVar_sprCGP212A_Sheet1.RowCount = tempLoopVar_sprCGP212A_Sheet1.RowCount + 1;
						}
						sprCG115AD_Sheet1.Cells[i, 0].Value = withBlock1.ShareOnOrBefore;
						sprCG115AD_Sheet1.Cells[i, 2].Text = withBlock1.ISINCode;
						sprCG115AD_Sheet1.Cells[i, 3].Text = withBlock1.ShareUnitName;
						sprCG115AD_Sheet1.Cells[i, 4].Text = Conversions.ToString(withBlock1.NumSharesUnits);
						sprCG115AD_Sheet1.Cells[i, 5].Text = Conversions.ToString(withBlock1.SalePricePerShareUnit);
						sprCG115AD_Sheet1.Cells[i, 6].Text = Conversions.ToString(withBlock1.TotSaleValue);
						sprCG115AD_Sheet1.Cells[i, 7].Text = Conversions.ToString(withBlock1.CostAcqWithoutIndx);
						sprCG115AD_Sheet1.Cells[i, 8].Text = Conversions.ToString(withBlock1.AcquisitionCost);
						sprCG115AD_Sheet1.Cells[i, 9].Text = Conversions.ToString(withBlock1.LTCGBeforelower6and11);
						sprCG115AD_Sheet1.Cells[i, 10].Text = Conversions.ToString(withBlock1.FairMktValuePerShareunit);
						sprCG115AD_Sheet1.Cells[i, 11].Text = Conversions.ToString(withBlock1.TotFairMktValueCapAst);
						sprCG115AD_Sheet1.Cells[i, 12].Text = Conversions.ToString(withBlock1.ExpExclCnctTransfer);
						sprCG115AD_Sheet1.Cells[i, 13].Text = Conversions.ToString(withBlock1.TotalDeductions);
						sprCG115AD_Sheet1.Cells[i, 14].Text = Conversions.ToString(withBlock1.Balance);
						i += 1;
					}
				}
				txtSaleValue115AD.Text = Conversions.ToString(ITR3.Schedule115AD.SaleValue115AD);
				txtCostAcqWithoutIndx115AD.Text = Conversions.ToString(ITR3.Schedule115AD.CostAcqWithoutIndx115AD);
				txtAcquisitionCost115AD.Text = Conversions.ToString(ITR3.Schedule115AD.AcquisitionCost115AD);
				txtLTCGBeforelowerB1B2115AD.Text = Conversions.ToString(ITR3.Schedule115AD.LTCGBeforelowerB1B2115AD);
				txtFairMktValueCapAst115AD.Text = Conversions.ToString(ITR3.Schedule115AD.FairMktValueCapAst115AD);
				txtExpExclCnctTransfer115AD.Text = Conversions.ToString(ITR3.Schedule115AD.ExpExclCnctTransfer115AD);
				txtDeductions115AD.Text = Conversions.ToString(ITR3.Schedule115AD.Deductions115AD);
				txtBalance115AD.Text = Conversions.ToString(ITR3.Schedule115AD.Balance115AD);
				sprCG115AD_Change(null, null);
			}
		}

		private void ImportScheduleVDA(ref global::BriteRex.API21.ITR3_26MainJson.ITRJSon.ITR3JSon ITR3)
		{
			// This local short hides the class field i, so the field keeps whatever value it held
			// before.
			short i = 0;
			if (ITR3.ScheduleVDA != null)
			{
				if (ITR3.ScheduleVDA.ScheduleVDADtls != null)
				{
					var tempLoopVar_Schedule115ADDtl = ITR3.ScheduleVDA.ScheduleVDADtls;
					foreach (BriteRex.API21.ITR3_26MainJson.ITRJSon.ScheduleVDAJson.ScheduleVDADtlsJson Schedule115ADDtl in tempLoopVar_Schedule115ADDtl)
					{
						var withBlock1 = Schedule115ADDtl;
						// Unlike the 112A rule, the sheet grows only when i equals RowCount, so no
						// spare row is left. For example, with RowCount 3 and i = 3, RowCount
						// becomes 4.
						if (i >= sprVDA_Sheet1.RowCount)
						{
							sprVDA_Sheet1.RowCount = sprVDA_Sheet1.RowCount + 1;
						}

						// A date is written as dd/MM/yyyy only if IsDate accepts it; otherwise the
						// cell keeps its prior content.
						if (Information.IsDate(withBlock1.DateofAcquisition))
						{
							sprVDA_Sheet1.Cells[i, 0].Text = Strings.Format(Conversions.ToDate(withBlock1.DateofAcquisition), "dd/MM/yyyy");
						}

						if (Information.IsDate(withBlock1.DateofTransfer))
						{
							sprVDA_Sheet1.Cells[i, 1].Text = Strings.Format(Conversions.ToDate(withBlock1.DateofTransfer), "dd/MM/yyyy");
						}

						// Only the exact codes "BI" and "CG" become display labels, and any other
						// code leaves the cell unchanged.
						if (Operators.CompareString(withBlock1.HeadUndIncTaxed, "BI", false) == 0)
						{
							sprVDA_Sheet1.Cells[i, 2].Text = "BI:Business Income";
						}
						else if (Operators.CompareString(withBlock1.HeadUndIncTaxed, "CG", false) == 0)
						{
							sprVDA_Sheet1.Cells[i, 2].Text = "CG:Capital Gain";
						}

						// The amounts go in as values rather than formatted text.
						sprVDA_Sheet1.Cells[i, 3].Value = withBlock1.AcquisitionCost;
						sprVDA_Sheet1.Cells[i, 4].Value = withBlock1.ConsidReceived;
						sprVDA_Sheet1.Cells[i, 5].Value = withBlock1.IncomeFromVDA;
						// i + 1 is an int, so it is converted back to short. A count beyond 32767
						// would make that conversion throw OverflowException.
						i = Conversions.ToShort(i + 1);
					}
					// These totals are set only when the detail list exists, whereas the 112A
					// totals are set whenever their schedule exists.
					txtTotalVDABP.Text = Conversions.ToString(ITR3.ScheduleVDA.TotIncBusiness);
					txtTotalVDACG.Text = Conversions.ToString(ITR3.ScheduleVDA.TotIncCapGain);
				}
			}
			// The handler runs even when ScheduleVDA is null, so the sheet is processed in that
			// case too.
			sprVDA_Change(null, null);
		}
	}
}
