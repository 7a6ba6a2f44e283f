/*
 * Copies the deduction sections of an already-parsed return object into this form's controls.
 * Claimed amounts under UsrDeductUndChapVIA go into the "Amt" boxes only when positive, while the
 * allowed amounts under DeductUndChapVIA and the grand totals are always written. Pension fund
 * entries and PRAN numbers are written row by row into their two spreadsheets. The pension sheet's
 * change handler runs right after that sheet is filled. The Schedule80D health details then fill
 * the 80D boxes and the two senior-citizen flag combos. ScheduleVIA and Schedule80D are handled
 * independently, so either may be absent without affecting the other.
 */
using ElvaTec;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
using Syncfusion.Pdf;
using System;
using System.Windows.Forms;
using System.Xml.Serialization;
using WIN = System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR2_26
    {
        /// <summary>
        /// Reads objJSon without reassigning it, despite the ref parameter. Each control written
        /// here keeps its earlier content whenever its branch is skipped, because nothing is
        /// cleared first. A missing ScheduleVIA leaves every Chapter VI-A control untouched, and a
        /// missing Schedule80D leaves every 80D control untouched.
        /// </summary>
        private void ImportScheduleVIA_80D(ref BriteRex.API21.ITR2_26MainJson objJSon)
        {
            // Row cursor for the pension sheet. It is a short and is incremented under checked, so
            // it would throw OverflowException after 32767 rows.
            short i = 0;
            if (Information.IsNothing((object)objJSon.ITR.ITR2.ScheduleVIA) == false)
            {
                // Conversion.Val turns the value into a double, for example "150000" becomes
                // 150000, which is written back as "150000". A value of zero or below skips the
                // assignment, so the box keeps whatever it showed before the import. The same
                // pattern repeats for every section amount below.
                if (Conversion.Val((object)objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80C) > 0.0)
                    txt80CAmt.Text = Conversions.ToString((object)Conversion.Val((object)objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80C));
                if (Conversion.Val((object)objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80CCC) > 0.0)
                    txt80CCCAmt.Text = Conversions.ToString((object)Conversion.Val((object)objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80CCC));
                if (Information.IsNothing((object)objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.PensionContribution80CCC) == false)
                {
                    foreach (BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleVIAJson.UsrDeductUndChapVIAJson.PensionContributionFundJson pensionContributionFundJson in objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.PensionContribution80CCC)
                    {
                        // The count is fixed, but it is compared with a row count that grows, so
                        // once the test passes, a row is added on each pass. For example, with
                        // RowCount 3 and 5 entries, the sheet grows 3→4→5→6→7 over the first four
                        // passes and stops at 7, while rows 0 to 4 get data. When the count is
                        // below RowCount-1 from the start, the sheet is not resized.
                        if (objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.PensionContribution80CCC.Count >= checked(this.spr80cccPensionfund_Sheet1.RowCount - 1))
                            this.spr80cccPensionfund_Sheet1.RowCount = checked(this.spr80cccPensionfund_Sheet1.RowCount + 1);
                        // Column 0 takes the identifier type, column 1 the identifier name and
                        // column 2 the amount, one entry per row starting at row 0.
                        this.spr80cccPensionfund_Sheet1.Cells[(int)i, 0].Text = pensionContributionFundJson.TypeofIdentifier;
                        this.spr80cccPensionfund_Sheet1.Cells[(int)i, 1].Text = pensionContributionFundJson.NameofIdentifier;
                        this.spr80cccPensionfund_Sheet1.Cells[(int)i, 2].Text = Conversions.ToString(pensionContributionFundJson.Amount);
                        i = checked((short)((int)i + 1));
                    }
                }
                // Calls the sheet's change handler with null sender and arguments, so its handling
                // sees the imported rows. It is called even when the pension list was null and no
                // rows were written.
                this.spr80cccPensionfund_Change((object)null, null);
                if (Conversion.Val((object)objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80CCDEmployeeOrSE) > 0.0)
                    txt80CCD1EmployeeAmt.Text = Conversions.ToString((object)Conversion.Val((object)objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80CCDEmployeeOrSE));
                if (Conversion.Val((object)objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80CCD1B) > 0.0)
                    txt80CCD1BAmt.Text = Conversions.ToString((object)Conversion.Val((object)objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80CCD1B));
                if (Conversion.Val((object)objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80CCDEmployer) > 0.0)
                    txt80CCD2EmployerAmt.Text = Conversions.ToString((object)Conversion.Val((object)objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80CCDEmployer));
                // Separate cursor for the PRAN sheet, starting at row 0. Unlike the pension sheet,
                // this sheet's row count is not changed here.
                short index = 0;
                if (Information.IsNothing((object)objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.PRANDtls) == false)
                {
                    foreach (BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleVIAJson.UsrDeductUndChapVIAJson.PRANDtlsJson prand in objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.PRANDtls)
                    {
                        // Null PRAN numbers are skipped without advancing the cursor, so the
                        // entries pack with no gaps. For example, [A, null, B] fills rows 0 and 1.
                        if (Information.IsNothing((object)prand.PRANNum) == false)
                        {
                            this.sprPRANNo_Sheet1.Cells[(int)index, 0].Text = prand.PRANNum;
                            index = checked((short)((int)index + 1));
                        }
                    }
                }
                if (Conversion.Val((object)objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80D) > 0.0)
                    txt80DAmt.Text = Conversions.ToString((object)Conversion.Val((object)objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80D));
                if (Conversion.Val((object)objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80DD) > 0.0)
                    txt80DDAmt.Text = Conversions.ToString((object)Conversion.Val((object)objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80DD));
                // The type combo and the disease name are set only when the 80DDB amount is
                // positive. Otherwise both keep their previous state even if the object carries
                // values for them.
                if (Conversion.Val((object)objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80DDB) > 0.0)
                {
                    txt80DDBAmt.Text = Conversions.ToString((object)Conversion.Val((object)objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80DDB));
                    // The user type is parsed with Val and rounded with Math.Round, which rounds
                    // halves to even (2.5 gives 2, 1.5 gives 2). The result must be a valid item
                    // index, because ComboBox.SelectedIndex throws ArgumentOutOfRangeException for
                    // values outside -1 to Count-1.
                    this.cbo80DDBType.SelectedIndex = checked((int)Math.Round(Conversion.Val(objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80DDBUsrType)));
                    // Setting Text rather than SelectedIndex lets a name show even when it does
                    // not match any list item.
                    this.cbo80DDBDiseaseName.Text = objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.NameOfSpecDisease80DDB;
                }
                if (Conversion.Val((object)objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80E) > 0.0)
                    txt80EAmt.Text = Conversions.ToString((object)Conversion.Val((object)objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80E));
                if (Conversion.Val((object)objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80EE) > 0.0)
                    txt80EEAmt.Text = Conversions.ToString((object)Conversion.Val((object)objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80EE));
                if (Conversion.Val((object)objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80EEA) > 0.0)
                    txt80EEAAmt.Text = Conversions.ToString((object)Conversion.Val((object)objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80EEA));
                if (Conversion.Val((object)objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80EEB) > 0.0)
                    txt80EEBAmt.Text = Conversions.ToString((object)Conversion.Val((object)objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80EEB));
                if (Conversion.Val((object)objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80G) > 0.0)
                    txt80GAmt.Text = Conversions.ToString((object)Conversion.Val((object)objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80G));
                if (Conversion.Val((object)objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80GG) > 0.0)
                    txt80GGAmt.Text = Conversions.ToString((object)Conversion.Val((object)objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80GG));
                if (Conversion.Val((object)objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80GGA) > 0.0)
                    txt80GGAAmt.Text = Conversions.ToString((object)Conversion.Val((object)objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80GGA));
                if (Conversion.Val((object)objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80GGC) > 0.0)
                    txt80GGCAmt.Text = Conversions.ToString((object)Conversion.Val((object)objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80GGC));
                if (Conversion.Val((object)objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80U) > 0.0)
                    txt80UAmt.Text = Conversions.ToString((object)Conversion.Val((object)objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80U));
                if (Conversion.Val((object)objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80RRB) > 0.0)
                    txt80RRBAmt.Text = Conversions.ToString((object)Conversion.Val((object)objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80RRB));
                if (Conversion.Val((object)objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80QQB) > 0.0)
                    txt80QQBAmt.Text = Conversions.ToString((object)Conversion.Val((object)objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80QQB));
                if (Conversion.Val((object)objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80TTA) > 0.0)
                    txt80TTAAmt.Text = Conversions.ToString((object)Conversion.Val((object)objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80TTA));
                if (Conversion.Val((object)objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80TTB) > 0.0)
                    txt80TTBAmt.Text = Conversions.ToString((object)Conversion.Val((object)objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80TTB));
                if (Conversion.Val((object)objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.AnyOthSec80CCH) > 0.0)
                    txt80CCHAmt.Text = Conversions.ToString((object)Conversion.Val((object)objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.AnyOthSec80CCH));
                // The claimed total has no positive-value check, so a zero or missing total is
                // shown as "0". This differs from the per-section claimed boxes above.
                txtTotalDeduction.Text = Conversions.ToString((object)Conversion.Val((object)objJSon.ITR.ITR2.ScheduleVIA.UsrDeductUndChapVIA.TotalChapVIADeductions));
                // Every allowed amount from DeductUndChapVIA is written unconditionally, so a zero
                // overwrites whatever was there. These boxes always end up with a number after an
                // import of ScheduleVIA.
                this.txt80CAllowable.Text = Conversions.ToString((object)Conversion.Val((object)objJSon.ITR.ITR2.ScheduleVIA.DeductUndChapVIA.Section80C));
                this.txt80CCCAllowable.Text = Conversions.ToString((object)Conversion.Val((object)objJSon.ITR.ITR2.ScheduleVIA.DeductUndChapVIA.Section80CCC));
                this.txt80CCD1EmployeeAllowable.Text = Conversions.ToString((object)Conversion.Val((object)objJSon.ITR.ITR2.ScheduleVIA.DeductUndChapVIA.Section80CCDEmployeeOrSE));
                this.txt80CCD1BAllowable.Text = Conversions.ToString((object)Conversion.Val((object)objJSon.ITR.ITR2.ScheduleVIA.DeductUndChapVIA.Section80CCD1B));
                this.txt80CCD2EmployerAllowable.Text = Conversions.ToString((object)Conversion.Val((object)objJSon.ITR.ITR2.ScheduleVIA.DeductUndChapVIA.Section80CCDEmployer));
                this.txt80DAllowable.Text = Conversions.ToString((object)Conversion.Val((object)objJSon.ITR.ITR2.ScheduleVIA.DeductUndChapVIA.Section80D));
                this.txt80DDAllowable.Text = Conversions.ToString((object)Conversion.Val((object)objJSon.ITR.ITR2.ScheduleVIA.DeductUndChapVIA.Section80DD));
                this.txt80DDBAllowable.Text = Conversions.ToString((object)Conversion.Val((object)objJSon.ITR.ITR2.ScheduleVIA.DeductUndChapVIA.Section80DDB));
                this.txt80EAllowable.Text = Conversions.ToString((object)Conversion.Val((object)objJSon.ITR.ITR2.ScheduleVIA.DeductUndChapVIA.Section80E));
                this.txt80EEAllowable.Text = Conversions.ToString((object)Conversion.Val((object)objJSon.ITR.ITR2.ScheduleVIA.DeductUndChapVIA.Section80EE));
                this.txt80EEAAllowable.Text = Conversions.ToString((object)Conversion.Val((object)objJSon.ITR.ITR2.ScheduleVIA.DeductUndChapVIA.Section80EEA));
                this.txt80EEBAllowable.Text = Conversions.ToString((object)Conversion.Val((object)objJSon.ITR.ITR2.ScheduleVIA.DeductUndChapVIA.Section80EEB));
                this.txt80GAllowable.Text = Conversions.ToString((object)Conversion.Val((object)objJSon.ITR.ITR2.ScheduleVIA.DeductUndChapVIA.Section80G));
                this.txt80GGAllowable.Text = Conversions.ToString((object)Conversion.Val((object)objJSon.ITR.ITR2.ScheduleVIA.DeductUndChapVIA.Section80GG));
                this.txt80GGAAllowable.Text = Conversions.ToString((object)Conversion.Val((object)objJSon.ITR.ITR2.ScheduleVIA.DeductUndChapVIA.Section80GGA));
                this.txt80GGCAllowable.Text = Conversions.ToString((object)Conversion.Val((object)objJSon.ITR.ITR2.ScheduleVIA.DeductUndChapVIA.Section80GGC));
                this.txt80UAllowable.Text = Conversions.ToString((object)Conversion.Val((object)objJSon.ITR.ITR2.ScheduleVIA.DeductUndChapVIA.Section80U));
                this.txt80RRBAllowable.Text = Conversions.ToString((object)Conversion.Val((object)objJSon.ITR.ITR2.ScheduleVIA.DeductUndChapVIA.Section80RRB));
                this.txt80QQBAllowable.Text = Conversions.ToString((object)Conversion.Val((object)objJSon.ITR.ITR2.ScheduleVIA.DeductUndChapVIA.Section80QQB));
                this.txt80TTAAllowable.Text = Conversions.ToString((object)Conversion.Val((object)objJSon.ITR.ITR2.ScheduleVIA.DeductUndChapVIA.Section80TTA));
                this.txt80TTBAllowable.Text = Conversions.ToString((object)Conversion.Val((object)objJSon.ITR.ITR2.ScheduleVIA.DeductUndChapVIA.Section80TTB));
                this.txt80CCHAllowable.Text = Conversions.ToString((object)Conversion.Val((object)objJSon.ITR.ITR2.ScheduleVIA.DeductUndChapVIA.AnyOthSec80CCH));
                this.txtTotalDeductionAllowable.Text = Conversions.ToString((object)Conversion.Val((object)objJSon.ITR.ITR2.ScheduleVIA.DeductUndChapVIA.TotalChapVIADeductions));
            }
            if (Information.IsNothing((object)objJSon.ITR.ITR2.Schedule80D) == false)
            {
                // The comparisons are binary and case-sensitive because the third argument is
                // false, so "y" does not match. The mapping is "Y"→0, "N"→1 and "S"→2. Any other
                // value leaves the selection unchanged, and that includes null, which
                // CompareString treats as an empty string.
                if (Operators.CompareString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag, "Y", false) == 0)
                    this.cboSeniorCitizenFlag.SelectedIndex = 0;
                else if (Operators.CompareString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag, "N", false) == 0)
                    this.cboSeniorCitizenFlag.SelectedIndex = 1;
                else if (Operators.CompareString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag, "S", false) == 0)
                    this.cboSeniorCitizenFlag.SelectedIndex = 2;
                // The self-and-family figures are written without the positive-value check used
                // for Chapter VI-A amounts, so zeros appear as "0".
                this.txtSelfAndFamily.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.SelfAndFamily);
                this.txtHealthInsPremSlfFam.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.HealthInsPremSlfFam);
                this.txtPrevHlthChckUpSlfFam.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpSlfFam);
                this.txtSelfAndFamilySeniorCitizen.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.SelfAndFamilySeniorCitizen);
                this.txtHlthInsPremSlfFamSrCtzn.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremSlfFamSrCtzn);
                this.txtPrevHlthChckUpSlfFamSrCtzn.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpSlfFamSrCtzn);
                this.txtMedicalExpSlfFamSrCtzn.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.MedicalExpSlfFamSrCtzn);
                // The parents' flag uses its own mapping, with "P" rather than "S" in third
                // position: "Y"→0, "N"→1, "P"→2. Unmatched values leave the combo as it was.
                if (Operators.CompareString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag, "Y", false) == 0)
                    this.cboParentsSeniorCitizenFlag.SelectedIndex = 0;
                else if (Operators.CompareString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag, "N", false) == 0)
                    this.cboParentsSeniorCitizenFlag.SelectedIndex = 1;
                else if (Operators.CompareString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag, "P", false) == 0)
                    this.cboParentsSeniorCitizenFlag.SelectedIndex = 2;
                // The parents' figures follow the same unconditional pattern as the
                // self-and-family block, covering both the non-senior and senior-citizen boxes.
                this.txtParents.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.Parents);
                this.txtHlthInsPremParents.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremParents);
                this.txtPrevHlthChckUpParents.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpParents);
                this.txtParentsSeniorCitizen.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizen);
                this.txtHlthInsPremParentsSrCtzn.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremParentsSrCtzn);
                this.txtPrevHlthChckUpParentsSrCtzn.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpParentsSrCtzn);
                this.txtMedicalExpParentsSrCtzn.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.MedicalExpParentsSrCtzn);
                // The eligible deduction is copied as given. It is not recomputed from the figures
                // written above, so it can differ from them if the source object is inconsistent.
                this.txtEligibleAmountOfDedn.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.EligibleAmountOfDedn);
            }
        }
    }
}
