/*
 * Copies three schedules of a parsed ITR7 return object into this form's controls: pass-through
 * income into the sprPTI grid, the 115TD figures into text boxes and a deposit grid, and
 * foreign-source income into the sprITR2SchdFSI grid. Each importer does nothing to its controls
 * when its schedule is null. The grid importers walk the nested detail lists and write one row per
 * income head that is present, growing RowCount as they go so a spare row is kept below the data.
 * Rows are written from row 0 without clearing, so rows beyond the last one written keep their
 * earlier contents. ImportSchedulePTI ends by calling sprPTI_Change, and the 115TD deposit loop
 * uses the form-level counter i rather than a local.
 */
#pragma warning disable
using System.Security.Cryptography;
using System.Windows.Forms;
using System.Xml.Serialization;
using FarPoint.Win;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
using static BriteRex.API21.ITR7U_24MainJson;
namespace ElveTra
{
	public partial class frmITR7U_24 : System.Windows.Forms.Form
	{
		/// <summary>
		/// Flattens every SchedulePTI detail into grid rows: each detail can yield up to seven
		/// fixed heads plus one row per exemption entry, and each row repeats column 0 and the
		/// business name and PAN so every line stands alone.
		/// </summary>
		private void ImportSchedulePTI(ref ITR7Json ITR7)
		{
			// Next free grid row; it is shared by all details, so rows from successive entities
			// follow one another without gaps.
			short pIEInc =0;
			string BusinessName;
			string BusinessPAN;
			if( !(ITR7.SchedulePTI==null))
			{
				// The finally block is empty, so an exception from any detail reaches the caller
				// after the rows before it have already been written, and sprPTI_Change is then
				// skipped.
				try
				{
					foreach (ITR7Json.SchedulePTIJson.SchedulePTIDtlsJson ITR7SchePTit in ITR7.SchedulePTI.SchedulePTIDtls)
					{
						// Together with the check below this keeps RowCount one ahead of the write
						// position; with RowCount 1 and pIEInc 0 this test fails, the next one (0
						// >= 0) passes and RowCount becomes 2.
						if (pIEInc >= sprPTI_Sheet1.RowCount){sprPTI_Sheet1.RowCount += 1;}
						// The name goes through Conversions.ToString while the PAN is copied as
						// is; both are held here so every head row of this detail can reuse them.
						BusinessName = Conversions.ToString(ITR7SchePTit.BusinessName);
						BusinessPAN = ITR7SchePTit.BusinessPAN;

						if (pIEInc >= sprPTI_Sheet1.RowCount - 1){sprPTI_Sheet1.RowCount += 1;}
						// Conversion.Val reads the leading number of the amount, so a zero, empty
						// or non-numeric amount gives 0.0 and the head gets no row.
						if ( !(ITR7SchePTit.IncFromHP==null) && Conversion.Val(ITR7SchePTit.IncFromHP.AmountOfInc)!=0.0d)
						{
							// Column 0 is set through Value, so the cell receives the field's
							// object as is, while the remaining columns are set as text.
							sprPTI_Sheet1.Cells[pIEInc, 0].Value = ITR7SchePTit.InvstmntCvrdUs115UA115UB;
							sprPTI_Sheet1.Cells[pIEInc, 1].Text = BusinessName;
							sprPTI_Sheet1.Cells[pIEInc, 2].Text = BusinessPAN;
							// Column 3 names the income head and column 4 stays empty; only
							// exemption rows use it.
							sprPTI_Sheet1.Cells[pIEInc, 3].Text = "House Property";

							sprPTI_Sheet1.Cells[pIEInc, 5].Text = Conversions.ToString(ITR7SchePTit.IncFromHP.AmountOfInc);
							sprPTI_Sheet1.Cells[pIEInc, 6].Text = Conversions.ToString(ITR7SchePTit.IncFromHP.CurrYrLossShareByInvstFund);
							sprPTI_Sheet1.Cells[pIEInc, 7].Text = Conversions.ToString(ITR7SchePTit.IncFromHP.NetIncomeLoss);
							sprPTI_Sheet1.Cells[pIEInc, 8].Text = Conversions.ToString(ITR7SchePTit.IncFromHP.TDSAmount);

							// The counter moves only after a row is written, so skipped heads
							// leave no blank rows.
							pIEInc =(short) (pIEInc + 1);
						}
						if ( !(ITR7SchePTit.CapitalGainsPTI.STCG_Sec111A==null) && Conversion.Val(ITR7SchePTit.CapitalGainsPTI.ShortTermCG.AmountOfInc)!=0.0d)
						{
							if (pIEInc >= sprPTI_Sheet1.RowCount - 1){sprPTI_Sheet1.RowCount += 1;}
							sprPTI_Sheet1.Cells[pIEInc, 0].Value = ITR7SchePTit.InvstmntCvrdUs115UA115UB;
							sprPTI_Sheet1.Cells[pIEInc, 1].Text = BusinessName;
							sprPTI_Sheet1.Cells[pIEInc, 2].Text = BusinessPAN;
							sprPTI_Sheet1.Cells[pIEInc, 3].Text = "STCG_Sec111A";

							sprPTI_Sheet1.Cells[pIEInc, 5].Text = Conversions.ToString(ITR7SchePTit.CapitalGainsPTI.STCG_Sec111A.AmountOfInc);
							sprPTI_Sheet1.Cells[pIEInc, 6].Text = Conversions.ToString(ITR7SchePTit.CapitalGainsPTI.STCG_Sec111A.CurrYrLossShareByInvstFund);
							sprPTI_Sheet1.Cells[pIEInc, 7].Text = Conversions.ToString(ITR7SchePTit.CapitalGainsPTI.STCG_Sec111A.NetIncomeLoss);
							sprPTI_Sheet1.Cells[pIEInc, 8].Text = Conversions.ToString(ITR7SchePTit.CapitalGainsPTI.STCG_Sec111A.TDSAmount);

							pIEInc =(short) (pIEInc + 1);
						}
						if ( !(ITR7SchePTit.CapitalGainsPTI.STCG_Others==null) && Conversion.Val(ITR7SchePTit.CapitalGainsPTI.STCG_Others.AmountOfInc)!=0.0d)
						{
							if (pIEInc >= sprPTI_Sheet1.RowCount - 1){sprPTI_Sheet1.RowCount += 1;}
							sprPTI_Sheet1.Cells[pIEInc, 0].Value = ITR7SchePTit.InvstmntCvrdUs115UA115UB;
							sprPTI_Sheet1.Cells[pIEInc, 1].Text = BusinessName;
							sprPTI_Sheet1.Cells[pIEInc, 2].Text = BusinessPAN;
							sprPTI_Sheet1.Cells[pIEInc, 3].Text = "STCG_Others";

							sprPTI_Sheet1.Cells[pIEInc, 5].Text = Conversions.ToString(ITR7SchePTit.CapitalGainsPTI.STCG_Others.AmountOfInc);
							sprPTI_Sheet1.Cells[pIEInc, 6].Text = Conversions.ToString(ITR7SchePTit.CapitalGainsPTI.STCG_Others.CurrYrLossShareByInvstFund);
							sprPTI_Sheet1.Cells[pIEInc, 7].Text = Conversions.ToString(ITR7SchePTit.CapitalGainsPTI.STCG_Others.NetIncomeLoss);
							sprPTI_Sheet1.Cells[pIEInc, 8].Text = Conversions.ToString(ITR7SchePTit.CapitalGainsPTI.STCG_Others.TDSAmount);

							pIEInc =(short) (pIEInc + 1);
						}
						// For the long-term heads the spare-row check runs before the amount test,
						// so a head that is present but has a zero amount can still add one empty
						// row to the grid without advancing pIEInc.
						if ( !(ITR7SchePTit.CapitalGainsPTI.LTCG_Sec112A==null))
						{
							if (pIEInc >= sprPTI_Sheet1.RowCount - 1){sprPTI_Sheet1.RowCount += 1;}

							if (Conversion.Val(ITR7SchePTit.CapitalGainsPTI.LTCG_Sec112A.AmountOfInc)!=0.0d)
							{
								sprPTI_Sheet1.Cells[pIEInc, 0].Value = ITR7SchePTit.InvstmntCvrdUs115UA115UB;
								sprPTI_Sheet1.Cells[pIEInc, 1].Text = BusinessName;
								sprPTI_Sheet1.Cells[pIEInc, 2].Text = BusinessPAN;
								sprPTI_Sheet1.Cells[pIEInc, 3].Text = "LTCG_Sec112A";

								sprPTI_Sheet1.Cells[pIEInc, 5].Text = Conversions.ToString(ITR7SchePTit.CapitalGainsPTI.LTCG_Sec112A.AmountOfInc);
								sprPTI_Sheet1.Cells[pIEInc, 6].Text = Conversions.ToString(ITR7SchePTit.CapitalGainsPTI.LTCG_Sec112A.CurrYrLossShareByInvstFund);
								sprPTI_Sheet1.Cells[pIEInc, 7].Text = Conversions.ToString(ITR7SchePTit.CapitalGainsPTI.LTCG_Sec112A.NetIncomeLoss);
								sprPTI_Sheet1.Cells[pIEInc, 8].Text = Conversions.ToString(ITR7SchePTit.CapitalGainsPTI.LTCG_Sec112A.TDSAmount);

								pIEInc =(short) (pIEInc + 1);
							}
						}
						if ( !(ITR7SchePTit.CapitalGainsPTI.LTCG_Others==null))
						{
							if (pIEInc >= sprPTI_Sheet1.RowCount - 1){sprPTI_Sheet1.RowCount += 1;}

							if (Conversion.Val(ITR7SchePTit.CapitalGainsPTI.LTCG_Others.AmountOfInc)!=0.0d)
							{
								sprPTI_Sheet1.Cells[pIEInc, 0].Value = ITR7SchePTit.InvstmntCvrdUs115UA115UB;
								sprPTI_Sheet1.Cells[pIEInc, 1].Text = BusinessName;
								sprPTI_Sheet1.Cells[pIEInc, 2].Text = BusinessPAN;
								sprPTI_Sheet1.Cells[pIEInc, 3].Text = "LTCG_Others";

								sprPTI_Sheet1.Cells[pIEInc, 5].Text = Conversions.ToString(ITR7SchePTit.CapitalGainsPTI.LTCG_Others.AmountOfInc);
								sprPTI_Sheet1.Cells[pIEInc, 6].Text = Conversions.ToString(ITR7SchePTit.CapitalGainsPTI.LTCG_Others.CurrYrLossShareByInvstFund);
								sprPTI_Sheet1.Cells[pIEInc, 7].Text = Conversions.ToString(ITR7SchePTit.CapitalGainsPTI.LTCG_Others.NetIncomeLoss);
								sprPTI_Sheet1.Cells[pIEInc, 8].Text = Conversions.ToString(ITR7SchePTit.CapitalGainsPTI.LTCG_Others.TDSAmount);

								pIEInc =(short) (pIEInc + 1);
							}
						}
						// Each exemption entry gets its own row whatever its amount, with its
						// section code in column 4; column 6 is left unset because these entries
						// carry no loss-share figure here.
						if ( !(ITR7SchePTit.IncClmdPTI.IncClmdExmptDtls==null))
						{
							try
							{
								foreach (ITR7Json.SchedulePTIJson.SchedulePTIDtlsJson.IncClmdPTIJson.IncClmdExmptDtlsJson ITR7IncClmd in ITR7SchePTit.IncClmdPTI.IncClmdExmptDtls)
								{
									if (pIEInc >= sprPTI_Sheet1.RowCount - 1){sprPTI_Sheet1.RowCount += 1;}
									sprPTI_Sheet1.Cells[pIEInc, 0].Value = ITR7SchePTit.InvstmntCvrdUs115UA115UB;
									sprPTI_Sheet1.Cells[pIEInc, 1].Text = BusinessName;
									sprPTI_Sheet1.Cells[pIEInc, 2].Text = BusinessPAN;

									sprPTI_Sheet1.Cells[pIEInc, 3].Text = "SectionBIncomeExmptDetails";
									sprPTI_Sheet1.Cells[pIEInc, 4].Text = ITR7IncClmd.SectionCode;
									sprPTI_Sheet1.Cells[pIEInc, 5].Text = Conversions.ToString(ITR7IncClmd.SecBCIncExmptDtl.AmountOfInc);
									sprPTI_Sheet1.Cells[pIEInc, 7].Text = Conversions.ToString(ITR7IncClmd.SecBCIncExmptDtl.NetIncomeLoss);
									sprPTI_Sheet1.Cells[pIEInc, 8].Text = Conversions.ToString(ITR7IncClmd.SecBCIncExmptDtl.TDSAmount);


									pIEInc =(short) (pIEInc + 1);
								}
							}
							finally
							{
							}
						}

						// Dividend and other-source rows, like the exemption rows, fill columns 5,
						// 7 and 8 only.
						if ( !(ITR7SchePTit.OS_Dividend==null) && Conversion.Val(ITR7SchePTit.OS_Dividend.AmountOfInc)!=0.0d)
						{
							if (pIEInc >= sprPTI_Sheet1.RowCount - 1){sprPTI_Sheet1.RowCount += 1;}
							sprPTI_Sheet1.Cells[pIEInc, 0].Value = ITR7SchePTit.InvstmntCvrdUs115UA115UB;
							sprPTI_Sheet1.Cells[pIEInc, 1].Text = BusinessName;
							sprPTI_Sheet1.Cells[pIEInc, 2].Text = BusinessPAN;
							sprPTI_Sheet1.Cells[pIEInc, 3].Text = "Dividend";

							sprPTI_Sheet1.Cells[pIEInc, 5].Text = Conversions.ToString(ITR7SchePTit.OS_Dividend.AmountOfInc);
							sprPTI_Sheet1.Cells[pIEInc, 7].Text = Conversions.ToString(ITR7SchePTit.OS_Dividend.NetIncomeLoss);
							sprPTI_Sheet1.Cells[pIEInc, 8].Text = Conversions.ToString(ITR7SchePTit.OS_Dividend.TDSAmount);

							pIEInc =(short) (pIEInc + 1);
						}
						if ( !(ITR7SchePTit.OS_Others==null) && Conversion.Val(ITR7SchePTit.OS_Others.AmountOfInc)!=0.0d)
						{
							if (pIEInc >= sprPTI_Sheet1.RowCount - 1){sprPTI_Sheet1.RowCount += 1;}
							sprPTI_Sheet1.Cells[pIEInc, 0].Value = ITR7SchePTit.InvstmntCvrdUs115UA115UB;
							sprPTI_Sheet1.Cells[pIEInc, 1].Text = BusinessName;
							sprPTI_Sheet1.Cells[pIEInc, 2].Text = BusinessPAN;
							sprPTI_Sheet1.Cells[pIEInc, 3].Text = "Others";

							sprPTI_Sheet1.Cells[pIEInc, 5].Text = Conversions.ToString(ITR7SchePTit.OS_Others.AmountOfInc);
							sprPTI_Sheet1.Cells[pIEInc, 7].Text = Conversions.ToString(ITR7SchePTit.OS_Others.NetIncomeLoss);
							sprPTI_Sheet1.Cells[pIEInc, 8].Text = Conversions.ToString(ITR7SchePTit.OS_Others.TDSAmount);

							pIEInc =(short) (pIEInc + 1);
						}
					}
				}
				finally
				{
				}
			}
			// Runs even when SchedulePTI is null and is passed null sender and arguments, so the
			// handler is applied to whatever the grid now holds.
			sprPTI_Change(null, null);
		}
		/// <summary>
		/// Copies the scalar 115TD figures into their text boxes one to one, then fills the deposit
		/// grid with one row per deposit entry, starting at row 0.
		/// </summary>
		private void ImportSchedule115TD(ref ITR7Json ITR7)
		{
			if (!(ITR7.Schedule115TD==null))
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
				// Only a value that parses as a date is reformatted to dd/MM/yyyy for the masked
				// box; otherwise the box keeps its previous text.
				if ( Information.IsDate(ITR7.Schedule115TD.SpecifiedDateUs115TD))
				{
					mskSpecifiedDateUs115TD.Text = Strings.Format(Conversions.ToDate(ITR7.Schedule115TD.SpecifiedDateUs115TD), "dd/MM/yyyy");
				}
				txtAddIncIntstPayb.Text = Conversions.ToString(ITR7.Schedule115TD.AddIncIntstPayb);
				txtTaxIntstPaid.Text = Conversions.ToString(ITR7.Schedule115TD.TaxIntstPaid);
				txtNetPaybleRefble.Text = Conversions.ToString(ITR7.Schedule115TD.NetPaybleRefble);

				// Both the DepositofTaxAccInc block and its detail list must be present before any
				// grid row is touched.
				if (!(ITR7.Schedule115TD.DepositofTaxAccInc==null) && !(ITR7.Schedule115TD.DepositofTaxAccInc.DepositofTaxAccIncDtls==null))
				{
					// Resets the form-level counter i, which serves as the row index for the loop
					// below.
					i = 0;
					try
					{
						foreach (ITR7Json.Schedule115TDJson.DepositofTaxAccIncJson.DepositofTaxAccIncDtlsJson twotd in ITR7.Schedule115TD.DepositofTaxAccInc.DepositofTaxAccIncDtls)
						{
							// The test compares the total entry count, not i, so the grid grows by
							// one on each pass while that count is at least RowCount - 1; with 3
							// entries and RowCount 1 it grows to 2, 3 and then 4, but with
							// RowCount 10 it does not grow.
							if (ITR7.Schedule115TD.DepositofTaxAccInc.DepositofTaxAccIncDtls.Count >= sprSch115TDetail_Sheet1.RowCount - 1){sprSch115TDetail_Sheet1.RowCount += 1;}
							// A DateDep that is not a date leaves column 0 of that row unchanged,
							// while the rest of the row is still filled.
							if ( Information.IsDate(twotd.DateDep)){sprSch115TDetail_Sheet1.Cells[i, 0].Text = Strings.Format(Conversions.ToDate(twotd.DateDep), "dd/MM/yyyy");}
							sprSch115TDetail_Sheet1.Cells[i, 1].Text = twotd.NameBankBranch;
							sprSch115TDetail_Sheet1.Cells[i, 2].Text = Conversions.ToString(twotd.BSRCode);
							sprSch115TDetail_Sheet1.Cells[i, 3].Text = twotd.SrlNoOfChaln;
							// The amount goes through Value rather than Text, so the cell receives
							// the field's own object.
							sprSch115TDetail_Sheet1.Cells[i, 4].Value = twotd.Amount;
							// Checked conversion: if i + 1 does not fit in an int, an
							// OverflowException is thrown.
							i =checked((int) (i + 1L));
						}
					}
					finally
					{
					}
				}
			}

		}
		/// <summary>
		/// Writes one row per country and foreign income head present; unlike the PTI importer
		/// there is no amount test, so a non-null head always gets a row even when its figures are
		/// all zero.
		/// </summary>
		private void ImportScheduleFSI(ref ITR7Json ITR7)
		{
			// Row index for the FSI grid; it is set to 0 on each call only when the schedule is
			// present.
			short fSIInc;
			string CountryName;
			string CountryCode;
			string TaxIdentificationNo;
			if (!(ITR7.ScheduleFSI==null))
			{
				fSIInc =0;
				try
				{
					foreach (ITR7Json.ScheduleFSIJson.ScheduleFSIDtlsJson ITR7ScheFSI in ITR7.ScheduleFSI.ScheduleFSIDtls)
					{
						// Same two-step growth as in the PTI importer: this check stops a write
						// past the last row, and each head's check keeps one spare row below it.
						if (fSIInc >= sprITR2SchdFSI_Sheet1.RowCount){ sprITR2SchdFSI_Sheet1.RowCount += 1;}
						// Country name, code and tax identification number are held once per
						// detail and repeated on every head row it produces.
						CountryName = ITR7ScheFSI.CountryName;
						CountryCode = ITR7ScheFSI.CountryCode;
						TaxIdentificationNo = ITR7ScheFSI.TaxIdentificationNo;
						if (!(ITR7ScheFSI.IncFromHP==null))
						{
							if (fSIInc >= sprITR2SchdFSI_Sheet1.RowCount - 1){sprITR2SchdFSI_Sheet1.RowCount += 1;}
							sprITR2SchdFSI_Sheet1.Cells[fSIInc, 0].Text = CountryName;
							sprITR2SchdFSI_Sheet1.Cells[fSIInc, 1].Text = CountryCode;
							sprITR2SchdFSI_Sheet1.Cells[fSIInc, 2].Text = TaxIdentificationNo;

							sprITR2SchdFSI_Sheet1.Cells[fSIInc, 3].Text = "House Property";
							sprITR2SchdFSI_Sheet1.Cells[fSIInc, 4].Text = Conversions.ToString(ITR7ScheFSI.IncFromHP.IncFrmOutsideInd);
							sprITR2SchdFSI_Sheet1.Cells[fSIInc, 5].Text = Conversions.ToString(ITR7ScheFSI.IncFromHP.TaxPaidOutsideInd);
							sprITR2SchdFSI_Sheet1.Cells[fSIInc, 6].Text = Conversions.ToString(ITR7ScheFSI.IncFromHP.TaxPayableinInd);
							sprITR2SchdFSI_Sheet1.Cells[fSIInc, 7].Text = Conversions.ToString(ITR7ScheFSI.IncFromHP.TaxReliefinInd);
							// Column 8 takes the DTAA relief field directly as text, while columns
							// 4 to 7 go through Conversions.ToString.
							sprITR2SchdFSI_Sheet1.Cells[fSIInc, 8].Text = ITR7ScheFSI.IncFromHP.DTAAReliefUs90or90A;

							// The counter is advanced only after a head row is written, so absent
							// heads leave no gaps between rows.
							fSIInc =(short) (fSIInc + 1);
						}
						if (!(ITR7ScheFSI.IncFromBusiness==null))
						{

							if (fSIInc >= sprITR2SchdFSI_Sheet1.RowCount - 1){sprITR2SchdFSI_Sheet1.RowCount += 1;}
							sprITR2SchdFSI_Sheet1.Cells[fSIInc, 0].Text = CountryName;
							sprITR2SchdFSI_Sheet1.Cells[fSIInc, 1].Text = CountryCode;
							sprITR2SchdFSI_Sheet1.Cells[fSIInc, 2].Text = TaxIdentificationNo;
							sprITR2SchdFSI_Sheet1.Cells[fSIInc, 3].Text = "Business or Profession";
							sprITR2SchdFSI_Sheet1.Cells[fSIInc, 4].Text = Conversions.ToString(ITR7ScheFSI.IncFromBusiness.IncFrmOutsideInd);
							sprITR2SchdFSI_Sheet1.Cells[fSIInc, 5].Text = Conversions.ToString(ITR7ScheFSI.IncFromBusiness.TaxPaidOutsideInd);
							sprITR2SchdFSI_Sheet1.Cells[fSIInc, 6].Text = Conversions.ToString(ITR7ScheFSI.IncFromBusiness.TaxPayableinInd);
							sprITR2SchdFSI_Sheet1.Cells[fSIInc, 7].Text = Conversions.ToString(ITR7ScheFSI.IncFromBusiness.TaxReliefinInd);
							sprITR2SchdFSI_Sheet1.Cells[fSIInc, 8].Text = ITR7ScheFSI.IncFromBusiness.DTAAReliefUs90or90A;

							fSIInc =(short) (fSIInc + 1);
						}
						if (!(ITR7ScheFSI.IncCapGain==null))
						{

							if (fSIInc >= sprITR2SchdFSI_Sheet1.RowCount - 1){sprITR2SchdFSI_Sheet1.RowCount += 1;}
							sprITR2SchdFSI_Sheet1.Cells[fSIInc, 0].Text = CountryName;
							sprITR2SchdFSI_Sheet1.Cells[fSIInc, 1].Text = CountryCode;
							sprITR2SchdFSI_Sheet1.Cells[fSIInc, 2].Text = TaxIdentificationNo;
							sprITR2SchdFSI_Sheet1.Cells[fSIInc, 3].Text = "Capital Gain";
							sprITR2SchdFSI_Sheet1.Cells[fSIInc, 4].Text = Conversions.ToString(ITR7ScheFSI.IncCapGain.IncFrmOutsideInd);
							sprITR2SchdFSI_Sheet1.Cells[fSIInc, 5].Text = Conversions.ToString(ITR7ScheFSI.IncCapGain.TaxPaidOutsideInd);
							sprITR2SchdFSI_Sheet1.Cells[fSIInc, 6].Text = Conversions.ToString(ITR7ScheFSI.IncCapGain.TaxPayableinInd);
							sprITR2SchdFSI_Sheet1.Cells[fSIInc, 7].Text = Conversions.ToString(ITR7ScheFSI.IncCapGain.TaxReliefinInd);
							sprITR2SchdFSI_Sheet1.Cells[fSIInc, 8].Text = ITR7ScheFSI.IncCapGain.DTAAReliefUs90or90A;
							fSIInc =(short) (fSIInc + 1);
						}
						if (!(ITR7ScheFSI.IncOthSrc==null))
						{
							if (fSIInc >= sprITR2SchdFSI_Sheet1.RowCount - 1){sprITR2SchdFSI_Sheet1.RowCount += 1;}
							sprITR2SchdFSI_Sheet1.Cells[fSIInc, 0].Text = CountryName;
							sprITR2SchdFSI_Sheet1.Cells[fSIInc, 1].Text = CountryCode;
							sprITR2SchdFSI_Sheet1.Cells[fSIInc, 2].Text = TaxIdentificationNo;
							sprITR2SchdFSI_Sheet1.Cells[fSIInc, 3].Text = "Other Sources";
							sprITR2SchdFSI_Sheet1.Cells[fSIInc, 4].Text = Conversions.ToString(ITR7ScheFSI.IncOthSrc.IncFrmOutsideInd);
							sprITR2SchdFSI_Sheet1.Cells[fSIInc, 5].Text = Conversions.ToString(ITR7ScheFSI.IncOthSrc.TaxPaidOutsideInd);
							sprITR2SchdFSI_Sheet1.Cells[fSIInc, 6].Text = Conversions.ToString(ITR7ScheFSI.IncOthSrc.TaxPayableinInd);
							sprITR2SchdFSI_Sheet1.Cells[fSIInc, 7].Text = Conversions.ToString(ITR7ScheFSI.IncOthSrc.TaxReliefinInd);
							sprITR2SchdFSI_Sheet1.Cells[fSIInc, 8].Text = ITR7ScheFSI.IncOthSrc.DTAAReliefUs90or90A;
							fSIInc =(short) (fSIInc + 1);
						}
					}
				}
				finally
				{
				}

			}
		}
	}
}
