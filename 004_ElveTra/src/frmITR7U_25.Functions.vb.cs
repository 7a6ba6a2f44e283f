/*
 * Copies several schedules from an ITR-7 JSON object into this form's spreadsheet grids and text
 * boxes. Each method takes the JSON root, skips a schedule whose object is null, and writes each
 * value into a fixed cell or control. A running row index tracks the next grid row, and the sheet
 * gains one row at a time whenever that index nears the current row count. PTI and FSI flatten
 * each detail entry into one grid row per income head that is present. PTI also triggers the
 * grid's change handler at the end. Schedule 115TD fills text boxes and a grid of tax deposits.
 */
using Microsoft.VisualBasic;
using System.Windows;
using System.Windows.Forms;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR7U_25 : System.Windows.Forms.Form
	{
		/// <summary>
		/// Builds the PTI grid from SchedulePTI. Each SchedulePTIDtls entry can produce several
		/// rows: one per income head with a non-zero amount, plus one per exemption detail. ITR7 is
		/// passed by ref but is only read here.
		/// </summary>
		private void ImportSchedulePTI(ref BriteRex.API21.ITR7U_25MainJson.ITR7Json ITR7)
		{
			// A single counter runs across all entries, so rows from consecutive entries follow
			// each other with no gap. Rows are counted only when written, so skipped heads leave
			// no blank row.
			short i = 0;
			string strBusinessName, strBusinessPAN;
			if (!(ITR7.SchedulePTI is null))
			{
				// SchedulePTI.SchedulePTIDtls_Details
				foreach (var objSchedulePTIDtlsJson in ITR7.SchedulePTI.SchedulePTIDtls)
				{
					// These two checks together keep row i and one spare row after it. Example:
					// with RowCount 0 and i 0, this line raises RowCount to 1 and the check below
					// raises it to 2.
					if (i >= sprPTI_Sheet1.RowCount)
						sprPTI_Sheet1.RowCount += 1;
					strBusinessName = Conversions.ToString(objSchedulePTIDtlsJson.BusinessName);
					strBusinessPAN = objSchedulePTIDtlsJson.BusinessPAN;
					if (i >= sprPTI_Sheet1.RowCount - 1)
						sprPTI_Sheet1.RowCount += 1;
					// The house-property row has no growth check of its own; it relies on the
					// spare row secured just above.
					if (!(objSchedulePTIDtlsJson.IncFromHP is null))
					{
						// Conversion.Val turns the amount into a double. A head whose amount Val
						// reads as 0 writes no row and does not advance i.
						if (Conversion.Val(objSchedulePTIDtlsJson.IncFromHP.AmountOfInc) != 0d)
						{
							// Column 0 gets the raw value through Value, not Text. Columns 1 and 2
							// repeat the entry's name and PAN on every row it produces, and column
							// 3 labels the income head. Columns 5 to 8 hold amount, loss share,
							// net income and TDS, and column 4 stays blank.
							sprPTI_Sheet1.Cells[i, 0].Value = objSchedulePTIDtlsJson.InvstmntCvrdUs115UA115UB;
							sprPTI_Sheet1.Cells[i, 1].Text = strBusinessName;
							sprPTI_Sheet1.Cells[i, 2].Text = strBusinessPAN;
							sprPTI_Sheet1.Cells[i, 3].Text = "House Property";
							sprPTI_Sheet1.Cells[i, 5].Text = Conversions.ToString(objSchedulePTIDtlsJson.IncFromHP.AmountOfInc);
							sprPTI_Sheet1.Cells[i, 6].Text = Conversions.ToString(objSchedulePTIDtlsJson.IncFromHP.CurrYrLossShareByInvstFund);
							sprPTI_Sheet1.Cells[i, 7].Text = Conversions.ToString(objSchedulePTIDtlsJson.IncFromHP.NetIncomeLoss);
							sprPTI_Sheet1.Cells[i, 8].Text = Conversions.ToString(objSchedulePTIDtlsJson.IncFromHP.TDSAmount);
							i = (short)(i + 1);
						}
					}
					if (!(objSchedulePTIDtlsJson.CapitalGainsPTI.STCG_Sec111A is null))
					{
						if (Conversion.Val(objSchedulePTIDtlsJson.CapitalGainsPTI.ShortTermCG.AmountOfInc) != 0d)
						{
							if (i >= sprPTI_Sheet1.RowCount - 1)
								sprPTI_Sheet1.RowCount += 1;
							sprPTI_Sheet1.Cells[i, 0].Value = objSchedulePTIDtlsJson.InvstmntCvrdUs115UA115UB;
							sprPTI_Sheet1.Cells[i, 1].Text = strBusinessName;
							sprPTI_Sheet1.Cells[i, 2].Text = strBusinessPAN;
							sprPTI_Sheet1.Cells[i, 3].Text = "STCG_Sec111A";
							sprPTI_Sheet1.Cells[i, 5].Text = Conversions.ToString(objSchedulePTIDtlsJson.CapitalGainsPTI.STCG_Sec111A.AmountOfInc);
							sprPTI_Sheet1.Cells[i, 6].Text = Conversions.ToString(objSchedulePTIDtlsJson.CapitalGainsPTI.STCG_Sec111A.CurrYrLossShareByInvstFund);
							sprPTI_Sheet1.Cells[i, 7].Text = Conversions.ToString(objSchedulePTIDtlsJson.CapitalGainsPTI.STCG_Sec111A.NetIncomeLoss);
							sprPTI_Sheet1.Cells[i, 8].Text = Conversions.ToString(objSchedulePTIDtlsJson.CapitalGainsPTI.STCG_Sec111A.TDSAmount);
							i = (short)(i + 1);
						}
					}
					if (!(objSchedulePTIDtlsJson.CapitalGainsPTI.STCG_Others is null))
					{
						if (Conversion.Val(objSchedulePTIDtlsJson.CapitalGainsPTI.STCG_Others.AmountOfInc) != 0d)
						{
							if (i >= sprPTI_Sheet1.RowCount - 1)
								sprPTI_Sheet1.RowCount += 1;
							sprPTI_Sheet1.Cells[i, 0].Value = objSchedulePTIDtlsJson.InvstmntCvrdUs115UA115UB;
							sprPTI_Sheet1.Cells[i, 1].Text = strBusinessName;
							sprPTI_Sheet1.Cells[i, 2].Text = strBusinessPAN;
							sprPTI_Sheet1.Cells[i, 3].Text = "STCG_Others";
							sprPTI_Sheet1.Cells[i, 5].Text = Conversions.ToString(objSchedulePTIDtlsJson.CapitalGainsPTI.STCG_Others.AmountOfInc);
							sprPTI_Sheet1.Cells[i, 6].Text = Conversions.ToString(objSchedulePTIDtlsJson.CapitalGainsPTI.STCG_Others.CurrYrLossShareByInvstFund);
							sprPTI_Sheet1.Cells[i, 7].Text = Conversions.ToString(objSchedulePTIDtlsJson.CapitalGainsPTI.STCG_Others.NetIncomeLoss);
							sprPTI_Sheet1.Cells[i, 8].Text = Conversions.ToString(objSchedulePTIDtlsJson.CapitalGainsPTI.STCG_Others.TDSAmount);
							i = (short)(i + 1);
						}
					}
					// Here the sheet grows before the amount test, so a zero amount can still add
					// an empty row even though i does not move.
					if (!(objSchedulePTIDtlsJson.CapitalGainsPTI.LTCG_Sec112A is null))
					{
						if (i >= sprPTI_Sheet1.RowCount - 1)
							sprPTI_Sheet1.RowCount += 1;
						if (Conversion.Val(objSchedulePTIDtlsJson.CapitalGainsPTI.LTCG_Sec112A.AmountOfInc) != 0d)
						{
							sprPTI_Sheet1.Cells[i, 0].Value = objSchedulePTIDtlsJson.InvstmntCvrdUs115UA115UB;
							sprPTI_Sheet1.Cells[i, 1].Text = strBusinessName;
							sprPTI_Sheet1.Cells[i, 2].Text = strBusinessPAN;
							sprPTI_Sheet1.Cells[i, 3].Text = "LTCG_Sec112A";
							sprPTI_Sheet1.Cells[i, 5].Text = Conversions.ToString(objSchedulePTIDtlsJson.CapitalGainsPTI.LTCG_Sec112A.AmountOfInc);
							sprPTI_Sheet1.Cells[i, 6].Text = Conversions.ToString(objSchedulePTIDtlsJson.CapitalGainsPTI.LTCG_Sec112A.CurrYrLossShareByInvstFund);
							sprPTI_Sheet1.Cells[i, 7].Text = Conversions.ToString(objSchedulePTIDtlsJson.CapitalGainsPTI.LTCG_Sec112A.NetIncomeLoss);
							sprPTI_Sheet1.Cells[i, 8].Text = Conversions.ToString(objSchedulePTIDtlsJson.CapitalGainsPTI.LTCG_Sec112A.TDSAmount);
							i = (short)(i + 1);
						}
					}
					if (!(objSchedulePTIDtlsJson.CapitalGainsPTI.LTCG_Others is null))
					{
						if (i >= sprPTI_Sheet1.RowCount - 1)
							sprPTI_Sheet1.RowCount += 1;
						if (Conversion.Val(objSchedulePTIDtlsJson.CapitalGainsPTI.LTCG_Others.AmountOfInc) != 0d)
						{
							sprPTI_Sheet1.Cells[i, 0].Value = objSchedulePTIDtlsJson.InvstmntCvrdUs115UA115UB;
							sprPTI_Sheet1.Cells[i, 1].Text = strBusinessName;
							sprPTI_Sheet1.Cells[i, 2].Text = strBusinessPAN;
							sprPTI_Sheet1.Cells[i, 3].Text = "LTCG_Sec112A";
							sprPTI_Sheet1.Cells[i, 5].Text = Conversions.ToString(objSchedulePTIDtlsJson.CapitalGainsPTI.LTCG_Others.AmountOfInc);
							sprPTI_Sheet1.Cells[i, 6].Text = Conversions.ToString(objSchedulePTIDtlsJson.CapitalGainsPTI.LTCG_Others.CurrYrLossShareByInvstFund);
							sprPTI_Sheet1.Cells[i, 7].Text = Conversions.ToString(objSchedulePTIDtlsJson.CapitalGainsPTI.LTCG_Others.NetIncomeLoss);
							sprPTI_Sheet1.Cells[i, 8].Text = Conversions.ToString(objSchedulePTIDtlsJson.CapitalGainsPTI.LTCG_Others.TDSAmount);
							i = (short)(i + 1);
						}
					}
					// Every exemption detail writes a row with no zero-amount test. Column 4
					// carries its section code, and column 6 is left untouched because this detail
					// has no loss-share value.
					if (!(objSchedulePTIDtlsJson.IncClmdPTI.IncClmdExmptDtls is null))
					{
						foreach (var objIncClmdExmptDtlsJson in objSchedulePTIDtlsJson.IncClmdPTI.IncClmdExmptDtls)
						{
							if (i >= sprPTI_Sheet1.RowCount - 1)
								sprPTI_Sheet1.RowCount += 1;
							sprPTI_Sheet1.Cells[i, 0].Value = objSchedulePTIDtlsJson.InvstmntCvrdUs115UA115UB;
							sprPTI_Sheet1.Cells[i, 1].Text = strBusinessName;
							sprPTI_Sheet1.Cells[i, 2].Text = strBusinessPAN;
							sprPTI_Sheet1.Cells[i, 3].Text = "SectionBIncomeExmptDetails";
							sprPTI_Sheet1.Cells[i, 4].Text = objIncClmdExmptDtlsJson.SectionCode;
							sprPTI_Sheet1.Cells[i, 5].Text = Conversions.ToString(objIncClmdExmptDtlsJson.SecBCIncExmptDtl.AmountOfInc);
							sprPTI_Sheet1.Cells[i, 7].Text = Conversions.ToString(objIncClmdExmptDtlsJson.SecBCIncExmptDtl.NetIncomeLoss);
							sprPTI_Sheet1.Cells[i, 8].Text = Conversions.ToString(objIncClmdExmptDtlsJson.SecBCIncExmptDtl.TDSAmount);
							i = (short)(i + 1);
						}
					}
					// Dividend and other-source rows fill columns 5, 7 and 8 only, leaving column
					// 6 as it was.
					if (!(objSchedulePTIDtlsJson.OS_Dividend is null))
					{
						if (Conversion.Val(objSchedulePTIDtlsJson.OS_Dividend.AmountOfInc) != 0d)
						{
							if (i >= sprPTI_Sheet1.RowCount - 1)
								sprPTI_Sheet1.RowCount += 1;
							sprPTI_Sheet1.Cells[i, 0].Value = objSchedulePTIDtlsJson.InvstmntCvrdUs115UA115UB;
							sprPTI_Sheet1.Cells[i, 1].Text = strBusinessName;
							sprPTI_Sheet1.Cells[i, 2].Text = strBusinessPAN;
							sprPTI_Sheet1.Cells[i, 3].Text = "Dividend";
							sprPTI_Sheet1.Cells[i, 5].Text = Conversions.ToString(objSchedulePTIDtlsJson.OS_Dividend.AmountOfInc);
							sprPTI_Sheet1.Cells[i, 7].Text = Conversions.ToString(objSchedulePTIDtlsJson.OS_Dividend.NetIncomeLoss);
							sprPTI_Sheet1.Cells[i, 8].Text = Conversions.ToString(objSchedulePTIDtlsJson.OS_Dividend.TDSAmount);
							i = (short)(i + 1);
						}
					}
					if (!(objSchedulePTIDtlsJson.OS_Others is null))
					{
						if (Conversion.Val(objSchedulePTIDtlsJson.OS_Others.AmountOfInc) != 0d)
						{
							if (i >= sprPTI_Sheet1.RowCount - 1)
								sprPTI_Sheet1.RowCount += 1;
							sprPTI_Sheet1.Cells[i, 0].Value = objSchedulePTIDtlsJson.InvstmntCvrdUs115UA115UB;
							sprPTI_Sheet1.Cells[i, 1].Text = strBusinessName;
							sprPTI_Sheet1.Cells[i, 2].Text = strBusinessPAN;
							sprPTI_Sheet1.Cells[i, 3].Text = "Others";
							sprPTI_Sheet1.Cells[i, 5].Text = Conversions.ToString(objSchedulePTIDtlsJson.OS_Others.AmountOfInc);
							sprPTI_Sheet1.Cells[i, 7].Text = Conversions.ToString(objSchedulePTIDtlsJson.OS_Others.NetIncomeLoss);
							sprPTI_Sheet1.Cells[i, 8].Text = Conversions.ToString(objSchedulePTIDtlsJson.OS_Others.TDSAmount);
							i = (short)(i + 1);
						}
					}
				}
			}

			// Calls the PTI grid's change handler with null sender and args. It runs whether or
			// not SchedulePTI was present, so anything the handler recomputes follows the import.
			sprPTI_Change(null, null);
		}

		/// <summary>
		/// Copies Schedule 115TD's scalar values into text boxes, then lists its tax deposits in
		/// the detail grid. Nothing changes when Schedule115TD is null.
		/// </summary>
		private void ImportSchedule115TD(ref BriteRex.API21.ITR7U_25MainJson.ITR7Json ITR7)
		{
			if (!(ITR7.Schedule115TD is null))
			{
				txtFMVTotTrustInst.Text = Conversions.ToString(ITR7.Schedule115TD.FMVTotTrustInst);
				txtLessTotLiaTrustInst.Text = Conversions.ToString(ITR7.Schedule115TD.LessTotLiaTrustInst);
				txtNetValAsst.Text = Conversions.ToString(ITR7.Schedule115TD.NetValAsst);
				txtFMVAsstAcqrdRfrdSec101.Text = Conversions.ToString(ITR7.Schedule115TD.FMVAsstAcqrdRfrdSec101);
				txtFMVAsstAcqPeriodFromDateCrtn.Text = Conversions.ToString(ITR7.Schedule115TD.FMVAsstAcqPeriodFromDateCrtn);
				txtFMVAsstTrnfsrdSec115TD2.Text = Conversions.ToString(ITR7.Schedule115TD.FMVAsstTrnfsrdSec115TD2);
				txtFMVTotal.Text = Conversions.ToString(ITR7.Schedule115TD.FMVTotal);
				txtLiabilityRespectofAsset4Above.Text = Conversions.ToString(ITR7.Schedule115TD.LiabilityRespectofAsset4Above);
				txtAccretedIncomeSection115TD.Text = Conversions.ToString(ITR7.Schedule115TD.AccretedIncomeSection115TD);
				txtAddIncPay115TDMarginalRate.Text = Conversions.ToString(ITR7.Schedule115TD.AddIncPay115TDMarginalRate);
				txtInterestPayable115TE.Text = Conversions.ToString(ITR7.Schedule115TD.InterestPayable115TE);
				// Information.IsDate guards the conversion. A missing or unparseable date leaves
				// the masked box's current text in place, and a valid one is shown as
				// day/month/year.
				if (Information.IsDate(ITR7.Schedule115TD.SpecifiedDateUs115TD))
					mskSpecifiedDateUs115TD.Text = Strings.Format(Conversions.ToDate(ITR7.Schedule115TD.SpecifiedDateUs115TD), "dd/MM/yyyy");
				txtAddIncIntstPayb.Text = Conversions.ToString(ITR7.Schedule115TD.AddIncIntstPayb);
				txtTaxIntstPaid.Text = Conversions.ToString(ITR7.Schedule115TD.TaxIntstPaid);
				txtNetPaybleRefble.Text = Conversions.ToString(ITR7.Schedule115TD.NetPaybleRefble);
				// The deposit grid is filled only when both the wrapper and its detail list exist.
				if (!(ITR7.Schedule115TD.DepositofTaxAccInc is null))
				{
					if (!(ITR7.Schedule115TD.DepositofTaxAccInc.DepositofTaxAccIncDtls is null))
					{
						// This i is a member of the form, not a local, so this method resets and
						// advances a value other code on the form can see.
						i = 0;
						foreach (var objDepositofTaxAccIncDtlsJson in ITR7.Schedule115TD.DepositofTaxAccInc.DepositofTaxAccIncDtls)
						{
							// The test compares the list's fixed Count, not i, with RowCount - 1.
							// The sheet therefore grows by one per iteration until it has at least
							// Count + 2 rows. Example: 3 deposits and 2 rows grow to 3, 4 and then
							// 5 rows. A sheet that already has 10 rows does not grow.
							if (ITR7.Schedule115TD.DepositofTaxAccInc.DepositofTaxAccIncDtls.Count >= sprSch115TDetail_Sheet1.RowCount - 1)
							{
								sprSch115TDetail_Sheet1.RowCount += 1;
							}

							// An undated or unparseable deposit leaves column 0 of that row
							// unchanged while the other columns are still written.
							if (Information.IsDate(objDepositofTaxAccIncDtlsJson.DateDep))
								sprSch115TDetail_Sheet1.Cells[i, 0].Text = Strings.Format(Conversions.ToDate(objDepositofTaxAccIncDtlsJson.DateDep), "dd/MM/yyyy");
							sprSch115TDetail_Sheet1.Cells[i, 1].Text = objDepositofTaxAccIncDtlsJson.NameBankBranch;
							sprSch115TDetail_Sheet1.Cells[i, 2].Text = Conversions.ToString(objDepositofTaxAccIncDtlsJson.BSRCode);
							sprSch115TDetail_Sheet1.Cells[i, 3].Text = objDepositofTaxAccIncDtlsJson.SrlNoOfChaln;
							// The amount goes in through Value rather than Text, so the cell
							// receives the number as it is.
							sprSch115TDetail_Sheet1.Cells[i, 4].Value = objDepositofTaxAccIncDtlsJson.Amount;
							i += 1;
						}
					}
				}
			}
		}

		/// <summary>
		/// Builds the foreign-source-income grid. Each ScheduleFSIDtls entry yields up to four
		/// rows, one for each of house property, business, capital gain and other sources that is
		/// present. ITR7 is only read.
		/// </summary>
		private void ImportScheduleFSI(ref BriteRex.API21.ITR7U_25MainJson.ITR7Json ITR7)
		{
			short i;
			string strCountryName, strCountryCode, strTaxIdentificationNo;
			if (!(ITR7.ScheduleFSI is null))
			{
				// The counter starts at zero only when the schedule exists and then runs across
				// all entries and heads, so rows are packed without gaps.
				i = 0;
				foreach (var objScheduleFSIDtlsJson in ITR7.ScheduleFSI.ScheduleFSIDtls)
				{
					// As in PTI, this check and the one before each row keep row i plus one spare
					// row in the sheet.
					if (i >= sprITR2SchdFSI_Sheet1.RowCount)
						sprITR2SchdFSI_Sheet1.RowCount += 1;
					// Country name, code and tax identification number are read once per entry and
					// repeated on every row that entry produces.
					strCountryName = objScheduleFSIDtlsJson.CountryName;
					strCountryCode = objScheduleFSIDtlsJson.CountryCode;
					strTaxIdentificationNo = objScheduleFSIDtlsJson.TaxIdentificationNo;
					{
						// Each braced block scopes its own withBlock to one income head. A null
						// head is skipped without writing a row or advancing i.
						var withBlock = objScheduleFSIDtlsJson.IncFromHP;
						// Unlike PTI, there is no zero-amount test: any head object that exists
						// produces a row, even when all its figures are zero.
						if (!(withBlock is null))
						{
							if (i >= sprITR2SchdFSI_Sheet1.RowCount - 1)
								sprITR2SchdFSI_Sheet1.RowCount += 1;
							sprITR2SchdFSI_Sheet1.Cells[i, 0].Text = strCountryName;
							sprITR2SchdFSI_Sheet1.Cells[i, 1].Text = strCountryCode;
							sprITR2SchdFSI_Sheet1.Cells[i, 2].Text = strTaxIdentificationNo;
							sprITR2SchdFSI_Sheet1.Cells[i, 3].Text = "House Property";
							// Columns 4 to 7 hold income earned outside India, tax paid outside,
							// tax payable in India and relief, each converted to text.
							sprITR2SchdFSI_Sheet1.Cells[i, 4].Text = Conversions.ToString(withBlock.IncFrmOutsideInd);
							sprITR2SchdFSI_Sheet1.Cells[i, 5].Text = Conversions.ToString(withBlock.TaxPaidOutsideInd);
							sprITR2SchdFSI_Sheet1.Cells[i, 6].Text = Conversions.ToString(withBlock.TaxPayableinInd);
							sprITR2SchdFSI_Sheet1.Cells[i, 7].Text = Conversions.ToString(withBlock.TaxReliefinInd);
							// The DTAA relief field is already a string and is assigned without
							// conversion.
							sprITR2SchdFSI_Sheet1.Cells[i, 8].Text = withBlock.DTAAReliefUs90or90A;
							i = (short)(i + 1);
						}
					}

					{
						var withBlock = objScheduleFSIDtlsJson.IncFromBusiness;
						if (!(withBlock is null))
						{
							if (i >= sprITR2SchdFSI_Sheet1.RowCount - 1)
								sprITR2SchdFSI_Sheet1.RowCount += 1;
							sprITR2SchdFSI_Sheet1.Cells[i, 0].Text = strCountryName;
							sprITR2SchdFSI_Sheet1.Cells[i, 1].Text = strCountryCode;
							sprITR2SchdFSI_Sheet1.Cells[i, 2].Text = strTaxIdentificationNo;
							// Column 3 carries the head's label so rows from one country can be
							// told apart.
							sprITR2SchdFSI_Sheet1.Cells[i, 3].Text = "Business or Profession";
							sprITR2SchdFSI_Sheet1.Cells[i, 4].Text = Conversions.ToString(withBlock.IncFrmOutsideInd);
							sprITR2SchdFSI_Sheet1.Cells[i, 5].Text = Conversions.ToString(withBlock.TaxPaidOutsideInd);
							sprITR2SchdFSI_Sheet1.Cells[i, 6].Text = Conversions.ToString(withBlock.TaxPayableinInd);
							sprITR2SchdFSI_Sheet1.Cells[i, 7].Text = Conversions.ToString(withBlock.TaxReliefinInd);
							sprITR2SchdFSI_Sheet1.Cells[i, 8].Text = withBlock.DTAAReliefUs90or90A;
							i = (short)(i + 1);
						}
					}

					{
						var withBlock = objScheduleFSIDtlsJson.IncCapGain;
						if (!(withBlock is null))
						{
							if (i >= sprITR2SchdFSI_Sheet1.RowCount - 1)
								sprITR2SchdFSI_Sheet1.RowCount += 1;
							sprITR2SchdFSI_Sheet1.Cells[i, 0].Text = strCountryName;
							sprITR2SchdFSI_Sheet1.Cells[i, 1].Text = strCountryCode;
							sprITR2SchdFSI_Sheet1.Cells[i, 2].Text = strTaxIdentificationNo;
							sprITR2SchdFSI_Sheet1.Cells[i, 3].Text = "Capital Gain";
							sprITR2SchdFSI_Sheet1.Cells[i, 4].Text = Conversions.ToString(withBlock.IncFrmOutsideInd);
							sprITR2SchdFSI_Sheet1.Cells[i, 5].Text = Conversions.ToString(withBlock.TaxPaidOutsideInd);
							sprITR2SchdFSI_Sheet1.Cells[i, 6].Text = Conversions.ToString(withBlock.TaxPayableinInd);
							sprITR2SchdFSI_Sheet1.Cells[i, 7].Text = Conversions.ToString(withBlock.TaxReliefinInd);
							sprITR2SchdFSI_Sheet1.Cells[i, 8].Text = withBlock.DTAAReliefUs90or90A;
							i = (short)(i + 1);
						}
					}

					{
						var withBlock = objScheduleFSIDtlsJson.IncOthSrc;
						if (!(withBlock is null))
						{
							if (i >= sprITR2SchdFSI_Sheet1.RowCount - 1)
								sprITR2SchdFSI_Sheet1.RowCount += 1;
							sprITR2SchdFSI_Sheet1.Cells[i, 0].Text = strCountryName;
							sprITR2SchdFSI_Sheet1.Cells[i, 1].Text = strCountryCode;
							sprITR2SchdFSI_Sheet1.Cells[i, 2].Text = strTaxIdentificationNo;
							sprITR2SchdFSI_Sheet1.Cells[i, 3].Text = "Other Sources";
							sprITR2SchdFSI_Sheet1.Cells[i, 4].Text = Conversions.ToString(withBlock.IncFrmOutsideInd);
							sprITR2SchdFSI_Sheet1.Cells[i, 5].Text = Conversions.ToString(withBlock.TaxPaidOutsideInd);
							sprITR2SchdFSI_Sheet1.Cells[i, 6].Text = Conversions.ToString(withBlock.TaxPayableinInd);
							sprITR2SchdFSI_Sheet1.Cells[i, 7].Text = Conversions.ToString(withBlock.TaxReliefinInd);
							sprITR2SchdFSI_Sheet1.Cells[i, 8].Text = withBlock.DTAAReliefUs90or90A;
							i = (short)(i + 1);
						}
					}
				}
			}
		}
	}
}
