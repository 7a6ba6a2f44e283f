/*
 * Copies the Chapter VI-A deduction figures from a parsed return object into this form's controls.
 * Data flows one way, from the JSON object to the text boxes and combo boxes, and nothing is
 * computed or written back. The claimed amounts from UsrDeductUndChapVIA fill their boxes only
 * when they are positive. The allowable amounts from DeductUndChapVIA and the totals are always
 * written. A separate block fills the Section 80D health-insurance panel from Schedule80D when
 * that schedule is present.
 */
using System;
using System.Linq;
using System.Windows.Forms;
using ElvaTec;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.Win32;
using MySql.Data.MySqlClient;
using Newtonsoft.Json;
using OpenQA.Selenium;
using OpenQA.Selenium.Chrome;
using OpenQA.Selenium.Interactions;
using OpenQA.Selenium.Remote;
using Syncfusion.DocIO;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR2U_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Fills the deduction controls from objJSon and never assigns objJSon, so the ref
        /// parameter is only read. objJSon.ITR.ITR2 is dereferenced without a check and must be
        /// non-null. ScheduleVIA and Schedule80D are checked on their own, so either one, both or
        /// neither may be filled in.
        /// </summary>
        private void ImportScheduleVIA_80D(ref BriteRex.API21.ITR2U_25MainJson objJSon)
        {
            // Back from JSON
            if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleVIA))
            {
                // Each claimed amount follows this guard: Conversion.Val reads the leading number
                // of the text, and text that is empty or does not start with a number gives 0. For
                // example, "150000" passes and fills the box, while "0" or "" is skipped and the
                // box keeps whatever text it already held. Val stops at the first character it
                // cannot parse, so "1,50,000" gives 1.
                if (Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80C) > 0d)
                {
                    // The box is written from the parsed number, not from the raw JSON text, so "
                    // 150000" is shown as "150000" and "2500.50" is shown as "2500.5".
                    txt80CAmt.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80C));
                }

                if (Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80CCC) > 0d)
                {
                    txt80CCCAmt.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80CCC));
                }

                if (Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80CCDEmployeeOrSE) > 0d)
                {
                    txt80CCD1EmployeeAmt.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80CCDEmployeeOrSE));
                }

                if (Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80CCD1B) > 0d)
                {
                    txt80CCD1BAmt.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80CCD1B));
                }

                if (Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80CCDEmployer) > 0d)
                {
                    txt80CCD2EmployerAmt.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80CCDEmployer));
                }

                // The PRAN reuses the positive-number test only to decide whether to copy it.
                // Unlike the amounts, it is copied as the raw string, so leading zeros and any
                // non-digit characters are kept. A PRAN whose text does not start with a digit
                // gives 0 and is not shown.
                if (Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.PRANNum) > 0d)
                {
                    txtPRANNumber.Text = objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.PRANNum;
                }

                if (Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80D) > 0d)
                {
                    txt80DAmt.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80D));
                }

                if (Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80DD) > 0d)
                {
                    txt80DDAmt.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80DD));
                }

                // The 80DDB type and disease name are set only inside this branch. When the 80DDB
                // amount is zero or missing, both controls keep their earlier values even if the
                // JSON has them.
                if (Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80DDB) > 0d)
                {
                    txt80DDBAmt.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80DDB));
                    // Math.Round uses banker's rounding here, so 1.5 gives index 2 and 2.5 also
                    // gives 2. The result must lie within the combo's item range, because setting
                    // SelectedIndex to a value outside that range throws.
                    cbo80DDBType.SelectedIndex = Convert.ToInt32(Math.Round(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80DDBUsrType)));
                    // The disease name is set through Text rather than through a list index, so
                    // the JSON string is shown as given, whether or not it matches one of the
                    // combo's items.
                    cbo80DDBDiseaseName.Text = objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.NameOfSpecDisease80DDB;
                }

                if (Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80E) > 0d)
                {
                    txt80EAmt.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80E));
                }

                if (Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80EE) > 0d)
                {
                    txt80EEAmt.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80EE));
                }

                if (Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80EEA) > 0d)
                {
                    txt80EEAAmt.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80EEA));
                }

                if (Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80EEB) > 0d)
                {
                    txt80EEBAmt.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80EEB));
                }

                if (Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80G) > 0d)
                {
                    txt80GAmt.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80G));
                }

                if (Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80GG) > 0d)
                {
                    txt80GGAmt.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80GG));
                }

                if (Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80GGA) > 0d)
                {
                    txt80GGAAmt.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80GGA));
                }

                if (Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80GGC) > 0d)
                {
                    txt80GGCAmt.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80GGC));
                }

                if (Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80U) > 0d)
                {
                    txt80UAmt.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80U));
                }

                if (Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80RRB) > 0d)
                {
                    txt80RRBAmt.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80RRB));
                }

                if (Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80QQB) > 0d)
                {
                    txt80QQBAmt.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80QQB));
                }

                if (Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80TTA) > 0d)
                {
                    txt80TTAAmt.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80TTA));
                }

                if (Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80TTB) > 0d)
                {
                    txt80TTBAmt.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80TTB));
                }

                // The JSON field AnyOthSec80CCH fills the 80CCH claimed box and follows the same
                // positive-only rule as the other amounts.
                if (Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.AnyOthSec80CCH) > 0d)
                {
                    txt80CCHAmt.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.AnyOthSec80CCH));
                }

                // The total is copied straight from the JSON and is not summed from the boxes
                // above. It therefore shows the file's figure even when some single amounts were
                // skipped by the positive-only guards. This line and every line after it, up to
                // the end of the block, run unconditionally and overwrite the controls.
                txtTotalDeduction.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.TotalChapVIADeductions));
                // The allowable amounts come from DeductUndChapVIA, a different object from the
                // claimed amounts. That object must be non-null whenever ScheduleVIA is. A missing
                // or non-numeric value is written as "0", so an earlier allowable figure in the
                // form is always replaced.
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
                // The allowable total is copied from the JSON and not recomputed. It may differ
                // from the sum of the allowable boxes if the file's figures disagree.
                txtTotalDeductionAllowable.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.DeductUndChapVIA.TotalChapVIADeductions));
            }

            // This block does not depend on the ScheduleVIA block. Sec80DSelfFamSrCtznHealth is
            // dereferenced without a check and must be non-null whenever Schedule80D is present.
            if (!Information.IsNothing(objJSon.ITR.ITR2.Schedule80D))
            {
                // The compare is binary and case-sensitive, and a null string compares as empty.
                // Only "Y", "N" and "S" select an item. Any other value, such as "y", leaves the
                // combo's current selection unchanged.
                if (Operators.CompareString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag, "Y", false) == 0)
                {
                    cboSeniorCitizenFlag.SelectedIndex = 0;
                }
                else if (Operators.CompareString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag, "N", false) == 0)
                {
                    cboSeniorCitizenFlag.SelectedIndex = 1;
                }
                else if (Operators.CompareString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag, "S", false) == 0)
                {
                    // Index 2 is reached only by "S". The item order in cboSeniorCitizenFlag must
                    // match the order Y, N, S used here.
                    cboSeniorCitizenFlag.SelectedIndex = 2;
                }

                // These amounts are converted directly, without Val and without a positive-only
                // guard. Each field is always overwritten, so a zero in the JSON replaces what the
                // box held.
                txtSelfAndFamily.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.SelfAndFamily);
                txtHealthInsPremSlfFam.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.HealthInsPremSlfFam);
                txtPrevHlthChckUpSlfFam.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpSlfFam);
                txtSelfAndFamilySeniorCitizen.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.SelfAndFamilySeniorCitizen);
                txtHlthInsPremSlfFamSrCtzn.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremSlfFamSrCtzn);
                txtPrevHlthChckUpSlfFamSrCtzn.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpSlfFamSrCtzn);
                txtMedicalExpSlfFamSrCtzn.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.MedicalExpSlfFamSrCtzn);

                // The parents' flag maps "Y", "N" and "P" to indexes 0, 1 and 2 with the same
                // case-sensitive compare. Any other value leaves cboParentsSeniorCitizenFlag as it
                // was.
                if (Operators.CompareString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag, "Y", false) == 0)
                {
                    cboParentsSeniorCitizenFlag.SelectedIndex = 0;
                }
                else if (Operators.CompareString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag, "N", false) == 0)
                {
                    cboParentsSeniorCitizenFlag.SelectedIndex = 1;
                }
                else if (Operators.CompareString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag, "P", false) == 0)
                {
                    cboParentsSeniorCitizenFlag.SelectedIndex = 2;
                }

                // The parents' amounts are written unconditionally, the same way as the
                // self-and-family fields above them.
                txtParents.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.Parents);
                txtHlthInsPremParents.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremParents);
                txtPrevHlthChckUpParents.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpParents);
                txtParentsSeniorCitizen.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizen);
                txtHlthInsPremParentsSrCtzn.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremParentsSrCtzn);
                txtPrevHlthChckUpParentsSrCtzn.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpParentsSrCtzn);
                txtMedicalExpParentsSrCtzn.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.MedicalExpParentsSrCtzn);
                // The eligible amount is taken from the JSON rather than worked out from the
                // fields above. Editing those fields after import does not change it unless other
                // code recalculates it.
                txtEligibleAmountOfDedn.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.EligibleAmountOfDedn);
            }
        }
    }
}
