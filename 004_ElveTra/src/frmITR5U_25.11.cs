/*
 * Handles grid events on the form and moves return data between its controls and a JSON object
 * model. Three grid handlers split a picked "code - text" entry into two columns, and one of them
 * writes the two parts into the columns in reverse order. A change handler copies seven values
 * from one grid into fixed rows of another. GenerateITRU fills the PartA_139_8A and PartB_ATI
 * sections of an ITR5 object the caller passes in, reading text boxes, combos and grids.
 * ImportFromJson reads a JSON file, checks that it holds an ITR5 section, and passes that section
 * to a fixed sequence of import methods; the loops in GenerateITRU share the form member i as
 * their row counter.
 */
using System;
using System.IO;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR5U_25 : Form
    {
        /// <summary>
        /// Runs when a combo in the sheet closes. If the column-0 text holds a dash, the trimmed
        /// part before the first dash goes to column 0 and the trimmed part after it goes to column
        /// 1. For example, "12 - Rent" becomes "12" and "Rent"; with "A-B-C", column 1 gets "B" and
        /// the rest is dropped. Text without a dash is left alone.
        /// </summary>
        private void sprITR2SchFAG_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            string txt = "";
            if (sprITR2SchFAG_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
            {
                txt = sprITR2SchFAG_Sheet1.Cells[e.Row, 0].Text;
                // Both parts come from the saved copy in txt, because column 0 is overwritten
                // first and would no longer hold the part after the dash.
                sprITR2SchFAG_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(txt, "-")[0]);
                sprITR2SchFAG_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(txt, "-")[1]);
            }
        }

        /// <summary>
        /// Same split as the combo handler, but on the active row, so it acts on whichever row has
        /// focus when a key goes down.
        /// </summary>
        private void sprITR2SchFAG_KeyDown(object sender, KeyEventArgs e)
        {
            string txt = "";
            if (sprITR2SchFAG_Sheet1.Cells[(int)sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                txt = sprITR2SchFAG_Sheet1.Cells[(int)sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchFAG_Sheet1.Cells[(int)sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(txt, "-")[0]);
                sprITR2SchFAG_Sheet1.Cells[(int)sprITR2SchFAG_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(txt, "-")[1]);
            }
        }

        /// <summary>
        /// Same test on the active row, but the trimmed part before the dash is written to column 1
        /// and the part after it to column 0, the reverse of the other two handlers.
        /// </summary>
        private void sprITR2SchFAG_KeyUp(object sender, KeyEventArgs e)
        {
            string txt = "";
            if (sprITR2SchFAG_Sheet1.Cells[(int)sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                txt = sprITR2SchFAG_Sheet1.Cells[(int)sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchFAG_Sheet1.Cells[(int)sprITR2SchFAG_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(txt, "-")[0]);
                sprITR2SchFAG_Sheet1.Cells[(int)sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(txt, "-")[1]);
            }
        }

        /// <summary>
        /// Copies seven totals from column 4 of sprOI into column 5 of sprSchBP at fixed row pairs,
        /// e.g. row 37 to row 51 and row 64 to row 84. All seven are copied on every change,
        /// whichever cell changed, since e is never read. Conversion.Val reads the leading number
        /// of each value, so text with no leading number lands as 0.
        /// </summary>
        private void sprOI_Change(object sender, ChangeEventArgs e)
        {
            sprSchBP_Sheet1.Cells[51, 5].Value = Conversion.Val(sprOI_Sheet1.Cells[37, 4].Value);
            sprSchBP_Sheet1.Cells[52, 5].Value = Conversion.Val(sprOI_Sheet1.Cells[52, 4].Value);
            sprSchBP_Sheet1.Cells[53, 5].Value = Conversion.Val(sprOI_Sheet1.Cells[63, 4].Value);
            sprSchBP_Sheet1.Cells[54, 5].Value = Conversion.Val(sprOI_Sheet1.Cells[72, 4].Value);
            sprSchBP_Sheet1.Cells[55, 5].Value = Conversion.Val(sprOI_Sheet1.Cells[94, 4].Value);
            sprSchBP_Sheet1.Cells[84, 5].Value = Conversion.Val(sprOI_Sheet1.Cells[64, 4].Value);
            sprSchBP_Sheet1.Cells[85, 5].Value = Conversion.Val(sprOI_Sheet1.Cells[83, 4].Value);
        }

        /// <summary>
        /// Builds PartA_139_8A and PartB_ATI from the form and stores them on the ITR5 object
        /// passed in, replacing any sections it already held. Combo answers map to flags by exact,
        /// case-sensitive comparison with "Yes": "Yes" gives "Y", and anything else, blank
        /// included, gives "N".
        /// </summary>
        private void GenerateITRU(ref BriteRex.API21.ITR5U_25MainJson.ITRJson.ITR5Json ITR5)
        {
            int loopTo;
            ITR5.PartA_139_8A = new BriteRex.API21.ITR5U_25MainJson.ITRJson.ITR5Json.PartA_139_8AJson();
            ITR5.PartA_139_8A.PAN = mskITRUpan.Text;
            ITR5.PartA_139_8A.Name = Strings.Trim(txtITRUAssesseeName.Text);
            // The assessment year is fixed at "2025" and not read from the form.
            ITR5.PartA_139_8A.AssessmentYear = "2025";
            ITR5.PartA_139_8A.PreviouslyFiledForThisAY = Conversions.ToString(Interaction.IIf(Operators.CompareString(cboITRUAssyr.Text, "Yes", false) == 0, "Y", "N"));
            // Keeps the combo text before the first dash, untrimmed; a blank combo gives an empty
            // string.
            ITR5.PartA_139_8A.PreviouslyFiledForThisAY_139_8A = cboITRUField139.Text.Split('-')[0];
            // The Applicable_139_8A block is only created when this combo has text; otherwise it
            // stays unset.
            if (Operators.CompareString(cboITRUField139.Text, "", false) != 0)
            {
                ITR5.PartA_139_8A.Applicable_139_8A = new BriteRex.API21.ITR5U_25MainJson.ITRJson.ITR5Json.Applicable_139_8AJson();
                ITR5.PartA_139_8A.Applicable_139_8A.ITRForm = cboITRUITRType.Text;
                ITR5.PartA_139_8A.Applicable_139_8A.AcknowledgementNo = txtITRUAck.Text;
                // The original filing date is set only when the masked text parses as a date, and
                // it is written as yyyy-MM-dd; otherwise the field is left unset.
                if (Information.IsDate(mskITRUDate.Text))
                {
                    ITR5.PartA_139_8A.Applicable_139_8A.OrigRetFiledDate = Strings.Format(Conversions.ToDate(mskITRUDate.Text), "yyyy-MM-dd");
                }
            }

            ITR5.PartA_139_8A.LaidOutIn_139_8A = Conversions.ToString(Interaction.IIf(Operators.CompareString(cboITRUfill139.Text, "Yes", false) == 0, "Y", "N"));
            ITR5.PartA_139_8A.ITRFormUpdatingInc = "ITR5";
            // The reasons list is only created when the grid has non-empty rows, so an empty grid
            // leaves UpdatingInc unset.
            if (sprITRUReasons_Sheet1.NonEmptyRowCount > 0)
            {
                ITR5.PartA_139_8A.UpdatingInc = new BriteRex.API21.ITR5U_25MainJson.ITRJson.ITR5Json.PartA_139_8AJson.UpdatingIncJson();
                ITR5.PartA_139_8A.UpdatingInc.ReasonsForUpdatingIncDtls = new System.Collections.Generic.List<BriteRex.API21.ITR5U_25MainJson.ITRJson.ITR5Json.PartA_139_8AJson.UpdatingIncJson.ReasonsForUpdatingIncDtlsJson>();
                // i is a form member, not a local, so each loop here resets it to 0 first; after a
                // loop it equals the number of rows read. The loop reads column 0 of rows 0
                // through NonEmptyRowCount - 1.
                i = 0;
                loopTo = checked(sprITRUReasons_Sheet1.NonEmptyRowCount - 1);
                for (; i <= loopTo; i++)
                {
                    var V = new BriteRex.API21.ITR5U_25MainJson.ITRJson.ITR5Json.PartA_139_8AJson.UpdatingIncJson.ReasonsForUpdatingIncDtlsJson();
                    V.ReasonsForUpdatingIncome = Conversions.ToString(sprITRUReasons_Sheet1.Cells[i, 0].Value);
                    ITR5.PartA_139_8A.UpdatingInc.ReasonsForUpdatingIncDtls.Add(V);
                }
            }

            ITR5.PartA_139_8A.UpdatedReturnDuringPeriod = cboITRUTaxReturn.Text.Split('-')[0];
            // The block is built when the credit combo has any text or the return grid has rows,
            // and | evaluates both sides. If only the grid has rows, UnabsorbedDepreciation
            // becomes "N", because blank is not "Yes".
            if (Operators.CompareString(cboITRUTaxcredit.Text, "", false) != 0 | sprITRUReturn_Sheet1.NonEmptyRowCount > 0)
            {
                ITR5.PartA_139_8A.RetrntoRedCarriedFL = new BriteRex.API21.ITR5U_25MainJson.ITRJson.ITR5Json.PartA_139_8AJson.RetrntoRedCarriedFLJson();
                ITR5.PartA_139_8A.RetrntoRedCarriedFL.UnabsorbedDepreciation = Conversions.ToString(Interaction.IIf(Operators.CompareString(cboITRUTaxcredit.Text, "Yes", false) == 0, "Y", "N"));
                if (sprITRUReturn_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR5.PartA_139_8A.RetrntoRedCarriedFL.UDYear = new BriteRex.API21.ITR5U_25MainJson.ITRJson.ITR5Json.PartA_139_8AJson.RetrntoRedCarriedFLJson.UDYearJson();
                    ITR5.PartA_139_8A.RetrntoRedCarriedFL.UDYear.UnabsorbedDepreciationYearDtls = new System.Collections.Generic.List<BriteRex.API21.ITR5U_25MainJson.ITRJson.ITR5Json.PartA_139_8AJson.RetrntoRedCarriedFLJson.UDYearJson.UnabsorbedDepreciationYearDtlsJson>();
                    i = 0;
                    loopTo = checked(sprITRUReturn_Sheet1.NonEmptyRowCount - 1);
                    for (; i <= loopTo; i++)
                    {
                        var V = new BriteRex.API21.ITR5U_25MainJson.ITRJson.ITR5Json.PartA_139_8AJson.RetrntoRedCarriedFLJson.UDYearJson.UnabsorbedDepreciationYearDtlsJson();
                        // The year is taken as the cell's text, while the flag and return type are
                        // cell values converted to string.
                        V.UnabsorbedDepreciationYear = sprITRUReturn_Sheet1.Cells[i, 0].Text;
                        V.ReturnFiledEffectFlg = Conversions.ToString(sprITRUReturn_Sheet1.Cells[i, 1].Value);
                        V.ReturnType = Conversions.ToString(sprITRUReturn_Sheet1.Cells[i, 2].Value);
                        ITR5.PartA_139_8A.RetrntoRedCarriedFL.UDYear.UnabsorbedDepreciationYearDtls.Add(V);
                    }
                }
            }

            // PartB_ATI and HeadOfInc are always created, unlike the optional blocks of Part A.
            ITR5.PartB_ATI = new BriteRex.API21.ITR5U_25MainJson.ITRJson.ITR5Json.PartB_ATIJson();
            ITR5.PartB_ATI.HeadOfInc = new BriteRex.API21.ITR5U_25MainJson.ITRJson.ITR5Json.PartB_ATIJson.HeadOfIncJson();
            // Each amount goes through Val and Math.Round to a whole number. Math.Round rounds
            // halves to even, so "12.5" gives 12 and "13.5" gives 14, and blank text gives 0.
            ITR5.PartB_ATI.HeadOfInc.IncomeFromHP = (long)Math.Round(Conversion.Val(txtITRUHP.Text));
            ITR5.PartB_ATI.HeadOfInc.IncomeFromBP = (long)Math.Round(Conversion.Val(txtITRUBP.Text));
            ITR5.PartB_ATI.HeadOfInc.IncomeFromCG = (long)Math.Round(Conversion.Val(txtITRUCG.Text));
            ITR5.PartB_ATI.HeadOfInc.IncomeFromOS = (long)Math.Round(Conversion.Val(txtITRUOS.Text));
            ITR5.PartB_ATI.HeadOfInc.Total = (long)Math.Round(Conversion.Val(txtITRUTotHead.Text));
            ITR5.PartB_ATI.LatestTotInc = (long)Math.Round(Conversion.Val(txtITRUtotInconLastValidRet.Text));
            ITR5.PartB_ATI.UpdatedTotInc = (long)Math.Round(Conversion.Val(txtITRUTotIncPartBTI.Text));
            ITR5.PartB_ATI.AmtPayable = (long)Math.Round(Conversion.Val(txtITRUAmtPayable.Text));
            ITR5.PartB_ATI.AmtRefundable = (long)Math.Round(Conversion.Val(txtITRUAmtRefundable.Text));
            ITR5.PartB_ATI.LastAmtPayable = (long)Math.Round(Conversion.Val(txtITRUAmtPayableonLastValidRet.Text));
            ITR5.PartB_ATI.Refund = (long)Math.Round(Conversion.Val(txtITRURefundClaimed.Text));
            ITR5.PartB_ATI.TotRefund = (long)Math.Round(Conversion.Val(txtITRURefundIssue.Text));
            ITR5.PartB_ATI.FeeIncUS234F = (long)Math.Round(Conversion.Val(txtITRU234F.Text));
            ITR5.PartB_ATI.RegAssessementTAX = (long)Math.Round(Conversion.Val(txtITRURegularSA.Text));
            ITR5.PartB_ATI.AggrLiabilityRefund = (long)Math.Round(Conversion.Val(txtITRUAggTaxLiaRefundIssue.Text));
            ITR5.PartB_ATI.AggrLiabilityNoRefund = (long)Math.Round(Conversion.Val(txtITRUAggTaxLiaRefundNotIssue.Text));
            ITR5.PartB_ATI.AddtnlIncTax = (long)Math.Round(Conversion.Val(txtITRUAddiTaxLia.Text));
            ITR5.PartB_ATI.NetPayable = (long)Math.Round(Conversion.Val(txtITRUNetAmtPayable.Text));
            ITR5.PartB_ATI.TaxUS140B = (long)Math.Round(Conversion.Val(txtITRUTax140B.Text));
            ITR5.PartB_ATI.TaxDue10_11 = (long)Math.Round(Conversion.Val(txtITRUTaxDue.Text));
            // ScheduleIT1 is created only when the first payment grid has rows.
            if (sprITRUTxPayment_Sheet1.NonEmptyRowCount > 0)
            {
                ITR5.PartB_ATI.ScheduleIT1 = new BriteRex.API21.ITR5U_25MainJson.ITRJson.ITR5Json.PartB_ATIJson.ScheduleIT1Json();
                ITR5.PartB_ATI.ScheduleIT1.TaxPayment1 = new BriteRex.API21.ITR5U_25MainJson.ITRJson.ITR5Json.PartB_ATIJson.ScheduleIT1Json.TaxPayment1Json();
                ITR5.PartB_ATI.ScheduleIT1.TaxPayment1.TaxPayments = new System.Collections.Generic.List<BriteRex.API21.ITR5U_25MainJson.ITRJson.ITR5Json.PartB_ATIJson.TaxPaymentsJson>();
                i = 0;
                loopTo = checked(sprITRUTxPayment_Sheet1.NonEmptyRowCount - 1);
                for (; i <= loopTo; i++)
                {
                    var V = new BriteRex.API21.ITR5U_25MainJson.ITRJson.ITR5Json.PartB_ATIJson.TaxPaymentsJson();
                    // Serial numbers count rows from 1, so row 0 gets slno 1.
                    V.slno = Conversions.ToLong((i + 1).ToString());
                    // A blank BSR cell becomes the string "0". IIf evaluates both branches before
                    // it chooses one.
                    V.BSRCode = Conversions.ToString(Interaction.IIf(Operators.CompareString(sprITRUTxPayment_Sheet1.Cells[i, 0].Text, "", false) == 0, 0, sprITRUTxPayment_Sheet1.Cells[i, 0].Text));
                    // An unparseable or blank date leaves DateDep unset, while the rest of the row
                    // is still added.
                    if (Information.IsDate(sprITRUTxPayment_Sheet1.Cells[i, 1].Text))
                    {
                        V.DateDep = Strings.Format(Conversions.ToDate(sprITRUTxPayment_Sheet1.Cells[i, 1].Text), "yyyy-MM-dd");
                    }

                    // Conversions.ToLong throws an InvalidCastException on text that isn't
                    // numeric, so a non-numeric challan serial number stops the method partway.
                    V.SrlNoOfChaln = Conversions.ToLong(sprITRUTxPayment_Sheet1.Cells[i, 2].Value);
                    V.Amt = (long)Math.Round(Conversion.Val(sprITRUTxPayment_Sheet1.Cells[i, 3].Value));
                    ITR5.PartB_ATI.ScheduleIT1.TaxPayment1.TaxPayments.Add(V);
                }

                // The schedule total is read from its own text box and not summed from the rows,
                // so it can differ from the sum of the row amounts.
                ITR5.PartB_ATI.ScheduleIT1.Total = (long)Math.Round(Conversion.Val(txtITRU140B.Text));
            }

            // Same layout as ScheduleIT1, filled from the second payment grid and its own total
            // box.
            if (sprITRUTxPayment2_Sheet1.NonEmptyRowCount > 0)
            {
                ITR5.PartB_ATI.ScheduleIT2 = new BriteRex.API21.ITR5U_25MainJson.ITRJson.ITR5Json.PartB_ATIJson.ScheduleIT2Json();
                ITR5.PartB_ATI.ScheduleIT2.TaxPayment2 = new BriteRex.API21.ITR5U_25MainJson.ITRJson.ITR5Json.PartB_ATIJson.ScheduleIT2Json.TaxPayment2Json();
                ITR5.PartB_ATI.ScheduleIT2.TaxPayment2.TaxPayments = new System.Collections.Generic.List<BriteRex.API21.ITR5U_25MainJson.ITRJson.ITR5Json.PartB_ATIJson.TaxPaymentsJson>();
                i = 0;
                loopTo = checked(sprITRUTxPayment2_Sheet1.NonEmptyRowCount - 1);
                for (; i <= loopTo; i++)
                {
                    var V = new BriteRex.API21.ITR5U_25MainJson.ITRJson.ITR5Json.PartB_ATIJson.TaxPaymentsJson();
                    V.slno = Conversions.ToLong((i + 1)
                        .ToString());
                    V.BSRCode = Conversions.ToString(Interaction.IIf(Operators.CompareString(sprITRUTxPayment2_Sheet1.Cells[i, 0].Text, "", false) == 0, 0, sprITRUTxPayment2_Sheet1.Cells[i, 0].Text));
                    if (Information.IsDate(sprITRUTxPayment2_Sheet1.Cells[i, 1].Text))
                    {
                        V.DateDep = Strings.Format(Conversions.ToDate(sprITRUTxPayment2_Sheet1.Cells[i, 1].Text), "yyyy-MM-dd");
                    }

                    V.SrlNoOfChaln = Conversions.ToLong(sprITRUTxPayment2_Sheet1.Cells[i, 2].Value);
                    // Here the amount goes through Conversions.ToLong directly, not Val, so
                    // non-numeric text throws instead of becoming 0.
                    V.Amt = Conversions.ToLong(sprITRUTxPayment2_Sheet1.Cells[i, 3].Value);
                    ITR5.PartB_ATI.ScheduleIT2.TaxPayment2.TaxPayments.Add(V);
                }

                ITR5.PartB_ATI.ScheduleIT2.Total = (long)Math.Round(Conversion.Val(txtITRU140B2.Text));
            }
        }

        /// <summary>
        /// Loads a JSON file and fills the form from its ITR5 section. Nothing here catches file or
        /// parse errors, so they reach the caller.
        /// </summary>
        private void ImportFromJson(string FileName)
        {
            BriteRex.API21.ITR5U_25MainJson ITR_5Json = new BriteRex.API21.ITR5U_25MainJson();
            ITR_5Json = JsonConvert.DeserializeObject<BriteRex.API21.ITR5U_25MainJson>(File.ReadAllText(FileName));
            // A file whose ITR section has no ITR5 is rejected with a message, and nothing is
            // imported.
            if (Information.IsNothing(ITR_5Json.ITR.ITR5))
            {
                TPITRMod1.ShowErrorMessage("Please select ITR-5 Json file.");
                return;
            }

            BriteRex.API21.ITR5U_25MainJson.ITRJson.ITR5Json ITR5 = ITR_5Json.ITR.ITR5;
            // Sections are imported in a fixed order, and each call gets the same ITR5 by ref.
            // PARTA_OI, ScheduleDPM, ScheduleDOA and ScheduleCG are checked for null before their
            // imports run; the other import calls have no such check here.
            ImportPartA_GEN1(ref ITR5);
            ImportPartA_GEN2(ref ITR5);
            ImportPARTA_BS(ref ITR5);
            ImportPartA_PL(ref ITR5);
            if (!Information.IsNothing(ITR5.PARTA_OI))
            {
                ImportPartA_OI(ref ITR5);
            }

            ImportPARTA_QD(ref ITR5);
            ImportVerification_HP(ref ITR5);
            ImportScheduleBP(ref ITR5);
            if (!Information.IsNothing(ITR5.ScheduleDPM))
            {
                ImportScheduleDPM(ref ITR5);
            }

            if (!Information.IsNothing(ITR5.ScheduleDOA))
            {
                ImportScheduleDOA(ref ITR5);
            }

            ImportScheduleDEP_DCG(ref ITR5);
            ImportScheduleESR_OS(ref ITR5);
            ImportShortTermCapGain(ref ITR5);
            ImportLongTermCapGain(ref ITR5);
            if (!Information.IsNothing(ITR5.ScheduleCG))
            {
                ImportScheduleCG(ref ITR5);
            }

            ImportScheduleVDA(ref ITR5);
            ImportScheduleCYLA(ref ITR5);
            ImportScheduleBFLA(ref ITR5);
            ImportScheduleCFL(ref ITR5);
            ImportScheduleUD_10A_10AA(ref ITR5);
            ImportSchedule80G_80GGA_80RA(ref ITR5);
            ImportSchedule80GGC_80IAC_80LA(ref ITR5);
            ImportSchedule80IA_80IB_80IC_80P(ref ITR5);
            ImportScheduleVIA(ref ITR5);
            ImportScheduleAMT_AMTC(ref ITR5);
            ImportScheduleSI_EI_IT_TDS2_TDS3_TCS_PTI(ref ITR5);
            ImportTPSA(ref ITR5);
            ImportScheduleFSI_TR(ref ITR5);
            ImportScheduleFA(ref ITR5);
            ImportSchedule112A_115AD(ref ITR5);
            // These Change handlers are called directly with a new sender and an event for cell
            // (0, 0). Their code therefore runs after all the schedule grids are loaded and before
            // the Part B imports below.
            sprIncChargebleIT3_Change(new object{}, new ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprIncChargebleIT3), 0, 0));
            sprAdvanceTax_Change(new object{}, new ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprAdvanceTax), 0, 0));
            sprTDS16A_Change(new object{}, new ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprTDS16A), 0, 0));
            sprTDS26QB_Change(new object{}, new ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprTDS26QB), 0, 0));
            sprTCS_Change(new object{}, new ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprTCS), 0, 0));
            ImportPartB_TI(ref ITR5);
            ImportPartB_TTI(ref ITR5);
            ImportSchedule115TD(ref ITR5);
            // ImportITRU runs last, after Part B and Schedule 115TD are loaded.
            ImportITRU(ref ITR5);
            // Stores the section back on the wrapper, because an import that got it by ref could
            // have replaced the local reference.
            ITR_5Json.ITR.ITR5 = ITR5;
        }
    }
}
