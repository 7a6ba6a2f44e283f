/*
 * Loads an ITR-2 updated-return JSON file into the form. It deserializes the file with
 * Newtonsoft.Json and stops with an error if there is no ITR2 node. Otherwise it passes the parsed
 * object to a fixed sequence of per-schedule import methods, then fills the updated-return
 * (139(8A)) controls, the Part B-ATI amounts and the two tax-payment grids itself. The return-type
 * combo's SelectedIndexChanged handler is detached while the schedules load, and the TDS, TCS and
 * tax-payment change handlers are called directly so they run against the imported rows. PAN, name
 * and Aadhaar fall back to the main form's values when the import leaves them empty.
 */
using System;using System.Collections.Generic;using System.ComponentModel;using System.Data;using System.Diagnostics;using System.Drawing;using System.Linq;using System.Runtime.CompilerServices;using System.Text;using System.Windows.Forms;using Microsoft.VisualBasic;using Microsoft.VisualBasic.CompilerServices;using BriteRex.API21;
namespace ElveTra
{
	public partial class frmITR2U_24 : System.Windows.Forms.Form
	{
		/// <summary>
		/// The whole file is read into memory and parsed in one call. The result's ITR member is
		/// dereferenced without a null check, so the file must at least contain an ITR object.
		/// </summary>
		private void ImportFromJson(string strFileName)
		{
			int intCnt;
			ITR2U_24MainJson objITR2U_24MainJson = new ITR2U_24MainJson();
			objITR2U_24MainJson = Newtonsoft.Json.JsonConvert.DeserializeObject<ITR2U_24MainJson>(System.IO.File.ReadAllText(strFileName));
			// A JSON for another ITR form still deserializes, but with ITR2 null. The check
			// rejects such a file before any control on the form has been changed.
			if (Information.IsNothing(objITR2U_24MainJson.ITR.ITR2))
			{
				TPITRMod1.ShowErrorMessage("Please select ITR-2 Json file.");
				return;
			}
			// Keeps the return-type handler from reacting while the schedule imports set values.
			// Nothing restores it if an import step throws, so any new exit path added before the
			// reattachment below must reattach it too.
			cboReturnType.SelectedIndexChanged -= cboReturnType_SelectedIndexChanged;
			// 2. Part A - General
			ImportPartA_GEN1(ref objITR2U_24MainJson);
			// PART - B TTI/TI/ESOP
			ImportPartB_TI_TTI_ESOP(ref objITR2U_24MainJson);
			// Schedule Variations, Transaction Reporting, Schedule S and Schedule HP
			ImportSchedule_Var_TRP_S_HP(ref objITR2U_24MainJson);
			// Schedule CG
			ImportScheduleCGFor23(ref objITR2U_24MainJson);
			// Schedule 112A and 115AD - Both Lists
			ImportSchedule112A_115AD(ref objITR2U_24MainJson);
			// Schedule VDA
			ImportScheduleVDA(ref objITR2U_24MainJson);
			// Schedule OS
			ImportScheduleOS(ref objITR2U_24MainJson);
			// Schedule 80C - 80U : VI-A, D, DD, CCD, DDB, E, TTA, TTB, U, 80GGC
			ImportScheduleVIA_80D(ref objITR2U_24MainJson);
			// Schedule CYLA - Current Year Loss Adjustment
			ImportScheduleCYLA(ref objITR2U_24MainJson);
			// Schedule BFLA - Brought Forward loss Adjustment
			ImportScheduleBFLA(ref objITR2U_24MainJson);
			// Schedule CFL
			ImportScheduleCFL(ref objITR2U_24MainJson);
			// Schedule 80G, 80GGA
			ImportSchedule80G_80GGA(ref objITR2U_24MainJson);
			// Schedule AMT
			ImportScheduleAMT(ref objITR2U_24MainJson);
			// Schedule -  IT SPI - Schedule Exempt Income
			// Schedule 1 - IT PTI - Pass Through Income
			// Schedule 2 - IT EI - Exempt Income
			// Schedule 3 - IT TDS 1 - TDS on Salary or from family PEnesion from Employer
			// Schedule 4 - IT TDS 2 - TDS on Income other than Salary or from family Pension from Employer
			// Schedule 5 - IT TDS 3 - TDS on Capital Gains
			ImportScheduleSPI_SI_PTI_EI_IT_TDS_1_2_3(ref objITR2U_24MainJson);
			// Schedule FA - Foreign Asset (Asset outside India)
			ImportScheduleFA(ref objITR2U_24MainJson);
			// Schedule 5A - Disclosure of foreign interest in, or signing authority over, any financial account for 2014
			ImportSchedule5A2014(ref objITR2U_24MainJson);
			// Schedule FSI , TR
			ImportScheduleFSI_TR(ref objITR2U_24MainJson);
			// Schedule AL - Assets and Liablities for Individuals
			ImportScheduleAL(ref objITR2U_24MainJson);
			// These handlers are invoked with a throwaway sender and a change at cell 0,0. That
			// way whatever they derive from their grids is computed once from the rows the
			// schedule imports have just written. They must therefore run after those imports.
			sprTDS16_Change(RuntimeHelpers.GetObjectValue(new object()), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprTDS16), 0, 0));
			sprTDS16A_Change(RuntimeHelpers.GetObjectValue(new object()), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprTDS16A), 0, 0));
			sprTDS26QB_Change(RuntimeHelpers.GetObjectValue(new object()), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprTDS26QB), 0, 0));
			sprTCS_Change(RuntimeHelpers.GetObjectValue(new object()), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprTCS), 0, 0));
			// Reattached at this point, so the 139(8A) and Part B-ATI filling that follows runs
			// with the return-type handler active.
			cboReturnType.SelectedIndexChanged += cboReturnType_SelectedIndexChanged;
			// The 139(8A) section is optional in the JSON; without it these controls keep their
			// current values and the fallbacks at the end may fill PAN, name and Aadhaar.
			if (!Information.IsNothing(objITR2U_24MainJson.ITR.ITR2.PartA_139_8A))
			{
				mskITRUpan.Text = objITR2U_24MainJson.ITR.ITR2.PartA_139_8A.PAN;
				txtITRUAssesseeName.Text = Strings.Trim(objITR2U_24MainJson.ITR.ITR2.PartA_139_8A.Name);
				txtITRUAdhaarNo.Text = objITR2U_24MainJson.ITR.ITR2.PartA_139_8A.AadhaarCardNo;
				txtITRUAdhaarId.Text = objITR2U_24MainJson.ITR.ITR2.PartA_139_8A.AadhaarEnrolmentId;
				// CompareString with false compares ordinally, so only an exact "Y" gives "Yes".
				// Lowercase "y", null and any other value all give "No".
				if (Operators.CompareString(objITR2U_24MainJson.ITR.ITR2.PartA_139_8A.PreviouslyFiledForThisAY, "Y", false) == 0)
				{
					cboITRUAssyr.Text = "Yes";
				}
				else
				{
					cboITRUAssyr.Text = "No";
				}
				if (!Information.IsNothing(objITR2U_24MainJson.ITR.ITR2.PartA_139_8A.PreviouslyFiledForThisAY_139_8A))
				{
					// The JSON holds a 1-based code while the combo index is 0-based. For example,
					// "2" becomes 2.0 - 1 = 1, the second item.
					cboITRUField139.SelectedIndex = (int)Math.Round(Conversions.ToDouble(objITR2U_24MainJson.ITR.ITR2.PartA_139_8A.PreviouslyFiledForThisAY_139_8A) - 1d);
				}
				if (!Information.IsNothing(objITR2U_24MainJson.ITR.ITR2.PartA_139_8A.Applicable_139_8A))
				{
					cboITRUITRType.Text = objITR2U_24MainJson.ITR.ITR2.PartA_139_8A.Applicable_139_8A.ITRForm;
					txtITRUAck.Text = objITR2U_24MainJson.ITR.ITR2.PartA_139_8A.Applicable_139_8A.AcknowledgementNo;
					if (!Information.IsNothing(objITR2U_24MainJson.ITR.ITR2.PartA_139_8A.Applicable_139_8A.OrigRetFiledDate))
					{
						// The filing date is reparsed and shown as day/month/year; for example
						// "2024-07-31" is displayed as "31/07/2024".
						mskITRUDate.Text = Strings.Format(Conversions.ToDate(objITR2U_24MainJson.ITR.ITR2.PartA_139_8A.Applicable_139_8A.OrigRetFiledDate), "dd/MM/yyyy");
					}
				}
				// Notice U/S 139(9)
				if (Operators.CompareString(objITR2U_24MainJson.ITR.ITR2.PartA_139_8A.LaidOutIn_139_8A, "Y", false) == 0)
				{
					cboITRUfill139.Text = "Yes";
				}
				else
				{
					cboITRUfill139.Text = "No";
				}
				// If Updating Income
				cboITRUpdatingInc.Text = objITR2U_24MainJson.ITR.ITR2.PartA_139_8A.ITRFormUpdatingInc;
				// Reasons
				intCnt = 0;
				// The reasons are written from row 0 downward, and rows left over from earlier
				// data beyond the imported count are not cleared.
				if (!Information.IsNothing(objITR2U_24MainJson.ITR.ITR2.PartA_139_8A.UpdatingInc))
				{
					if (!Information.IsNothing(objITR2U_24MainJson.ITR.ITR2.PartA_139_8A.UpdatingInc.ReasonsForUpdatingIncDtls))
					{
						foreach (var l in objITR2U_24MainJson.ITR.ITR2.PartA_139_8A.UpdatingInc.ReasonsForUpdatingIncDtls)
						{
							// The sheet grows by one row whenever the next write would reach its
							// last row, which keeps a spare empty row at the bottom. With 3 rows,
							// items 0 and 1 fit; at intCnt 2 the count becomes 4 before row 2 is
							// written.
							if (intCnt >= sprITRUReasons_Sheet1.RowCount - 1)
							{
								FarPoint.Win.Spread.SheetView withBlock = sprITRUReasons_Sheet1;
								withBlock.RowCount = withBlock.RowCount + 1;
							}
							sprITRUReasons_Sheet1.Cells[intCnt, 0].Value = l.ReasonsForUpdatingIncome;
							intCnt = intCnt + 1;
						}
					}
					txtDINNo.Text = objITR2U_24MainJson.ITR.ITR2.PartA_139_8A.UpdatingInc.DIN;
					if (!Information.IsNothing(objITR2U_24MainJson.ITR.ITR2.PartA_139_8A.UpdatingInc.DateofNotice))
					{
						mskDate148.Text = Strings.Format(Conversions.ToDate(objITR2U_24MainJson.ITR.ITR2.PartA_139_8A.UpdatingInc.DateofNotice), "dd/MM/yyyy");
					}
				}
				if (!Information.IsNothing(objITR2U_24MainJson.ITR.ITR2.PartA_139_8A.UpdatedReturnDuringPeriod))
				{
					if (Operators.CompareString(objITR2U_24MainJson.ITR.ITR2.PartA_139_8A.UpdatedReturnDuringPeriod, "", false) != 0)
					{
						cboITRUTaxReturn.SelectedIndex = (int)Math.Round(Conversions.ToDouble(objITR2U_24MainJson.ITR.ITR2.PartA_139_8A.UpdatedReturnDuringPeriod) - 1d);
					}
				}
				if (!Information.IsNothing(objITR2U_24MainJson.ITR.ITR2.PartA_139_8A.RetrntoRedCarriedFL))
				{
					if (!Information.IsNothing(objITR2U_24MainJson.ITR.ITR2.PartA_139_8A.RetrntoRedCarriedFL.UnabsorbedDepreciation))
					{
						if (Operators.CompareString(objITR2U_24MainJson.ITR.ITR2.PartA_139_8A.RetrntoRedCarriedFL.UnabsorbedDepreciation, "Y", false) == 0)
						{
							cboITRUTaxcredit.Text = "Yes";
						}
						else
						{
							cboITRUTaxcredit.Text = "No";
						}
					}
				}
				// UD Year
				intCnt = 0;
				// Only the parent node is checked here. A null UnabsorbedDepreciation compares as
				// an empty string and so sets "No".
				if (!Information.IsNothing(objITR2U_24MainJson.ITR.ITR2.PartA_139_8A.RetrntoRedCarriedFL))
				{
					if (Operators.CompareString(objITR2U_24MainJson.ITR.ITR2.PartA_139_8A.RetrntoRedCarriedFL.UnabsorbedDepreciation, "Y", false) == 0)
					{
						cboITRUTaxcredit.Text = "Yes";
					}
					else
					{
						cboITRUTaxcredit.Text = "No";
					}
					if (!Information.IsNothing(objITR2U_24MainJson.ITR.ITR2.PartA_139_8A.RetrntoRedCarriedFL.UDYear))
					{
						foreach (var l in objITR2U_24MainJson.ITR.ITR2.PartA_139_8A.RetrntoRedCarriedFL.UDYear.UnabsorbedDepreciationYearDtls)
						{
							if (intCnt >= sprITRUReturn_Sheet1.RowCount - 1)
							{
								FarPoint.Win.Spread.SheetView withBlock1 = sprITRUReturn_Sheet1;
								withBlock1.RowCount = withBlock1.RowCount + 1;
							}
							// Column order in the return grid: 0 is the year, 1 the filed-effect
							// flag and 2 the return type, one row per year entry.
							sprITRUReturn_Sheet1.Cells[intCnt, 0].Value = l.UnabsorbedDepreciationYear;
							sprITRUReturn_Sheet1.Cells[intCnt, 1].Value = l.ReturnFiledEffectFlg;
							sprITRUReturn_Sheet1.Cells[intCnt, 2].Value = l.ReturnType;
							intCnt = intCnt + 1;
						}
					}
				}
			}
			if (!Information.IsNothing(objITR2U_24MainJson.ITR.ITR2.PartB_ATI))
			{
				if (!Information.IsNothing(objITR2U_24MainJson.ITR.ITR2.PartB_ATI.HeadOfInc))
				{
					// Conversion.Val reads the leading number, so "1500" gives 1500 and an empty
					// string gives 0. Missing amounts therefore show as "0" rather than blank.
					txtITRUSal.Text = Conversion.Val(objITR2U_24MainJson.ITR.ITR2.PartB_ATI.HeadOfInc.Salaries).ToString();
					txtITRUHP.Text = Conversion.Val(objITR2U_24MainJson.ITR.ITR2.PartB_ATI.HeadOfInc.IncomeFromHP).ToString();
					txtITRUBP.Text = Conversion.Val(objITR2U_24MainJson.ITR.ITR2.PartB_ATI.HeadOfInc.IncomeFromBP).ToString();
					txtITRUCG.Text = Conversion.Val(objITR2U_24MainJson.ITR.ITR2.PartB_ATI.HeadOfInc.IncomeFromCG).ToString();
					txtITRUOS.Text = Conversion.Val(objITR2U_24MainJson.ITR.ITR2.PartB_ATI.HeadOfInc.IncomeFromOS).ToString();
					txtITRUTotHead.Text = Conversion.Val(objITR2U_24MainJson.ITR.ITR2.PartB_ATI.HeadOfInc.Total).ToString();
				}
				txtITRUtotInconLastValidRet.Text = Conversion.Val(objITR2U_24MainJson.ITR.ITR2.PartB_ATI.LatestTotInc).ToString();
				txtITRUTotIncPartBTI.Text = Conversion.Val(objITR2U_24MainJson.ITR.ITR2.PartB_ATI.UpdatedTotInc).ToString();
				txtITRUAmtPayable.Text = Conversion.Val(objITR2U_24MainJson.ITR.ITR2.PartB_ATI.AmtPayable).ToString();
				txtITRUAmtRefundable.Text = Conversion.Val(objITR2U_24MainJson.ITR.ITR2.PartB_ATI.AmtRefundable).ToString();
				txtITRUAmtPayableonLastValidRet.Text = Conversion.Val(objITR2U_24MainJson.ITR.ITR2.PartB_ATI.LastAmtPayable).ToString();
				txtITRURefundClaimed.Text = Conversion.Val(objITR2U_24MainJson.ITR.ITR2.PartB_ATI.Refund).ToString();
				txtITRURefundIssue.Text = Conversion.Val(objITR2U_24MainJson.ITR.ITR2.PartB_ATI.TotRefund).ToString();
				// "TAX COMPUTATION
				txtITRU234F.Text = Conversion.Val(objITR2U_24MainJson.ITR.ITR2.PartB_ATI.FeeIncUS234F).ToString();
				txtITRURegularSA.Text = Conversion.Val(objITR2U_24MainJson.ITR.ITR2.PartB_ATI.RegAssessementTAX).ToString();
				txtITRUAggTaxLiaRefundIssue.Text = Conversion.Val(objITR2U_24MainJson.ITR.ITR2.PartB_ATI.AggrLiabilityRefund).ToString();
				txtITRUAggTaxLiaRefundNotIssue.Text = Conversion.Val(objITR2U_24MainJson.ITR.ITR2.PartB_ATI.AggrLiabilityNoRefund).ToString();
				txtITRUAddiTaxLia.Text = Conversion.Val(objITR2U_24MainJson.ITR.ITR2.PartB_ATI.AddtnlIncTax).ToString();
				txtITRUNetAmtPayable.Text = Conversion.Val(objITR2U_24MainJson.ITR.ITR2.PartB_ATI.NetPayable).ToString();
				txtITRUTax140B.Text = Conversion.Val(objITR2U_24MainJson.ITR.ITR2.PartB_ATI.TaxUS140B).ToString();
				txtITRUTaxDue.Text = Conversion.Val(objITR2U_24MainJson.ITR.ITR2.PartB_ATI.TaxDue10_11).ToString();
				// TAX PAYMENTS
				intCnt = 0;
				if (!Information.IsNothing(objITR2U_24MainJson.ITR.ITR2.PartB_ATI.ScheduleIT1))
				{
					if (!Information.IsNothing(objITR2U_24MainJson.ITR.ITR2.PartB_ATI.ScheduleIT1.TaxPayment1))
					{
						if (!Information.IsNothing(objITR2U_24MainJson.ITR.ITR2.PartB_ATI.ScheduleIT1.TaxPayment1.TaxPayments))
						{
							foreach (var l in objITR2U_24MainJson.ITR.ITR2.PartB_ATI.ScheduleIT1.TaxPayment1.TaxPayments)
							{
								// Growth here is keyed to NonEmptyRowCount, not RowCount. A sheet
								// with 5 rows but only 1 holding data gets a row appended as soon
								// as intCnt reaches 0, even though blank rows exist.
								if (intCnt >= sprITRUTxPayment_Sheet1.NonEmptyRowCount - 1)
								{
									FarPoint.Win.Spread.SheetView withBlock2 = sprITRUTxPayment_Sheet1;
									withBlock2.RowCount = withBlock2.RowCount + 1;
								}
								sprITRUTxPayment_Sheet1.Cells[intCnt, 0].Text = l.BSRCode;
								// A deposit date that IsDate rejects is not written, so that cell
								// keeps whatever text it held before.
								if (Information.IsDate(l.DateDep))
								{
									sprITRUTxPayment_Sheet1.Cells[intCnt, 1].Text = Strings.Format(Conversions.ToDate(l.DateDep), "dd/MM/yyyy");
								}
								sprITRUTxPayment_Sheet1.Cells[intCnt, 2].Value = l.SrlNoOfChaln;
								// The amount is stored as cell text, not as a numeric value.
								sprITRUTxPayment_Sheet1.Cells[intCnt, 3].Text = Conversions.ToString(l.Amt);
								intCnt = intCnt + 1;
							}
						}
					}
				}
				// Called with null sender and args after the loop, so the handler must not depend
				// on its arguments. It then reflects all imported payment rows at once.
				sprITRUTxPayment_Change(null, null);
				intCnt = 0;
				if (!Information.IsNothing(objITR2U_24MainJson.ITR.ITR2.PartB_ATI.ScheduleIT2))
				{
					if (!Information.IsNothing(objITR2U_24MainJson.ITR.ITR2.PartB_ATI.ScheduleIT2.TaxPayment2))
					{
						if (!Information.IsNothing(objITR2U_24MainJson.ITR.ITR2.PartB_ATI.ScheduleIT2.TaxPayment2.TaxPayments))
						{
							foreach (var l in objITR2U_24MainJson.ITR.ITR2.PartB_ATI.ScheduleIT2.TaxPayment2.TaxPayments)
							{
								// Same growth rule as the first payment grid, based on rows that
								// hold data.
								if (intCnt >= sprITRUTxPayment2_Sheet1.NonEmptyRowCount - 1)
								{
									FarPoint.Win.Spread.SheetView withBlock3 = sprITRUTxPayment2_Sheet1;
									withBlock3.RowCount = withBlock3.RowCount + 1;
								}
								sprITRUTxPayment2_Sheet1.Cells[intCnt, 0].Text = l.BSRCode;
								if (Information.IsDate(l.DateDep))
								{
									sprITRUTxPayment2_Sheet1.Cells[intCnt, 1].Text = Strings.Format(Conversions.ToDate(l.DateDep), "dd/MM/yyyy");
								}
								sprITRUTxPayment2_Sheet1.Cells[intCnt, 2].Value = l.SrlNoOfChaln;
								sprITRUTxPayment2_Sheet1.Cells[intCnt, 3].Text = Conversions.ToString(l.Amt);
								intCnt = intCnt + 1;
							}
						}
					}
				}
				// Runs the second payment grid's handler once after filling, again with null
				// arguments.
				sprITRUTxPayment2_Change(null, null);
				// Section 89 relief is read only when Part B-ATI exists; otherwise the text box
				// keeps its earlier value.
				txtITRURelifamt.Text = Conversion.Val(objITR2U_24MainJson.ITR.ITR2.PartB_ATI.ReleifUS89).ToString();
			}
			// The fallbacks run whether or not the 139(8A) section existed, filling only fields
			// the import left empty.
			if (Operators.CompareString(mskITRUpan.Text, "", false) == 0)
			{
				mskITRUpan.Text = txtPAN.Text;
			}
			if (Operators.CompareString(txtITRUAssesseeName.Text, "", false) == 0)
			{
				// Each part is trimmed and the parts are joined with single spaces, then the outer
				// Trim removes only the ends. For first "A", middle "" and last "B" the result is
				// "A  B" with two inner spaces.
				txtITRUAssesseeName.Text = Strings.Trim(Strings.Trim(txtFirstName.Text) + " " + Strings.Trim(txtMiddleName.Text) + " " + Strings.Trim(txtLastName.Text));
			}
			if (Operators.CompareString(txtITRUAdhaarNo.Text, "", false) == 0)
			{
				// The Aadhaar number is copied from the main form only when the import gave none.
				txtITRUAdhaarNo.Text = txtAadharNo.Text;
			}
		}
	}
}
