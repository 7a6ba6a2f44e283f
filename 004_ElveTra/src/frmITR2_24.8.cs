/*
 * Copies the Chapter VI-A deduction figures from this form's text boxes and combo boxes into the
 * ITR2 object passed in by reference. It fills two parallel sets of fields: the claimed amounts
 * from the "Amt" boxes, and the allowable amounts from the "Allowable" boxes, each ending with a
 * total. It then fills the Schedule80D health-insurance breakdown, but only when the new-regime
 * combo reads exactly "No". The totals and allowable figures are read as they already stand in the
 * boxes; nothing here computes or cross-checks them. Each call replaces ScheduleVIA with a new
 * object, so values set by an earlier call do not carry over.
 */
using System;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;
using static BriteRex.API21.ITR2_24MainJson.ITRJson;

namespace ElveTra
{

	public partial class frmITR2_24 : Form
	{
		/// <summary>
		/// Reads only the current UI state and writes the results through the ref parameter. Every
		/// numeric field goes through Conversion.Val, Math.Round and a checked cast to long. Text
		/// that cannot be parsed therefore becomes 0, not an error. A value too large for a long
		/// throws OverflowException, which leaves ScheduleVIA only partly filled.
		/// </summary>
		private void GenerateScheduleVIA(ref ITR2Json ITR2)
		{
			// ScheduleVIA and its claimed-amount part are both created new here. Any section whose
			// box is not positive keeps the default value of the new object.
			ITR2.ScheduleVIA = new ScheduleVIAJson();
			ITR2.ScheduleVIA.UsrDeductUndChapVIA = new ScheduleVIAJson.UsrDeductUndChapVIAJson();
			// Conversion.Val reads the leading number and ignores the rest: "15000abc" gives
			// 15000, "" gives 0, and "1,50,000" stops at the first comma and gives 1. Only a
			// strictly positive result is written, so zero and negative entries leave Section80C
			// unset.
			if (Conversion.Val(txt80CAmt.Text) > 0.0)
			{
				// Math.Round uses banker's rounding by default: 2.5 becomes 2 and 3.5 becomes 4.
				// The checked cast then throws if the result is outside the long range.
				ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80C = checked((long)Math.Round(Conversion.Val(txt80CAmt.Text)));
			}

			if (Conversion.Val(txt80CCCAmt.Text) > 0.0)
			{
				ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80CCC = checked((long)Math.Round(Conversion.Val(txt80CCCAmt.Text)));
			}

			if (Conversion.Val(txt80CCD1EmployeeAmt.Text) > 0.0)
			{
				ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80CCDEmployeeOrSE = checked((long)Math.Round(Conversion.Val(txt80CCD1EmployeeAmt.Text)));
			}

			if (Conversion.Val(txt80CCD1BAmt.Text) > 0.0)
			{
				ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80CCD1B = checked((long)Math.Round(Conversion.Val(txt80CCD1BAmt.Text)));
			}

			if (Conversion.Val(txt80CCD2EmployerAmt.Text) > 0.0)
			{
				ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80CCDEmployer = checked((long)Math.Round(Conversion.Val(txt80CCD2EmployerAmt.Text)));
			}

			if (Conversion.Val(txt80DAmt.Text) > 0.0)
			{
				ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80D = checked((long)Math.Round(Conversion.Val(txt80DAmt.Text)));
			}

			if (Conversion.Val(txt80DDAmt.Text) > 0.0)
			{
				ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80DD = checked((long)Math.Round(Conversion.Val(txt80DDAmt.Text)));
			}

			// Both conditions need SelectedIndex to be at least 1. So no selection (-1) and the
			// first entry (0) both leave the 80DDB user type unset.
			if (Conversion.Val((object)cbo80DDBType.SelectedIndex) > 0.0 && cbo80DDBType.SelectedIndex > 0)
			{
				// The value stored is the combo index written as text, not the visible item text.
				// For example, index 2 is stored as "2".
				ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80DDBUsrType = Conversions.ToString(Conversion.Val((object)cbo80DDBType.SelectedIndex));
			}

			if (Conversion.Val(txt80DDBAmt.Text) > 0.0)
			{
				ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80DDB = checked((long)Math.Round(Conversion.Val(txt80DDBAmt.Text)));
			}

			if (Conversion.Val(txt80EAmt.Text) > 0.0)
			{
				ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80E = checked((long)Math.Round(Conversion.Val(txt80EAmt.Text)));
			}

			if (Conversion.Val(txt80EEAmt.Text) > 0.0)
			{
				ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80EE = checked((long)Math.Round(Conversion.Val(txt80EEAmt.Text)));
			}

			if (Conversion.Val(txt80EEAAmt.Text) > 0.0)
			{
				ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80EEA = checked((long)Math.Round(Conversion.Val(txt80EEAAmt.Text)));
			}

			if (Conversion.Val(txt80EEBAmt.Text) > 0.0)
			{
				ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80EEB = checked((long)Math.Round(Conversion.Val(txt80EEBAmt.Text)));
			}

			if (Conversion.Val(txt80GAmt.Text) > 0.0)
			{
				ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80G = checked((long)Math.Round(Conversion.Val(txt80GAmt.Text)));
			}

			if (Conversion.Val(txt80GGAmt.Text) > 0.0)
			{
				ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80GG = checked((long)Math.Round(Conversion.Val(txt80GGAmt.Text)));
			}

			if (Conversion.Val(txt80GGAAmt.Text) > 0.0)
			{
				ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80GGA = checked((long)Math.Round(Conversion.Val(txt80GGAAmt.Text)));
			}

			if (Conversion.Val(txt80GGCAmt.Text) > 0.0)
			{
				ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80GGC = checked((long)Math.Round(Conversion.Val(txt80GGCAmt.Text)));
			}

			if (Conversion.Val(txt80UAmt.Text) > 0.0)
			{
				ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80U = checked((long)Math.Round(Conversion.Val(txt80UAmt.Text)));
			}

			if (Conversion.Val(txt80RRBAmt.Text) > 0.0)
			{
				ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80RRB = checked((long)Math.Round(Conversion.Val(txt80RRBAmt.Text)));
			}

			if (Conversion.Val(txt80QQBAmt.Text) > 0.0)
			{
				ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80QQB = checked((long)Math.Round(Conversion.Val(txt80QQBAmt.Text)));
			}

			if (Conversion.Val(txt80TTAAmt.Text) > 0.0)
			{
				ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80TTA = checked((long)Math.Round(Conversion.Val(txt80TTAAmt.Text)));
			}

			if (Conversion.Val(txt80TTBAmt.Text) > 0.0)
			{
				ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80TTB = checked((long)Math.Round(Conversion.Val(txt80TTBAmt.Text)));
			}

			if (Conversion.Val(txt80CCHAmt.Text) > 0.0)
			{
				ITR2.ScheduleVIA.UsrDeductUndChapVIA.AnyOthSec80CCH = checked((long)Math.Round(Conversion.Val(txt80CCHAmt.Text)));
			}

			// The claimed total is written every time, even when it is zero or negative, unlike
			// the section fields above. It is taken from txtTotalDeduction as shown and is not the
			// sum of the values set here.
			ITR2.ScheduleVIA.UsrDeductUndChapVIA.TotalChapVIADeductions = checked((long)Math.Round(Conversion.Val(txtTotalDeduction.Text)));
			// The allowable amounts go into a separate object with the same section names. They
			// follow the same rule: a section is set only when its box parses to more than zero.
			ITR2.ScheduleVIA.DeductUndChapVIA = new ScheduleVIAJson.DeductUndChapVIAJson();
			// The allowable boxes are read on their own and are not limited by the matching
			// claimed boxes. A claimed 200000 with an allowable 150000 stores both numbers
			// unchanged.
			if (Conversion.Val(txt80CAllowable.Text) > 0.0)
			{
				ITR2.ScheduleVIA.DeductUndChapVIA.Section80C = checked((long)Math.Round(Conversion.Val(txt80CAllowable.Text)));
			}

			if (Conversion.Val(txt80CCCAllowable.Text) > 0.0)
			{
				ITR2.ScheduleVIA.DeductUndChapVIA.Section80CCC = checked((long)Math.Round(Conversion.Val(txt80CCCAllowable.Text)));
			}

			if (Conversion.Val(txt80CCD1EmployeeAllowable.Text) > 0.0)
			{
				ITR2.ScheduleVIA.DeductUndChapVIA.Section80CCDEmployeeOrSE = checked((long)Math.Round(Conversion.Val(txt80CCD1EmployeeAllowable.Text)));
			}

			if (Conversion.Val(txt80CCD1BAllowable.Text) > 0.0)
			{
				ITR2.ScheduleVIA.DeductUndChapVIA.Section80CCD1B = checked((long)Math.Round(Conversion.Val(txt80CCD1BAllowable.Text)));
			}

			if (Conversion.Val(txt80CCD2EmployerAllowable.Text) > 0.0)
			{
				ITR2.ScheduleVIA.DeductUndChapVIA.Section80CCDEmployer = checked((long)Math.Round(Conversion.Val(txt80CCD2EmployerAllowable.Text)));
			}

			if (Conversion.Val(txt80DAllowable.Text) > 0.0)
			{
				ITR2.ScheduleVIA.DeductUndChapVIA.Section80D = checked((long)Math.Round(Conversion.Val(txt80DAllowable.Text)));
			}

			if (Conversion.Val(txt80DDAllowable.Text) > 0.0)
			{
				ITR2.ScheduleVIA.DeductUndChapVIA.Section80DD = checked((long)Math.Round(Conversion.Val(txt80DDAllowable.Text)));
			}

			if (Conversion.Val(txt80DDBAllowable.Text) > 0.0)
			{
				ITR2.ScheduleVIA.DeductUndChapVIA.Section80DDB = checked((long)Math.Round(Conversion.Val(txt80DDBAllowable.Text)));
			}

			if (Conversion.Val(txt80EAllowable.Text) > 0.0)
			{
				ITR2.ScheduleVIA.DeductUndChapVIA.Section80E = checked((long)Math.Round(Conversion.Val(txt80EAllowable.Text)));
			}

			if (Conversion.Val(txt80EEAllowable.Text) > 0.0)
			{
				ITR2.ScheduleVIA.DeductUndChapVIA.Section80EE = checked((long)Math.Round(Conversion.Val(txt80EEAllowable.Text)));
			}

			if (Conversion.Val(txt80EEAAllowable.Text) > 0.0)
			{
				ITR2.ScheduleVIA.DeductUndChapVIA.Section80EEA = checked((long)Math.Round(Conversion.Val(txt80EEAAllowable.Text)));
			}

			if (Conversion.Val(txt80EEBAllowable.Text) > 0.0)
			{
				ITR2.ScheduleVIA.DeductUndChapVIA.Section80EEB = checked((long)Math.Round(Conversion.Val(txt80EEBAllowable.Text)));
			}

			if (Conversion.Val(txt80GAllowable.Text) > 0.0)
			{
				ITR2.ScheduleVIA.DeductUndChapVIA.Section80G = checked((long)Math.Round(Conversion.Val(txt80GAllowable.Text)));
			}

			if (Conversion.Val(txt80GGAllowable.Text) > 0.0)
			{
				ITR2.ScheduleVIA.DeductUndChapVIA.Section80GG = checked((long)Math.Round(Conversion.Val(txt80GGAllowable.Text)));
			}

			if (Conversion.Val(txt80GGAAllowable.Text) > 0.0)
			{
				ITR2.ScheduleVIA.DeductUndChapVIA.Section80GGA = checked((long)Math.Round(Conversion.Val(txt80GGAAllowable.Text)));
			}

			if (Conversion.Val(txt80GGCAllowable.Text) > 0.0)
			{
				ITR2.ScheduleVIA.DeductUndChapVIA.Section80GGC = checked((long)Math.Round(Conversion.Val(txt80GGCAllowable.Text)));
			}

			if (Conversion.Val(txt80UAllowable.Text) > 0.0)
			{
				ITR2.ScheduleVIA.DeductUndChapVIA.Section80U = checked((long)Math.Round(Conversion.Val(txt80UAllowable.Text)));
			}

			if (Conversion.Val(txt80RRBAllowable.Text) > 0.0)
			{
				ITR2.ScheduleVIA.DeductUndChapVIA.Section80RRB = checked((long)Math.Round(Conversion.Val(txt80RRBAllowable.Text)));
			}

			if (Conversion.Val(txt80QQBAllowable.Text) > 0.0)
			{
				ITR2.ScheduleVIA.DeductUndChapVIA.Section80QQB = checked((long)Math.Round(Conversion.Val(txt80QQBAllowable.Text)));
			}

			if (Conversion.Val(txt80TTAAllowable.Text) > 0.0)
			{
				ITR2.ScheduleVIA.DeductUndChapVIA.Section80TTA = checked((long)Math.Round(Conversion.Val(txt80TTAAllowable.Text)));
			}

			if (Conversion.Val(txt80TTBAllowable.Text) > 0.0)
			{
				ITR2.ScheduleVIA.DeductUndChapVIA.Section80TTB = checked((long)Math.Round(Conversion.Val(txt80TTBAllowable.Text)));
			}

			if (Conversion.Val(txt80CCHAllowable.Text) > 0.0)
			{
				ITR2.ScheduleVIA.DeductUndChapVIA.AnyOthSec80CCH = checked((long)Math.Round(Conversion.Val(txt80CCHAllowable.Text)));
			}

			// As with the claimed total, the allowable total is always written and comes straight
			// from its text box.
			ITR2.ScheduleVIA.DeductUndChapVIA.TotalChapVIADeductions = checked((long)Math.Round(Conversion.Val(txtTotalDeductionAllowable.Text)));
			// The comparison is binary and case-sensitive, so only the exact text "No" builds
			// Schedule80D. "no", an empty box or "Yes" all skip the block, and any Schedule80D
			// already on ITR2 is then left untouched.
			if (Operators.CompareString(cboNewTaxRegime.Text, "No", TextCompare: false) == 0)
			{
				// Schedule80D is rebuilt from scratch only on this branch. Each of its amounts
				// below is assigned whatever its value, so zeros are written too.
				ITR2.Schedule80D = new Schedule80DJson();
				ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth = new Schedule80DJson.Sec80DSelfFamSrCtznHealthJson();
				// The flag maps "Yes" to "Y" and "No" to "N", with the same case-sensitive
				// comparison. Any other text, including an empty combo, falls through to "S".
				if (Operators.CompareString(cboSeniorCitizenFlag.Text, "Yes", TextCompare: false) == 0)
				{
					ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag = "Y";
				}
				else if (Operators.CompareString(cboSeniorCitizenFlag.Text, "No", TextCompare: false) == 0)
				{
					ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag = "N";
				}
				else
				{
					ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag = "S";
				}

				// Unlike the ScheduleVIA sections, these self-and-family amounts have no
				// positivity check. An empty box stores 0 and a negative entry stores a negative
				// value.
				ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.SelfAndFamily = checked((long)Math.Round(Conversion.Val(txtSelfAndFamily.Text)));
				ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.HealthInsPremSlfFam = checked((long)Math.Round(Conversion.Val(txtHealthInsPremSlfFam.Text)));
				ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpSlfFam = checked((long)Math.Round(Conversion.Val(txtPrevHlthChckUpSlfFam.Text)));
				ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.SelfAndFamilySeniorCitizen = checked((long)Math.Round(Conversion.Val(txtSelfAndFamilySeniorCitizen.Text)));
				ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremSlfFamSrCtzn = checked((long)Math.Round(Conversion.Val(txtHlthInsPremSlfFamSrCtzn.Text)));
				ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpSlfFamSrCtzn = checked((long)Math.Round(Conversion.Val(txtPrevHlthChckUpSlfFamSrCtzn.Text)));
				ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.MedicalExpSlfFamSrCtzn = checked((long)Math.Round(Conversion.Val(txtMedicalExpSlfFamSrCtzn.Text)));
				// The parents' flag follows the same mapping as the self flag: "Yes" gives "Y",
				// "No" gives "N", and anything else gives "P".
				if (Operators.CompareString(cboParentsSeniorCitizenFlag.Text, "Yes", TextCompare: false) == 0)
				{
					ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag = "Y";
				}
				else if (Operators.CompareString(cboParentsSeniorCitizenFlag.Text, "No", TextCompare: false) == 0)
				{
					ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag = "N";
				}
				else
				{
					ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag = "P";
				}

				// The parents' amounts are copied the same way as the self-and-family ones, with
				// no positivity check, so 0 or negatives pass through as typed.
				ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.Parents = checked((long)Math.Round(Conversion.Val(txtParents.Text)));
				ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremParents = checked((long)Math.Round(Conversion.Val(txtHlthInsPremParents.Text)));
				ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpParents = checked((long)Math.Round(Conversion.Val(txtPrevHlthChckUpParents.Text)));
				ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizen = checked((long)Math.Round(Conversion.Val(txtParentsSeniorCitizen.Text)));
				ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremParentsSrCtzn = checked((long)Math.Round(Conversion.Val(txtHlthInsPremParentsSrCtzn.Text)));
				ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpParentsSrCtzn = checked((long)Math.Round(Conversion.Val(txtPrevHlthChckUpParentsSrCtzn.Text)));
				ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.MedicalExpParentsSrCtzn = checked((long)Math.Round(Conversion.Val(txtMedicalExpParentsSrCtzn.Text)));
				// The eligible deduction is read from its own text box and stored as it is. It is
				// not derived from the amounts set above.
				ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.EligibleAmountOfDedn = checked((long)Math.Round(Conversion.Val(txtEligibleAmountOfDedn.Text)));
			}
		}
	}
}
