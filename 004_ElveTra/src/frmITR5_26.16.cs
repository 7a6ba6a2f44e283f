/*
 * Loads a parsed ITR5 return object into this form's controls. One method fills three quantity
 * grids (trading goods, raw materials, finished products), one fills the total-income text boxes,
 * and one fills the tax-liability text boxes and the refund grids for domestic and foreign bank
 * accounts. Each method reads from the ITR5Json passed by ref and writes only to form controls;
 * none of them assigns to the object. Every grid loop follows the same pattern: a short row
 * counter starts at 0, values go into fixed column positions, and the sheet gains a row whenever
 * the counter reaches its last existing row. Numeric fields go through Conversion.Val and then
 * Conversions.ToString, so each text box shows the number Val parses from the stored value.
 */
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using static BriteRex.API21.ITR5_26MainJson.ITRJson;

namespace ElveTra
{
	public partial class frmITR5_26 : Form
	{
		private void ImportPARTA_QD(ref ITR5Json ITR5)
		{
			checked
			{
				// When PARTA_QD is absent, none of the three grids is touched and the method
				// returns without writing anything.
				if (!Information.IsNothing(ITR5.PARTA_QD))
				{
					short num = 0;
					// Both the trading concern and its list are tested, so a trading section that
					// has no item list leaves the goods-traded grid as it was.
					if (!Information.IsNothing(ITR5.PARTA_QD.TradingConcern) && !Information.IsNothing(ITR5.PARTA_QD.TradingConcern.QuantitDet))
					{
						List<ITR5Json.PARTA_QDJson.QuantitDetJson>.Enumerator enumerator = ITR5.PARTA_QD.TradingConcern.QuantitDet.GetEnumerator();
						while (enumerator.MoveNext())
						{
							ITR5Json.PARTA_QDJson.QuantitDetJson current = enumerator.Current;
							// The sheet grows whenever the counter reaches the last existing row,
							// so a blank row always stays at the bottom. For example, with
							// RowCount 3, rows 0 and 1 are filled as they are. At num 2 the test 2
							// >= 2 raises RowCount to 4 before row 2 is written. At num 3 it rises
							// to 5.
							if (num >= sprGoodsTraded_Sheet1.RowCount - 1)
							{
								SheetView sheetView = sprGoodsTraded_Sheet1;
								sheetView.RowCount += 1;
							}
							sprGoodsTraded_Sheet1.Cells[(int)num, 0].Text = current.ItemName;
							// The unit of measure is passed through TPITRMod1.GetSetCode before it
							// is shown, so the cell holds that method's result rather than the
							// stored value. The raw-material and finished-product grids do the
							// same.
							sprGoodsTraded_Sheet1.Cells[(int)num, 1].Text = TPITRMod1.GetSetCode(current.UnitOfMeasure);
							// Columns 2 to 6 take opening stock, purchases, sales, closing stock
							// and shortage or excess in that order. The raw-material and
							// finished-product grids use their own, wider column layouts.
							sprGoodsTraded_Sheet1.Cells[(int)num, 2].Text = Conversions.ToString(current.OpeningStock);
							sprGoodsTraded_Sheet1.Cells[(int)num, 3].Text = Conversions.ToString(current.PurchaseQty);
							sprGoodsTraded_Sheet1.Cells[(int)num, 4].Text = Conversions.ToString(current.SaleQty);
							sprGoodsTraded_Sheet1.Cells[(int)num, 5].Text = Conversions.ToString(current.ClgStock);
							sprGoodsTraded_Sheet1.Cells[(int)num, 6].Text = Conversions.ToString(current.AnyShortExces);
							num = (short)unchecked((int)(num + 1));
						}
					}
					// The counter is reset so the raw-material grid starts at its own row 0 and
					// does not continue from the number of trading rows.
					num = 0;
					if (!Information.IsNothing(ITR5.PARTA_QD.ManfactrConcern))
					{
						if (!Information.IsNothing(ITR5.PARTA_QD.ManfactrConcern.RawMaterial))
						{
							// Raw-material rows use ten columns (0 to 9). Compared with the
							// trading layout, they add previous-year consumption, yield of
							// finished product and percentage yield.
							List<ITR5Json.PARTA_QDJson.QuantitDetJson>.Enumerator enumerator2 = ITR5.PARTA_QD.ManfactrConcern.RawMaterial.QuantitDet.GetEnumerator();
							while (enumerator2.MoveNext())
							{
								ITR5Json.PARTA_QDJson.QuantitDetJson current2 = enumerator2.Current;
								if (num >= sprRawmaterial_Sheet1.RowCount - 1)
								{
									SheetView sheetView2 = sprRawmaterial_Sheet1;
									sheetView2.RowCount += 1;
								}
								sprRawmaterial_Sheet1.Cells[(int)num, 0].Text = current2.ItemName;
								sprRawmaterial_Sheet1.Cells[(int)num, 1].Text = TPITRMod1.GetSetCode(current2.UnitOfMeasure);
								sprRawmaterial_Sheet1.Cells[(int)num, 2].Text = Conversions.ToString(current2.OpeningStock);
								sprRawmaterial_Sheet1.Cells[(int)num, 3].Text = Conversions.ToString(current2.PurchaseQty);
								sprRawmaterial_Sheet1.Cells[(int)num, 4].Text = Conversions.ToString(current2.PrevYrConsum);
								sprRawmaterial_Sheet1.Cells[(int)num, 5].Text = Conversions.ToString(current2.SaleQty);
								sprRawmaterial_Sheet1.Cells[(int)num, 6].Text = Conversions.ToString(current2.ClgStock);
								sprRawmaterial_Sheet1.Cells[(int)num, 7].Text = Conversions.ToString(current2.yldFinisProd);
								// Percentage yield is divided by 100.0 before display, so a stored
								// 75 is written as 0.75. Every other quantity column is written as
								// stored.
								sprRawmaterial_Sheet1.Cells[(int)num, 8].Text = Conversions.ToString(current2.PercentYld / 100.0);
								sprRawmaterial_Sheet1.Cells[(int)num, 9].Text = Conversions.ToString(current2.AnyShortExces);
								num = (short)unchecked((int)(num + 1));
							}
						}
						// Finished products are imported independently of raw materials, so either
						// list can be present without the other.
						if (!Information.IsNothing(ITR5.PARTA_QD.ManfactrConcern.FinishrByProd))
						{
							// This reset sits inside the check because num still holds the
							// raw-material row count at this point.
							num = 0;
							// This foreach walks the list the same way as the explicit enumerators
							// above; only the loop form differs.
							foreach (ITR5Json.PARTA_QDJson.QuantitDetJson item in ITR5.PARTA_QD.ManfactrConcern.FinishrByProd.QuantitDet)
							{
								if (num >= sprFinishedProduct_Sheet1.RowCount - 1)
								{
									SheetView sheetView3 = sprFinishedProduct_Sheet1;
									sheetView3.RowCount += 1;
								}
								sprFinishedProduct_Sheet1.Cells[(int)num, 0].Text = item.ItemName;
								sprFinishedProduct_Sheet1.Cells[(int)num, 1].Text = TPITRMod1.GetSetCode(item.UnitOfMeasure);
								sprFinishedProduct_Sheet1.Cells[(int)num, 2].Text = Conversions.ToString(item.OpeningStock);
								sprFinishedProduct_Sheet1.Cells[(int)num, 3].Text = Conversions.ToString(item.PurchaseQty);
								// Column 4 holds previous-year manufacture, which takes the place
								// of the consumption column used in the raw-material grid. This
								// grid has eight columns.
								sprFinishedProduct_Sheet1.Cells[(int)num, 4].Text = Conversions.ToString(item.PrevyrManfact);
								sprFinishedProduct_Sheet1.Cells[(int)num, 5].Text = Conversions.ToString(item.SaleQty);
								sprFinishedProduct_Sheet1.Cells[(int)num, 6].Text = Conversions.ToString(item.ClgStock);
								sprFinishedProduct_Sheet1.Cells[(int)num, 7].Text = Conversions.ToString(item.AnyShortExces);
								num = (short)unchecked((int)(num + 1));
							}
						}
					}
				}
			}
		}

		/// <summary>
		/// Expects PartB_TI and its ProfBusGain, CapGain (with ShortTerm and LongTerm), IncFromOS
		/// and DeductionsUndSchVIADtl to be non-null, because each is dereferenced with no check.
		/// </summary>
		private void ImportPartB_TI(ref ITR5Json ITR5)
		{
			checked
			{
				// The Val-then-ToString round trip turns the stored value into a number first. A
				// value Val cannot read as a number therefore appears as 0, and trailing
				// non-numeric text is dropped.
				txtHPIncome.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.IncomeFromHP));
				txtPGFromBusiness.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.ProfBusGain.ProfGainNoSpecBus));
				txtPFFromSpeculativeBusiness.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.ProfBusGain.ProfGainSpecBus));
				txtPFFromSpecifiedBusiness.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.ProfBusGain.ProfGainSpecifiedBus));
				txtBP115BBF.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.ProfBusGain.IncChrgblTaxSplRate));
				// The business total is copied from the return as stored; it is not recomputed
				// from the three boxes above it.
				txtBusinessIncome.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.ProfBusGain.TotProfBusGain));
				txtSTCG20Per.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.CapGain.ShortTerm.ShortTerm20Per));
				txtSTCG30Per.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.CapGain.ShortTerm.ShortTerm30Per));
				txtSTCGAppRate.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.CapGain.ShortTerm.ShortTermAppRate));
				txtSTCGDTAARate.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.CapGain.ShortTerm.ShortTermSplRateDTAA));
				// Totals such as total short-term gains are copied as stored, so the box may
				// differ from the sum of the rate-wise boxes if the return's figures do.
				txtTotalSTCG.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.CapGain.ShortTerm.TotalShortTerm));
				txtLTCG125Per.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.CapGain.LongTerm.LongTerm12_5Per));
				txtLTCGDTAARate.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.CapGain.LongTerm.LongTermSplRateDTAA));
				txtLTCG.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.CapGain.LongTerm.TotalLongTerm));
				// TotalCapGains is shown in two boxes, txtCGIncome and txtTotalCGTI, and both get
				// the same value.
				txtCGIncome.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.CapGain.TotalCapGains));
				txtTotalCGTI.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.CapGain.TotalCapGains));
				txtOtherIncome.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.IncFromOS.OtherSrcThanOwnRaceHorse));
				txtIncSplRate.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.IncFromOS.IncChargblSplRate));
				txtRaceHorseIncome.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.IncFromOS.FromOwnRaceHorse));
				txtTotalOtherSourceIncome.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.IncFromOS.TotIncFromOS));
				txtTotal.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.TotalTI));
				txtLossesOfCurrentYear.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.CurrentYearLoss));
				txtBalanceAftSetOff.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.BalanceAfterSetoffLosses));
				txtBfLossesSetOff.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.BroughtFwdLossesSetoff));
				txtGrossTotalIncome.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.GrossTotalIncome));
				txtSplIncome.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.IncChargeTaxSplRate111A112));
				txtDeduction10A.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.DeductionsUnder10Aor10AA));
				// The Part B and Part C chapter VI-A deductions and their total come from
				// DeductionsUndSchVIADtl, which is dereferenced directly like the other
				// sub-objects.
				txtDeductVIAI.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.DeductionsUndSchVIADtl.PartBchapterVIA));
				txtDeductVIAII.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.DeductionsUndSchVIADtl.PartCchapterVIA));
				txtDeductionChapVIA.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.DeductionsUndSchVIADtl.TotDeductUndSchVIA));
				txtBalanceTotalIncome.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.TotalIncome));
				txtSchSITotalIncome.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.IncChargeableTaxSplRates));
				txtAgriIncome.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.NetAgricultureIncomeOrOtherIncomeForRate));
				txtAggregateIncome.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.AggregateIncome));
				txtLossesOfCrYear.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.LossesOfCurrentYearCarriedFwd));
				txtDeemedTot115JC.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.DeemedTotIncSec115JC));
			}
		}

		/// <summary>
		/// Expects PartB_TTI, ComputationOfTaxLiability with its TaxPayableOnDeemedTI,
		/// TaxPayableOnTI, TaxRelief and IntrstPay parts, TaxPaid.TaxesPaid and
		/// Refund.BankAccountDtls all to be non-null, since none of them is tested before use.
		/// </summary>
		private void ImportPartB_TTI(ref ITR5Json ITR5)
		{
			checked
			{
				// The deemed-income block fills four boxes: tax under section 115JC, its
				// surcharge, its education cess and its total.
				txtdeemedIncome.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnDeemedTI.TaxDeemedTISec115JC));
				txtDeemedSurcharge.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnDeemedTI.Surcharge));
				txtdeemedEducation.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnDeemedTI.EducationCess));
				txtdeemedTax.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnDeemedTI.TotalTax));
				txtNormalRateTax.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TaxAtNormalRates));
				txtSplRateTax.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TaxAtSpecialRates));
				txtRebate.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.RebateOnAgriInc));
				txtTaxPayableOnTotalIncome.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TaxPayableOnTotInc));
				txtSur25.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.Surcharge25ofSI));
				txtSurcharge.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.SurchargeOnTaxPayable));
				txtTotSurcharge.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TotalSurcharge));
				txtEduCess.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.EducationCess));
				txtGrossTaxLiability.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.GrossTaxLiability));
				txtGrossTaxPayable.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.ComputationOfTaxLiability.GrossTaxPayable));
				// txtTaxPaid115JD receives CreditUS115JD, and txtTaxPayable115JD receives
				// TaxPaidUnderCredit.
				txtTaxPaid115JD.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.ComputationOfTaxLiability.CreditUS115JD));
				txtTaxPayable115JD.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.ComputationOfTaxLiability.TaxPaidUnderCredit));
				txtRelief90.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.ComputationOfTaxLiability.TaxRelief.Section90));
				txtRelief91.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.ComputationOfTaxLiability.TaxRelief.Section91));
				txtTotalRelief.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.ComputationOfTaxLiability.TaxRelief.TotTaxRelief));
				txtNetTaxLiability.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.ComputationOfTaxLiability.NetTaxLiability));
				txtInt234A.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.ComputationOfTaxLiability.IntrstPay.IntrstPayUs234A));
				txtInt234B.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.ComputationOfTaxLiability.IntrstPay.IntrstPayUs234B));
				txtInt234C.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.ComputationOfTaxLiability.IntrstPay.IntrstPayUs234C));
				txtInt234F.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.ComputationOfTaxLiability.IntrstPay.LateFilingFee234F));
				txtInt234I.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.ComputationOfTaxLiability.IntrstPay.FeeFurnish234I));
				txtTotalInterest.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.ComputationOfTaxLiability.IntrstPay.TotalIntrstPay));
				txtAggregateLiability.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.ComputationOfTaxLiability.AggregateTaxInterestLiability));
				txtAdvTaxPaid.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.TaxPaid.TaxesPaid.AdvanceTax));
				txtTDSPaid.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.TaxPaid.TaxesPaid.TDS));
				txtTCSPaid.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.TaxPaid.TaxesPaid.TCS));
				txtSATaxPaid.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.TaxPaid.TaxesPaid.SelfAssessmentTax));
				txtTotalTaxesPaid.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.TaxPaid.TaxesPaid.TotalTaxesPaid));
				txtTaxPayable.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.TaxPaid.BalTaxPayable));
				// RefundDue comes from the Refund section, while the boxes before and after it
				// read from TaxPaid.
				txtRefund.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.Refund.RefundDue));
				txtNetTaxpay115TD.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.TaxPaid.NetTaxPayable115TD));
				txtTaxPay115TD.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.TaxPaid.TaxPayable115TD));
				txtNetRefund115TD.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.TaxPaid.NetRefundAdjust));
				// Only an exact, case-sensitive "N" shows "No". Any other flag, including
				// lowercase "n" or a missing value (CompareString treats null as empty), shows
				// "Yes".
				cboBankFlag.Text = ((Operators.CompareString(ITR5.PartB_TTI.Refund.BankAccountDtls.BankDtlsFlag, "N", TextCompare: false) == 0) ? "No" : "Yes");
				short num = 0;
				// Domestic accounts go into the bank-account grid using the same grow-by-one rule
				// as the quantity grids, which keeps one empty row at the end.
				if (!Information.IsNothing(ITR5.PartB_TTI.Refund.BankAccountDtls.AddtnlBankDetails))
				{
					List<ITR5Json.PartB_TTIJson.RefundJSon.BankAccountDtlsJson.AddtnlBankDetailsJson>.Enumerator enumerator = ITR5.PartB_TTI.Refund.BankAccountDtls.AddtnlBankDetails.GetEnumerator();
					while (enumerator.MoveNext())
					{
						ITR5Json.PartB_TTIJson.RefundJSon.BankAccountDtlsJson.AddtnlBankDetailsJson current = enumerator.Current;
						if (num >= sprSchBA_Sheet1.RowCount - 1)
						{
							SheetView sheetView = sprSchBA_Sheet1;
							sheetView.RowCount += 1;
						}
						sprSchBA_Sheet1.Cells[(int)num, 0].Text = current.IFSCCode;
						sprSchBA_Sheet1.Cells[(int)num, 1].Text = current.BankName;
						sprSchBA_Sheet1.Cells[(int)num, 2].Text = current.BankAccountNo;
						// These two cells are set through Value rather than Text, so the cell
						// receives the field as an object and the cell's own type decides how it
						// is displayed.
						sprSchBA_Sheet1.Cells[(int)num, 3].Value = current.UseForRefund;
						sprSchBA_Sheet1.Cells[(int)num, 4].Value = current.AccountType;
						num = (short)unchecked((int)(num + 1));
					}
				}
				// The foreign-bank grid starts again at row 0. The reset is inside the check, and
				// num is not read again after this block.
				if (!Information.IsNothing(ITR5.PartB_TTI.Refund.BankAccountDtls.ForeignBankDetails))
				{
					num = 0;
					List<ITR5Json.PartB_TTIJson.RefundJSon.BankAccountDtlsJson.ForeignBankDetailsJson>.Enumerator enumerator2 = ITR5.PartB_TTI.Refund.BankAccountDtls.ForeignBankDetails.GetEnumerator();
					while (enumerator2.MoveNext())
					{
						ITR5Json.PartB_TTIJson.RefundJSon.BankAccountDtlsJson.ForeignBankDetailsJson current2 = enumerator2.Current;
						if (num >= sprBankForeign_Sheet1.RowCount - 1)
						{
							SheetView sheetView2 = sprBankForeign_Sheet1;
							sheetView2.RowCount += 1;
						}
						sprBankForeign_Sheet1.Cells[(int)num, 0].Text = current2.SWIFTCode;
						sprBankForeign_Sheet1.Cells[(int)num, 1].Text = current2.BankName;
						// The country column is the name returned by TPITRMod1.GetCountryName, a
						// hyphen, then the country code with surrounding spaces removed. The
						// lookup itself is given the untrimmed code.
						sprBankForeign_Sheet1.Cells[(int)num, 2].Text = TPITRMod1.GetCountryName(current2.CountryCode) + "-" + Strings.Trim(current2.CountryCode);
						sprBankForeign_Sheet1.Cells[(int)num, 3].Text = current2.IBAN;
						num = (short)unchecked((int)(num + 1));
					}
				}
				// Only an exact, case-sensitive "YES" sets the combo to "Yes". Values such as
				// "Yes", "Y" or a missing flag all show "No".
				if (Operators.CompareString(ITR5.PartB_TTI.AssetOutsideIndiaFlg, "YES", TextCompare: false) == 0)
				{
					cboYNOutsideIndia.Text = "Yes";
				}
				else
				{
					cboYNOutsideIndia.Text = "No";
				}
			}
		}
	}
}
