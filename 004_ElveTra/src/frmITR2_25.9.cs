/*
 * Fills the ScheduleVIA part of the ITR2 object passed in by reference, and its Schedule80D part
 * when the regime combo reads "No", reading every value directly from the form's controls. Numeric
 * text goes through Conversion.Val, Math.Round and a checked cast to long. Per-section ScheduleVIA
 * amounts are written only when positive, while the totals and the Schedule80D amounts are written
 * even when zero. Claimed amounts from the "Amt" boxes go into UsrDeductUndChapVIA and amounts
 * from the "Allowable" boxes go into DeductUndChapVIA. Nothing is summed here: every total is
 * copied from a form text box, so those boxes must already hold their final values when this runs.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR2_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Rebuilds ScheduleVIA on every call, so anything set earlier on that part of the object
        /// is discarded. Schedule80D is replaced only inside the regime check and otherwise keeps
        /// whatever the caller's object held. Text that rounds outside the long range makes a
        /// checked cast throw OverflowException. Because assignments happen in place as the method
        /// goes, that leaves ITR2 partly filled.
        /// </summary>
        private void GenerateScheduleVIA(ref BriteRex.API21.ITR2_25MainJson.ITRJson.ITR2Json ITR2)
        {
            // Each nested Json object is created before any of its properties are set. Every
            // assignment below relies on its parent already existing, so this order must be kept
            // when adding fields.
            ITR2.ScheduleVIA = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleVIAJson();
            // UsrDeductUndChapVIA is freshly created here. Any field skipped by a guard below
            // keeps whatever default the Json class gives it, rather than an explicit 0.
            ITR2.ScheduleVIA.UsrDeductUndChapVIA = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleVIAJson.UsrDeductUndChapVIAJson();

            // Conversion.Val reads the leading number of the text and yields 0 for blank or
            // non-numeric text. A blank, zero or negative box therefore fails this test and
            // Section80C stays unset. The same guard is used for every amount in both ScheduleVIA
            // blocks.
            if (Conversion.Val(this.txt80CAmt.Text) > 0d)
            {
                // Math.Round uses its default to-even midpoint rule here. For example, 1500.5
                // becomes 1500 and 1501.5 becomes 1502 before the checked cast to long.
                ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80C = checked((long)System.Math.Round(Conversion.Val(this.txt80CAmt.Text)));
            }

            if (Conversion.Val(this.txt80CCCAmt.Text) > 0d)
            {
                ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80CCC = checked((long)System.Math.Round(Conversion.Val(this.txt80CCCAmt.Text)));
            }

            if (Conversion.Val(this.txt80CCD1EmployeeAmt.Text) > 0d)
            {
                ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80CCDEmployeeOrSE = checked((long)System.Math.Round(Conversion.Val(this.txt80CCD1EmployeeAmt.Text)));
            }

            // CompareString with false is a binary, case-sensitive comparison that treats a null
            // text the same as "". Only a non-blank box is copied, and the text is stored as
            // typed, spaces included.
            if (Operators.CompareString(this.txtPRANNumber.Text, "", false) != 0)
            {
                ITR2.ScheduleVIA.UsrDeductUndChapVIA.PRANNum = this.txtPRANNumber.Text;
            }

            if (Conversion.Val(this.txt80CCD1BAmt.Text) > 0d)
            {
                ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80CCD1B = checked((long)System.Math.Round(Conversion.Val(this.txt80CCD1BAmt.Text)));
            }

            if (Conversion.Val(this.txt80CCD2EmployerAmt.Text) > 0d)
            {
                ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80CCDEmployer = checked((long)System.Math.Round(Conversion.Val(this.txt80CCD2EmployerAmt.Text)));
            }

            if (Conversion.Val(this.txt80DAmt.Text) > 0d)
            {
                ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80D = checked((long)System.Math.Round(Conversion.Val(this.txt80DAmt.Text)));
            }

            if (Conversion.Val(this.txt80DDAmt.Text) > 0d)
            {
                ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80DD = checked((long)System.Math.Round(Conversion.Val(this.txt80DDAmt.Text)));
            }


            // Val of an int index is just the index, so both halves test that an item after index
            // 0 is selected. Both the first item and no selection (index -1) are left out. With
            // index 3 selected, the type becomes "3".
            if (Conversion.Val(this.cbo80DDBType.SelectedIndex) > 0d & (cbo80DDBType.SelectedIndex) > 0)
            {
                // The stored value is the selected index turned into text, not the item's display
                // text. The order of the items in cbo80DDBType therefore decides which code is
                // sent.
                ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80DDBUsrType = Conversions.ToString(Conversion.Val(this.cbo80DDBType.SelectedIndex));
            }

            if (Conversion.Val(this.txt80DDBAmt.Text) > 0d)
            {
                ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80DDB = checked((long)System.Math.Round(Conversion.Val(this.txt80DDBAmt.Text)));
            }

            if (Operators.CompareString(cbo80DDBDiseaseName.Text, "", false) != 0)
            {
                // Keeps only the text before the first colon, trimmed; for example, "ABC : some
                // words" gives "ABC". Text with no colon is kept whole after trimming.
                ITR2.ScheduleVIA.UsrDeductUndChapVIA.NameOfSpecDisease80DDB = Strings.Trim(cbo80DDBDiseaseName.Text.Split(":"[0])[0]);
            }

            if (Conversion.Val(this.txt80EAmt.Text) > 0d)
            {
                ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80E = checked((long)System.Math.Round(Conversion.Val(this.txt80EAmt.Text)));
            }

            if (Conversion.Val(this.txt80EEAmt.Text) > 0d)
            {
                ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80EE = checked((long)System.Math.Round(Conversion.Val(this.txt80EEAmt.Text)));
            }

            if (Conversion.Val(this.txt80EEAAmt.Text) > 0d)
            {
                ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80EEA = checked((long)System.Math.Round(Conversion.Val(this.txt80EEAAmt.Text)));
            }


            if (Conversion.Val(this.txt80EEBAmt.Text) > 0d)
            {
                ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80EEB = checked((long)System.Math.Round(Conversion.Val(this.txt80EEBAmt.Text)));
            }

            if (Conversion.Val(this.txt80GAmt.Text) > 0d)
            {
                ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80G = checked((long)System.Math.Round(Conversion.Val(this.txt80GAmt.Text)));
            }

            if (Conversion.Val(this.txt80GGAmt.Text) > 0d)
            {
                ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80GG = checked((long)System.Math.Round(Conversion.Val(this.txt80GGAmt.Text)));
            }

            // Like the PRAN above, acknowledgement numbers are copied as typed whenever the box is
            // not empty, with no trimming or format check.
            if (Operators.CompareString(txt80GG10BAAckNo.Text, "", false) != 0)
            {
                ITR2.ScheduleVIA.UsrDeductUndChapVIA.Form10BAAckNum = txt80GG10BAAckNo.Text;
            }

            if (Conversion.Val(this.txt80GGAAmt.Text) > 0d)
            {
                ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80GGA = checked((long)System.Math.Round(Conversion.Val(this.txt80GGAAmt.Text)));
            }

            if (Conversion.Val(this.txt80GGCAmt.Text) > 0d)
            {
                ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80GGC = checked((long)System.Math.Round(Conversion.Val(this.txt80GGCAmt.Text)));
            }

            if (Conversion.Val(this.txt80UAmt.Text) > 0d)
            {
                ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80U = checked((long)System.Math.Round(Conversion.Val(this.txt80UAmt.Text)));
            }

            if (Conversion.Val(this.txt80RRBAmt.Text) > 0d)
            {
                ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80RRB = checked((long)System.Math.Round(Conversion.Val(this.txt80RRBAmt.Text)));
            }

            if (Conversion.Val(this.txt80QQBAmt.Text) > 0d)
            {
                ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80QQB = checked((long)System.Math.Round(Conversion.Val(this.txt80QQBAmt.Text)));
            }

            if (Operators.CompareString(txtForm10CCDAckno.Text, "", false) != 0)
            {
                ITR2.ScheduleVIA.UsrDeductUndChapVIA.Form10CCDAckNum = txtForm10CCDAckno.Text;
            }

            if (Operators.CompareString(txtForm10CCEAckno.Text, "", false) != 0)
            {
                ITR2.ScheduleVIA.UsrDeductUndChapVIA.Form10CCEAckNum = txtForm10CCEAckno.Text;
            }

            if (Conversion.Val(this.txt80TTAAmt.Text) > 0d)
            {
                ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80TTA = checked((long)System.Math.Round(Conversion.Val(this.txt80TTAAmt.Text)));
            }

            if (Conversion.Val(this.txt80TTBAmt.Text) > 0d)
            {
                ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80TTB = checked((long)System.Math.Round(Conversion.Val(this.txt80TTBAmt.Text)));
            }

            if (Conversion.Val(this.txt80CCHAmt.Text) > 0d)
            {
                ITR2.ScheduleVIA.UsrDeductUndChapVIA.AnyOthSec80CCH = checked((long)System.Math.Round(Conversion.Val(this.txt80CCHAmt.Text)));
            }

            // Unlike the per-section amounts, the total is written even when it is 0. It is taken
            // from txtTotalDeduction rather than added up from the fields above, so its agreement
            // with them depends on whatever fills that box.
            ITR2.ScheduleVIA.UsrDeductUndChapVIA.TotalChapVIADeductions = checked((long)System.Math.Round(Conversion.Val(this.txtTotalDeduction.Text)));
            // This second block mirrors the first but reads the "Allowable" boxes. It carries only
            // amounts, with no PRAN, 80DDB type, disease name or acknowledgement numbers.
            ITR2.ScheduleVIA.DeductUndChapVIA = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleVIAJson.DeductUndChapVIAJson();
            if (Conversion.Val(this.txt80CAllowable.Text) > 0d)
            {
                ITR2.ScheduleVIA.DeductUndChapVIA.Section80C = checked((long)System.Math.Round(Conversion.Val(this.txt80CAllowable.Text)));
            }

            if (Conversion.Val(this.txt80CCCAllowable.Text) > 0d)
            {
                ITR2.ScheduleVIA.DeductUndChapVIA.Section80CCC = checked((long)System.Math.Round(Conversion.Val(this.txt80CCCAllowable.Text)));
            }

            if (Conversion.Val(this.txt80CCD1EmployeeAllowable.Text) > 0d)
            {
                ITR2.ScheduleVIA.DeductUndChapVIA.Section80CCDEmployeeOrSE = checked((long)System.Math.Round(Conversion.Val(this.txt80CCD1EmployeeAllowable.Text)));
            }

            if (Conversion.Val(this.txt80CCD1BAllowable.Text) > 0d)
            {
                ITR2.ScheduleVIA.DeductUndChapVIA.Section80CCD1B = checked((long)System.Math.Round(Conversion.Val(this.txt80CCD1BAllowable.Text)));
            }

            if (Conversion.Val(this.txt80CCD2EmployerAllowable.Text) > 0d)
            {
                ITR2.ScheduleVIA.DeductUndChapVIA.Section80CCDEmployer = checked((long)System.Math.Round(Conversion.Val(this.txt80CCD2EmployerAllowable.Text)));
            }

            if (Conversion.Val(this.txt80DAllowable.Text) > 0d)
            {
                ITR2.ScheduleVIA.DeductUndChapVIA.Section80D = checked((long)System.Math.Round(Conversion.Val(this.txt80DAllowable.Text)));
            }

            if (Conversion.Val(this.txt80DDAllowable.Text) > 0d)
            {
                ITR2.ScheduleVIA.DeductUndChapVIA.Section80DD = checked((long)System.Math.Round(Conversion.Val(this.txt80DDAllowable.Text)));
            }

            if (Conversion.Val(this.txt80DDBAllowable.Text) > 0d)
            {
                ITR2.ScheduleVIA.DeductUndChapVIA.Section80DDB = checked((long)System.Math.Round(Conversion.Val(this.txt80DDBAllowable.Text)));
            }

            // As in the claimed block, a blank or zero allowable box leaves the field unset
            // instead of writing 0.
            if (Conversion.Val(this.txt80EAllowable.Text) > 0d)
            {
                ITR2.ScheduleVIA.DeductUndChapVIA.Section80E = checked((long)System.Math.Round(Conversion.Val(this.txt80EAllowable.Text)));
            }

            if (Conversion.Val(this.txt80EEAllowable.Text) > 0d)
            {
                ITR2.ScheduleVIA.DeductUndChapVIA.Section80EE = checked((long)System.Math.Round(Conversion.Val(this.txt80EEAllowable.Text)));
            }


            if (Conversion.Val(this.txt80EEAAllowable.Text) > 0d)
            {
                ITR2.ScheduleVIA.DeductUndChapVIA.Section80EEA = checked((long)System.Math.Round(Conversion.Val(this.txt80EEAAllowable.Text)));
            }

            if (Conversion.Val(this.txt80EEBAllowable.Text) > 0d)
            {
                ITR2.ScheduleVIA.DeductUndChapVIA.Section80EEB = checked((long)System.Math.Round(Conversion.Val(this.txt80EEBAllowable.Text)));
            }

            if (Conversion.Val(this.txt80GAllowable.Text) > 0d)
            {
                ITR2.ScheduleVIA.DeductUndChapVIA.Section80G = checked((long)System.Math.Round(Conversion.Val(this.txt80GAllowable.Text)));
            }

            if (Conversion.Val(this.txt80GGAllowable.Text) > 0d)
            {
                ITR2.ScheduleVIA.DeductUndChapVIA.Section80GG = checked((long)System.Math.Round(Conversion.Val(this.txt80GGAllowable.Text)));
            }

            if (Conversion.Val(this.txt80GGAAllowable.Text) > 0d)
            {
                ITR2.ScheduleVIA.DeductUndChapVIA.Section80GGA = checked((long)System.Math.Round(Conversion.Val(this.txt80GGAAllowable.Text)));
            }

            if (Conversion.Val(this.txt80GGCAllowable.Text) > 0d)
            {
                ITR2.ScheduleVIA.DeductUndChapVIA.Section80GGC = checked((long)System.Math.Round(Conversion.Val(this.txt80GGCAllowable.Text)));
            }

            // The allowable boxes are read independently of the claimed ones above. Nothing here
            // caps an allowable amount at the claimed one.
            if (Conversion.Val(this.txt80UAllowable.Text) > 0d)
            {
                ITR2.ScheduleVIA.DeductUndChapVIA.Section80U = checked((long)System.Math.Round(Conversion.Val(this.txt80UAllowable.Text)));
            }

            if (Conversion.Val(this.txt80RRBAllowable.Text) > 0d)
            {
                ITR2.ScheduleVIA.DeductUndChapVIA.Section80RRB = checked((long)System.Math.Round(Conversion.Val(this.txt80RRBAllowable.Text)));
            }

            if (Conversion.Val(this.txt80QQBAllowable.Text) > 0d)
            {
                ITR2.ScheduleVIA.DeductUndChapVIA.Section80QQB = checked((long)System.Math.Round(Conversion.Val(this.txt80QQBAllowable.Text)));
            }

            if (Conversion.Val(this.txt80TTAAllowable.Text) > 0d)
            {
                ITR2.ScheduleVIA.DeductUndChapVIA.Section80TTA = checked((long)System.Math.Round(Conversion.Val(this.txt80TTAAllowable.Text)));
            }

            if (Conversion.Val(this.txt80TTBAllowable.Text) > 0d)
            {
                ITR2.ScheduleVIA.DeductUndChapVIA.Section80TTB = checked((long)System.Math.Round(Conversion.Val(this.txt80TTBAllowable.Text)));
            }

            if (Conversion.Val(this.txt80CCHAllowable.Text) > 0d)
            {
                ITR2.ScheduleVIA.DeductUndChapVIA.AnyOthSec80CCH = checked((long)System.Math.Round(Conversion.Val(this.txt80CCHAllowable.Text)));
            }

            // Written unconditionally from txtTotalDeductionAllowable, the same way the claimed
            // total is written from txtTotalDeduction.
            ITR2.ScheduleVIA.DeductUndChapVIA.TotalChapVIADeductions = checked((long)System.Math.Round(Conversion.Val(this.txtTotalDeductionAllowable.Text)));
            // Exact, case-sensitive match on "No". Any other text, including "no" or a blank box,
            // skips the whole Schedule80D section and leaves ITR2.Schedule80D as it was on entry.
            if (Operators.CompareString(cboNewTaxRegime.Text, "No", false) == 0)
            {
                ITR2.Schedule80D = new BriteRex.API21.ITR2_25MainJson.ITRJson.Schedule80DJson();
                ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth = new BriteRex.API21.ITR2_25MainJson.ITRJson.Schedule80DJson.Sec80DSelfFamSrCtznHealthJson();

                // Three-way mapping: "Yes" gives "Y" and "No" gives "N". Anything else, a blank
                // box included, falls through to "S".
                if (Operators.CompareString(this.cboSeniorCitizenFlag.Text, "Yes", false) == 0)
                {
                    ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag = "Y";
                }
                else if (Operators.CompareString(this.cboSeniorCitizenFlag.Text, "No", false) == 0)
                {
                    ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag = "N";
                }
                else
                {
                    ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag = "S";
                }

                // These seven self-and-family amounts are set without a positive check, so blank
                // boxes become 0 instead of staying unset as they do in ScheduleVIA.
                ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.SelfAndFamily = checked((long)System.Math.Round(Conversion.Val(txtSelfAndFamily.Text)));
                ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.HealthInsPremSlfFam = checked((long)System.Math.Round(Conversion.Val(txtHealthInsPremSlfFam.Text)));
                ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpSlfFam = checked((long)System.Math.Round(Conversion.Val(txtPrevHlthChckUpSlfFam.Text)));
                ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.SelfAndFamilySeniorCitizen = checked((long)System.Math.Round(Conversion.Val(txtSelfAndFamilySeniorCitizen.Text)));
                ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremSlfFamSrCtzn = checked((long)System.Math.Round(Conversion.Val(txtHlthInsPremSlfFamSrCtzn.Text)));
                ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpSlfFamSrCtzn = checked((long)System.Math.Round(Conversion.Val(txtPrevHlthChckUpSlfFamSrCtzn.Text)));
                ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.MedicalExpSlfFamSrCtzn = checked((long)System.Math.Round(Conversion.Val(txtMedicalExpSlfFamSrCtzn.Text)));

                // Same three-way mapping as the self flag above, except that the fallback code is
                // "P".
                if (Operators.CompareString(this.cboParentsSeniorCitizenFlag.Text, "Yes", false) == 0)
                {
                    ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag = "Y";
                }
                else if (Operators.CompareString(this.cboParentsSeniorCitizenFlag.Text, "No", false) == 0)
                {
                    ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag = "N";
                }
                else
                {
                    ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag = "P";
                }

                // These eight parent and eligibility amounts are also written unconditionally.
                // EligibleAmountOfDedn is copied from its own box, not derived from the amounts
                // above it.
                ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.Parents = checked((long)System.Math.Round(Conversion.Val(txtParents.Text)));
                ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremParents = checked((long)System.Math.Round(Conversion.Val(txtHlthInsPremParents.Text)));
                ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpParents = checked((long)System.Math.Round(Conversion.Val(txtPrevHlthChckUpParents.Text)));
                ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizen = checked((long)System.Math.Round(Conversion.Val(txtParentsSeniorCitizen.Text)));
                ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremParentsSrCtzn = checked((long)System.Math.Round(Conversion.Val(txtHlthInsPremParentsSrCtzn.Text)));
                ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpParentsSrCtzn = checked((long)System.Math.Round(Conversion.Val(txtPrevHlthChckUpParentsSrCtzn.Text)));
                ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.MedicalExpParentsSrCtzn = checked((long)System.Math.Round(Conversion.Val(txtMedicalExpParentsSrCtzn.Text)));
                ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.EligibleAmountOfDedn = checked((long)System.Math.Round(Conversion.Val(txtEligibleAmountOfDedn.Text)));

                // The self-and-family insurer detail is built only when this premium box is
                // positive. With a zero premium, Sec80DSelfFamHIDtls is never created even if the
                // grid has rows.
                if (Conversion.Val(this.txtHealthInsPremSlfFam.Text) > 0d)
                {
                    ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamHIDtls = new BriteRex.API21.ITR2_25MainJson.ITRJson.Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sec80DSelfFamHIDtlsJson();
                    ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamHIDtls.Sch80DInsDtls = new List<BriteRex.API21.ITR2_25MainJson.ITRJson.Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sch80DInsDtlsJson>();
                    // NonEmptyRowCount minus one is the last row index read. An empty sheet gives
                    // -1, so the loop body never runs and the list stays empty. A count of 3 reads
                    // rows 0, 1 and 2.
                    int count = checked(spr80DHealthIns1a_Sheet1.NonEmptyRowCount - 1);
                    // Rows are read in sheet order starting at row 0 and none is skipped. A row
                    // inside this range with blank cells still becomes an entry with empty strings
                    // and an amount of 0.
                    for (int item = 0, loopTo = count; item <= loopTo; item = checked(item + 1))
                    {
                        var itemOfInsurerDetail = new BriteRex.API21.ITR2_25MainJson.ITRJson.Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sch80DInsDtlsJson();
                        // The column layout is 0 for insurer name, 1 for policy number and 2 for
                        // amount. The three grids below are read with the same layout.
                        itemOfInsurerDetail.InsurerName = spr80DHealthIns1a_Sheet1.Cells[(int)item, 0].Text;
                        itemOfInsurerDetail.PolicyNo = spr80DHealthIns1a_Sheet1.Cells[(int)item, 1].Text;
                        // The amount cell's text follows the same Val, round-to-even and
                        // checked-cast path as the text boxes, so non-numeric text gives 0.
                        itemOfInsurerDetail.HealthInsAmt = checked((long)System.Math.Round(Conversion.Val(spr80DHealthIns1a_Sheet1.Cells[(int)item, 2].Text)));
                        ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamHIDtls.Sch80DInsDtls.Add(itemOfInsurerDetail);
                    }
                    // TotalPayments comes from the premium box, not from adding up the grid
                    // amounts. For example, rows of 10000 and 5000 with a box of 12000 send 12000.
                    ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamHIDtls.TotalPayments = checked((long)System.Math.Round(Conversion.Val(txtHealthInsPremSlfFam.Text)));
                }

                // Same pattern for the senior-citizen self-and-family grid
                // spr80DHealthIns1b_Sheet1, gated by its own premium box.
                if (Conversion.Val(this.txtHlthInsPremSlfFamSrCtzn.Text) > 0d)
                {
                    ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamSrCtznHIDtls = new BriteRex.API21.ITR2_25MainJson.ITRJson.Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sec80DSelfFamSrCtznHIDtlsJson();
                    ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamSrCtznHIDtls.Sch80DInsDtls = new List<BriteRex.API21.ITR2_25MainJson.ITRJson.Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sch80DInsDtlsJson>();
                    // The same bound rule applies: an empty sheet gives -1 and produces an empty
                    // list.
                    int cnt = checked(spr80DHealthIns1b_Sheet1.NonEmptyRowCount - 1);
                    for (int item = 0, loopTo1 = cnt; item <= loopTo1; item = checked(item + 1))
                    {
                        var itemOfInsurerDetail = new BriteRex.API21.ITR2_25MainJson.ITRJson.Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sch80DInsDtlsJson();
                        itemOfInsurerDetail.InsurerName = spr80DHealthIns1b_Sheet1.Cells[(int)item, 0].Text;
                        itemOfInsurerDetail.PolicyNo = spr80DHealthIns1b_Sheet1.Cells[(int)item, 1].Text;
                        itemOfInsurerDetail.HealthInsAmt = checked((long)System.Math.Round(Conversion.Val(spr80DHealthIns1b_Sheet1.Cells[(int)item, 2].Text)));
                        ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamSrCtznHIDtls.Sch80DInsDtls.Add(itemOfInsurerDetail);
                    }
                    // Taken from txtHlthInsPremSlfFamSrCtzn, the same box that gated this block,
                    // so this total is always positive here.
                    ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamSrCtznHIDtls.TotalPayments = checked((long)System.Math.Round(Conversion.Val(txtHlthInsPremSlfFamSrCtzn.Text)));
                }

                // Parents grid spr80DHealthIns2a_Sheet1, built only when txtHlthInsPremParents is
                // positive.
                if (Conversion.Val(this.txtHlthInsPremParents.Text) > 0d)
                {
                    ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsHIDtls = new BriteRex.API21.ITR2_25MainJson.ITRJson.Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sec80DParentsHIDtlsJson();
                    ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsHIDtls.Sch80DInsDtls = new List<BriteRex.API21.ITR2_25MainJson.ITRJson.Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sch80DInsDtlsJson>();
                    // Rows 0 through NonEmptyRowCount - 1 of the parents sheet are read, with the
                    // same column layout as the self-and-family sheets.
                    int cntart = checked(spr80DHealthIns2a_Sheet1.NonEmptyRowCount - 1);
                    for (int item = 0, loopTo2 = cntart; item <= loopTo2; item = checked(item + 1))
                    {
                        var itemOfInsurerDetail = new BriteRex.API21.ITR2_25MainJson.ITRJson.Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sch80DInsDtlsJson();
                        itemOfInsurerDetail.InsurerName = spr80DHealthIns2a_Sheet1.Cells[(int)item, 0].Text;
                        itemOfInsurerDetail.PolicyNo = spr80DHealthIns2a_Sheet1.Cells[(int)item, 1].Text;
                        itemOfInsurerDetail.HealthInsAmt = checked((long)System.Math.Round(Conversion.Val(spr80DHealthIns2a_Sheet1.Cells[(int)item, 2].Text)));
                        ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsHIDtls.Sch80DInsDtls.Add(itemOfInsurerDetail);
                    }
                    ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsHIDtls.TotalPayments = checked((long)System.Math.Round(Conversion.Val(txtHlthInsPremParents.Text)));
                }

                // Senior-citizen parents grid. Each of the four sections gets its own new List, so
                // entries never mix between sections even though they share the Sch80DInsDtlsJson
                // item type.
                if (Conversion.Val(this.txtHlthInsPremParentsSrCtzn.Text) > 0d)
                {
                    ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsSrCtznHIDtls = new BriteRex.API21.ITR2_25MainJson.ITRJson.Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sec80DParentsSrCtznHIDtlsJson();
                    ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsSrCtznHIDtls.Sch80DInsDtls = new List<BriteRex.API21.ITR2_25MainJson.ITRJson.Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sch80DInsDtlsJson>();
                    // The bound follows the same rule as the other three sheets, so an empty
                    // spr80DHealthIns2b_Sheet1 leaves this list empty.
                    int cntpr = checked(spr80DHealthIns2b_Sheet1.NonEmptyRowCount - 1);
                    for (int item = 0, loopTo3 = cntpr; item <= loopTo3; item = checked(item + 1))
                    {
                        var itemOfInsurerDetail = new BriteRex.API21.ITR2_25MainJson.ITRJson.Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sch80DInsDtlsJson();
                        itemOfInsurerDetail.InsurerName = spr80DHealthIns2b_Sheet1.Cells[(int)item, 0].Text;
                        itemOfInsurerDetail.PolicyNo = spr80DHealthIns2b_Sheet1.Cells[(int)item, 1].Text;
                        itemOfInsurerDetail.HealthInsAmt = checked((long)System.Math.Round(Conversion.Val(spr80DHealthIns2b_Sheet1.Cells[(int)item, 2].Text)));
                        ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsSrCtznHIDtls.Sch80DInsDtls.Add(itemOfInsurerDetail);
                    }
                    // As in the other three sections, this total comes from the box that gated the
                    // block, so it is always positive and may differ from the sum of the grid
                    // rows.
                    ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsSrCtznHIDtls.TotalPayments = checked((long)System.Math.Round(Conversion.Val(txtHlthInsPremParentsSrCtzn.Text)));
                }
            }
        }
    }
}
