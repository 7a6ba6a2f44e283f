/*
 * Loads previously saved deduction data from a parsed ITR-2 JSON object into this form's text
 * boxes and combo boxes. The method works in two independent blocks, each guarded by its own null
 * check, so either schedule can load without the other. In the first block, claimed amounts are
 * written only when they parse to a positive number, while the totals and the allowable amounts
 * from the sibling DeductUndChapVIA object are always written. The second block turns one-letter
 * flags into combo indices and copies the 80D amounts. Nothing is cleared first, so a control that
 * is skipped keeps whatever it showed before.
 */
using System;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;
namespace ElveTra
{
    public partial class frmITR2_25
    {

        /// <summary>
        /// Fills the deduction and 80D controls from objJSon; objJSon.ITR.ITR2 is dereferenced
        /// before any check, so it must be non-null, and inside the first block UsrDeductUndChapVIA
        /// and DeductUndChapVIA must be non-null too, because only ScheduleVIA itself is tested.
        /// </summary>
        private void ImportScheduleVIA_80D(ref ITR2_25MainJson objJSon)
        {
            // Information.IsNothing is the VB null test; when ScheduleVIA is absent, every claimed
            // and allowable box keeps its current contents.
            if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleVIA))
            {
                // Conversion.Val reads the leading numeric part of its argument, so "1500" gives
                // 1500 and an empty or non-numeric value gives 0; a zero or negative claim is
                // skipped, which leaves the box's earlier text in place rather than blanking it.
                // The same pattern repeats for each section below.
                if (Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80C) > 0)
                    txt80CAmt.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80C));
                // Each claimed value is written back through Conversions.ToString of the parsed
                // double, so the box shows the number as Val read it, e.g. "1500" for 1500.
                if (Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80CCC) > 0)
                    txt80CCCAmt.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80CCC));
                if (Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80CCDEmployeeOrSE) > 0)
                    txt80CCD1EmployeeAmt.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80CCDEmployeeOrSE));
                if (Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80CCD1B) > 0)
                    txt80CCD1BAmt.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80CCD1B));    
                if (Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80CCDEmployer) > 0)
                    txt80CCD2EmployerAmt.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80CCDEmployer));
                // Val here is only a presence test: the PRAN text itself is copied unchanged, but
                // a value that does not start with a digit parses to 0 and is not loaded at all.
                if (Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.PRANNum) > 0)
                    txtPRANNumber.Text = objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.PRANNum;
                if (Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80D) > 0)
                    txt80DAmt.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80D));
                if (Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80DD) > 0)
                    txt80DDAmt.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80DD));
                // The 80DDB amount, its type and the disease name are loaded together only when
                // the amount is positive, so a type or name saved alongside a zero amount is
                // ignored.
                if (Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80DDB) > 0)
                {
                    txt80DDBAmt.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80DDB));
                    // The type code is parsed, rounded and cast with overflow checking; Math.Round
                    // uses banker's rounding, so 1.5 gives 2 and 2.5 also gives 2. A value beyond
                    // int range throws OverflowException, and an index below -1 or past the last
                    // item makes ComboBox throw ArgumentOutOfRangeException.
                    cbo80DDBType.SelectedIndex = checked((int)Math.Round(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80DDBUsrType)));
                    // The disease name is assigned through Text rather than by index, so the
                    // stored string is used as it stands.
                    cbo80DDBDiseaseName.Text = objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.NameOfSpecDisease80DDB;
                }
                if (Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80E) > 0)
                    txt80EAmt.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80E));
                if (Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80EE) > 0)
                    txt80EEAmt.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80EE));
                if (Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80EEA) > 0)
                    txt80EEAAmt.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80EEA));
                if (Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80EEB) > 0)
                    txt80EEBAmt.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80EEB));
                if (Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80G) > 0)
                    txt80GAmt.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80G));
                if (Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80GG) > 0)
                    txt80GGAmt.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80GG));
                if (Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80GGA) > 0)
                    txt80GGAAmt.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80GGA));
                if (Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80GGC) > 0)
                    txt80GGCAmt.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80GGC));
                if (Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80U) > 0)
                    txt80UAmt.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80U));
                if (Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80RRB) > 0)
                    txt80RRBAmt.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80RRB));
                if (Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80QQB) > 0)
                    txt80QQBAmt.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80QQB));
                if (Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80TTA) > 0)
                    txt80TTAAmt.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80TTA));
                if (Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80TTB) > 0)
                    txt80TTBAmt.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80TTB));
                if (Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.AnyOthSec80CCH) > 0)
                    txt80CCHAmt.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.AnyOthSec80CCH));

                // Unlike the per-section claims, the claimed total is written unconditionally, so
                // a missing or zero total shows as "0".
                txtTotalDeduction.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.TotalChapVIADeductions));

                // Allowable amounts come from DeductUndChapVIA, not from UsrDeductUndChapVIA, and
                // are written without a positive check, so each of these boxes is overwritten on
                // every load and shows "0" when the stored value is zero or does not parse.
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
                txt80CCHAllowable.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.DeductUndChapVIA.AnyOthSec80CCH));
                // The allowable total is read from the stored data, not summed from the boxes
                // above, so it shows whatever was saved even if the individual figures disagree.
                txtTotalDeductionAllowable.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.DeductUndChapVIA.TotalChapVIADeductions));
            }
            // This check is separate from the ScheduleVIA one, so the 80D details load even when
            // ScheduleVIA is absent; Sec80DSelfFamSrCtznHealth must be non-null once Schedule80D
            // exists.
            if (!Information.IsNothing(objJSon.ITR.ITR2.Schedule80D))
            {
                // CompareString with false is a binary, case-sensitive comparison: "Y" selects
                // index 0, "N" index 1 and "S" index 2, while "y" or any other code matches
                // nothing and leaves the combo's selection unchanged.
                if (Operators.CompareString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag, "Y", false) == 0)
                    cboSeniorCitizenFlag.SelectedIndex = 0;
                else if (Operators.CompareString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag, "N", false) == 0)
                    cboSeniorCitizenFlag.SelectedIndex = 1;
                else if (Operators.CompareString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag, "S", false) == 0)
                    cboSeniorCitizenFlag.SelectedIndex = 2;
                // These 80D values go through Conversions.ToString without Val or a positive
                // check, so every box is overwritten with the stored value as it is, zeros
                // included.
                txtSelfAndFamily.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.SelfAndFamily);
                txtHealthInsPremSlfFam.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.HealthInsPremSlfFam);
                txtPrevHlthChckUpSlfFam.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpSlfFam);
                // The senior-citizen amounts for self and family are copied regardless of the flag
                // chosen above, so the form shows both the ordinary and senior-citizen figures
                // exactly as saved.
                txtSelfAndFamilySeniorCitizen.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.SelfAndFamilySeniorCitizen);
                txtHlthInsPremSlfFamSrCtzn.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremSlfFamSrCtzn);
                txtPrevHlthChckUpSlfFamSrCtzn.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpSlfFamSrCtzn);
                txtMedicalExpSlfFamSrCtzn.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.MedicalExpSlfFamSrCtzn);
                // The parents' flag uses its own code set: "Y" selects 0, "N" selects 1 and "P"
                // selects 2, where the self flag uses "S" for the third entry; unmatched codes
                // again leave the selection as it was.
                if (Operators.CompareString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag, "Y", false) == 0)
                    cboParentsSeniorCitizenFlag.SelectedIndex = 0;
                else if (Operators.CompareString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag, "N", false) == 0)
                    cboParentsSeniorCitizenFlag.SelectedIndex = 1;
                else if (Operators.CompareString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag, "P", false) == 0)
                    cboParentsSeniorCitizenFlag.SelectedIndex = 2;
                // The parents' figures follow the same unconditional copy as the self-and-family
                // ones.
                txtParents.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.Parents);
                txtHlthInsPremParents.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremParents);
                txtPrevHlthChckUpParents.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpParents);
                txtParentsSeniorCitizen.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizen);
                txtHlthInsPremParentsSrCtzn.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremParentsSrCtzn);
                txtPrevHlthChckUpParentsSrCtzn.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpParentsSrCtzn);
                txtMedicalExpParentsSrCtzn.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.MedicalExpParentsSrCtzn);
                // The eligible deduction amount is taken from the stored data as it stands rather
                // than worked out from the figures loaded above.
                txtEligibleAmountOfDedn.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.EligibleAmountOfDedn);
            }
        }
    }
}
