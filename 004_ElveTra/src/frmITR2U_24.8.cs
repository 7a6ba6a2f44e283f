/*
 * Fills the Schedule VI-A and Schedule 80D parts of an ITR2 return object from this form's text
 * boxes and combo boxes. GenerateScheduleVIA rebuilds ScheduleVIA from scratch. It fills the
 * claimed amounts from the ...Amt boxes first, then the allowed amounts from the ...Allowable
 * boxes, converting each with Conversion.Val, rounding it and casting it to long. Each section
 * amount is written only when it is positive, but both totals are always written. Schedule 80D is
 * built only when the new-tax-regime combo reads "No", and its two flag combos are turned into
 * single letters.
 */
using System;
using Microsoft.VisualBasic;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR2U_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Works on the caller's ITR2 variable through the ref parameter and returns nothing. It
        /// reads only control values and does no checks or arithmetic of its own. Call it only
        /// after the form's boxes, including both total boxes, hold their final figures, and from
        /// the thread that owns the form's controls, as WinForms requires.
        /// </summary>
        private void GenerateScheduleVIA(ref ITR2U_24MainJson.ITRJson.ITR2Json ITR2)
        {
            // Assigning a new ScheduleVIA throws away anything an earlier call set on it, so
            // repeated calls never mix old and new section amounts.
            ITR2.ScheduleVIA = new ITR2U_24MainJson.ITRJson.ScheduleVIAJson();
            ITR2.ScheduleVIA.UsrDeductUndChapVIA = new ITR2U_24MainJson.ITRJson.ScheduleVIAJson.UsrDeductUndChapVIAJson();

            // Conversion.Val reads the leading number and returns 0 for empty or non-numeric text,
            // so "1500.5abc" gives 1500.5 and "1,500" gives 1 because the comma ends the number.
            // Math.Round uses banker's rounding by default: 1500.5 becomes 1500 and 1501.5 becomes
            // 1502. The checked cast throws OverflowException rather than wrapping when a value is
            // beyond the long range. Zero or negative input fails the guard, and the field keeps
            // whatever the new object gave it. Every guarded line below follows this same pattern.
            if (Conversion.Val(txt80CAmt.Text) > 0)
                ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80C = checked((long)Math.Round(Conversion.Val(txt80CAmt.Text)));
            if (Conversion.Val(txt80CCCAmt.Text) > 0)
                ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80CCC = checked((long)Math.Round(Conversion.Val(txt80CCCAmt.Text)));
            if (Conversion.Val(txt80CCD1EmployeeAmt.Text) > 0)
                ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80CCDEmployeeOrSE = checked((long)Math.Round(Conversion.Val(txt80CCD1EmployeeAmt.Text)));
            if (Conversion.Val(txt80CCD1BAmt.Text) > 0)
                ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80CCD1B = checked((long)Math.Round(Conversion.Val(txt80CCD1BAmt.Text)));
            if (Conversion.Val(txt80CCD2EmployerAmt.Text) > 0)
                ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80CCDEmployer = checked((long)Math.Round(Conversion.Val(txt80CCD2EmployerAmt.Text)));
            if (Conversion.Val(txt80DAmt.Text) > 0)
                ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80D = checked((long)Math.Round(Conversion.Val(txt80DAmt.Text)));
            if (Conversion.Val(txt80DDAmt.Text) > 0)
                ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80DD = checked((long)Math.Round(Conversion.Val(txt80DDAmt.Text)));
            // Uses the position of the selected item, not its text. Index 0 and -1 (nothing
            // selected) are skipped, and index 2 is stored as the string "2". Val on an int only
            // widens it to double, so both tests pass or fail together. Only this claimed block
            // has a type field; the allowable block below has no counterpart.
            if (Conversion.Val(cbo80DDBType.SelectedIndex) > 0 && cbo80DDBType.SelectedIndex > 0)
                ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80DDBUsrType = Conversion.Val(cbo80DDBType.SelectedIndex).ToString();
            if (Conversion.Val(txt80DDBAmt.Text) > 0)
                ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80DDB = checked((long)Math.Round(Conversion.Val(txt80DDBAmt.Text)));
            if (Conversion.Val(txt80EAmt.Text) > 0)
                ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80E = checked((long)Math.Round(Conversion.Val(txt80EAmt.Text)));
            if (Conversion.Val(txt80EEAmt.Text) > 0)
                ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80EE = checked((long)Math.Round(Conversion.Val(txt80EEAmt.Text)));
            if (Conversion.Val(txt80EEAAmt.Text) > 0)
                ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80EEA = checked((long)Math.Round(Conversion.Val(txt80EEAAmt.Text)));
            if (Conversion.Val(txt80EEBAmt.Text) > 0)
                ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80EEB = checked((long)Math.Round(Conversion.Val(txt80EEBAmt.Text)));
            if (Conversion.Val(txt80GAmt.Text) > 0)
                ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80G = checked((long)Math.Round(Conversion.Val(txt80GAmt.Text)));
            if (Conversion.Val(txt80GGAmt.Text) > 0)
                ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80GG = checked((long)Math.Round(Conversion.Val(txt80GGAmt.Text)));
            if (Conversion.Val(txt80GGAAmt.Text) > 0)
                ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80GGA = checked((long)Math.Round(Conversion.Val(txt80GGAAmt.Text)));
            if (Conversion.Val(txt80GGCAmt.Text) > 0)
                ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80GGC = checked((long)Math.Round(Conversion.Val(txt80GGCAmt.Text)));
            if (Conversion.Val(txt80UAmt.Text) > 0)
                ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80U = checked((long)Math.Round(Conversion.Val(txt80UAmt.Text)));
            if (Conversion.Val(txt80RRBAmt.Text) > 0)
                ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80RRB = checked((long)Math.Round(Conversion.Val(txt80RRBAmt.Text)));
            if (Conversion.Val(txt80QQBAmt.Text) > 0)
                ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80QQB = checked((long)Math.Round(Conversion.Val(txt80QQBAmt.Text)));
            if (Conversion.Val(txt80TTAAmt.Text) > 0)
                ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80TTA = checked((long)Math.Round(Conversion.Val(txt80TTAAmt.Text)));
            if (Conversion.Val(txt80TTBAmt.Text) > 0)
                ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80TTB = checked((long)Math.Round(Conversion.Val(txt80TTBAmt.Text)));
            // The 80CCH amount goes to AnyOthSec80CCH, whose name breaks the SectionXX pattern
            // that the other fields follow.
            if (Conversion.Val(txt80CCHAmt.Text) > 0)
                ITR2.ScheduleVIA.UsrDeductUndChapVIA.AnyOthSec80CCH = checked((long)Math.Round(Conversion.Val(txt80CCHAmt.Text)));

            // The total is taken as txtTotalDeduction shows it and is not summed from the fields
            // above. It is written even when it is 0, and nothing here checks it against the
            // section amounts.
            ITR2.ScheduleVIA.UsrDeductUndChapVIA.TotalChapVIADeductions = checked((long)Math.Round(Conversion.Val(txtTotalDeduction.Text)));

            // The second object repeats the same sections from the ...Allowable boxes. It hangs
            // off the ScheduleVIA created at the top, so it must be created after that object and
            // not before.
            ITR2.ScheduleVIA.DeductUndChapVIA = new ITR2U_24MainJson.ITRJson.ScheduleVIAJson.DeductUndChapVIAJson();

            if (Conversion.Val(txt80CAllowable.Text) > 0)
                ITR2.ScheduleVIA.DeductUndChapVIA.Section80C = checked((long)Math.Round(Conversion.Val(txt80CAllowable.Text)));
            if (Conversion.Val(txt80CCCAllowable.Text) > 0)
                ITR2.ScheduleVIA.DeductUndChapVIA.Section80CCC = checked((long)Math.Round(Conversion.Val(txt80CCCAllowable.Text)));
            if (Conversion.Val(txt80CCD1EmployeeAllowable.Text) > 0)
                ITR2.ScheduleVIA.DeductUndChapVIA.Section80CCDEmployeeOrSE = checked((long)Math.Round(Conversion.Val(txt80CCD1EmployeeAllowable.Text)));
            if (Conversion.Val(txt80CCD1BAllowable.Text) > 0)
                ITR2.ScheduleVIA.DeductUndChapVIA.Section80CCD1B = checked((long)Math.Round(Conversion.Val(txt80CCD1BAllowable.Text)));
            if (Conversion.Val(txt80CCD2EmployerAllowable.Text) > 0)
                ITR2.ScheduleVIA.DeductUndChapVIA.Section80CCDEmployer = checked((long)Math.Round(Conversion.Val(txt80CCD2EmployerAllowable.Text)));
            if (Conversion.Val(txt80DAllowable.Text) > 0)
                ITR2.ScheduleVIA.DeductUndChapVIA.Section80D = checked((long)Math.Round(Conversion.Val(txt80DAllowable.Text)));
            if (Conversion.Val(txt80DDAllowable.Text) > 0)
                ITR2.ScheduleVIA.DeductUndChapVIA.Section80DD = checked((long)Math.Round(Conversion.Val(txt80DDAllowable.Text)));
            if (Conversion.Val(txt80DDBAllowable.Text) > 0)
                ITR2.ScheduleVIA.DeductUndChapVIA.Section80DDB = checked((long)Math.Round(Conversion.Val(txt80DDBAllowable.Text)));
            if (Conversion.Val(txt80EAllowable.Text) > 0)
                ITR2.ScheduleVIA.DeductUndChapVIA.Section80E = checked((long)Math.Round(Conversion.Val(txt80EAllowable.Text)));
            if (Conversion.Val(txt80EEAllowable.Text) > 0)
                ITR2.ScheduleVIA.DeductUndChapVIA.Section80EE = checked((long)Math.Round(Conversion.Val(txt80EEAllowable.Text)));
            if (Conversion.Val(txt80EEAAllowable.Text) > 0)
                ITR2.ScheduleVIA.DeductUndChapVIA.Section80EEA = checked((long)Math.Round(Conversion.Val(txt80EEAAllowable.Text)));
            if (Conversion.Val(txt80EEBAllowable.Text) > 0)
                ITR2.ScheduleVIA.DeductUndChapVIA.Section80EEB = checked((long)Math.Round(Conversion.Val(txt80EEBAllowable.Text)));
            if (Conversion.Val(txt80GAllowable.Text) > 0)
                ITR2.ScheduleVIA.DeductUndChapVIA.Section80G = checked((long)Math.Round(Conversion.Val(txt80GAllowable.Text)));
            if (Conversion.Val(txt80GGAllowable.Text) > 0)
                ITR2.ScheduleVIA.DeductUndChapVIA.Section80GG = checked((long)Math.Round(Conversion.Val(txt80GGAllowable.Text)));
            if (Conversion.Val(txt80GGAAllowable.Text) > 0)
                ITR2.ScheduleVIA.DeductUndChapVIA.Section80GGA = checked((long)Math.Round(Conversion.Val(txt80GGAAllowable.Text)));
            if (Conversion.Val(txt80GGCAllowable.Text) > 0)
                ITR2.ScheduleVIA.DeductUndChapVIA.Section80GGC = checked((long)Math.Round(Conversion.Val(txt80GGCAllowable.Text)));
            if (Conversion.Val(txt80UAllowable.Text) > 0)
                ITR2.ScheduleVIA.DeductUndChapVIA.Section80U = checked((long)Math.Round(Conversion.Val(txt80UAllowable.Text)));
            if (Conversion.Val(txt80RRBAllowable.Text) > 0)
                ITR2.ScheduleVIA.DeductUndChapVIA.Section80RRB = checked((long)Math.Round(Conversion.Val(txt80RRBAllowable.Text)));
            if (Conversion.Val(txt80QQBAllowable.Text) > 0)
                ITR2.ScheduleVIA.DeductUndChapVIA.Section80QQB = checked((long)Math.Round(Conversion.Val(txt80QQBAllowable.Text)));
            if (Conversion.Val(txt80TTAAllowable.Text) > 0)
                ITR2.ScheduleVIA.DeductUndChapVIA.Section80TTA = checked((long)Math.Round(Conversion.Val(txt80TTAAllowable.Text)));
            if (Conversion.Val(txt80TTBAllowable.Text) > 0)
                ITR2.ScheduleVIA.DeductUndChapVIA.Section80TTB = checked((long)Math.Round(Conversion.Val(txt80TTBAllowable.Text)));
            if (Conversion.Val(txt80CCHAllowable.Text) > 0)
                ITR2.ScheduleVIA.DeductUndChapVIA.AnyOthSec80CCH = checked((long)Math.Round(Conversion.Val(txt80CCHAllowable.Text)));

            // Follows the claimed total's rule: read as shown in txtTotalDeductionAllowable,
            // written even when 0, and not checked against the allowable section amounts.
            ITR2.ScheduleVIA.DeductUndChapVIA.TotalChapVIADeductions = checked((long)Math.Round(Conversion.Val(txtTotalDeductionAllowable.Text)));

            // Exact, case-sensitive comparison: only the text "No" builds Schedule80D. Any other
            // text, including an empty combo, leaves ITR2.Schedule80D as it was before the call.
            // Unlike ScheduleVIA, this can therefore keep an object set by an earlier run.
            if (cboNewTaxRegime.Text == "No")
            {
                // Schedule80D and its single child are both created here, so the assignments below
                // never reach a null parent.
                ITR2.Schedule80D = new ITR2U_24MainJson.ITRJson.Schedule80DJson();
                ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth = new ITR2U_24MainJson.ITRJson.Schedule80DJson.Sec80DSelfFamSrCtznHealthJson();

                // Any text other than "Yes" or "No", such as an empty or unexpected selection,
                // falls through to "S".
                if (cboSeniorCitizenFlag.Text == "Yes")
                    ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag = "Y";
                else if (cboSeniorCitizenFlag.Text == "No")
                    ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag = "N";
                else
                    ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag = "S";
                // Unlike in Schedule VI-A, every 80D amount is written without a positive guard,
                // so an empty box becomes 0 instead of being skipped. Val, banker's rounding and
                // the checked cast still apply, so "2,500" is stored as 2.
                ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.SelfAndFamily = checked((long)Math.Round(Conversion.Val(txtSelfAndFamily.Text)));
                ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.HealthInsPremSlfFam = checked((long)Math.Round(Conversion.Val(txtHealthInsPremSlfFam.Text)));
                ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpSlfFam = checked((long)Math.Round(Conversion.Val(txtPrevHlthChckUpSlfFam.Text)));
                ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.SelfAndFamilySeniorCitizen = checked((long)Math.Round(Conversion.Val(txtSelfAndFamilySeniorCitizen.Text)));
                ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremSlfFamSrCtzn = checked((long)Math.Round(Conversion.Val(txtHlthInsPremSlfFamSrCtzn.Text)));
                ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpSlfFamSrCtzn = checked((long)Math.Round(Conversion.Val(txtPrevHlthChckUpSlfFamSrCtzn.Text)));
                ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.MedicalExpSlfFamSrCtzn = checked((long)Math.Round(Conversion.Val(txtMedicalExpSlfFamSrCtzn.Text)));
                // Uses the same mapping as the self flag, but any text other than "Yes" or "No"
                // falls through to "P".
                if (cboParentsSeniorCitizenFlag.Text == "Yes")
                    ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag = "Y";
                else if (cboParentsSeniorCitizenFlag.Text == "No")
                    ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag = "N";
                else
                    ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag = "P";
                // The parents' amounts follow the same unguarded conversion as the self-and-family
                // amounts above, so a blank box becomes 0 and an oversized value throws
                // OverflowException.
                ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.Parents = checked((long)Math.Round(Conversion.Val(txtParents.Text)));
                ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremParents = checked((long)Math.Round(Conversion.Val(txtHlthInsPremParents.Text)));
                ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpParents = checked((long)Math.Round(Conversion.Val(txtPrevHlthChckUpParents.Text)));
                ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizen = checked((long)Math.Round(Conversion.Val(txtParentsSeniorCitizen.Text)));
                ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremParentsSrCtzn = checked((long)Math.Round(Conversion.Val(txtHlthInsPremParentsSrCtzn.Text)));
                ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpParentsSrCtzn = checked((long)Math.Round(Conversion.Val(txtPrevHlthChckUpParentsSrCtzn.Text)));
                ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.MedicalExpParentsSrCtzn = checked((long)Math.Round(Conversion.Val(txtMedicalExpParentsSrCtzn.Text)));
                // EligibleAmountOfDedn is read from its own box and is not worked out from the 80D
                // amounts above. The Section80D values in both Schedule VI-A objects also come
                // from separate boxes, and this method does not reconcile them with this figure.
                ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.EligibleAmountOfDedn = checked((long)Math.Round(Conversion.Val(txtEligibleAmountOfDedn.Text)));
            }
        }
    }
}
