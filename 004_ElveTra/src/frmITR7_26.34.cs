/*
 * Copies entries from this form's spreadsheet sheets, text boxes and a data table into the
 * ITR7Json object passed by reference, one schedule section at a time. GenerateSchedule_LA_ET_VC
 * builds SchedulePP from sprSchLA_Sheet1 when the Section 13A option is selected and certain rows
 * hold entries, and ScheduleET from sprSchET_Sheet1 when the Section 13B option is selected. It
 * then always builds ScheduleVC from text boxes. GenerateSchedule_AI_ER_EC always builds
 * ScheduleAI, adding one entry per row of dtAI_OthInc. Amounts pass through Conversion.Val, so
 * text that doesn't start with a number becomes 0, and dates are written as yyyy-MM-dd only when
 * IsDate accepts them.
 */
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Collections.Generic;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using BriteRex.API21;

namespace ElveTra
{
	public partial class frmITR7_26 : global::System.Windows.Forms.Form
	{
		/// <summary>
		/// Each section is filled only when its condition holds, so a section that is skipped keeps
		/// whatever the passed object already held; the object itself can be replaced field by
		/// field because it comes in by reference.
		/// </summary>
		private void GenerateSchedule_LA_ET_VC(ref ITR7_26MainJson.ITR7Json ITR7)
		{
			// Since | binds tighter than &&, this means the 13A option is selected AND at least
			// one of rows 0, 3, 4, 14, 16 or 17 in column 2 has text. For example, with 13A
			// selected and only row 16 filled, SchedulePP is still built. Every | operand is
			// evaluated; none short-circuits.
			if (Operators.CompareString(cboSecExemptionClaimed.Text, "13A:Section 13A", false) == 0 && Operators.CompareString(sprSchLA_Sheet1.Cells[0, 2].Text, "", false) != 0 | Operators.CompareString(sprSchLA_Sheet1.Cells[3, 2].Text, "", false) != 0 | Operators.CompareString(sprSchLA_Sheet1.Cells[4, 2].Text, "", false) != 0 | Operators.CompareString(sprSchLA_Sheet1.Cells[14, 2].Text, "", false) != 0 | Operators.CompareString(sprSchLA_Sheet1.Cells[16, 2].Text, "", false) != 0 | Operators.CompareString(sprSchLA_Sheet1.Cells[17, 2].Text, "", false) != 0)
			{
				// A fresh SchedulePP replaces any earlier one, so fields not set below stay at
				// their defaults.
				ITR7.SchedulePP = new ITR7_26MainJson.ITR7Json.SchedulePPJson();
				ITR7.SchedulePP.RegisterUS29A = Conversions.ToString(sprSchLA_Sheet1.Cells[0, 2].Value);
				ITR7.SchedulePP.RegisterNum = sprSchLA_Sheet1.Cells[1, 2].Text;
				// An empty or unparseable date cell leaves DateRegisterUS29A unset instead of
				// throwing from ToDate.
				if (Information.IsDate(sprSchLA_Sheet1.Cells[2, 2].Text))
					ITR7.SchedulePP.DateRegisterUS29A = Strings.Format(Conversions.ToDate(sprSchLA_Sheet1.Cells[2, 2].Text), "yyyy-MM-dd");
				// The cell's Text is tested against "Yes", but the stored Value is what gets
				// written, so the two can differ.
				if (Operators.CompareString(sprSchLA_Sheet1.Cells[25, 2].Text, "Yes", false) == 0)
					ITR7.SchedulePP.RecognizedByECI = Conversions.ToString(sprSchLA_Sheet1.Cells[25, 2].Value);
				if (Information.IsDate(sprSchLA_Sheet1.Cells[26, 2].Text))
					ITR7.SchedulePP.DateOfRecognition = Strings.Format(Conversions.ToDate(sprSchLA_Sheet1.Cells[26, 2].Text), "yyyy-MM-dd");
				// Book-keeping and audit fields are written only when row 3 reads "Yes"; otherwise
				// BooksOfAccMaintained and AccountsAudited stay unset, even if row 4 has an entry.
				if (Operators.CompareString(sprSchLA_Sheet1.Cells[3, 2].Text, "Yes", false) == 0)
				{
					ITR7.SchedulePP.BooksOfAccMaintained = Conversions.ToString(sprSchLA_Sheet1.Cells[3, 2].Value);
					ITR7.SchedulePP.AccountsAudited = Conversions.ToString(sprSchLA_Sheet1.Cells[4, 2].Value);
					// This test uses the row-4 cell Value "Y", not its displayed Text, so the
					// audit block depends on the stored value.
					if (Operators.ConditionalCompareObjectEqual(sprSchLA_Sheet1.Cells[4, 2].Value, "Y", false))
					{
						ITR7.SchedulePP.AuditDetailsSchPP = new ITR7_26MainJson.ITR7Json.SchedulePPJson.AuditDetailsSchPPJson();
						if (Information.IsDate(sprSchLA_Sheet1.Cells[2, 2].Text))
							ITR7.SchedulePP.AuditDetailsSchPP.DateOfAudit = Strings.Format(Conversions.ToDate(sprSchLA_Sheet1.Cells[2, 2].Text), "yyyy-MM-dd");
						// Auditor fields in rows 7 to 12 are copied as raw text, with no trimming
						// or checks.
						ITR7.SchedulePP.AuditDetailsSchPP.AuditorName = sprSchLA_Sheet1.Cells[7, 2].Text;
						ITR7.SchedulePP.AuditDetailsSchPP.AuditorMemNo = sprSchLA_Sheet1.Cells[8, 2].Text;
						ITR7.SchedulePP.AuditDetailsSchPP.AudFrmName = sprSchLA_Sheet1.Cells[9, 2].Text;
						ITR7.SchedulePP.AuditDetailsSchPP.AudFrmRegNo = sprSchLA_Sheet1.Cells[10, 2].Text;
						ITR7.SchedulePP.AuditDetailsSchPP.AudFrmPAN = sprSchLA_Sheet1.Cells[11, 2].Text;
						ITR7.SchedulePP.AuditDetailsSchPP.AudFrmAadhaar = sprSchLA_Sheet1.Cells[12, 2].Text;
						// AuditDate comes from row 13 and is skipped when that cell is not a valid
						// date.
						if (Information.IsDate(sprSchLA_Sheet1.Cells[13, 2].Text))
							ITR7.SchedulePP.AuditDetailsSchPP.AuditDate = Strings.Format(Conversions.ToDate(sprSchLA_Sheet1.Cells[13, 2].Text), "yyyy-MM-dd");
					}
				}
				// The submission date in row 15 is read only when row 14 has an entry, so a date
				// without a report is dropped.
				if (Operators.CompareString(sprSchLA_Sheet1.Cells[14, 2].Text, "", false) != 0)
				{
					ITR7.SchedulePP.ReportUs29 = Conversions.ToString(sprSchLA_Sheet1.Cells[14, 2].Value);
					if (Information.IsDate(sprSchLA_Sheet1.Cells[15, 2].Text))
						ITR7.SchedulePP.SubmissionDate = Strings.Format(Conversions.ToDate(sprSchLA_Sheet1.Cells[15, 2].Text), "yyyy-MM-dd");
				}
				// Row 17 is read only alongside row 16, so a value in row 17 with row 16 empty is
				// not written.
				if (Operators.CompareString(sprSchLA_Sheet1.Cells[16, 2].Text, "", false) != 0)
				{
					ITR7.SchedulePP.VoluntaryContribution = Conversions.ToString(sprSchLA_Sheet1.Cells[16, 2].Value);
					ITR7.SchedulePP.VoluntaryContributionElecBond = Conversions.ToString(sprSchLA_Sheet1.Cells[17, 2].Value);
				}
				// DonExceElectoralBond is optional and is written only when row 18 has text.
				if (Operators.CompareString(sprSchLA_Sheet1.Cells[18, 2].Text, "", false) != 0)
					ITR7.SchedulePP.DonExceElectoralBond = Conversions.ToString(sprSchLA_Sheet1.Cells[18, 2].Value);
				// Val takes the leading number, Math.Round rounds halves to even (2.5 gives 2, 3.5
				// gives 4), and the checked cast throws OverflowException if the result is outside
				// the long range. The same pattern applies to rows 20 to 23.
				ITR7.SchedulePP.TotVCReceived = checked((long)Math.Round(global::Microsoft.VisualBasic.Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchLA_Sheet1.Cells[19, 2].Value))));
				ITR7.SchedulePP.AggregateVCUpto20000 = checked((long)Math.Round(global::Microsoft.VisualBasic.Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchLA_Sheet1.Cells[20, 2].Value))));
				ITR7.SchedulePP.AggregateVC2000Cash = checked((long)Math.Round(global::Microsoft.VisualBasic.Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchLA_Sheet1.Cells[21, 2].Value))));
				ITR7.SchedulePP.AggregateVC2000OtherThanCash = checked((long)Math.Round(global::Microsoft.VisualBasic.Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchLA_Sheet1.Cells[22, 2].Value))));
				ITR7.SchedulePP.AggregateVCMoreThan20000 = checked((long)Math.Round(global::Microsoft.VisualBasic.Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchLA_Sheet1.Cells[23, 2].Value))));
			}
			// The same precedence applies: the 13B option AND any of rows 0, 1, 2, 3 or 9 having
			// text, or rows 9, 12 or 13 parsing to more than 0.
			if (Operators.CompareString(cboSecExemptionClaimed.Text, "13B:Section 13B", false) == 0 && Operators.CompareString(sprSchET_Sheet1.Cells[9, 2].Text, "", false) != 0 | Operators.CompareString(sprSchET_Sheet1.Cells[3, 2].Text, "", false) != 0 | Operators.CompareString(sprSchET_Sheet1.Cells[2, 2].Text, "", false) != 0 | Operators.CompareString(sprSchET_Sheet1.Cells[0, 2].Text, "", false) != 0 | Operators.CompareString(sprSchET_Sheet1.Cells[1, 2].Text, "", false) != 0 | global::Microsoft.VisualBasic.Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchET_Sheet1.Cells[9, 2].Value)) > 0d | global::Microsoft.VisualBasic.Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchET_Sheet1.Cells[12, 2].Value)) > 0d | global::Microsoft.VisualBasic.Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchET_Sheet1.Cells[13, 2].Value)) > 0d)
			{
				ITR7.ScheduleET = new ITR7_26MainJson.ITR7Json.ScheduleETJson();
				// Each flag here becomes "Y" only for the exact text "Yes". Anything else,
				// including an empty cell, gives "N", so unlike SchedulePP these flags are always
				// set.
				if (Operators.CompareString(sprSchET_Sheet1.Cells[0, 2].Text, "Yes", false) == 0)
					ITR7.ScheduleET.BooksOfAccMaintained = "Y";
				else
					ITR7.ScheduleET.BooksOfAccMaintained = "N";
				if (Operators.CompareString(sprSchET_Sheet1.Cells[1, 2].Text, "Yes", false) == 0)
					ITR7.ScheduleET.VoluntaryContribution = "Y";
				else
					ITR7.ScheduleET.VoluntaryContribution = "N";
				if (Operators.CompareString(sprSchET_Sheet1.Cells[2, 2].Text, "Yes", false) == 0)
					ITR7.ScheduleET.RecordsMaintainedWithPAN = "Y";
				else
					ITR7.ScheduleET.RecordsMaintainedWithPAN = "N";
				// AuditReportDate is written only when the accounts are audited and row 4 holds a
				// valid date; a "No" answer leaves any date in row 4 ignored.
				if (Operators.CompareString(sprSchET_Sheet1.Cells[3, 2].Text, "Yes", false) == 0)
				{
					ITR7.ScheduleET.AccountsAudited = "Y";
					if (Information.IsDate(sprSchET_Sheet1.Cells[4, 2].Text))
						ITR7.ScheduleET.AuditReportDate = Conversions.ToDate(sprSchET_Sheet1.Cells[4, 2].Text).ToString("yyyy-MM-dd");
				}
				else
				{
					ITR7.ScheduleET.AccountsAudited = "N";
				}
				if (Operators.CompareString(sprSchET_Sheet1.Cells[5, 2].Text, "Yes", false) == 0)
					ITR7.ScheduleET.ReportAsPerRule17CA = "Y";
				else
					ITR7.ScheduleET.ReportAsPerRule17CA = "N";
				// Rows 7 to 14 each go through Val, then a string, then Conversions.ToLong, so a
				// blank or non-numeric cell becomes 0. Totals such as Total and ClosingBalance are
				// read from their own rows, not computed here.
				ITR7.ScheduleET.VoluntaryContributionDtls = new ITR7_26MainJson.ITR7Json.ScheduleETJson.VoluntaryContributionDtlsJson();
				ITR7.ScheduleET.VoluntaryContributionDtls.OpeningBalance = Conversions.ToLong(Conversions.ToString(global::Microsoft.VisualBasic.Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchET_Sheet1.Cells[7, 2].Value))));
				ITR7.ScheduleET.VoluntaryContributionDtls.VoluntaryContributionDuringYr = Conversions.ToLong(Conversions.ToString(global::Microsoft.VisualBasic.Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchET_Sheet1.Cells[8, 2].Value))));
				ITR7.ScheduleET.VoluntaryContributionDtls.TotalAfterVoluntaryContribution = Conversions.ToLong(Conversions.ToString(global::Microsoft.VisualBasic.Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchET_Sheet1.Cells[9, 2].Value))));
				ITR7.ScheduleET.VoluntaryContributionDtls.AmtDistToPoliticalParties = Conversions.ToLong(Conversions.ToString(global::Microsoft.VisualBasic.Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchET_Sheet1.Cells[10, 2].Value))));
				ITR7.ScheduleET.VoluntaryContributionDtls.AmtSpentOnManagingAffairs = Conversions.ToLong(Conversions.ToString(global::Microsoft.VisualBasic.Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchET_Sheet1.Cells[11, 2].Value))));
				ITR7.ScheduleET.VoluntaryContributionDtls.Total = Conversions.ToLong(Conversions.ToString(global::Microsoft.VisualBasic.Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchET_Sheet1.Cells[12, 2].Value))));
				ITR7.ScheduleET.VoluntaryContributionDtls.TotAmtExeUndSec13B = Conversions.ToLong(Conversions.ToString(global::Microsoft.VisualBasic.Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchET_Sheet1.Cells[13, 2].Value))));
				ITR7.ScheduleET.VoluntaryContributionDtls.ClosingBalance = Conversions.ToLong(Conversions.ToString(global::Microsoft.VisualBasic.Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchET_Sheet1.Cells[14, 2].Value))));
			}
			// ScheduleVC is built on every call, whatever section option is selected, and replaces
			// any earlier ScheduleVC.
			ITR7.ScheduleVC = new ITR7_26MainJson.ITR7Json.ScheduleVCJson();
			ITR7.ScheduleVC.Local = new ITR7_26MainJson.ITR7Json.ScheduleVCJson.LocalJson();
			ITR7.ScheduleVC.Local.CorpusFundDonation = Conversions.ToLong(Conversions.ToString(global::Microsoft.VisualBasic.Conversion.Val(txtCorpusFundDonation.Text)));
			// These two amounts use a checked rounded cast rather than the string route used by
			// their neighbours; for ordinary whole amounts both give the same number.
			ITR7.ScheduleVC.Local.CorpusFundDonationUS80G2b = checked((long)Math.Round(global::Microsoft.VisualBasic.Conversion.Val(txtCorpusFundDonationUS80G2b.Text)));
			ITR7.ScheduleVC.Local.CorpusFundDonationOther80G2b = checked((long)Math.Round(global::Microsoft.VisualBasic.Conversion.Val(txtCorpusFundDonationOther80G2b.Text)));
			ITR7.ScheduleVC.Local.GrantsReceivedFormGovt = Conversions.ToLong(Conversions.ToString(global::Microsoft.VisualBasic.Conversion.Val(txtGrantsReceivedFormGovt.Text)));
			ITR7.ScheduleVC.Local.GrantsReceivedFromCompanie = Conversions.ToLong(Conversions.ToString(global::Microsoft.VisualBasic.Conversion.Val(txtGrantsReceivedFromCompanie.Text)));
			ITR7.ScheduleVC.Local.OtherSpecificGrants = Conversions.ToLong(Conversions.ToString(global::Microsoft.VisualBasic.Conversion.Val(txtSpecificGrants.Text)));
			ITR7.ScheduleVC.Local.OtherDonation = Conversions.ToLong(Conversions.ToString(global::Microsoft.VisualBasic.Conversion.Val(txtOtherDonation.Text)));
			// TotalOtherThanCorpusFund and VoluntaryContribution are taken as typed in their
			// boxes, not summed from the fields above, so they can disagree with their parts.
			ITR7.ScheduleVC.Local.TotalOtherThanCorpusFund = Conversions.ToLong(Conversions.ToString(global::Microsoft.VisualBasic.Conversion.Val(txtOthCurpusTotal.Text)));
			ITR7.ScheduleVC.Local.VoluntaryContribution = Conversions.ToLong(Conversions.ToString(global::Microsoft.VisualBasic.Conversion.Val(txtVoluntaryContriFund.Text)));
			ITR7.ScheduleVC.Foreign = new ITR7_26MainJson.ITR7Json.ScheduleVCJson.ForeignJson();
			ITR7.ScheduleVC.Foreign.CorpusFundDonation = Conversions.ToLong(Conversions.ToString(global::Microsoft.VisualBasic.Conversion.Val(txtFCorpusFundDonation.Text)));
			ITR7.ScheduleVC.Foreign.CorpusFundDonationUS80G2b = Conversions.ToLong(Conversions.ToString(global::Microsoft.VisualBasic.Conversion.Val(txtFCorpusFundDonationUS80G2b.Text)));
			ITR7.ScheduleVC.Foreign.CorpusFundDonationOther80G2b = Conversions.ToLong(Conversions.ToString(global::Microsoft.VisualBasic.Conversion.Val(txtFCorpusFundDonationOther80G2b.Text)));
			ITR7.ScheduleVC.Foreign.OtherThanCorpusFund = Conversions.ToLong(Conversions.ToString(global::Microsoft.VisualBasic.Conversion.Val(txtFOtherThanCorpusFund.Text)));
			ITR7.ScheduleVC.Foreign.ForeignContribution = Conversions.ToLong(Conversions.ToString(global::Microsoft.VisualBasic.Conversion.Val(txtForeignContriFund.Text)));
			// The purpose is copied as raw text, untrimmed, while every other Foreign field is
			// numeric.
			ITR7.ScheduleVC.Foreign.PurposeOfContribution = txtPurposeOfContribution.Text;
			// TotalContribution is read from its own box, not added up from the Local and Foreign
			// amounts.
			ITR7.ScheduleVC.TotalContribution = Conversions.ToLong(Conversions.ToString(global::Microsoft.VisualBasic.Conversion.Val(txtTotalContriFund.Text)));
			// The four anonymous-donation figures are read separately from their boxes, so any
			// relation between them is not enforced here.
			ITR7.ScheduleVC.AnonymousDonations = new ITR7_26MainJson.ITR7Json.ScheduleVCJson.AnonymousDonationsJson();
			ITR7.ScheduleVC.AnonymousDonations.AggregateAnonymousDonations = Conversions.ToLong(Conversions.ToString(global::Microsoft.VisualBasic.Conversion.Val(txtAnonymousAggregateInc.Text)));
			ITR7.ScheduleVC.AnonymousDonations.TotalDonationsReceived = Conversions.ToLong(Conversions.ToString(global::Microsoft.VisualBasic.Conversion.Val(txtDonationRcvd.Text)));
			ITR7.ScheduleVC.AnonymousDonations.AnonymousDonations115BBC = Conversions.ToLong(Conversions.ToString(global::Microsoft.VisualBasic.Conversion.Val(txtDonationChargable.Text)));
			ITR7.ScheduleVC.AnonymousDonations.AnonymousDonationsOthr115BBC = Conversions.ToLong(Conversions.ToString(global::Microsoft.VisualBasic.Conversion.Val(txtDonationOther.Text)));
		}
		/// <summary>
		/// Fixed income amounts come from text boxes, using Val and a checked rounded cast that
		/// throws OverflowException for results beyond the long range. Other income lines come from
		/// dtAI_OthInc.
		/// </summary>
		private void GenerateSchedule_AI_ER_EC(ref ITR7_26MainJson.ITR7Json ITR7)
		{
			ITR7.ScheduleAI = new ITR7_26MainJson.ITR7Json.ScheduleAIJson();
			ITR7.ScheduleAI.RecptMainObj = checked((long)Math.Round(global::Microsoft.VisualBasic.Conversion.Val(txtSchAIMainObject.Text)));
			ITR7.ScheduleAI.RecptsIncidentalObj = checked((long)Math.Round(global::Microsoft.VisualBasic.Conversion.Val(txtSchAIIncidental.Text)));
			ITR7.ScheduleAI.Rent = checked((long)Math.Round(global::Microsoft.VisualBasic.Conversion.Val(txtSchAIRent.Text)));
			ITR7.ScheduleAI.Commission = checked((long)Math.Round(global::Microsoft.VisualBasic.Conversion.Val(txtSchAICommission.Text)));
			ITR7.ScheduleAI.DividendIncome = checked((long)Math.Round(global::Microsoft.VisualBasic.Conversion.Val(txtSchAIDivident.Text)));
			ITR7.ScheduleAI.InterestIncome = checked((long)Math.Round(global::Microsoft.VisualBasic.Conversion.Val(txtSchAIInterest.Text)));
			ITR7.ScheduleAI.AgricultureIncome = checked((long)Math.Round(global::Microsoft.VisualBasic.Conversion.Val(txtSchAIAgri.Text)));
			ITR7.ScheduleAI.NetConsdrnTrnsfrCapAsst = checked((long)Math.Round(global::Microsoft.VisualBasic.Conversion.Val(txtSchAINetConsdrnTrnsfrCapAsst.Text)));
			// OthersInc is created only when the table has rows, so an empty table leaves it as
			// the new ScheduleAI left it.
			if (dtAI_OthInc.Rows.Count > 0)
			{
				ITR7.ScheduleAI.OthersInc = new ITR7_26MainJson.ITR7Json.ScheduleAIJson.OthersIncJson();
				ITR7.ScheduleAI.OthersInc.OthersIncDtls = new List<ITR7_26MainJson.ITR7Json.ScheduleAIJson.OthersIncJson.OthersIncDtlsJson>();
				// i is a member of the form, not a local, so this loop overwrites whatever value
				// it held before.
				i = 0;
				int loopTo = dtAI_OthInc.Rows.Count - 1;
				while (i <= loopTo)
				{
					var OthersIncDtlsObj = new ITR7_26MainJson.ITR7Json.ScheduleAIJson.OthersIncJson.OthersIncDtlsJson();
					// Col1 is trimmed text and Col2 goes through Val, so a row with a non-numeric
					// amount is added with OthAmount 0 rather than skipped.
					OthersIncDtlsObj.OthNatOfInc = Strings.Trim( dtAI_OthInc.Rows[i]["Col1"].ToString() );
					OthersIncDtlsObj.OthAmount = checked((long)Math.Round(global::Microsoft.VisualBasic.Conversion.Val(dtAI_OthInc.Rows[i]["Col2"].ToString())));
					ITR7.ScheduleAI.OthersInc.OthersIncDtls.Add(OthersIncDtlsObj);
					i++;
				}
			}
			// TotalofOtherIncomes is read from txtSchAIOthers, not summed from the OthersIncDtls
			// rows just built, and TotalofAggregateIncomes likewise comes straight from
			// txtSchAITotal.
			ITR7.ScheduleAI.TotalofOtherIncomes = checked((long)Math.Round(global::Microsoft.VisualBasic.Conversion.Val(txtSchAIOthers.Text)));
			ITR7.ScheduleAI.PassThroughIncome = checked((long)Math.Round(global::Microsoft.VisualBasic.Conversion.Val(txtPassThroughIncome.Text)));
			ITR7.ScheduleAI.TotalofAggregateIncomes = checked((long)Math.Round(global::Microsoft.VisualBasic.Conversion.Val(txtSchAITotal.Text)));
		}
	}
}
