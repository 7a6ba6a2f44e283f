/*
 * Copies a parsed ITR3 JSON object into spreadsheet sheets on the form. ImportPartA_OI writes the
 * scalar fields of PARTA_OI into column 4 of sprOI_Sheet1 at fixed row numbers, turning flag codes
 * into display words. ImportPARTA_QD walks up to three lists of quantity records into three
 * separate sheets, one row per record, and grows each sheet as it goes. It uses the form field i
 * as a shared row cursor and resets it before each list. Neither method assigns to its by-ref
 * parameter or clears earlier cells, so rows and cells that the incoming data does not reach keep
 * their previous text.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Collections.Generic;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR3U_25 : Form
	{
		/// <summary>
		/// Does nothing when PARTA_OI is null. Rows that no statement writes, such as 4, 10, 17 and
		/// 37, are left untouched. Apart from MethodOfValClgStk, every nested block (NoCredToPLAmt,
		/// AmtDisallUs36, AmtDisallUs37, AmtDisallUs40, AmtDisallUs40A, AmtDisallUs43BPyNowAll,
		/// AmtDisall43B and AmtExciseCustomsVATOutstanding) is dereferenced directly, so each must
		/// be non-null whenever PARTA_OI is present.
		/// </summary>
		private void ImportPartA_OI(ref BriteRex.API21.ITR3U_25MainJson.ITRJSon.ITR3JSon ITR3)
		{
			// Every value lands in this single column, so moving the data column means changing
			// only this value.
			int col = 4;
			if (!Information.IsNothing((object)ITR3.PARTA_OI))
			{
				// CompareString with false is a binary, case-sensitive comparison, and it treats
				// null as an empty string. Only the exact text "MERC" shows Mercantile; "merc",
				// null or any other code shows Cash.
				if (Operators.CompareString(ITR3.PARTA_OI.MethodOfAcct, "MERC", false) == 0)
				{
					this.sprOI_Sheet1.Cells[0, col].Text = "Mercantile";
				}
				else
				{
					this.sprOI_Sheet1.Cells[0, col].Text = "Cash";
				}
				// Only an exact "Y" shows Yes; "y", null or anything else shows No.
				if (Operators.CompareString(ITR3.PARTA_OI.ChangeInAcctMethFlg, "Y", false) == 0)
				{
					this.sprOI_Sheet1.Cells[1, col].Text = "Yes";
				}
				else
				{
					this.sprOI_Sheet1.Cells[1, col].Text = "No";
				}
				// Each amount is turned into text with the Visual Basic conversion rules and
				// written as display text, so the cell holds a string rather than a typed number.
				this.sprOI_Sheet1.Cells[2, col].Text = Conversions.ToString(ITR3.PARTA_OI.ProfDeviatDueAcctMeth);
				this.sprOI_Sheet1.Cells[3, col].Text = Conversions.ToString(ITR3.PARTA_OI.DecProOrIncLossUs145_2);
				// This block is optional. When it is null, rows 5 to 9 keep whatever text they
				// already had, rather than being blanked.
				if (!Information.IsNothing((object)ITR3.PARTA_OI.MethodOfValClgStk))
				{
					// The valuation methods are copied as raw strings with no mapping, unlike the
					// flags around them.
					this.sprOI_Sheet1.Cells[5, col].Text = ITR3.PARTA_OI.MethodOfValClgStk.ValRawMaterial;
					this.sprOI_Sheet1.Cells[6, col].Text = ITR3.PARTA_OI.MethodOfValClgStk.ValFinishedGoods;
					// Same case-sensitive "Y" test as the change-of-method flag above.
					if (Operators.CompareString(ITR3.PARTA_OI.MethodOfValClgStk.ChngStockValMetFlg, "Y", false) == 0)
					{
						this.sprOI_Sheet1.Cells[7, col].Text = "Yes";
					}
					else
					{
						this.sprOI_Sheet1.Cells[7, col].Text = "No";
					}
					this.sprOI_Sheet1.Cells[8, col].Text = Conversions.ToString(ITR3.PARTA_OI.MethodOfValClgStk.EffectOnPL);
					this.sprOI_Sheet1.Cells[9, col].Text = Conversions.ToString(ITR3.PARTA_OI.MethodOfValClgStk.DecProOrIncLossUs145_A);
				}
				// Rows 11 to 16 hold the amounts not credited to profit and loss, ending with
				// their total in row 16. The total is copied from the JSON, not summed here.
				this.sprOI_Sheet1.Cells[11, col].Text = Conversions.ToString(ITR3.PARTA_OI.NoCredToPLAmt.Section28Items);
				this.sprOI_Sheet1.Cells[12, col].Text = Conversions.ToString(ITR3.PARTA_OI.NoCredToPLAmt.ProformaCreditsDue);
				this.sprOI_Sheet1.Cells[13, col].Text = Conversions.ToString(ITR3.PARTA_OI.NoCredToPLAmt.PrevYrEscalClaim);
				this.sprOI_Sheet1.Cells[14, col].Text = Conversions.ToString(ITR3.PARTA_OI.NoCredToPLAmt.OthItemInc);
				this.sprOI_Sheet1.Cells[15, col].Text = Conversions.ToString(ITR3.PARTA_OI.NoCredToPLAmt.CapReceipt);
				this.sprOI_Sheet1.Cells[16, col].Text = Conversions.ToString(ITR3.PARTA_OI.NoCredToPLAmt.TotNoCredToPLAmt);
				// Rows 18 to 36 take the AmtDisallUs36 block in field order, with the block's own
				// total in row 36.
				this.sprOI_Sheet1.Cells[18, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.StkInsurPrem);
				this.sprOI_Sheet1.Cells[19, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.EmpHealthInsurPrem);
				this.sprOI_Sheet1.Cells[20, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.EmpBonusCommSum);
				this.sprOI_Sheet1.Cells[21, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.IntOnBorrCap);
				this.sprOI_Sheet1.Cells[22, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.ZeroCoupBondDisc);
				this.sprOI_Sheet1.Cells[23, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.RecogPFContribAmt);
				this.sprOI_Sheet1.Cells[24, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.AppSuperAnnFundAmt);
				this.sprOI_Sheet1.Cells[25, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.PensionSchemeSec80CCD);
				this.sprOI_Sheet1.Cells[26, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.AppGratFundAmt);
				this.sprOI_Sheet1.Cells[27, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.OthFundAmt);
				this.sprOI_Sheet1.Cells[28, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.EmpContributionCredits);
				this.sprOI_Sheet1.Cells[29, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.BadDebtDoubtAmt);
				this.sprOI_Sheet1.Cells[30, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.BadDebtDoubtProvn);
				this.sprOI_Sheet1.Cells[31, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.SpecResrvTranfr);
				this.sprOI_Sheet1.Cells[32, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.FamPlanPromoExp);
				this.sprOI_Sheet1.Cells[33, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.SecuritiesPaidAmt);
				this.sprOI_Sheet1.Cells[34, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.MrktLossOthExpLossICDS);
				this.sprOI_Sheet1.Cells[35, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.OthDisallowances);
				this.sprOI_Sheet1.Cells[36, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.TotAmtDisallUs36);
				// Rows 38 to 47 take the AmtDisallUs37 block, with its total in row 47.
				this.sprOI_Sheet1.Cells[38, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs37.CapitalNatureExp);
				this.sprOI_Sheet1.Cells[39, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs37.PersonalExp);
				this.sprOI_Sheet1.Cells[40, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs37.BusOrProfessnExp);
				this.sprOI_Sheet1.Cells[41, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs37.PoliticPartyExp);
				this.sprOI_Sheet1.Cells[42, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs37.LawVoilatPenalExp);
				this.sprOI_Sheet1.Cells[43, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs37.OthPenalFineExp);
				this.sprOI_Sheet1.Cells[44, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs37.OffenceExp);
				this.sprOI_Sheet1.Cells[45, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs37.ContigentLiability);
				this.sprOI_Sheet1.Cells[46, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs37.OthAmtNotAllowUs37);
				this.sprOI_Sheet1.Cells[47, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs37.TotAmtDisallUs37);
				// Rows 49 to 59 take the AmtDisallUs40 block. Row 58 is its total, and row 59 is a
				// further field written after that total.
				this.sprOI_Sheet1.Cells[49, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs40.NonCompChapXVIIBAmt);
				this.sprOI_Sheet1.Cells[50, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs40.NonComp40aiiChapXVIIBAmt);
				this.sprOI_Sheet1.Cells[51, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs40.NonComp40aibChapXVIIBAmt);
				this.sprOI_Sheet1.Cells[52, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs40.NonComp40aiiiChapXVIIBAmt);
				this.sprOI_Sheet1.Cells[53, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs40.TaxAmtOnProfits);
				this.sprOI_Sheet1.Cells[54, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs40.WTAmt);
				this.sprOI_Sheet1.Cells[55, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs40.RolyatyOrServiceFee);
				this.sprOI_Sheet1.Cells[56, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs40.IntSalBonPartner);
				this.sprOI_Sheet1.Cells[57, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs40.OthDisallow);
				this.sprOI_Sheet1.Cells[58, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs40.TotAmtDisallUs40);
				this.sprOI_Sheet1.Cells[59, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs40.AmtDisallUs40PyNowAll);
				// Rows 61 to 66 take the AmtDisallUs40A block, with its total in row 66.
				this.sprOI_Sheet1.Cells[61, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs40A.AmtPaidUs40A2b);
				this.sprOI_Sheet1.Cells[62, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs40A.AmtGT20kCash);
				this.sprOI_Sheet1.Cells[63, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs40A.ProvPmtGrat);
				this.sprOI_Sheet1.Cells[64, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs40A.ContToSetupTrust);
				this.sprOI_Sheet1.Cells[65, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs40A.OthDisallow);
				this.sprOI_Sheet1.Cells[66, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs40A.TotAmtDisallUs40A);
				// Rows 68 to 77 read the AmtUs43B record nested under AmtDisallUs43BPyNowAll. The
				// next block has the same nine fields in the same order but comes from
				// AmtDisall43B, so confusing the two parents would silently put each value in the
				// wrong section.
				this.sprOI_Sheet1.Cells[68, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.TaxDutyCesAmt);
				this.sprOI_Sheet1.Cells[69, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.ContToEmpPFSFGF);
				this.sprOI_Sheet1.Cells[70, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.EmpBonusComm);
				this.sprOI_Sheet1.Cells[71, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.IntPayaleToFI);
				this.sprOI_Sheet1.Cells[72, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.SumPayaleLoanBrToFinComp);
				this.sprOI_Sheet1.Cells[73, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.IntPayaleToFISchBank);
				this.sprOI_Sheet1.Cells[74, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.LeaveEncashPayable);
				this.sprOI_Sheet1.Cells[75, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.RailwayAssetsPayable);
				this.sprOI_Sheet1.Cells[76, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.MSEPayable);
				this.sprOI_Sheet1.Cells[77, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.TotAmtUs43b);
				// Rows 79 to 88 repeat the field list above, sourced from AmtDisall43B.AmtUs43B.
				this.sprOI_Sheet1.Cells[79, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisall43B.AmtUs43B.TaxDutyCesAmt);
				this.sprOI_Sheet1.Cells[80, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisall43B.AmtUs43B.ContToEmpPFSFGF);
				this.sprOI_Sheet1.Cells[81, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisall43B.AmtUs43B.EmpBonusComm);
				this.sprOI_Sheet1.Cells[82, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisall43B.AmtUs43B.IntPayaleToFI);
				this.sprOI_Sheet1.Cells[83, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisall43B.AmtUs43B.SumPayaleLoanBrToFinComp);
				this.sprOI_Sheet1.Cells[84, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisall43B.AmtUs43B.IntPayaleToFISchBank);
				this.sprOI_Sheet1.Cells[85, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisall43B.AmtUs43B.LeaveEncashPayable);
				this.sprOI_Sheet1.Cells[86, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisall43B.AmtUs43B.RailwayAssetsPayable);
				this.sprOI_Sheet1.Cells[87, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisall43B.AmtUs43B.MSEPayable);
				this.sprOI_Sheet1.Cells[88, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisall43B.AmtUs43B.TotAmtUs43b);
				// Rows 90 to 98 take the outstanding duty and tax amounts, ending with their total
				// in row 98.
				this.sprOI_Sheet1.Cells[90, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.UnionExciseDuty);
				this.sprOI_Sheet1.Cells[91, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.ServiceTax);
				this.sprOI_Sheet1.Cells[92, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.VATorSaleTax);
				this.sprOI_Sheet1.Cells[93, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.CentralGoodServiceTax);
				this.sprOI_Sheet1.Cells[94, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.StateGoodServiceTax);
				this.sprOI_Sheet1.Cells[95, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.IntegratedGoodServiceTax);
				this.sprOI_Sheet1.Cells[96, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.UnionTerrGoodServiceTax);
				this.sprOI_Sheet1.Cells[97, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.OthDutyTaxCess);
				this.sprOI_Sheet1.Cells[98, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.TotExciseCustomsVAT);
				// Rows 99 to 104 are direct scalar fields of PARTA_OI with no intermediate block.
				this.sprOI_Sheet1.Cells[99, col].Text = Conversions.ToString(ITR3.PARTA_OI.DeemedProfUs33ABs);
				this.sprOI_Sheet1.Cells[100, col].Text = Conversions.ToString(ITR3.PARTA_OI.DeemedProfUs33AB);
				this.sprOI_Sheet1.Cells[101, col].Text = Conversions.ToString(ITR3.PARTA_OI.DeemedProfUs33ABA);
				this.sprOI_Sheet1.Cells[102, col].Text = Conversions.ToString(ITR3.PARTA_OI.ProfTaxAmtUs41);
				this.sprOI_Sheet1.Cells[103, col].Text = Conversions.ToString(ITR3.PARTA_OI.PriorAmtIncCrDrPL);
				this.sprOI_Sheet1.Cells[104, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmountOfExpDisAllwUs14A);
				// This flag is compared against "Yes", not "Y" as the other flags are. A value of
				// "Y" here would display as No.
				if (Operators.CompareString(ITR3.PARTA_OI.ScheduleTPSAFlg, "Yes", false) == 0)
				{
					this.sprOI_Sheet1.Cells[105, col].Text = "Yes";
				}
				else
				{
					this.sprOI_Sheet1.Cells[105, col].Text = "No";
				}
			}
		}
		/// <summary>
		/// Each of the three lists is handled independently. A null TradingConcern,
		/// ManfactrConcern, RawMaterial or FinishrByProd skips only that sheet and leaves its
		/// existing rows as they were.
		/// </summary>
		private void ImportPARTA_QD(ref BriteRex.API21.ITR3U_25MainJson.ITRJSon.ITR3JSon ITR3)
		{
			if (!Information.IsNothing((object)ITR3.PARTA_QD))
			{
				if (!Information.IsNothing((object)ITR3.PARTA_QD.TradingConcern))
				{
					// Resets the shared form field i so this sheet fills from row 0. After the
					// method returns, i holds the record count of the last list processed.
					this.i = 0;
					// QuantitDet itself is not null-checked, so a present TradingConcern must
					// carry a list. Changing that list while the loop runs makes MoveNext throw
					// InvalidOperationException.
					List<BriteRex.API21.ITR3U_25MainJson.ITRJSon.PARTA_QDJSon.QuantitDetJson>.Enumerator enumerator = ITR3.PARTA_QD.TradingConcern.QuantitDet.GetEnumerator();
					try
					{
						while (enumerator.MoveNext())
						{
							BriteRex.API21.ITR3U_25MainJson.ITRJSon.PARTA_QDJSon.QuantitDetJson goods = enumerator.Current;
							// Grows the sheet by one row whenever the cursor reaches the last row,
							// which keeps a spare row below the data. For example, with RowCount
							// 3, records 0 and 1 fit as they are; at i = 2, since 2 >= 2, RowCount
							// becomes 4 and row 3 stays empty. The sheet is never shrunk, so a
							// shorter list leaves older rows below it.
							if (this.i >= checked(this.sprGoodsTraded_Sheet1.RowCount - 1))
							{
								// Checked arithmetic throws OverflowException instead of wrapping
								// to a negative row count.
								this.sprGoodsTraded_Sheet1.RowCount = checked(this.sprGoodsTraded_Sheet1.RowCount + 1);
							}
							this.sprGoodsTraded_Sheet1.Cells[this.i, 0].Text = goods.ItemName;
							// The unit of measure passes through TPITRMod1.GetSetCode before
							// display, unlike the other columns, which are copied or converted
							// directly.
							this.sprGoodsTraded_Sheet1.Cells[this.i, 1].Text = TPITRMod1.GetSetCode(goods.UnitOfMeasure);
							this.sprGoodsTraded_Sheet1.Cells[this.i, 2].Text = Conversions.ToString(goods.OpeningStock);
							this.sprGoodsTraded_Sheet1.Cells[this.i, 3].Text = Conversions.ToString(goods.PurchaseQty);
							this.sprGoodsTraded_Sheet1.Cells[this.i, 4].Text = Conversions.ToString(goods.SaleQty);
							this.sprGoodsTraded_Sheet1.Cells[this.i, 5].Text = Conversions.ToString(goods.ClgStock);
							this.sprGoodsTraded_Sheet1.Cells[this.i, 6].Text = Conversions.ToString(goods.AnyShortExces);
							this.i = checked(this.i + 1);
						}
					}
					finally
					{
						// Runs even if a cell write throws, so the list enumerator is always
						// disposed.
						enumerator.Dispose();
					}
				}
				// Raw material and finished products are filled one after the other, and each
				// restarts the cursor at row 0 on its own sheet.
				if (!Information.IsNothing((object)ITR3.PARTA_QD.ManfactrConcern))
				{
					if (!Information.IsNothing((object)ITR3.PARTA_QD.ManfactrConcern.RawMaterial))
					{
						this.i = 0;
						List<BriteRex.API21.ITR3U_25MainJson.ITRJSon.PARTA_QDJSon.QuantitDetJson>.Enumerator enumerator2 = ITR3.PARTA_QD.ManfactrConcern.RawMaterial.QuantitDet.GetEnumerator();
						try
						{
							while (enumerator2.MoveNext())
							{
								BriteRex.API21.ITR3U_25MainJson.ITRJSon.PARTA_QDJSon.QuantitDetJson material = enumerator2.Current;
								// Same growth rule as the traded-goods sheet, applied to
								// sprRawmaterial_Sheet1, which has 10 data columns.
								if (this.i >= checked(this.sprRawmaterial_Sheet1.RowCount - 1))
								{
									this.sprRawmaterial_Sheet1.RowCount = checked(this.sprRawmaterial_Sheet1.RowCount + 1);
								}
								this.sprRawmaterial_Sheet1.Cells[this.i, 0].Text = material.ItemName;
								this.sprRawmaterial_Sheet1.Cells[this.i, 1].Text = TPITRMod1.GetSetCode(material.UnitOfMeasure);
								this.sprRawmaterial_Sheet1.Cells[this.i, 2].Text = Conversions.ToString(material.OpeningStock);
								this.sprRawmaterial_Sheet1.Cells[this.i, 3].Text = Conversions.ToString(material.PurchaseQty);
								// Column 4 holds previous-year consumption, and columns 7 and 8
								// hold yield figures. The traded-goods sheet has none of these, so
								// the column layouts of the three sheets do not line up.
								this.sprRawmaterial_Sheet1.Cells[this.i, 4].Text = Conversions.ToString(material.PrevYrConsum);
								this.sprRawmaterial_Sheet1.Cells[this.i, 5].Text = Conversions.ToString(material.SaleQty);
								this.sprRawmaterial_Sheet1.Cells[this.i, 6].Text = Conversions.ToString(material.ClgStock);
								this.sprRawmaterial_Sheet1.Cells[this.i, 7].Text = Conversions.ToString(material.yldFinisProd);
								this.sprRawmaterial_Sheet1.Cells[this.i, 8].Text = Conversions.ToString(material.PercentYld);
								this.sprRawmaterial_Sheet1.Cells[this.i, 9].Text = Conversions.ToString(material.AnyShortExces);
								this.i = checked(this.i + 1);
							}
						}
						finally
						{
							enumerator2.Dispose();
						}
					}
					// The cursor is reset again here; without the reset, finished products would
					// start at the row after the last raw material.
					if (!Information.IsNothing((object)ITR3.PARTA_QD.ManfactrConcern.FinishrByProd))
					{
						this.i = 0;
						List<BriteRex.API21.ITR3U_25MainJson.ITRJSon.PARTA_QDJSon.QuantitDetJson>.Enumerator enumerator3 = ITR3.PARTA_QD.ManfactrConcern.FinishrByProd.QuantitDet.GetEnumerator();
						try
						{
							while (enumerator3.MoveNext())
							{
								BriteRex.API21.ITR3U_25MainJson.ITRJSon.PARTA_QDJSon.QuantitDetJson product = enumerator3.Current;
								// Same growth rule, applied to sprFinishedProduct_Sheet1, which
								// has 8 data columns.
								if (this.i >= checked(this.sprFinishedProduct_Sheet1.RowCount - 1))
								{
									this.sprFinishedProduct_Sheet1.RowCount = checked(this.sprFinishedProduct_Sheet1.RowCount + 1);
								}
								this.sprFinishedProduct_Sheet1.Cells[this.i, 0].Text = product.ItemName;
								this.sprFinishedProduct_Sheet1.Cells[this.i, 1].Text = TPITRMod1.GetSetCode(product.UnitOfMeasure);
								this.sprFinishedProduct_Sheet1.Cells[this.i, 2].Text = Conversions.ToString(product.OpeningStock);
								this.sprFinishedProduct_Sheet1.Cells[this.i, 3].Text = Conversions.ToString(product.PurchaseQty);
								// Column 4 holds previous-year manufactured quantity, where the
								// raw material sheet holds consumption.
								this.sprFinishedProduct_Sheet1.Cells[this.i, 4].Text = Conversions.ToString(product.PrevyrManfact);
								this.sprFinishedProduct_Sheet1.Cells[this.i, 5].Text = Conversions.ToString(product.SaleQty);
								this.sprFinishedProduct_Sheet1.Cells[this.i, 6].Text = Conversions.ToString(product.ClgStock);
								this.sprFinishedProduct_Sheet1.Cells[this.i, 7].Text = Conversions.ToString(product.AnyShortExces);
								this.i = checked(this.i + 1);
							}
						}
						finally
						{
							// Disposes the third enumerator even if a cell write above throws.
							enumerator3.Dispose();
						}
					}
				}
			}
		}
	}
}
