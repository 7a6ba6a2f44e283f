/*
 * Loads the short-term capital gains part of a parsed ITR2 JSON object into this form's spread
 * sheets and text boxes. Each land or building sale fills one column of the land sheet, and its
 * buyers are appended as rows of the buyer sheet, tagged with that sale's 1-based number. Only the
 * first equity entry is read, into two columns. The fixed sections go to column 4 of the main
 * sheet, and the unutilized-gain, DTAA and buy-back lists go to rows of their own sheets. Once
 * every cell is written, the two sheets' change handlers and the button handler are called
 * directly, so anything they compute works from the loaded values.
 */
using System;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;

namespace ElveTra
{
	public partial class frmITR2_25 : Form
	{
		/// <summary>
		/// Only reads objJSon, despite the ref parameter, and writes straight into the sheets
		/// without clearing them first, so cells the JSON does not cover keep whatever they held
		/// before.
		/// </summary>
		private void ImportSTCGFor23(ref BriteRex.API21.ITR2_25MainJson objJSon)
		{
			// Counts the land sales imported so far; sale n goes to column n + 4, so the first
			// sale lands in column 4 and the second in column 5.
			short lintcntr = 0;

			// Fixed column 4 of sprSTCG_Sheet1, used for every single-value section below whatever
			// its name says.
			int intLandProperty = 4;
			// Row cursor shared by the buyer, unutilized and DTAA sheets; it is set again before
			// each of those lists.
			short I = 0;
			// When SaleofLandBuild is null, both the land columns and their buyer rows are
			// skipped.
			if (!(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleofLandBuild == null))
			{
				foreach (ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.ShortTermCapGainFor23Json.SaleofLandBuildJson.SaleofLandBuildDtlsJson objSaleofLandBuildPrprtyJsn in objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleofLandBuild.SaleofLandBuildDtls)
				{
					// Adds one column when the target column would fall outside the sheet, e.g.
					// ColumnCount 5 and lintcntr 1 gives target 5, 5 >= 5, so ColumnCount becomes
					// 6; TPITRMod1.SprLandWidth is then called on the grown sheet.
					if (lintcntr + 4 >= sprSTCGLand_Sheet1.ColumnCount)
					{
						{
							// Only the count is raised by one here, so the loop can add at most
							// one column per sale.
							var withBlock = sprSTCGLand_Sheet1;
							withBlock.ColumnCount = withBlock.ColumnCount + 1;
						}

						TPITRMod1.SprLandWidth(sprSTCGLand_Sheet1);
					}

					// Conversion.Val reads the leading numeric part of the value, so text that
					// does not start with a number is stored as 0; rows 5 and 13 of the column are
					// not written here.
					sprSTCGLand_Sheet1.Cells[2, lintcntr + 4].Value = Conversion.Val(objSaleofLandBuildPrprtyJsn.FullConsideration);
					sprSTCGLand_Sheet1.Cells[3, lintcntr + 4].Value = Conversion.Val(objSaleofLandBuildPrprtyJsn.PropertyValuation);
					sprSTCGLand_Sheet1.Cells[4, lintcntr + 4].Value = Conversion.Val(objSaleofLandBuildPrprtyJsn.FullConsideration50C);
					sprSTCGLand_Sheet1.Cells[6, lintcntr + 4].Value = Conversion.Val(objSaleofLandBuildPrprtyJsn.AquisitCost);
					sprSTCGLand_Sheet1.Cells[7, lintcntr + 4].Value = Conversion.Val(objSaleofLandBuildPrprtyJsn.ImproveCost);
					sprSTCGLand_Sheet1.Cells[8, lintcntr + 4].Value = Conversion.Val(objSaleofLandBuildPrprtyJsn.ExpOnTrans);
					sprSTCGLand_Sheet1.Cells[9, lintcntr + 4].Value = Conversion.Val(objSaleofLandBuildPrprtyJsn.TotalDedn);
					sprSTCGLand_Sheet1.Cells[10, lintcntr + 4].Value = Conversion.Val(objSaleofLandBuildPrprtyJsn.Balance);
					sprSTCGLand_Sheet1.Cells[11, lintcntr + 4].Value = Conversion.Val(objSaleofLandBuildPrprtyJsn.DeductionUs54B);
					sprSTCGLand_Sheet1.Cells[12, lintcntr + 4].Value = Conversion.Val(objSaleofLandBuildPrprtyJsn.STCGonImmvblPrprty);
					//Start:Buyer Details
					I = Convert.ToInt16(sprSTCGBuyer_Sheet1.NonEmptyRowCount);
					if (!(objSaleofLandBuildPrprtyJsn.TrnsfImmblPrprty == null))
					{
						// Starts after the rows the buyer sheet already holds, so buyers of later
						// sales are placed below those of earlier ones instead of overwriting
						// them.
						I = Convert.ToInt16(sprSTCGBuyer_Sheet1.NonEmptyRowCount);
						foreach (ITR2_25MainJson.ITRJson.TrnsfImmblPrprtyJson.TrnsfImmblPrprtyDtlsJson objBuyerJSon in objSaleofLandBuildPrprtyJsn.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls)
						{
							// Keeps the row index from going negative before it is used as a cell
							// row.
							if (I <= 0)
								I = 0;
							// Keeps one spare row at the bottom, e.g. RowCount 10 and I = 9 gives
							// 9 >= 9, so RowCount becomes 11 before row 9 is filled.
							if (I >= sprSTCGBuyer_Sheet1.RowCount - 1)
							{
								{
									var withBlock1 = sprSTCGBuyer_Sheet1;
									withBlock1.RowCount = withBlock1.RowCount + 1;
								}
							}

							// Links the buyer to its sale: buyers of the sale in column 4
							// (lintcntr 0) get 1, those of column 5 get 2.
							sprSTCGBuyer_Sheet1.Cells[I, 0].Value = Convert.ToInt32(lintcntr + 1);
							sprSTCGBuyer_Sheet1.Cells[I, 1].Value = objBuyerJSon.NameOfBuyer;
							// PAN, Aadhaar and address are set through Text rather than Value, so
							// they are kept as the strings given.
							sprSTCGBuyer_Sheet1.Cells[I, 2].Text = objBuyerJSon.PANofBuyer;
							sprSTCGBuyer_Sheet1.Cells[I, 3].Text = objBuyerJSon.AaadhaarOfBuyer;
							sprSTCGBuyer_Sheet1.Cells[I, 4].Value = objBuyerJSon.PercentageShare;
							sprSTCGBuyer_Sheet1.Cells[I, 5].Value = objBuyerJSon.Amount;
							sprSTCGBuyer_Sheet1.Cells[I, 6].Text = objBuyerJSon.AddressOfProperty;
							sprSTCGBuyer_Sheet1.Cells[I, 7].Value = objBuyerJSon.PinCode;
							// Convert.ToInt16 throws if the row index passes Int16.MaxValue.
							I = Convert.ToInt16(I + 1);
						}
					}
					//End:Buyer Details

					if (Information.IsDate(objSaleofLandBuildPrprtyJsn.DateofPurchase))
						sprSTCGLand_Sheet1.Cells[14, lintcntr + 4].Value = Strings.Format(Conversions.ToDate(objSaleofLandBuildPrprtyJsn.DateofPurchase), "dd/MM/yyyy");

					// As with the purchase date in row 14, a missing or unparsable sale date
					// leaves row 15 unchanged, and a parsable one is written in dd/MM/yyyy form.
					if (Information.IsDate(objSaleofLandBuildPrprtyJsn.DateofSale))
						sprSTCGLand_Sheet1.Cells[15, lintcntr + 4].Value = Strings.Format(Conversions.ToDate(objSaleofLandBuildPrprtyJsn.DateofSale), "dd/MM/yyyy");

					// Raised only after the buyer rows are written, so those rows carry this
					// sale's number and the next sale moves to the next column.
					lintcntr = Convert.ToInt16(lintcntr + 1);
				}
			}

			// Equity data goes to fixed columns: 4 for the BE figures and 5 for the AE figures.
			if (!(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.EquityMFonSTT == null))
			{
				// The break at the end of the body means only the first entry in EquityMFonSTT is
				// imported, and any later entries are ignored.
				foreach (ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.ShortTermCapGainFor23Json.EquityMFonSTTJson objEquity in objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.EquityMFonSTT)
				{
					//Start Equity Shares transferred where income is not Chargeable to tax (BE) Column Details
					if ((objEquity.MFSectionCode ?? "") == (((string)"1A") ?? ""))
					{
						// Section codes other than the two matched here leave the header in row 1,
						// column 4 unchanged.
						sprSTCG_Sheet1.Cells[1, 4].Text = "111A (For Others)";
					}
					else if ((objEquity.MFSectionCode ?? "") == (((string)"5AD1biip") ?? ""))
					{
						sprSTCG_Sheet1.Cells[1, 4].Text = "115AD(1)(b)(ii) (for foreign Institutional Investor)";
					}

					// Row 3 is not filled in either column; rows 2 and 4 to 10 take the
					// consideration, the four section 48 deduction figures, the balance, the loss
					// and the gain.
					sprSTCG_Sheet1.Cells[2, 4].Text = Conversions.ToString(objEquity.EquityMFonSTTDtls_BE.FullConsideration);
					sprSTCG_Sheet1.Cells[4, 4].Text = Conversions.ToString(objEquity.EquityMFonSTTDtls_BE.DeductSec48.AquisitCost);
					sprSTCG_Sheet1.Cells[5, 4].Text = Conversions.ToString(objEquity.EquityMFonSTTDtls_BE.DeductSec48.ImproveCost);
					sprSTCG_Sheet1.Cells[6, 4].Text = Conversions.ToString(objEquity.EquityMFonSTTDtls_BE.DeductSec48.ExpOnTrans);
					sprSTCG_Sheet1.Cells[7, 4].Text = Conversions.ToString(objEquity.EquityMFonSTTDtls_BE.DeductSec48.TotalDedn);
					sprSTCG_Sheet1.Cells[8, 4].Text = Conversions.ToString(objEquity.EquityMFonSTTDtls_BE.BalanceCG);
					sprSTCG_Sheet1.Cells[9, 4].Text = Conversions.ToString(objEquity.EquityMFonSTTDtls_BE.LossSec94of7Or94of8);
					sprSTCG_Sheet1.Cells[10, 4].Text = Conversions.ToString(objEquity.EquityMFonSTTDtls_BE.CapgainonAssets);
					//End Equity Shares transferred where income is not Chargeable to tax (BE) Column Details

					//Start Equity Shares transferred where income is Chargeable to tax (AE) Column Details
					sprSTCG_Sheet1.Cells[2, 5].Text = Conversions.ToString(objEquity.EquityMFonSTTDtls.FullConsideration);
					sprSTCG_Sheet1.Cells[4, 5].Text = Conversions.ToString(objEquity.EquityMFonSTTDtls.DeductSec48.AquisitCost);
					sprSTCG_Sheet1.Cells[5, 5].Text = Conversions.ToString(objEquity.EquityMFonSTTDtls.DeductSec48.ImproveCost);
					sprSTCG_Sheet1.Cells[6, 5].Text = Conversions.ToString(objEquity.EquityMFonSTTDtls.DeductSec48.ExpOnTrans);
					sprSTCG_Sheet1.Cells[7, 5].Text = Conversions.ToString(objEquity.EquityMFonSTTDtls.DeductSec48.TotalDedn);
					sprSTCG_Sheet1.Cells[8, 5].Text = Conversions.ToString(objEquity.EquityMFonSTTDtls.BalanceCG);
					sprSTCG_Sheet1.Cells[9, 5].Text = Conversions.ToString(objEquity.EquityMFonSTTDtls.LossSec94of7Or94of8);
					sprSTCG_Sheet1.Cells[10, 5].Text = Conversions.ToString(objEquity.EquityMFonSTTDtls.CapgainonAssets);
					//End Equity Shares transferred where income is Chargeable to tax (AE) Column Details
					break;
				}
			}

			// Rows 12 to 15 of column 4 take the NRI section 48 figures.
			sprSTCG_Sheet1.Cells[12, intLandProperty].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRITransacSec48Dtl.NRItaxSTTPaid);
			sprSTCG_Sheet1.Cells[13, intLandProperty].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRITransacSec48Dtl.NRItaxSTTPaidTransferBE);
			sprSTCG_Sheet1.Cells[14, intLandProperty].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRITransacSec48Dtl.NRItaxSTTPaidTransferAE);
			sprSTCG_Sheet1.Cells[15, intLandProperty].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRITransacSec48Dtl.NRItaxSTTNotPaid);

			// Rows 18 to 30 take the 115AD figures, with row 23 left alone between the
			// consideration and the deductions.
			sprSTCG_Sheet1.Cells[18, intLandProperty].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.FullValueConsdRecvUnqshr);
			sprSTCG_Sheet1.Cells[19, intLandProperty].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.FairMrktValueUnqshr);
			sprSTCG_Sheet1.Cells[20, intLandProperty].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.FullValueConsdSec50CA);
			sprSTCG_Sheet1.Cells[21, intLandProperty].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.FullValueConsdOthUnqshr);
			sprSTCG_Sheet1.Cells[22, intLandProperty].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.FullConsideration);
			sprSTCG_Sheet1.Cells[24, intLandProperty].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.DeductSec48.AquisitCost);
			sprSTCG_Sheet1.Cells[25, intLandProperty].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.DeductSec48.ImproveCost);
			sprSTCG_Sheet1.Cells[26, intLandProperty].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.DeductSec48.ExpOnTrans);
			sprSTCG_Sheet1.Cells[27, intLandProperty].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.DeductSec48.TotalDedn);
			sprSTCG_Sheet1.Cells[28, intLandProperty].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.BalanceCG);
			sprSTCG_Sheet1.Cells[29, intLandProperty].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.LossSec94of7Or94of8);
			sprSTCG_Sheet1.Cells[30, intLandProperty].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.CapgainonAssets);

			// Rows 33 to 44 and row 47 take the other-asset figures; rows 38, 45 and 46 are not
			// written here.
			sprSTCG_Sheet1.Cells[33, intLandProperty].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.FullValueConsdRecvUnqshr);
			sprSTCG_Sheet1.Cells[34, intLandProperty].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.FairMrktValueUnqshr);
			sprSTCG_Sheet1.Cells[35, intLandProperty].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.FullValueConsdSec50CA);
			sprSTCG_Sheet1.Cells[36, intLandProperty].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.FullValueConsdOthUnqshr);
			sprSTCG_Sheet1.Cells[37, intLandProperty].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.FullConsideration);
			sprSTCG_Sheet1.Cells[39, intLandProperty].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.DeductSec48.AquisitCost);
			sprSTCG_Sheet1.Cells[40, intLandProperty].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.DeductSec48.ImproveCost);
			sprSTCG_Sheet1.Cells[41, intLandProperty].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.DeductSec48.ExpOnTrans);
			sprSTCG_Sheet1.Cells[42, intLandProperty].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.DeductSec48.TotalDedn);
			sprSTCG_Sheet1.Cells[43, intLandProperty].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.BalanceCG);
			sprSTCG_Sheet1.Cells[44, intLandProperty].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.LossSec94of7Or94of8);
			sprSTCG_Sheet1.Cells[47, intLandProperty].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.CapgainonAssets);

			// The flag string is copied as is, with no conversion.
			sprSTCG_Sheet1.Cells[48, intLandProperty].Text = objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.UnutilizedStcgFlag;
			// Unutilized-gain rows start at row 0 of sprSTCG1, writing over anything already there
			// rather than appending.
			I = 0;
			if (!(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.UnutilizedCg == null))
			{
				foreach (ITR2_25MainJson.ITRJson.UnutilizedCgPrvYrStcgJson.UnutilizedCgPrvYrDtlsJson objUnutilized in objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.UnutilizedCg.UnutilizedCgPrvYrDtls)
				{
					if (I >= sprSTCG1_Sheet1.RowCount - 1)
					{
						{
							var withBlock2 = sprSTCG1_Sheet1;
							withBlock2.RowCount = withBlock2.RowCount + 1;
						}
					}

					// The year and section fields stay as text, while the two amounts go through
					// Conversion.Val and are stored as numbers.
					sprSTCG1_Sheet1.Cells[I, 0].Text = objUnutilized.PrvYrInWhichAsstTrnsfrd;
					sprSTCG1_Sheet1.Cells[I, 1].Text = objUnutilized.SectionClmd;
					sprSTCG1_Sheet1.Cells[I, 2].Text = objUnutilized.YrInWhichAssetAcq;
					sprSTCG1_Sheet1.Cells[I, 3].Value = Conversion.Val(objUnutilized.AmtUtilized);
					sprSTCG1_Sheet1.Cells[I, 4].Value = Conversion.Val(objUnutilized.AmtUnutilized);
					I = Convert.ToInt16(I + 1);
				}
			}

			// Rows 50 to 56 take the deemed gain figures and the pass-through income figures by
			// rate.
			sprSTCG_Sheet1.Cells[50, intLandProperty].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.AmtDeemedStcg);
			sprSTCG_Sheet1.Cells[51, intLandProperty].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.TotalAmtDeemedStcg);
			sprSTCG_Sheet1.Cells[52, intLandProperty].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.PassThrIncNatureSTCG);
			sprSTCG_Sheet1.Cells[53, intLandProperty].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.PassThrIncNatureSTCG15Per);
			sprSTCG_Sheet1.Cells[54, intLandProperty].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.PassThrIncNatureSTCG20Per);
			sprSTCG_Sheet1.Cells[55, intLandProperty].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.PassThrIncNatureSTCG30Per);
			sprSTCG_Sheet1.Cells[56, intLandProperty].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.PassThrIncNatureSTCGAppRate);
			I = 0;
			// DTAA rows also start again at row 0 of sprSTCG2.
			if (!(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRICgDTAA == null))
			{
				foreach (ITR2_25MainJson.ITRJson.NRITaxUsDTAAStcgTypeJson.NRIDTAADtlsJson objNRILtcgJsn in objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRICgDTAA.NRIDTAADtls)
				{
					// Growth here tests the total list count, not I, so the sheet grows by one row
					// per entry while that test holds, e.g. count 3 and RowCount 2 grows to 3,
					// then 4, then 5 over three entries.
					if (objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRICgDTAA.NRIDTAADtls.Count >= sprSTCG2_Sheet1.RowCount - 1)
					{
						{
							var withBlock3 = sprSTCG2_Sheet1;
							withBlock3.RowCount = withBlock3.RowCount + 1;
						}
					}

					sprSTCG2_Sheet1.Cells[I, 0].Text = Conversions.ToString(objNRILtcgJsn.DTAAamt);
					sprSTCG2_Sheet1.Cells[I, 1].Text = objNRILtcgJsn.ItemNoincl;
					sprSTCG2_Sheet1.Cells[I, 2].Text = objNRILtcgJsn.CountryName;
					sprSTCG2_Sheet1.Cells[I, 3].Text = objNRILtcgJsn.CountryCodeExcludingIndia;
					sprSTCG2_Sheet1.Cells[I, 4].Text = objNRILtcgJsn.DTAAarticle;
					sprSTCG2_Sheet1.Cells[I, 5].Text = Conversions.ToString(objNRILtcgJsn.RateAsPerTreaty);
					// "Y" is shown as "Yes"; any other value, including null, is shown as "N".
					sprSTCG2_Sheet1.Cells[I, 6].Text = Conversions.ToString(Interaction.IIf((objNRILtcgJsn.TaxRescertifiedFlag ?? "") == (((string)"Y") ?? ""), "Yes", "N"));
					sprSTCG2_Sheet1.Cells[I, 7].Text = objNRILtcgJsn.SecITAct;
					sprSTCG2_Sheet1.Cells[I, 8].Text = Conversions.ToString(objNRILtcgJsn.RateAsPerITAct);
					sprSTCG2_Sheet1.Cells[I, 9].Text = Conversions.ToString(objNRILtcgJsn.ApplicableRate);
					I = Convert.ToInt16(I + 1);
				}
			}

			// The DTAA totals and the overall short-term total are taken from the JSON and written
			// to the text boxes.
			txtSTCGNotChargeableToTaxDTAA.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.TotalAmtNotTaxUsDTAAStcg);
			txtSTCGSpecialRateIndiaDTAA.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.TotalAmtTaxUsDTAAStcg);
			txtTotalCGSTCG.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.TotalSTCG);

			I = 0;
			if (!(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.CapitalLossBuyBackShares == null))
			{
				foreach (ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.ShortTermCapGainFor23Json.CapitalLossBuyBackSharesJson.CapitalLossBuyBackSharesDtlsDtlsJson objCapLossBack in objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.CapitalLossBuyBackShares.CapitalLossBuyBackSharesDtls)
				{
					// Each rate code has its own row: STL20 goes to row 59, STL30 to row 60 and
					// STLAR to row 61. An entry with any other code is skipped, and when a code
					// appears more than once, the last entry wins.
					if ((objCapLossBack.Rate ?? "") == (((string)"STL20") ?? ""))
					{
						sprSTCG_Sheet1.Cells[59, intLandProperty].Value = objCapLossBack.Amount;
					}

					if ((objCapLossBack.Rate ?? "") == (((string)"STL30") ?? ""))
					{
						sprSTCG_Sheet1.Cells[60, intLandProperty].Value = objCapLossBack.Amount;
					}

					if ((objCapLossBack.Rate ?? "") == (((string)"STLAR") ?? ""))
					{
						sprSTCG_Sheet1.Cells[61, intLandProperty].Value = objCapLossBack.Amount;
					}
				}

				// The total goes in row 58 only when the buy-back object exists, even if its list
				// has no entries.
				sprSTCG_Sheet1.Cells[58, intLandProperty].Value = objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.CapitalLossBuyBackShares.TotalCapitalLossBuyBackShares;
			}

			// Runs sprSTCG1's change handler directly, with a new object as sender and an event at
			// row 0, column 0 of a view over sprSTCG1; it must come after all the cells above are
			// loaded.
			sprSTCG1_Change(new object(), new ChangeEventArgs(new SpreadView(sprSTCG1), 0, 0));
			//Calling the DTAA Calculation
			sprSTCG2_Change(new object(), new ChangeEventArgs(new SpreadView(sprSTCG2), 0, 0));
			//Calling the Short Term
			btnSTCG2_Click(null, null);
		}
	}
}
