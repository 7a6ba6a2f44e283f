/*
 * Copies capital-gains and Schedule 115TD data from a parsed ITR5 return object into this form's
 * spreadsheet grids and text boxes. Each schedule and nested detail list is checked for Nothing
 * before it is read, so an absent section leaves its controls as they were. Detail rows are
 * written from row 0 upward using the form-level counter i, which is reset to 0 before each loop.
 * A grid's RowCount is raised one row at a time as the items outrun it. Summary boxes take the
 * totals stored on the schedule itself rather than sums of the grid rows.
 */
using Microsoft.VisualBasic;
using System.Windows.Forms;
using BriteRex.API21;
using ITRJson = BriteRex.API21.ITR5_26MainJson.ITRJson;
using ITR5 = BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json;
using BriteRex;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;

namespace ElveTra
{
	public partial class frmITR5_26 : System.Windows.Forms.Form
	{
		/// <summary>
		/// Fills the 112A grid and its totals, then the 115AD grid and its totals. Both blocks map
		/// the same item fields to columns 0 and 2 to 14, and neither writes column 1.
		/// </summary>
		private void ImportSchedule112A_115AD(ref ITR5 ITR5)
		{
			if (!Information.IsNothing(ITR5.Schedule112A))
			{
				//Schedule 112A
				i = 0;
				if (!Information.IsNothing(ITR5.Schedule112A.Schedule112ADtls))
				{
					foreach (var item in ITR5.Schedule112A.Schedule112ADtls)
					{
						// Growing when i reaches RowCount - 1 keeps one spare row below the last
						// filled one. With RowCount 3, items at rows 0 and 1 fit as they are, and
						// the third item (i = 2) raises RowCount to 4.
						if (i >= sprCG112A_Sheet1.RowCount - 1)
							sprCG112A_Sheet1.RowCount++;
						// Column 0 is set through Value rather than Text, so the cell receives the
						// ShareOnOrBefore object itself instead of a string form of it.
						sprCG112A_Sheet1.Cells[i, 0].Value = item.ShareOnOrBefore;
						sprCG112A_Sheet1.Cells[i, 2].Text = item.ISINCode;
						sprCG112A_Sheet1.Cells[i, 3].Text = item.ShareUnitName;
						sprCG112A_Sheet1.Cells[i, 4].Text = Conversions.ToString(item.NumSharesUnits);
						sprCG112A_Sheet1.Cells[i, 5].Text = Conversions.ToString(item.SalePricePerShareUnit);
						sprCG112A_Sheet1.Cells[i, 6].Text = Conversions.ToString(item.TotSaleValue);
						sprCG112A_Sheet1.Cells[i, 7].Text = Conversions.ToString(item.CostAcqWithoutIndx);
						sprCG112A_Sheet1.Cells[i, 8].Text = Conversions.ToString(item.AcquisitionCost);
						sprCG112A_Sheet1.Cells[i, 9].Text = Conversions.ToString(item.LTCGBeforelower6and11);
						sprCG112A_Sheet1.Cells[i, 10].Text = Conversions.ToString(item.FairMktValuePerShareunit);
						sprCG112A_Sheet1.Cells[i, 11].Text = Conversions.ToString(item.TotFairMktValueCapAst);
						sprCG112A_Sheet1.Cells[i, 12].Text = Conversions.ToString(item.ExpExclCnctTransfer);
						sprCG112A_Sheet1.Cells[i, 13].Text = Conversions.ToString(item.TotalDeductions);
						sprCG112A_Sheet1.Cells[i, 14].Text = Conversions.ToString(item.Balance);
						i++;
					}
				}
				// These summary boxes are filled from the schedule's own total fields even when
				// Schedule112ADtls is Nothing and no grid rows were written.
				txtSaleValue112A.Text = Conversions.ToString(ITR5.Schedule112A.SaleValue112A);
				txtCostAcqWithoutIndx112A.Text = Conversions.ToString(ITR5.Schedule112A.CostAcqWithoutIndx112A);
				txtAcquisitionCost112A.Text = Conversions.ToString(ITR5.Schedule112A.AcquisitionCost112A);
				txtLTCGBeforelowerB1B2112A.Text = Conversions.ToString(ITR5.Schedule112A.LTCGBeforelowerB1B2112A);
				txtFairMktValueCapAst112A.Text = Conversions.ToString(ITR5.Schedule112A.FairMktValueCapAst112A);
				txtExpExclCnctTransfer112A.Text = Conversions.ToString(ITR5.Schedule112A.ExpExclCnctTransfer112A);
				txtDeductions112A.Text = Conversions.ToString(ITR5.Schedule112A.Deductions112A);
				txtBalance112A.Text = Conversions.ToString(ITR5.Schedule112A.Balance112A);
			}
			// The reset sits outside the 115AD check, so the counter starts at 0 whether or not
			// Schedule112A was present.
			i = 0;
			if (!Information.IsNothing(ITR5.Schedule115AD))
			{
				//Schedule 115AD
				if (!Information.IsNothing(ITR5.Schedule115AD.Schedule115ADDtls))
				{
					foreach (var item in ITR5.Schedule115AD.Schedule115ADDtls)
					{
						// Uses the same growth rule as the 112A grid, so one spare row is kept
						// below the last item.
						if (i >= sprCG115AD_Sheet1.RowCount - 1)
							sprCG115AD_Sheet1.RowCount++;
						sprCG115AD_Sheet1.Cells[i, 0].Value = item.ShareOnOrBefore;
						sprCG115AD_Sheet1.Cells[i, 2].Text = item.ISINCode;
						sprCG115AD_Sheet1.Cells[i, 3].Text = item.ShareUnitName;
						sprCG115AD_Sheet1.Cells[i, 4].Text = Conversions.ToString(item.NumSharesUnits);
						sprCG115AD_Sheet1.Cells[i, 5].Text = Conversions.ToString(item.SalePricePerShareUnit);
						sprCG115AD_Sheet1.Cells[i, 6].Text = Conversions.ToString(item.TotSaleValue);
						sprCG115AD_Sheet1.Cells[i, 7].Text = Conversions.ToString(item.CostAcqWithoutIndx);
						sprCG115AD_Sheet1.Cells[i, 8].Text = Conversions.ToString(item.AcquisitionCost);
						sprCG115AD_Sheet1.Cells[i, 9].Text = Conversions.ToString(item.LTCGBeforelower6and11);
						sprCG115AD_Sheet1.Cells[i, 10].Text = Conversions.ToString(item.FairMktValuePerShareunit);
						sprCG115AD_Sheet1.Cells[i, 11].Text = Conversions.ToString(item.TotFairMktValueCapAst);
						sprCG115AD_Sheet1.Cells[i, 12].Text = Conversions.ToString(item.ExpExclCnctTransfer);
						sprCG115AD_Sheet1.Cells[i, 13].Text = Conversions.ToString(item.TotalDeductions);
						sprCG115AD_Sheet1.Cells[i, 14].Text = Conversions.ToString(item.Balance);
						i++;
					}
				}
				// As with 112A, these totals come from the schedule rather than from the rows just
				// written.
				txtSaleValue115AD.Text = Conversions.ToString(ITR5.Schedule115AD.SaleValue115AD);
				txtCostAcqWithoutIndx115AD.Text = Conversions.ToString(ITR5.Schedule115AD.CostAcqWithoutIndx115AD);
				txtAcquisitionCost115AD.Text = Conversions.ToString(ITR5.Schedule115AD.AcquisitionCost115AD);
				txtLTCGBeforelowerB1B2115AD.Text = Conversions.ToString(ITR5.Schedule115AD.LTCGBeforelowerB1B2115AD);
				txtFairMktValueCapAst115AD.Text = Conversions.ToString(ITR5.Schedule115AD.FairMktValueCapAst115AD);
				txtExpExclCnctTransfer115AD.Text = Conversions.ToString(ITR5.Schedule115AD.ExpExclCnctTransfer115AD);
				txtDeductions115AD.Text = Conversions.ToString(ITR5.Schedule115AD.Deductions115AD);
				txtBalance115AD.Text = Conversions.ToString(ITR5.Schedule115AD.Balance115AD);
			}
		}

		/// <summary>
		/// Fills the Schedule 115TD text boxes and the tax-deposit grid. When Schedule115TD is
		/// Nothing, none of these controls change.
		/// </summary>
		private void ImportSchedule115TD(ref ITR5 ITR5)
		{
			//Schedule 115TD
			if (!Information.IsNothing(ITR5.Schedule115TD))
			{

				// Conversion.Val turns each field into a Double before it is shown, so text
				// without a leading number displays as 0.
				txt115TD_1.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule115TD.FMVTotTrustInst));
				txt115TD_2.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule115TD.LessTotLiaTrustInst));
				txt115TD_3.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule115TD.NetValAsst));
				txt115TD_4i.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule115TD.FMVAsstAcqrdRfrdSec101));
				txt115TD_4ii.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule115TD.FMVAsstAcqPeriodFromDateCrtn));
				txt115TD_4iii.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule115TD.FMVAsstTrnfsrdSec115TD2));
				txt115TD_4iv.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule115TD.FMVTotal));
				txt115TD_5.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule115TD.LiabilityRespectofAsset4Above));
				txt115TD_6.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule115TD.AccretedIncomeSection115TD));
				txt115TD_7.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule115TD.AddIncPay115TDMarginalRate));
				txt115TD_8.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule115TD.InterestPayable115TE));
				// Only a value that IsDate accepts is converted and shown as dd/MM/yyyy. Otherwise
				// txt115TD_9 keeps whatever text it already had.
				if (Information.IsDate(ITR5.Schedule115TD.SpecifiedDateUs115TD))
				{
					txt115TD_9.Text = Strings.Format(Conversions.ToDate(ITR5.Schedule115TD.SpecifiedDateUs115TD), "dd/MM/yyyy");
				}
				txt115TD_10.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule115TD.AddIncIntstPayb));
				txt115TD_11.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule115TD.TaxIntstPaid));
				txt115TD_12.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule115TD.NetPaybleRefble));
				i = 0;
				if (!Information.IsNothing(ITR5.Schedule115TD.DepositofTaxAccInc))
				{
					if (!Information.IsNothing(ITR5.Schedule115TD.DepositofTaxAccInc.DepositofTaxAccIncDtls))
					{
						foreach (var Details in ITR5.Schedule115TD.DepositofTaxAccInc.DepositofTaxAccIncDtls)
						{
							// Unlike the capital-gains grids, this grid grows only once i reaches
							// RowCount, so no spare row is kept. With RowCount 2, the third
							// deposit (i = 2) raises RowCount to 3.
							if (i > spr115TDPaymentDetails_Sheet1.RowCount - 1)
								spr115TDPaymentDetails_Sheet1.RowCount++;
							spr115TDPaymentDetails_Sheet1.Cells[i, 0].Text = Details.BSRCode;
							spr115TDPaymentDetails_Sheet1.Cells[i, 1].Text = Details.NameBankBranch;
							// A deposit date that fails IsDate leaves column 2 of that row
							// unchanged.
							if (Information.IsDate(Details.DateDep))
								spr115TDPaymentDetails_Sheet1.Cells[i, 2].Text = Conversions.ToDate(Details.DateDep).ToString("dd/MM/yyyy");
							// If the challan serial number arrives as text, Val also normalises
							// it, so a value such as 00012 displays as 12.
							spr115TDPaymentDetails_Sheet1.Cells[i, 3].Text = Conversions.ToString(Conversion.Val(Details.SrlNoOfChaln));
							spr115TDPaymentDetails_Sheet1.Cells[i, 4].Text = Conversions.ToString(Conversion.Val(Details.Amount));
							i += 1;
						}
					}
				}
			}
		}
	}
}
