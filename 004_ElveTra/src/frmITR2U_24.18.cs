/*
 * Copies Chapter VI-A deduction figures and the Schedule 80D health breakdown from a parsed ITR-2
 * JSON object into this form's text boxes and combo boxes. The VI-A part runs only when
 * ScheduleVIA is present. In it, each claimed amount is written only when it parses to a positive
 * number, while each allowable amount and both totals are written unconditionally. The 80D part
 * follows and runs only when Schedule80D is present. A missing schedule leaves that schedule's
 * controls holding whatever they showed before the call.
 */
using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR2U_24
    {
        /// <summary>
        /// The method only reads objJSon; nothing in it assigns the ref parameter. It writes
        /// straight into the form's controls, so it must run on the thread that owns them. The
        /// claimed boxes (txt…Amt) and the allowable boxes (txt…Allowable) are filled from two
        /// separate JSON nodes, UsrDeductUndChapVIA and DeductUndChapVIA, which the code never
        /// compares or cross-checks.
        /// </summary>
        private void ImportScheduleVIA_80D(ref ITR2U_24MainJson objJSon)
        {
            // When ScheduleVIA is missing, every claimed and allowable box keeps its current text.
            // Control then falls through to the Schedule 80D part rather than returning.
            if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleVIA))
            {
                // Each claimed line follows the same pattern. Conversion.Val turns the field into
                // a double, and only a result above zero is copied into the box, again via Val.
                // For example, a field holding 150000 is written as "150000". A field that parses
                // to 0 or to a negative number leaves the box's earlier text in place rather than
                // blanking it.
                if (Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80C) > 0.0)
                    txt80CAmt.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80C));
                if (Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80CCC) > 0.0)
                    txt80CCCAmt.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80CCC));
                if (Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80CCDEmployeeOrSE) > 0.0)
                    txt80CCD1EmployeeAmt.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80CCDEmployeeOrSE));
                if (Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80CCD1B) > 0.0)
                    txt80CCD1BAmt.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80CCD1B));
                if (Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80CCDEmployer) > 0.0)
                    txt80CCD2EmployerAmt.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80CCDEmployer));
                if (Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80D) > 0.0)
                    txt80DAmt.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80D));
                if (Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80DD) > 0.0)
                    txt80DDAmt.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80DD));
                // 80DDB is the only claimed line with a companion control. The type combo is set
                // only inside this branch, so with no positive 80DDB amount the combo keeps its
                // earlier selection.
                if (Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80DDB) > 0.0)
                {
                    txt80DDBAmt.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80DDB));
                    // The type field is parsed with Val and then rounded with Math.Round, which
                    // rounds halves to even: 1.5 gives index 2 and 0.5 gives index 0. The checked
                    // cast throws OverflowException for values outside the int range.
                    // SelectedIndex throws ArgumentOutOfRangeException for any index below -1 or
                    // past the combo's last item.
                    cbo80DDBType.SelectedIndex = checked((int)Math.Round(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80DDBUsrType)));
                }
                if (Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80E) > 0.0)
                    txt80EAmt.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80E));
                if (Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80EE) > 0.0)
                    txt80EEAmt.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80EE));
                if (Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80EEA) > 0.0)
                    txt80EEAAmt.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80EEA));
                if (Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80EEB) > 0.0)
                    txt80EEBAmt.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80EEB));
                if (Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80G) > 0.0)
                    txt80GAmt.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80G));
                if (Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80GG) > 0.0)
                    txt80GGAmt.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80GG));
                if (Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80GGA) > 0.0)
                    txt80GGAAmt.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80GGA));
                if (Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80GGC) > 0.0)
                    txt80GGCAmt.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80GGC));
                if (Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80U) > 0.0)
                    txt80UAmt.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80U));
                if (Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80RRB) > 0.0)
                    txt80RRBAmt.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80RRB));
                if (Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80QQB) > 0.0)
                    txt80QQBAmt.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80QQB));
                if (Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80TTA) > 0.0)
                    txt80TTAAmt.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80TTA));
                if (Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80TTB) > 0.0)
                    txt80TTBAmt.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80TTB));
                // The 80CCH value is read from the field AnyOthSec80CCH, not from a
                // Section-prefixed field like the lines above it.
                if (Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.AnyOthSec80CCH) > 0.0)
                    txt80CCHAmt.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.AnyOthSec80CCH));
                // The claimed total is written without the positive check used for the individual
                // lines. A zero total therefore shows "0" even when every line box above was left
                // untouched.
                txtTotalDeduction.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.TotalChapVIADeductions));
                
                // Allowable amounts come from DeductUndChapVIA and are written with no positive
                // check, so a zero becomes "0" and overwrites any earlier text. Their order
                // mirrors the claimed block, with one allowable box per claimed box. The 80DDB
                // allowable line has no type combo.
                txt80CAllowable.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.DeductUndChapVIA.Section80C));
                txt80CCCAllowable.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.DeductUndChapVIA.Section80CCC));
                txt80CCD1EmployeeAllowable.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.DeductUndChapVIA.Section80CCDEmployeeOrSE));
                txt80CCD1BAllowable.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.DeductUndChapVIA.Section80CCD1B));
                txt80CCD2EmployerAllowable.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.DeductUndChapVIA.Section80CCDEmployer));
                txt80DAllowable.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.DeductUndChapVIA.Section80D));
                txt80DDAllowable.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.DeductUndChapVIA.Section80DD));
                txt80DDBAllowable.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.DeductUndChapVIA.Section80DDB));
                txt80EAllowable.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.DeductUndChapVIA.Section80E));
                txt80EEAllowable.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.DeductUndChapVIA.Section80EE));
                txt80EEAAllowable.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.DeductUndChapVIA.Section80EEA));
                txt80EEBAllowable.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.DeductUndChapVIA.Section80EEB));
                txt80GAllowable.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.DeductUndChapVIA.Section80G));
                txt80GGAllowable.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.DeductUndChapVIA.Section80GG));
                txt80GGAAllowable.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.DeductUndChapVIA.Section80GGA));
                txt80GGCAllowable.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.DeductUndChapVIA.Section80GGC));
                txt80UAllowable.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.DeductUndChapVIA.Section80U));
                txt80RRBAllowable.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.DeductUndChapVIA.Section80RRB));
                txt80QQBAllowable.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.DeductUndChapVIA.Section80QQB));
                txt80TTAAllowable.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.DeductUndChapVIA.Section80TTA));
                txt80TTBAllowable.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.DeductUndChapVIA.Section80TTB));
                // As in the claimed block, the 80CCH allowable value comes from AnyOthSec80CCH.
                txt80CCHAllowable.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.DeductUndChapVIA.AnyOthSec80CCH));
                // The allowable total is copied as stored in the JSON. It is not recomputed from
                // the boxes filled above, so a JSON total that disagrees with its lines is shown
                // unchanged.
                txtTotalDeductionAllowable.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.DeductUndChapVIA.TotalChapVIADeductions));
            }
            // Without Schedule80D the method ends here, and every 80D control keeps its previous
            // content. Because this check sits outside the ScheduleVIA block, it runs whether or
            // not the VI-A data was present.
            if (Information.IsNothing(objJSon.ITR.ITR2.Schedule80D)) return;
            // The self/family senior-citizen flag maps "Y" to index 0, "N" to index 1 and "S" to
            // index 2. CompareString with false does a binary, case-sensitive match, so "y"
            // matches nothing. Any other value, including Nothing (which VB compares as an empty
            // string), leaves the combo's selection unchanged.
            if (Operators.CompareString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag, "Y", false) == 0)
                cboSeniorCitizenFlag.SelectedIndex = 0;
            else if (Operators.CompareString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag, "N", false) == 0)
                cboSeniorCitizenFlag.SelectedIndex = 1;
            else if (Operators.CompareString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag, "S", false) == 0)
                cboSeniorCitizenFlag.SelectedIndex = 2;
            // The 80D amounts are converted straight to text with Conversions.ToString. There is
            // no Val parsing and no positive check, so each field is shown as stored, zeros
            // included, and each assignment overwrites the box.
            txtSelfAndFamily.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.SelfAndFamily);
            txtHealthInsPremSlfFam.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.HealthInsPremSlfFam);
            txtPrevHlthChckUpSlfFam.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpSlfFam);
            // These four boxes carry the senior-citizen variant of the self/family figures. Unlike
            // the three above, they include a medical-expenditure line.
            txtSelfAndFamilySeniorCitizen.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.SelfAndFamilySeniorCitizen);
            txtHlthInsPremSlfFamSrCtzn.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremSlfFamSrCtzn);
            txtPrevHlthChckUpSlfFamSrCtzn.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpSlfFamSrCtzn);
            txtMedicalExpSlfFamSrCtzn.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.MedicalExpSlfFamSrCtzn);
            // The parents' flag uses the same index layout as the self flag, except that the third
            // option is "P" rather than "S". It has the same case-sensitive match, and it also
            // leaves the selection as it was for any unmatched value.
            if (Operators.CompareString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag, "Y", false) == 0)
                cboParentsSeniorCitizenFlag.SelectedIndex = 0;
            else if (Operators.CompareString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag, "N", false) == 0)
                cboParentsSeniorCitizenFlag.SelectedIndex = 1;
            else if (Operators.CompareString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag, "P", false) == 0)
                cboParentsSeniorCitizenFlag.SelectedIndex = 2;
            // The parents' figures follow the same pattern as the self/family ones: a plain block
            // first, then a senior-citizen block that adds medical expenditure. All of them are
            // converted unconditionally.
            txtParents.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.Parents);
            txtHlthInsPremParents.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremParents);
            txtPrevHlthChckUpParents.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpParents);
            txtParentsSeniorCitizen.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizen);
            txtHlthInsPremParentsSrCtzn.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremParentsSrCtzn);
            txtPrevHlthChckUpParentsSrCtzn.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpParentsSrCtzn);
            txtMedicalExpParentsSrCtzn.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.MedicalExpParentsSrCtzn);
            // The eligible deduction amount is copied from the JSON rather than derived from the
            // boxes above. A stored value that differs from their sum is shown as is.
            txtEligibleAmountOfDedn.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.EligibleAmountOfDedn);
        }
    }
}
