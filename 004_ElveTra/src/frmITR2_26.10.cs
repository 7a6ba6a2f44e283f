/*
 * Fills the ScheduleVIA part, and under one condition the Schedule80D part, of the ITR2 object the
 * caller passes in, using values typed into this form's text boxes, combo boxes and spread grids.
 * Each amount is parsed with Conversion.Val, rounded to a whole number and stored as Int64. Most
 * section amounts are written only when positive, but the totals and all Schedule80D figures are
 * always written. The method runs in three steps: it fills UsrDeductUndChapVIA from the boxes
 * ending in Amt, then DeductUndChapVIA from the boxes ending in Allowable, then Schedule80D only
 * when the regime combo reads "No". Rows in the grids become lists of detail objects.
 */
#region "Imports"
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using BriteRex.API21;
using FarPoint.Win.Spread;
using static BriteRex.API21.ITR2_26MainJson.ITRJson;
#endregion
namespace ElveTra
{
    public partial class frmITR2_26 : System.Windows.Forms.Form
    {
        #region "Partial Class ITR JSON Code Generation Start"
        //ITR-JSON Begin

        //ScheduleVIA -Start Code
        void GenerateScheduleVIA(ref ITR2Json ITR2)
        {
			// A fresh ScheduleVIA is created on every call, so any deduction data that an earlier
			// call left on ITR2 is discarded rather than merged.
			ITR2.ScheduleVIA = new ITR2_26MainJson.ITRJson.ScheduleVIAJson();
			// This block is filled from the text boxes ending in Amt. The matching figures from
			// the boxes ending in Allowable go into the separate DeductUndChapVIA built further
			// down.
			ITR2.ScheduleVIA.UsrDeductUndChapVIA = new ITR2_26MainJson.ITRJson.ScheduleVIAJson.UsrDeductUndChapVIAJson();

			// This pattern repeats for every section amount below. Conversion.Val reads the
			// leading numeric part of the text and gives 0 for empty or non-numeric text. A blank,
			// zero or negative entry therefore skips the assignment, and the property keeps its
			// constructed value. Math.Round on a double rounds halves to even, so 1500.5 becomes
			// 1500 and 1501.5 becomes 1502 before Convert.ToInt64.
			if (Conversion.Val(txt80CAmt.Text.Trim()) > 0)
			{
				// A value such as "150000.40" is stored as 150000; text like "12abc" becomes 12,
				// because Val stops at the first character it cannot read.
				ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80C = Convert.ToInt64(Math.Round(Conversion.Val(txt80CAmt.Text.Trim())));
			}

			if (Conversion.Val(txt80CCCAmt.Text.Trim()) > 0)
			{
				ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80CCC = Convert.ToInt64(Math.Round(Conversion.Val(txt80CCCAmt.Text.Trim())));

                // The pension fund grid is nested under the 80CCC amount check. Rows entered while
                // that amount box is blank or zero are not exported at all.
                if (spr80cccPensionfund_Sheet1.NonEmptyRowCount > 0)
                {
                    // The list is created only when the grid has rows, so with an empty grid
                    // PensionContribution80CCC stays at its constructed value instead of becoming
                    // an empty list.
                    ITR2.ScheduleVIA.UsrDeductUndChapVIA.PensionContribution80CCC = new List<ScheduleVIAJson.UsrDeductUndChapVIAJson.PensionContributionFundJson>();

                    ScheduleVIAJson.UsrDeductUndChapVIAJson.PensionContributionFundJson PensionContribution80CCC;

                    // Rows are read by index from 0 to NonEmptyRowCount - 1, which assumes the
                    // filled rows start at row 0 with no blank rows in between. Convert.ToInt16
                    // throws OverflowException if the count minus one exceeds 32767.
                    for (Int16 i = 0; i <= Convert.ToInt16(spr80cccPensionfund_Sheet1.NonEmptyRowCount - 1); i++)
                    {
                        PensionContribution80CCC = new ScheduleVIAJson.UsrDeductUndChapVIAJson.PensionContributionFundJson();

                        PensionContribution80CCC.TypeofIdentifier = spr80cccPensionfund_Sheet1.Cells[i, (int)clm80cccPensionfund.TypeOfIdentifier].Text;
                        PensionContribution80CCC.NameofIdentifier = spr80cccPensionfund_Sheet1.Cells[i, (int)clm80cccPensionfund.Identifier].Text;
                        // A non-numeric amount cell becomes 0 through Conversion.Val rather than
                        // raising an error, and the row is still added.
                        PensionContribution80CCC.Amount = Convert.ToInt64(Math.Round(Conversion.Val(spr80cccPensionfund_Sheet1.Cells[i, (int)clm80cccPensionfund.Amount].Text)));

                        ITR2.ScheduleVIA.UsrDeductUndChapVIA.PensionContribution80CCC.Add(PensionContribution80CCC);
                    }
                }
            }

			if (Conversion.Val(txt80CCD1EmployeeAmt.Text.Trim()) > 0)
			{
				ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80CCDEmployeeOrSE = Convert.ToInt64(Math.Round(Conversion.Val(txt80CCD1EmployeeAmt.Text.Trim())));
			}

            // Unlike the pension grid, PRAN rows are exported whenever the grid has any non-empty
            // rows, regardless of any amount box. Two filled rows give a PRANDtls list of two
            // entries.
            if (sprPRANNo_Sheet1.NonEmptyRowCount > 0)
            {
                ITR2.ScheduleVIA.UsrDeductUndChapVIA.PRANDtls = new List<ScheduleVIAJson.UsrDeductUndChapVIAJson.PRANDtlsJson>();

                ScheduleVIAJson.UsrDeductUndChapVIAJson.PRANDtlsJson PRANDtls;

                for (Int16 i = 0; i <= Convert.ToInt16(sprPRANNo_Sheet1.NonEmptyRowCount - 1); i++)
                {
                    PRANDtls = new ScheduleVIAJson.UsrDeductUndChapVIAJson.PRANDtlsJson();

                    // The PRAN cell text is copied as shown in the grid, without trimming.
                    PRANDtls.PRANNum = sprPRANNo_Sheet1.Cells[i, (int)clmPRANNo.PRANNo].Text;

                    ITR2.ScheduleVIA.UsrDeductUndChapVIA.PRANDtls.Add(PRANDtls);
                }
            }

			if (Conversion.Val(txt80CCD1BAmt.Text.Trim()) > 0)
			{
				ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80CCD1B = Convert.ToInt64(Math.Round(Conversion.Val(txt80CCD1BAmt.Text.Trim())));
			}

			if (Conversion.Val(txt80CCD2EmployerAmt.Text.Trim()) > 0)
			{
				ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80CCDEmployer = Convert.ToInt64(Math.Round(Conversion.Val(txt80CCD2EmployerAmt.Text.Trim())));
			}

			if (Conversion.Val(txt80DAmt.Text.Trim()) > 0)
			{
				ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80D = Convert.ToInt64(Math.Round(Conversion.Val(txt80DAmt.Text.Trim())));
			}

			if (Conversion.Val(txt80DDAmt.Text.Trim()) > 0)
			{
				ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80DD = Convert.ToInt64(Math.Round(Conversion.Val(txt80DDAmt.Text.Trim())));
			}

			// Both sides test the same SelectedIndex, so the non-short-circuit & changes nothing.
			// Index 0 (the first item) and -1 (nothing selected) are skipped. The index itself is
			// written as text, so choosing the third item writes "2", and reordering the combo's
			// items changes the exported value.
			if (Conversion.Val(cbo80DDBType.SelectedIndex) > 0 & cbo80DDBType.SelectedIndex > 0)
			{
				ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80DDBUsrType = (Conversion.Val(cbo80DDBType.SelectedIndex)).ToString();
			}

			if (Conversion.Val(txt80DDBAmt.Text.Trim()) > 0)
			{
				ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80DDB = Convert.ToInt64(Math.Round(Conversion.Val(txt80DDBAmt.Text.Trim())));
			}

			if (cbo80DDBDiseaseName.Text != "")
			{
				// Only the text before the first colon is kept, trimmed, so a display text "X1 :
				// description" exports "X1". Text with no colon is exported whole.
				ITR2.ScheduleVIA.UsrDeductUndChapVIA.NameOfSpecDisease80DDB = cbo80DDBDiseaseName.Text.Trim().Split(':')[0].Trim();
			}

			if (Conversion.Val(txt80EAmt.Text.Trim()) > 0)
			{
				ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80E = Convert.ToInt64(Math.Round(Conversion.Val(txt80EAmt.Text.Trim())));
			}

			if (Conversion.Val(txt80EEAmt.Text.Trim()) > 0)
			{
				ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80EE = Convert.ToInt64(Math.Round(Conversion.Val(txt80EEAmt.Text.Trim())));
			}

			if (Conversion.Val(txt80EEAAmt.Text.Trim()) > 0)
			{
				ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80EEA = Convert.ToInt64(Math.Round(Conversion.Val(txt80EEAAmt.Text.Trim())));
			}

			if (Conversion.Val(txt80EEBAmt.Text.Trim()) > 0)
			{
				ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80EEB = Convert.ToInt64(Math.Round(Conversion.Val(txt80EEBAmt.Text.Trim())));
			}

			if (Conversion.Val(txt80GAmt.Text.Trim()) > 0)
			{
				ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80G = Convert.ToInt64(Math.Round(Conversion.Val(txt80GAmt.Text.Trim())));
			}

			if (Conversion.Val(txt80GGAmt.Text.Trim()) > 0)
			{
				ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80GG = Convert.ToInt64(Math.Round(Conversion.Val(txt80GGAmt.Text.Trim())));
			}

			// Acknowledgement numbers are copied without trimming, and any non-empty text,
			// including spaces only, is written.
			if (txt80GG10BAAckNo.Text != "")
			{
				ITR2.ScheduleVIA.UsrDeductUndChapVIA.Form10BAAckNum = txt80GG10BAAckNo.Text;
			}

			if (Conversion.Val(txt80GGAAmt.Text.Trim()) > 0)
			{
				ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80GGA = Convert.ToInt64(Math.Round(Conversion.Val(txt80GGAAmt.Text.Trim())));
			}

			if (Conversion.Val(txt80GGCAmt.Text.Trim()) > 0)
			{
				ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80GGC = Convert.ToInt64(Math.Round(Conversion.Val(txt80GGCAmt.Text.Trim())));
			}

			if (Conversion.Val(txt80UAmt.Text.Trim()) > 0)
			{
				ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80U = Convert.ToInt64(Math.Round(Conversion.Val(txt80UAmt.Text.Trim())));
			}

			if (Conversion.Val(txt80RRBAmt.Text.Trim()) > 0)
			{
				ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80RRB = Convert.ToInt64(Math.Round(Conversion.Val(txt80RRBAmt.Text.Trim())));
			}

			if (Conversion.Val(txt80QQBAmt.Text.Trim()) > 0)
			{
				ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80QQB = Convert.ToInt64(Math.Round(Conversion.Val(txt80QQBAmt.Text.Trim())));
			}

			// The same rule as the 10BA acknowledgement applies here and to the 10CCE number
			// below: any non-empty text is copied exactly as typed.
			if (txtForm10CCDAckno.Text != "")
			{
				ITR2.ScheduleVIA.UsrDeductUndChapVIA.Form10CCDAckNum = txtForm10CCDAckno.Text;
			}

			if (txtForm10CCEAckno.Text != "")
			{
				ITR2.ScheduleVIA.UsrDeductUndChapVIA.Form10CCEAckNum = txtForm10CCEAckno.Text;
			}

			if (Conversion.Val(txt80TTAAmt.Text.Trim()) > 0)
			{
				ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80TTA = Convert.ToInt64(Math.Round(Conversion.Val(txt80TTAAmt.Text.Trim())));
			}

			if (Conversion.Val(txt80TTBAmt.Text.Trim()) > 0)
			{
				ITR2.ScheduleVIA.UsrDeductUndChapVIA.Section80TTB = Convert.ToInt64(Math.Round(Conversion.Val(txt80TTBAmt.Text.Trim())));
			}

			if (Conversion.Val(txt80CCHAmt.Text.Trim()) > 0)
			{
				ITR2.ScheduleVIA.UsrDeductUndChapVIA.AnyOthSec80CCH = Convert.ToInt64(Math.Round(Conversion.Val(txt80CCHAmt.Text.Trim())));
			}

			// The claimed total is written even when zero or blank, unlike the section amounts
			// above. It is read from txtTotalDeduction, not summed here, so it matches the
			// sections only if the form keeps them in step.
			ITR2.ScheduleVIA.UsrDeductUndChapVIA.TotalChapVIADeductions = Convert.ToInt64(Math.Round(Conversion.Val(txtTotalDeduction.Text.Trim())));

			// The second block has the same section names, read from the boxes ending in
			// Allowable, with the same rule of writing only positive values.
			ITR2.ScheduleVIA.DeductUndChapVIA = new ITR2_26MainJson.ITRJson.ScheduleVIAJson.DeductUndChapVIAJson();

			if (Conversion.Val(txt80CAllowable.Text.Trim()) > 0)
			{
				// For example, an allowable box holding "0" or "" leaves Section80C unset here
				// even if the claimed Section80C above was set.
				ITR2.ScheduleVIA.DeductUndChapVIA.Section80C = Convert.ToInt64(Math.Round(Conversion.Val(txt80CAllowable.Text.Trim())));
			}

			if (Conversion.Val(txt80CCCAllowable.Text.Trim()) > 0)
			{
				ITR2.ScheduleVIA.DeductUndChapVIA.Section80CCC = Convert.ToInt64(Math.Round(Conversion.Val(txt80CCCAllowable.Text.Trim())));
			}

			if (Conversion.Val(txt80CCD1EmployeeAllowable.Text.Trim()) > 0)
			{
				ITR2.ScheduleVIA.DeductUndChapVIA.Section80CCDEmployeeOrSE = Convert.ToInt64(Math.Round(Conversion.Val(txt80CCD1EmployeeAllowable.Text.Trim())));
			}

			if (Conversion.Val(txt80CCD1BAllowable.Text.Trim()) > 0)
			{
				ITR2.ScheduleVIA.DeductUndChapVIA.Section80CCD1B = Convert.ToInt64(Math.Round(Conversion.Val(txt80CCD1BAllowable.Text.Trim())));
			}

			if (Conversion.Val(txt80CCD2EmployerAllowable.Text.Trim()) > 0)
			{
				ITR2.ScheduleVIA.DeductUndChapVIA.Section80CCDEmployer = Convert.ToInt64(Math.Round(Conversion.Val(txt80CCD2EmployerAllowable.Text.Trim())));
			}

			if (Conversion.Val(txt80DAllowable.Text.Trim()) > 0)
			{
				ITR2.ScheduleVIA.DeductUndChapVIA.Section80D = Convert.ToInt64(Math.Round(Conversion.Val(txt80DAllowable.Text.Trim())));
			}

			if (Conversion.Val(txt80DDAllowable.Text.Trim()) > 0)
			{
				ITR2.ScheduleVIA.DeductUndChapVIA.Section80DD = Convert.ToInt64(Math.Round(Conversion.Val(txt80DDAllowable.Text.Trim())));
			}

			if (Conversion.Val(txt80DDBAllowable.Text.Trim()) > 0)
			{
				ITR2.ScheduleVIA.DeductUndChapVIA.Section80DDB = Convert.ToInt64(Math.Round(Conversion.Val(txt80DDBAllowable.Text.Trim())));
			}

			if (Conversion.Val(txt80EAllowable.Text.Trim()) > 0)
			{
				ITR2.ScheduleVIA.DeductUndChapVIA.Section80E = Convert.ToInt64(Math.Round(Conversion.Val(txt80EAllowable.Text.Trim())));
			}

			if (Conversion.Val(txt80EEAllowable.Text.Trim()) > 0)
			{
				ITR2.ScheduleVIA.DeductUndChapVIA.Section80EE = Convert.ToInt64(Math.Round(Conversion.Val(txt80EEAllowable.Text.Trim())));
			}

			if (Conversion.Val(txt80EEAAllowable.Text.Trim()) > 0)
			{
				ITR2.ScheduleVIA.DeductUndChapVIA.Section80EEA = Convert.ToInt64(Math.Round(Conversion.Val(txt80EEAAllowable.Text.Trim())));
			}

			if (Conversion.Val(txt80EEBAllowable.Text.Trim()) > 0)
			{
				ITR2.ScheduleVIA.DeductUndChapVIA.Section80EEB = Convert.ToInt64(Math.Round(Conversion.Val(txt80EEBAllowable.Text.Trim())));
			}

			if (Conversion.Val(txt80GAllowable.Text.Trim()) > 0)
			{
				ITR2.ScheduleVIA.DeductUndChapVIA.Section80G = Convert.ToInt64(Math.Round(Conversion.Val(txt80GAllowable.Text.Trim())));
			}

			if (Conversion.Val(txt80GGAllowable.Text.Trim()) > 0)
			{
				ITR2.ScheduleVIA.DeductUndChapVIA.Section80GG = Convert.ToInt64(Math.Round(Conversion.Val(txt80GGAllowable.Text.Trim())));
			}

			if (Conversion.Val(txt80GGAAllowable.Text.Trim()) > 0)
			{
				ITR2.ScheduleVIA.DeductUndChapVIA.Section80GGA = Convert.ToInt64(Math.Round(Conversion.Val(txt80GGAAllowable.Text.Trim())));
			}

			if (Conversion.Val(txt80GGCAllowable.Text.Trim()) > 0)
			{
				ITR2.ScheduleVIA.DeductUndChapVIA.Section80GGC = Convert.ToInt64(Math.Round(Conversion.Val(txt80GGCAllowable.Text.Trim())));
			}

			if (Conversion.Val(txt80UAllowable.Text.Trim()) > 0)
			{
				ITR2.ScheduleVIA.DeductUndChapVIA.Section80U = Convert.ToInt64(Math.Round(Conversion.Val(txt80UAllowable.Text.Trim())));
			}

			if (Conversion.Val(txt80RRBAllowable.Text.Trim()) > 0)
			{
				ITR2.ScheduleVIA.DeductUndChapVIA.Section80RRB = Convert.ToInt64(Math.Round(Conversion.Val(txt80RRBAllowable.Text.Trim())));
			}

			if (Conversion.Val(txt80QQBAllowable.Text.Trim()) > 0)
			{
				ITR2.ScheduleVIA.DeductUndChapVIA.Section80QQB = Convert.ToInt64(Math.Round(Conversion.Val(txt80QQBAllowable.Text.Trim())));
			}

			if (Conversion.Val(txt80TTAAllowable.Text.Trim()) > 0)
			{
				ITR2.ScheduleVIA.DeductUndChapVIA.Section80TTA = Convert.ToInt64(Math.Round(Conversion.Val(txt80TTAAllowable.Text.Trim())));
			}

			if (Conversion.Val(txt80TTBAllowable.Text.Trim()) > 0)
			{
				ITR2.ScheduleVIA.DeductUndChapVIA.Section80TTB = Convert.ToInt64(Math.Round(Conversion.Val(txt80TTBAllowable.Text.Trim())));
			}

			if (Conversion.Val(txt80CCHAllowable.Text.Trim()) > 0)
			{
				ITR2.ScheduleVIA.DeductUndChapVIA.AnyOthSec80CCH = Convert.ToInt64(Math.Round(Conversion.Val(txt80CCHAllowable.Text.Trim())));
			}

			// Like the claimed total, the allowable total is always written, including 0, and
			// comes from its own text box rather than from the sections just filled.
			ITR2.ScheduleVIA.DeductUndChapVIA.TotalChapVIADeductions = Convert.ToInt64(Math.Round(Conversion.Val(txtTotalDeductionAllowable.Text.Trim())));

			//80D Extended Deductions Capture -Start 

			if (cboNewTaxRegime.Text == "No")
			{
                // Schedule80D is built only when the regime combo text is exactly "No", and the
                // comparison is case-sensitive. For any other text this method leaves
                // ITR2.Schedule80D as it was.
                ITR2.Schedule80D = new ITR2_26MainJson.ITRJson.Schedule80DJson();

				ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth = new ITR2_26MainJson.ITRJson.Schedule80DJson.Sec80DSelfFamSrCtznHealthJson();

				// "Yes" maps to "Y" and "No" to "N". Every other text, including a blank combo,
				// falls through to "S".
				if (cboSeniorCitizenFlag.Text == "Yes")
				{
					ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag = "Y";
				}
				else if (cboSeniorCitizenFlag.Text == "No")
				{
					ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag = "N";
				}
				else
				{
					ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag = "S";
				}

				// Every figure in this schedule is written even when blank or zero, unlike the
				// ScheduleVIA section amounts, so a blank box exports 0.
				ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.SelfAndFamily = Convert.ToInt64(Math.Round(Conversion.Val(txtSelfAndFamily.Text.Trim())));
				ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.HealthInsPremSlfFam = Convert.ToInt64(Math.Round(Conversion.Val(txtHealthInsPremSlfFam.Text.Trim())));
				ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpSlfFam = Convert.ToInt64(Math.Round(Conversion.Val(txtPrevHlthChckUpSlfFam.Text.Trim())));
				ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.SelfAndFamilySeniorCitizen = Convert.ToInt64(Math.Round(Conversion.Val(txtSelfAndFamilySeniorCitizen.Text.Trim())));
				ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremSlfFamSrCtzn = Convert.ToInt64(Math.Round(Conversion.Val(txtHlthInsPremSlfFamSrCtzn.Text.Trim())));
				ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpSlfFamSrCtzn = Convert.ToInt64(Math.Round(Conversion.Val(txtPrevHlthChckUpSlfFamSrCtzn.Text.Trim())));
				ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.MedicalExpSlfFamSrCtzn = Convert.ToInt64(Math.Round(Conversion.Val(txtMedicalExpSlfFamSrCtzn.Text.Trim())));

				// Parents use the same mapping, with "P" as the fallback for anything that is not
				// exactly "Yes" or "No".
				if (cboParentsSeniorCitizenFlag.Text == "Yes")
				{
					ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag = "Y";
				}
				else if (cboParentsSeniorCitizenFlag.Text == "No")
				{
					ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag = "N";
				}
				else
				{
					ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag = "P";
				}

				ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.Parents = Convert.ToInt64(Math.Round(Conversion.Val(txtParents.Text.Trim())));
				ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremParents = Convert.ToInt64(Math.Round(Conversion.Val(txtHlthInsPremParents.Text.Trim())));
				ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpParents = Convert.ToInt64(Math.Round(Conversion.Val(txtPrevHlthChckUpParents.Text.Trim())));
				ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizen = Convert.ToInt64(Math.Round(Conversion.Val(txtParentsSeniorCitizen.Text.Trim())));
				ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremParentsSrCtzn = Convert.ToInt64(Math.Round(Conversion.Val(txtHlthInsPremParentsSrCtzn.Text.Trim())));
				ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpParentsSrCtzn = Convert.ToInt64(Math.Round(Conversion.Val(txtPrevHlthChckUpParentsSrCtzn.Text.Trim())));
				ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.MedicalExpParentsSrCtzn = Convert.ToInt64(Math.Round(Conversion.Val(txtMedicalExpParentsSrCtzn.Text.Trim())));

				// The eligible amount is read from its own text box and is not computed from the
				// figures above.
				ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.EligibleAmountOfDedn = Convert.ToInt64(Math.Round(Conversion.Val(txtEligibleAmountOfDedn.Text.Trim())));

				if (Conversion.Val(txtHealthInsPremSlfFam.Text.Trim()) > 0) //Health Insurance premium for the 'Self and Family'.
				{
					// This detail block exists only when the premium box is positive. A grid with
					// rows but a blank or zero premium exports no insurer details.
					ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamHIDtls = new ITR2_26MainJson.ITRJson.Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sec80DSelfFamHIDtlsJson();

					ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamHIDtls.Sch80DInsDtls = new List<Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sch80DInsDtlsJson>();

					Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sch80DInsDtlsJson Sch80DInsDtls8;

					// There is no NonEmptyRowCount check here. With an empty grid the bound is -1,
					// the loop never runs, and an empty Sch80DInsDtls list is written together
					// with TotalPayments.
					for (Int16 i = 0; i <= Convert.ToInt16(spr80DHealthIns1a_Sheet1.NonEmptyRowCount - 1); i++)
					{
						Sch80DInsDtls8 = new Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sch80DInsDtlsJson();

						Sch80DInsDtls8.InsurerName = spr80DHealthIns1a_Sheet1.Cells[i, (int)clm80DHealthIns1aInsuranceName.InsurerName].Text;
						Sch80DInsDtls8.PolicyNo = spr80DHealthIns1a_Sheet1.Cells[i, (int)clm80DHealthIns1aInsuranceName.PolicyNo].Text;
						// As in the other grids, a blank or non-numeric amount cell gives 0, and
						// the row is still added.
						Sch80DInsDtls8.HealthInsAmt = Convert.ToInt64(Math.Round(Conversion.Val(spr80DHealthIns1a_Sheet1.Cells[i, (int)clm80DHealthIns1aInsuranceName.Amount].Text.Trim())));

						ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamHIDtls.Sch80DInsDtls.Add(Sch80DInsDtls8);
					}

					// TotalPayments comes from the premium text box, not from the sum of the grid
					// rows. Rows of 10000 and 5000 with a box holding 12000 export a total of
					// 12000.
					ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamHIDtls.TotalPayments = Convert.ToInt64(Math.Round(Conversion.Val(txtHealthInsPremSlfFam.Text.Trim())));
				}

				if (Conversion.Val(txtHlthInsPremSlfFamSrCtzn.Text.Trim()) > 0) //Health Insurance premium for the Senior Citizen 'Self and Family'.
				{
					// This block follows the same rules as the self-and-family block, gated by the
					// senior citizen premium box and reading rows from grid 1b.
					ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamSrCtznHIDtls = new ITR2_26MainJson.ITRJson.Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sec80DSelfFamSrCtznHIDtlsJson();

					ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamSrCtznHIDtls.Sch80DInsDtls = new List<Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sch80DInsDtlsJson>();

					Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sch80DInsDtlsJson Sch80DInsDtls82;

					// An empty 1b grid gives a bound of -1, so a positive premium still writes an
					// empty list.
					for (Int16 i = 0; i <= Convert.ToInt16(spr80DHealthIns1b_Sheet1.NonEmptyRowCount - 1); i++)
					{
						Sch80DInsDtls82 = new Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sch80DInsDtlsJson();

						Sch80DInsDtls82.InsurerName = spr80DHealthIns1b_Sheet1.Cells[i, (int)clm80DHealthIns1bInsuranceName.InsurerName].Text;
						Sch80DInsDtls82.PolicyNo = spr80DHealthIns1b_Sheet1.Cells[i, (int)clm80DHealthIns1bInsuranceName.PolicyNo].Text;
						Sch80DInsDtls82.HealthInsAmt = Convert.ToInt64(Math.Round(Conversion.Val(spr80DHealthIns1b_Sheet1.Cells[i, (int)clm80DHealthIns1bInsuranceName.Amount].Text.Trim())));

						ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamSrCtznHIDtls.Sch80DInsDtls.Add(Sch80DInsDtls82);
					}

					// As above, the total is the text box value even if the grid rows add up to
					// something else.
					ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamSrCtznHIDtls.TotalPayments = Convert.ToInt64(Math.Round(Conversion.Val(txtHlthInsPremSlfFamSrCtzn.Text.Trim())));
				}

				if (Conversion.Val(txtHlthInsPremParents.Text.Trim()) > 0) //Health Insurance premium for the 'Parents'.
				{
					// The parents block is gated by txtHlthInsPremParents, and its rows come from
					// grid 2a.
					ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsHIDtls = new ITR2_26MainJson.ITRJson.Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sec80DParentsHIDtlsJson();

					ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsHIDtls.Sch80DInsDtls = new List<Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sch80DInsDtlsJson>();

					Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sch80DInsDtlsJson Sch80DInsDtls83;

					// The same contiguous-rows assumption applies: only rows 0 to NonEmptyRowCount
					// - 1 are read.
					for (Int16 i = 0; i <= Convert.ToInt16(spr80DHealthIns2a_Sheet1.NonEmptyRowCount - 1); i++)
					{
						Sch80DInsDtls83 = new Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sch80DInsDtlsJson();

						Sch80DInsDtls83.InsurerName = spr80DHealthIns2a_Sheet1.Cells[i, (int)clm80DHealthIns2aInsuranceName.InsurerName].Text;
						Sch80DInsDtls83.PolicyNo = spr80DHealthIns2a_Sheet1.Cells[i, (int)clm80DHealthIns2aInsuranceName.PolicyNo].Text;
						Sch80DInsDtls83.HealthInsAmt = Convert.ToInt64(Math.Round(Conversion.Val(spr80DHealthIns2a_Sheet1.Cells[i, (int)clm80DHealthIns2aInsuranceName.Amount].Text.Trim())));

						ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsHIDtls.Sch80DInsDtls.Add(Sch80DInsDtls83);
					}

					// The total is taken from the premium box, not summed from the grid 2a rows.
					ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsHIDtls.TotalPayments = Convert.ToInt64(Math.Round(Conversion.Val(txtHlthInsPremParents.Text.Trim())));
				}

				if (Conversion.Val(txtHlthInsPremParentsSrCtzn.Text.Trim()) > 0) //Health Insurance premium for the Senior Citizen 'Parents'.
				{
					// The senior citizen parents block is gated by its own premium box and reads
					// grid 2b. It is the last of the four detail blocks that share this pattern.
					ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsSrCtznHIDtls = new ITR2_26MainJson.ITRJson.Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sec80DParentsSrCtznHIDtlsJson();

					ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsSrCtznHIDtls.Sch80DInsDtls = new List<Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sch80DInsDtlsJson>();

					Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sch80DInsDtlsJson Sch80DInsDtls84;

					// With an empty 2b grid the loop is skipped and the list stays empty.
					for (Int16 i = 0; i <= Convert.ToInt16(spr80DHealthIns2b_Sheet1.NonEmptyRowCount - 1); i++)
					{
						Sch80DInsDtls84 = new Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sch80DInsDtlsJson();

						Sch80DInsDtls84.InsurerName = spr80DHealthIns2b_Sheet1.Cells[i, (int)clm80DHealthIns2bInsuranceName.InsurerName].Text;
						Sch80DInsDtls84.PolicyNo = spr80DHealthIns2b_Sheet1.Cells[i, (int)clm80DHealthIns2bInsuranceName.PolicyNo].Text;
						Sch80DInsDtls84.HealthInsAmt = Convert.ToInt64(Math.Round(Conversion.Val(spr80DHealthIns2b_Sheet1.Cells[i, (int)clm80DHealthIns2bInsuranceName.Amount].Text.Trim())));

						ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsSrCtznHIDtls.Sch80DInsDtls.Add(Sch80DInsDtls84);
					}

					// As in the other three blocks, the exported total is the text box value, even
					// when the grid rows add up to a different sum.
					ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsSrCtznHIDtls.TotalPayments = Convert.ToInt64(Math.Round(Conversion.Val(txtHlthInsPremParentsSrCtzn.Text.Trim())));
				}
			}

            //80D Extended Deductions Capture -End;
            #endregion
        }
    }
}
