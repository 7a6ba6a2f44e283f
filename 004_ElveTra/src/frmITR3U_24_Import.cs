/*
 * Copies a deserialized ITR3 return into the form's spreadsheet grids. ImportPartA_OI fills one
 * fixed column of sprOI_Sheet1 from the PARTA_OI block. ImportPARTA_QD writes the quantity-detail
 * lists of PARTA_QD into three grids, one row per entry. Both methods only read from the ITR3
 * object. They only write cell text and grow row counts as needed, so they run after the grids
 * exist. ImportPARTA_QD uses the form-level counter i as its row index and resets it before each
 * list, so it also overwrites any value other code left in i.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR3U_24 : Form
	{
		/// <summary>
		/// Maps PARTA_OI fields onto fixed row positions of sprOI_Sheet1. It is a layout contract:
		/// moving a field or inserting a grid row means renumbering every later row index here.
		/// Rows 4, 10, 17, 37, 48, 60, 67, 78 and 89 are never written by this method. If PARTA_OI
		/// is null, the method returns without touching the sheet.
		/// </summary>
		private void ImportPartA_OI(ref BriteRex.API21.ITR3U_24MainJson.ITRJSon.ITR3JSon ITR3)
		{
			// Every value lands in column 4 of sprOI_Sheet1; changing this one variable moves the
			// whole import to another column.
			var iCol = 4;

			if (!(ITR3.PARTA_OI == null))
			{
				// CompareString with false is a binary, case-sensitive compare, and it treats a
				// null string as empty. Only the exact code "MERC" shows "Mercantile"; null,
				// "merc" or any other value falls through to "Cash".
				if (Operators.CompareString(ITR3.PARTA_OI.MethodOfAcct, "MERC", false) == 0)
				{
					sprOI_Sheet1.Cells[0, iCol].Text = "Mercantile";
				}
				else
				{
					sprOI_Sheet1.Cells[0, iCol].Text = "Cash";
				}

				// Only the exact, case-sensitive "Y" gives "Yes". Null, "y" or anything else shows
				// "No", so a missing flag and an explicit "N" look the same in the grid.
				if (Operators.CompareString(ITR3.PARTA_OI.ChangeInAcctMethFlg, "Y", false) == 0)
				{
					sprOI_Sheet1.Cells[1, iCol].Text = "Yes";
				}
				else
				{
					sprOI_Sheet1.Cells[1, iCol].Text = "No";
				}

				// Conversions.ToString turns the numeric field into display text using the Visual
				// Basic conversion rules, not the grid's own number formatting.
				sprOI_Sheet1.Cells[2, iCol].Text = Conversions.ToString(ITR3.PARTA_OI.ProfDeviatDueAcctMeth);

				sprOI_Sheet1.Cells[3, iCol].Text = Conversions.ToString(ITR3.PARTA_OI.DecProOrIncLossUs145_2);

				// The closing-stock block is the only nested object under PARTA_OI with its own
				// null check. When it is null, rows 5 to 9 keep whatever text they already had.
				if (!(ITR3.PARTA_OI.MethodOfValClgStk == null))
				{
					sprOI_Sheet1.Cells[5, iCol].Text = ITR3.PARTA_OI.MethodOfValClgStk.ValRawMaterial;

					sprOI_Sheet1.Cells[6, iCol].Text = ITR3.PARTA_OI.MethodOfValClgStk.ValFinishedGoods;

					// Uses the same single-letter "Y" convention as the accounting-method flag
					// above.
					if (Operators.CompareString(ITR3.PARTA_OI.MethodOfValClgStk.ChngStockValMetFlg, "Y", false) == 0)
					{
						sprOI_Sheet1.Cells[7, iCol].Text = "Yes";
					}
					else
					{
						sprOI_Sheet1.Cells[7, iCol].Text = "No";
					}

					sprOI_Sheet1.Cells[8, iCol].Text = Conversions.ToString(ITR3.PARTA_OI.MethodOfValClgStk.EffectOnPL);


					sprOI_Sheet1.Cells[9, iCol].Text = Conversions.ToString(ITR3.PARTA_OI.MethodOfValClgStk.DecProOrIncLossUs145_A);
				}

				// From here on, each group reads its nested object without a null check. These
				// rows are filled only when NoCredToPLAmt and the later groups are present.
				sprOI_Sheet1.Cells[11, iCol].Text = Conversions.ToString(ITR3.PARTA_OI.NoCredToPLAmt.Section28Items);

				sprOI_Sheet1.Cells[12, iCol].Text = Conversions.ToString(ITR3.PARTA_OI.NoCredToPLAmt.ProformaCreditsDue);

				sprOI_Sheet1.Cells[13, iCol].Text = Conversions.ToString(ITR3.PARTA_OI.NoCredToPLAmt.PrevYrEscalClaim);

				sprOI_Sheet1.Cells[14, iCol].Text = Conversions.ToString(ITR3.PARTA_OI.NoCredToPLAmt.OthItemInc);

				sprOI_Sheet1.Cells[15, iCol].Text = Conversions.ToString(ITR3.PARTA_OI.NoCredToPLAmt.CapReceipt);

				sprOI_Sheet1.Cells[16, iCol].Text = Conversions.ToString(ITR3.PARTA_OI.NoCredToPLAmt.TotNoCredToPLAmt);

				// AmtDisallUs36 fills rows 18 to 36. Its total field lands in the last row of the
				// group, next to the item rows, and is copied as given rather than summed here.
				sprOI_Sheet1.Cells[18, iCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.StkInsurPrem);

				sprOI_Sheet1.Cells[19, iCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.EmpHealthInsurPrem);

				sprOI_Sheet1.Cells[20, iCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.EmpBonusCommSum);

				sprOI_Sheet1.Cells[21, iCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.IntOnBorrCap);

				sprOI_Sheet1.Cells[22, iCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.ZeroCoupBondDisc);

				sprOI_Sheet1.Cells[23, iCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.RecogPFContribAmt);

				sprOI_Sheet1.Cells[24, iCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.AppSuperAnnFundAmt);

				sprOI_Sheet1.Cells[25, iCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.PensionSchemeSec80CCD);

				sprOI_Sheet1.Cells[26, iCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.AppGratFundAmt);

				sprOI_Sheet1.Cells[27, iCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.OthFundAmt);

				sprOI_Sheet1.Cells[28, iCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.EmpContributionCredits);

				sprOI_Sheet1.Cells[29, iCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.BadDebtDoubtAmt);

				sprOI_Sheet1.Cells[30, iCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.BadDebtDoubtProvn);

				sprOI_Sheet1.Cells[31, iCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.SpecResrvTranfr);

				sprOI_Sheet1.Cells[32, iCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.FamPlanPromoExp);

				sprOI_Sheet1.Cells[33, iCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.SecuritiesPaidAmt);

				sprOI_Sheet1.Cells[34, iCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.MrktLossOthExpLossICDS);

				sprOI_Sheet1.Cells[35, iCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.OthDisallowances);

				sprOI_Sheet1.Cells[36, iCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.TotAmtDisallUs36);

				// AmtDisallUs37 fills rows 38 to 47 in the same item-then-total order.
				sprOI_Sheet1.Cells[38, iCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs37.CapitalNatureExp);
				sprOI_Sheet1.Cells[39, iCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs37.PersonalExp);
				sprOI_Sheet1.Cells[40, iCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs37.BusOrProfessnExp);
				sprOI_Sheet1.Cells[41, iCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs37.PoliticPartyExp);
				sprOI_Sheet1.Cells[42, iCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs37.LawVoilatPenalExp);
				sprOI_Sheet1.Cells[43, iCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs37.OthPenalFineExp);
				sprOI_Sheet1.Cells[44, iCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs37.OffenceExp);
				sprOI_Sheet1.Cells[45, iCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs37.ContigentLiability);
				sprOI_Sheet1.Cells[46, iCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs37.OthAmtNotAllowUs37);
				sprOI_Sheet1.Cells[47, iCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs37.TotAmtDisallUs37);

				// AmtDisallUs40 fills rows 49 to 59. Row 59 holds an extra field placed after that
				// group's total.
				sprOI_Sheet1.Cells[49, iCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs40.NonCompChapXVIIBAmt);

				sprOI_Sheet1.Cells[50, iCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs40.NonComp40aiiChapXVIIBAmt);

				sprOI_Sheet1.Cells[51, iCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs40.NonComp40aibChapXVIIBAmt);

				sprOI_Sheet1.Cells[52, iCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs40.NonComp40aiiiChapXVIIBAmt);

				sprOI_Sheet1.Cells[53, iCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs40.TaxAmtOnProfits);

				sprOI_Sheet1.Cells[54, iCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs40.WTAmt);

				sprOI_Sheet1.Cells[55, iCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs40.RolyatyOrServiceFee);

				sprOI_Sheet1.Cells[56, iCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs40.IntSalBonPartner);

				sprOI_Sheet1.Cells[57, iCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs40.OthDisallow);

				sprOI_Sheet1.Cells[58, iCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs40.TotAmtDisallUs40);

				sprOI_Sheet1.Cells[59, iCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs40.AmtDisallUs40PyNowAll);

				// AmtDisallUs40A fills rows 61 to 66, again ending with its total.
				sprOI_Sheet1.Cells[61, iCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs40A.AmtPaidUs40A2b);

				sprOI_Sheet1.Cells[62, iCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs40A.AmtGT20kCash);

				sprOI_Sheet1.Cells[63, iCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs40A.ProvPmtGrat);

				sprOI_Sheet1.Cells[64, iCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs40A.ContToSetupTrust);

				sprOI_Sheet1.Cells[65, iCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs40A.OthDisallow);

				sprOI_Sheet1.Cells[66, iCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs40A.TotAmtDisallUs40A);




				// Rows 68 to 77 and rows 79 to 88 use the same AmtUs43B field set, read from two
				// different parent objects. AmtDisallUs43BPyNowAll goes into this first block.
				sprOI_Sheet1.Cells[68, iCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.TaxDutyCesAmt);

				sprOI_Sheet1.Cells[69, iCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.ContToEmpPFSFGF);

				sprOI_Sheet1.Cells[70, iCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.EmpBonusComm);

				sprOI_Sheet1.Cells[71, iCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.IntPayaleToFI);

				sprOI_Sheet1.Cells[72, iCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.SumPayaleLoanBrToFinComp);

				sprOI_Sheet1.Cells[73, iCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.IntPayaleToFISchBank);

				sprOI_Sheet1.Cells[74, iCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.LeaveEncashPayable);

				sprOI_Sheet1.Cells[75, iCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.RailwayAssetsPayable);

				sprOI_Sheet1.Cells[76, iCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.MSEPayable);

				sprOI_Sheet1.Cells[77, iCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.TotAmtUs43b);




				// AmtDisall43B feeds the second block in the same field order, offset by 11 rows
				// from the block above.
				sprOI_Sheet1.Cells[79, iCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisall43B.AmtUs43B.TaxDutyCesAmt);

				sprOI_Sheet1.Cells[80, iCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisall43B.AmtUs43B.ContToEmpPFSFGF);

				sprOI_Sheet1.Cells[81, iCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisall43B.AmtUs43B.EmpBonusComm);

				sprOI_Sheet1.Cells[82, iCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisall43B.AmtUs43B.IntPayaleToFI);

				sprOI_Sheet1.Cells[83, iCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisall43B.AmtUs43B.SumPayaleLoanBrToFinComp);

				sprOI_Sheet1.Cells[84, iCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisall43B.AmtUs43B.IntPayaleToFISchBank);

				sprOI_Sheet1.Cells[85, iCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisall43B.AmtUs43B.LeaveEncashPayable);

				sprOI_Sheet1.Cells[86, iCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisall43B.AmtUs43B.RailwayAssetsPayable);

				sprOI_Sheet1.Cells[87, iCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisall43B.AmtUs43B.MSEPayable);

				sprOI_Sheet1.Cells[88, iCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisall43B.AmtUs43B.TotAmtUs43b);

				// The nine tax and duty figures, total last, take rows 90 to 98. The scalar fields
				// that follow continue straight on from row 99 with no empty row between.
				sprOI_Sheet1.Cells[90, iCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.UnionExciseDuty);

				sprOI_Sheet1.Cells[91, iCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.ServiceTax);

				sprOI_Sheet1.Cells[92, iCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.VATorSaleTax);

				sprOI_Sheet1.Cells[93, iCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.CentralGoodServiceTax);

				sprOI_Sheet1.Cells[94, iCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.StateGoodServiceTax);

				sprOI_Sheet1.Cells[95, iCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.IntegratedGoodServiceTax);

				sprOI_Sheet1.Cells[96, iCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.UnionTerrGoodServiceTax);

				sprOI_Sheet1.Cells[97, iCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.OthDutyTaxCess);

				sprOI_Sheet1.Cells[98, iCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.TotExciseCustomsVAT);

				sprOI_Sheet1.Cells[99, iCol].Text = Conversions.ToString(ITR3.PARTA_OI.DeemedProfUs33ABs);

				sprOI_Sheet1.Cells[100, iCol].Text = Conversions.ToString(ITR3.PARTA_OI.DeemedProfUs33AB);

				sprOI_Sheet1.Cells[101, iCol].Text = Conversions.ToString(ITR3.PARTA_OI.DeemedProfUs33ABA);

				sprOI_Sheet1.Cells[102, iCol].Text = Conversions.ToString(ITR3.PARTA_OI.ProfTaxAmtUs41);




				sprOI_Sheet1.Cells[103, iCol].Text = Conversions.ToString(ITR3.PARTA_OI.PriorAmtIncCrDrPL);

				sprOI_Sheet1.Cells[104, iCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmountOfExpDisAllwUs14A);

				// This flag is compared with the full word "Yes", not the "Y" used by the other
				// flags. A value of "Y" here would therefore display "No".
				if (Operators.CompareString(ITR3.PARTA_OI.ScheduleTPSAFlg, "Yes", false) == 0)
				{
					sprOI_Sheet1.Cells[105, iCol].Text = "Yes";
				}
				else
				{
					sprOI_Sheet1.Cells[105, iCol].Text = "No";
				}
			}
		}

		/// <summary>
		/// Writes the PARTA_QD quantity lists into three grids, each starting at row 0. The trading
		/// list goes to sprGoodsTraded_Sheet1 in 7 columns, raw material to sprRawmaterial_Sheet1
		/// in 10 columns, and finished or by-products to sprFinishedProduct_Sheet1 in 8 columns.
		/// Rows after the last imported entry are not cleared, so earlier text there stays.
		/// </summary>
		private void ImportPARTA_QD(ref BriteRex.API21.ITR3U_24MainJson.ITRJSon.ITR3JSon ITR3)
		{
			// A null PARTA_QD leaves all three grids untouched. Below it, each concern and each
			// list is checked on its own, so any subset can be present.
			if (!(ITR3.PARTA_QD == null))
			{
				if (!(ITR3.PARTA_QD.TradingConcern == null))
				{
					// This instance is replaced by the first loop entry before any read. The cells
					// are always filled from the list entries themselves.
					BriteRex.API21.ITR3U_24MainJson.ITRJSon.PARTA_QDJSon.QuantitDetJson Item = new BriteRex.API21.ITR3U_24MainJson.ITRJSon.PARTA_QDJSon.QuantitDetJson();
					// i is a member of the form shared by all three loops, so each loop sets it
					// back to 0 before writing its first row.
					i = 0;
					foreach (var tradedEntry in ITR3.PARTA_QD.TradingConcern.QuantitDet)
					{
						Item = tradedEntry;

						// The grid always keeps one spare row after the last written row. For
						// example, with RowCount 3, entry i=2 gives 2 >= 2, so RowCount becomes 4;
						// row 2 is filled and row 3 stays empty. checked makes an overflowing row
						// count throw instead of wrapping.
						if (i >= checked(sprGoodsTraded_Sheet1.RowCount - 1))
						{
							// goodsSheet is only another reference to the same sheet, so raising
							// its RowCount grows sprGoodsTraded_Sheet1 itself.
							FarPoint.Win.Spread.SheetView goodsSheet = sprGoodsTraded_Sheet1;
							
							goodsSheet.RowCount = checked(goodsSheet.RowCount + 1);
						}

						sprGoodsTraded_Sheet1.Cells[i, 0].Text = Item.ItemName;
						// The unit of measure goes through TPITRMod1.GetSetCode before display,
						// unlike the numeric columns, which are copied with Conversions.ToString.
						sprGoodsTraded_Sheet1.Cells[i, 1].Text = TPITRMod1.GetSetCode(Item.UnitOfMeasure);
						sprGoodsTraded_Sheet1.Cells[i, 2].Text = Conversions.ToString(Item.OpeningStock);
						sprGoodsTraded_Sheet1.Cells[i, 3].Text = Conversions.ToString(Item.PurchaseQty);
						sprGoodsTraded_Sheet1.Cells[i, 4].Text = Conversions.ToString(Item.SaleQty);
						sprGoodsTraded_Sheet1.Cells[i, 5].Text = Conversions.ToString(Item.ClgStock);
						sprGoodsTraded_Sheet1.Cells[i, 6].Text = Conversions.ToString(Item.AnyShortExces);

						// Advancing i after the writes makes the next entry's growth check compare
						// against the row just filled.
						i = checked(i + 1);
					}
				}

				if (!(ITR3.PARTA_QD.ManfactrConcern == null))
				{
					// RawMaterial and FinishrByProd are imported independently. Either can be null
					// without stopping the other.
					if (!(ITR3.PARTA_QD.ManfactrConcern.RawMaterial == null))
					{
						// Resets the shared row counter so raw materials start at row 0, whatever
						// the trading loop left in i.
						i = 0;


						BriteRex.API21.ITR3U_24MainJson.ITRJSon.PARTA_QDJSon.QuantitDetJson ITR3_RawMaterialQuantitDet_loopItem = new BriteRex.API21.ITR3U_24MainJson.ITRJSon.PARTA_QDJSon.QuantitDetJson();
						foreach (var rawMaterialEntry in ITR3.PARTA_QD.ManfactrConcern.RawMaterial.QuantitDet)
						{
							ITR3_RawMaterialQuantitDet_loopItem = rawMaterialEntry;
							// Uses the same one-spare-row growth rule as the trading grid, applied
							// to sprRawmaterial_Sheet1.
							if (i >= checked(sprRawmaterial_Sheet1.RowCount - 1))
							{
								FarPoint.Win.Spread.SheetView rawMaterialSheet = sprRawmaterial_Sheet1;
								
								rawMaterialSheet.RowCount = checked(rawMaterialSheet.RowCount + 1);
							}

							sprRawmaterial_Sheet1.Cells[i, 0].Text = ITR3_RawMaterialQuantitDet_loopItem.ItemName;
							sprRawmaterial_Sheet1.Cells[i, 1].Text = TPITRMod1.GetSetCode(ITR3_RawMaterialQuantitDet_loopItem.UnitOfMeasure);
							sprRawmaterial_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3_RawMaterialQuantitDet_loopItem.OpeningStock);
							sprRawmaterial_Sheet1.Cells[i, 3].Text = Conversions.ToString(ITR3_RawMaterialQuantitDet_loopItem.PurchaseQty);
							// Column 4 holds PrevYrConsum, which only raw-material rows have. Sale
							// quantity and closing stock therefore sit one column further right
							// than in the trading grid.
							sprRawmaterial_Sheet1.Cells[i, 4].Text = Conversions.ToString(ITR3_RawMaterialQuantitDet_loopItem.PrevYrConsum);
							sprRawmaterial_Sheet1.Cells[i, 5].Text = Conversions.ToString(ITR3_RawMaterialQuantitDet_loopItem.SaleQty);
							sprRawmaterial_Sheet1.Cells[i, 6].Text = Conversions.ToString(ITR3_RawMaterialQuantitDet_loopItem.ClgStock);
							sprRawmaterial_Sheet1.Cells[i, 7].Text = Conversions.ToString(ITR3_RawMaterialQuantitDet_loopItem.yldFinisProd);
							// Yield of finished product and percentage yield fill columns 7 and 8,
							// and the shortage or excess goes last in column 9.
							sprRawmaterial_Sheet1.Cells[i, 8].Text = Conversions.ToString(ITR3_RawMaterialQuantitDet_loopItem.PercentYld);
							sprRawmaterial_Sheet1.Cells[i, 9].Text = Conversions.ToString(ITR3_RawMaterialQuantitDet_loopItem.AnyShortExces);

							i = checked(i + 1);
						}
					}

					// Finished products are imported even if the raw-material list was null,
					// because this check does not depend on the block above.
					if (!(ITR3.PARTA_QD.ManfactrConcern.FinishrByProd == null))
					{
						// Resets i again so finished products also start at row 0 of their own
						// grid.
						i = 0;


						BriteRex.API21.ITR3U_24MainJson.ITRJSon.PARTA_QDJSon.QuantitDetJson ITR3_FinishrByProdQuantitDet_loopItem = new BriteRex.API21.ITR3U_24MainJson.ITRJSon.PARTA_QDJSon.QuantitDetJson();
						foreach (var finishedProductEntry in ITR3.PARTA_QD.ManfactrConcern.FinishrByProd.QuantitDet)
						{
							ITR3_FinishrByProdQuantitDet_loopItem = finishedProductEntry;

							// Uses the same one-spare-row growth rule, applied to
							// sprFinishedProduct_Sheet1.
							if (i >= checked(sprFinishedProduct_Sheet1.RowCount - 1))
							{
								FarPoint.Win.Spread.SheetView finishedProductSheet = sprFinishedProduct_Sheet1;
								
								finishedProductSheet.RowCount = checked(finishedProductSheet.RowCount + 1);
							}

							sprFinishedProduct_Sheet1.Cells[i, 0].Text = ITR3_FinishrByProdQuantitDet_loopItem.ItemName;
							sprFinishedProduct_Sheet1.Cells[i, 1].Text = TPITRMod1.GetSetCode(ITR3_FinishrByProdQuantitDet_loopItem.UnitOfMeasure);
							sprFinishedProduct_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3_FinishrByProdQuantitDet_loopItem.OpeningStock);
							sprFinishedProduct_Sheet1.Cells[i, 3].Text = Conversions.ToString(ITR3_FinishrByProdQuantitDet_loopItem.PurchaseQty);
							// Column 4 holds PrevyrManfact in place of raw material's
							// PrevYrConsum. This grid has no yield columns, so the shortage or
							// excess moves to column 7.
							sprFinishedProduct_Sheet1.Cells[i, 4].Text = Conversions.ToString(ITR3_FinishrByProdQuantitDet_loopItem.PrevyrManfact);
							sprFinishedProduct_Sheet1.Cells[i, 5].Text = Conversions.ToString(ITR3_FinishrByProdQuantitDet_loopItem.SaleQty);
							sprFinishedProduct_Sheet1.Cells[i, 6].Text = Conversions.ToString(ITR3_FinishrByProdQuantitDet_loopItem.ClgStock);
							sprFinishedProduct_Sheet1.Cells[i, 7].Text = Conversions.ToString(ITR3_FinishrByProdQuantitDet_loopItem.AnyShortExces);
							i = checked(i + 1);
						}
					}
				}
			}
		}
	}
}
