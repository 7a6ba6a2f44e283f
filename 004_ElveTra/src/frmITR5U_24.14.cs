/*
 * Moves tax-return data between the form's grids and text boxes and a JSON object model. Three
 * handlers split a hyphenated entry in the first column of the foreign-asset grid into two cells,
 * and a change handler copies fixed cells of one grid into another. ImportFromJson reads a file
 * into the model and hands the ITR5 section through a long, fixed sequence of per-schedule import
 * methods, with a recalculation pass before the Part B imports. GenerateITRU works the other way,
 * filling the updated-return sections of a caller-supplied ITR5 object from the form's controls.
 */
namespace ElveTra
{
    using System;
    using FarPoint.Win.Spread;
    using Microsoft.VisualBasic;
    using Microsoft.VisualBasic.CompilerServices;
    using Newtonsoft.Json;
    using System.IO;
    using BriteRex.API21;
    using System.Windows.Forms;
    using System.Collections.Generic;

    public partial class frmITR5U_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// When a combo in the first column closes, a value holding a hyphen is split at it: the
        /// part before the first hyphen stays in column 0 and the part up to the second hyphen goes
        /// to column 1, both trimmed. For example "AB - Name" becomes "AB" and "Name"; for "AB -
        /// Name - X" the trailing "X" is dropped. The Contains check makes sure index 1 exists;
        /// text without a hyphen is left unchanged.
        /// </summary>
        private void sprITR2SchFAG_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            String strCountry = "";
            if (this.sprITR2SchFAG_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
            {
                strCountry = this.sprITR2SchFAG_Sheet1.Cells[e.Row, 0].Text;
                this.sprITR2SchFAG_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(strCountry, "-", -1, Microsoft.VisualBasic.CompareMethod.Binary)[0]);
                this.sprITR2SchFAG_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(strCountry, "-", -1, Microsoft.VisualBasic.CompareMethod.Binary)[1]);
            }
        }

        /// <summary>
        /// Same split as the combo close-up handler, applied to the active row because key events
        /// carry no row index; it runs on every key press in the grid, not only after a combo
        /// choice.
        /// </summary>
        private void sprITR2SchFAG_KeyDown(object sender, System.Windows.Forms.KeyEventArgs e)
        {
            String strCountry = "";
            if (this.sprITR2SchFAG_Sheet1.Cells[this.sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                strCountry = this.sprITR2SchFAG_Sheet1.Cells[this.sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text;
                this.sprITR2SchFAG_Sheet1.Cells[this.sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(strCountry, "-", -1, Microsoft.VisualBasic.CompareMethod.Binary)[0]);
                this.sprITR2SchFAG_Sheet1.Cells[this.sprITR2SchFAG_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(strCountry, "-", -1, Microsoft.VisualBasic.CompareMethod.Binary)[1]);
            }
        }

        private void sprITR2SchFAG_KeyUp(object sender, System.Windows.Forms.KeyEventArgs e)
        {
            String strCountry = "";
            // Only text containing a hyphen is touched, so Split always yields at least two parts
            // and index 1 is in range.
            if (this.sprITR2SchFAG_Sheet1.Cells[this.sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                strCountry = this.sprITR2SchFAG_Sheet1.Cells[this.sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text;
                this.sprITR2SchFAG_Sheet1.Cells[this.sprITR2SchFAG_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(strCountry, "-", -1, Microsoft.VisualBasic.CompareMethod.Binary)[0]);
                this.sprITR2SchFAG_Sheet1.Cells[this.sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(strCountry, "-", -1, Microsoft.VisualBasic.CompareMethod.Binary)[1]);
            }
        }

        /// <summary>
        /// Copies seven fixed cells of column 4 of the other-information grid into fixed rows of
        /// column 5 of the business-profit grid on any change, whatever cell changed.
        /// Conversion.Val turns text it cannot read into 0 and stops at the first character it
        /// cannot parse, so "1,500" is copied as 1.
        /// </summary>
        private void sprOI_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            this.sprSchBP_Sheet1.Cells[51, 5].Value = Conversion.Val(this.sprOI_Sheet1.Cells[37, 4].Value);
            this.sprSchBP_Sheet1.Cells[52, 5].Value = Conversion.Val(this.sprOI_Sheet1.Cells[52, 4].Value);
            this.sprSchBP_Sheet1.Cells[53, 5].Value = Conversion.Val(this.sprOI_Sheet1.Cells[63, 4].Value);
            this.sprSchBP_Sheet1.Cells[54, 5].Value = Conversion.Val(this.sprOI_Sheet1.Cells[72, 4].Value);
            this.sprSchBP_Sheet1.Cells[55, 5].Value = Conversion.Val(this.sprOI_Sheet1.Cells[94, 4].Value);
            this.sprSchBP_Sheet1.Cells[84, 5].Value = Conversion.Val(this.sprOI_Sheet1.Cells[64, 4].Value);
            this.sprSchBP_Sheet1.Cells[85, 5].Value = Conversion.Val(this.sprOI_Sheet1.Cells[83, 4].Value);
        }

        /// <summary>
        /// Loads an ITR-5 JSON file and pushes each section into the form through the import
        /// methods. Read and parse errors from File.ReadAllText and JsonConvert are not caught here
        /// and reach the caller.
        /// </summary>
        private void ImportFromJson(string FileName)
        {

            ITR5U_24MainJson Itr5 = new ITR5U_24MainJson();
            Itr5 = JsonConvert.DeserializeObject<ITR5U_24MainJson>(File.ReadAllText(FileName));
            // A file that parses but has no ITR5 node is rejected with a message and nothing is
            // imported.
            if (ReferenceEquals(Itr5.ITR.ITR5, null))
            {
                TPITRMod1.ShowErrorMessage("Please select ITR-5 Json file.");
                return;
            }
            // Each import method takes the ITR5 object by ref, and C# cannot pass a property by
            // ref, so the section is copied into a local, passed, and written back in case the
            // method replaces it. The same local is reused for every step, which is why it is
            // reloaded from the model before each call.
            var var = Itr5.ITR.ITR5;
            ImportPartA_GEN1(ref var);
            Itr5.ITR.ITR5 = var;

            var = Itr5.ITR.ITR5;
            ImportPartA_GEN2(ref var);
            Itr5.ITR.ITR5 = var;

            var = Itr5.ITR.ITR5;
            ImportPARTA_BS(ref var);
            Itr5.ITR.ITR5 = var;

            var = Itr5.ITR.ITR5;
            ImportPartA_PL(ref var);
            Itr5.ITR.ITR5 = var;

            // Other information, DPM, DOA and capital gains are imported only when their sections
            // are present in the file; the remaining import methods are called unconditionally.
            if ((Itr5.ITR.ITR5.PARTA_OI != null))
            {
                var = Itr5.ITR.ITR5;
                ImportPartA_OI(ref var);
                Itr5.ITR.ITR5 = var;
            }

            var = Itr5.ITR.ITR5;
            ImportPARTA_QD(ref var);
            Itr5.ITR.ITR5 = var;

            var = Itr5.ITR.ITR5;
            ImportVerification_HP(ref var);
            Itr5.ITR.ITR5 = var;

            var = Itr5.ITR.ITR5;
            ImportScheduleBP(ref var);
            Itr5.ITR.ITR5 = var;


            if ((Itr5.ITR.ITR5.ScheduleDPM != null))
            {
                var = Itr5.ITR.ITR5;
                ImportScheduleDPM(ref var);
                Itr5.ITR.ITR5 = var;
            }

            if ((Itr5.ITR.ITR5.ScheduleDOA != null))
            {
                var = Itr5.ITR.ITR5;
                ImportScheduleDOA(ref var);
                Itr5.ITR.ITR5 = var;
            }

            var = Itr5.ITR.ITR5;
            ImportScheduleDEP_DCG(ref var);
            Itr5.ITR.ITR5 = var;

            var = Itr5.ITR.ITR5;
            ImportScheduleESR_OS(ref var);
            Itr5.ITR.ITR5 = var;

            var = Itr5.ITR.ITR5;
            ImportShortTermCapGain(ref var);
            Itr5.ITR.ITR5 = var;

            var = Itr5.ITR.ITR5;
            ImportLongTermCapGain(ref var);
            Itr5.ITR.ITR5 = var;

            if ((Itr5.ITR.ITR5.ScheduleCG != null))
            {
                var = Itr5.ITR.ITR5;
                ImportScheduleCG(ref var);
                Itr5.ITR.ITR5 = var;
            }

            var = Itr5.ITR.ITR5;
            ImportScheduleVDA(ref var);
            Itr5.ITR.ITR5 = var;

            var = Itr5.ITR.ITR5;
            ImportScheduleCYLA(ref var);
            Itr5.ITR.ITR5 = var;

            var = Itr5.ITR.ITR5;
            ImportScheduleBFLA(ref var);
            Itr5.ITR.ITR5 = var;

            var = Itr5.ITR.ITR5;
            ImportScheduleCFL(ref var);
            Itr5.ITR.ITR5 = var;

            var = Itr5.ITR.ITR5;
            ImportScheduleUD_10A_10AA(ref var);
            Itr5.ITR.ITR5 = var;

            var = Itr5.ITR.ITR5;
            ImportSchedule80G_80GGA_80RA(ref var);
            Itr5.ITR.ITR5 = var;

            var = Itr5.ITR.ITR5;
            ImportSchedule80GGC_80IAC_80LA(ref var);
            Itr5.ITR.ITR5 = var;

            var = Itr5.ITR.ITR5;
            ImportSchedule80IA_80IB_80IC_80P(ref var);
            Itr5.ITR.ITR5 = var;

            var = Itr5.ITR.ITR5;
            ImportScheduleVIA(ref var);
            Itr5.ITR.ITR5 = var;

            var = Itr5.ITR.ITR5;
            ImportScheduleAMT_AMTC(ref var);
            Itr5.ITR.ITR5 = var;

            var = Itr5.ITR.ITR5;
            ImportScheduleSI_EI_IT_TDS2_TDS3_TCS_PTI(ref var);
            Itr5.ITR.ITR5 = var;

            var = Itr5.ITR.ITR5;
            ImportTPSA(ref var);
            Itr5.ITR.ITR5 = var;

            var = Itr5.ITR.ITR5;
            ImportScheduleFSI_TR(ref var);
            Itr5.ITR.ITR5 = var;

            var = Itr5.ITR.ITR5;

            ImportScheduleFA(ref var);
            Itr5.ITR.ITR5 = var;

            var = Itr5.ITR.ITR5;

            ImportSchedule112A_115AD(ref var);
            Itr5.ITR.ITR5 = var;

            // The import is paused here to run five grid change handlers directly, each with a
            // fresh sender and a ChangeEventArgs built on a new SpreadView pointing at row 0,
            // column 0. They run after every schedule above is loaded and before the Part B and
            // ITR-U imports that follow.
            sprIncChargebleIT3_Change(new object(), new ChangeEventArgs(new SpreadView(this.sprIncChargebleIT3), 0, 0));
            sprAdvanceTax_Change(new object(), new ChangeEventArgs(new SpreadView(this.sprAdvanceTax), 0, 0));
            sprTDS16A_Change(new object(), new ChangeEventArgs(new SpreadView(this.sprTDS16A), 0, 0));
            sprTDS26QB_Change(new object(), new ChangeEventArgs(new SpreadView(this.sprTDS26QB), 0, 0));
            sprTCS_Change(new object(), new ChangeEventArgs(new SpreadView(this.sprTCS), 0, 0));

            var = Itr5.ITR.ITR5;
            ImportPartB_TI(ref var);
            Itr5.ITR.ITR5 = var;

            var = Itr5.ITR.ITR5;
            ImportPartB_TTI(ref var);
            Itr5.ITR.ITR5 = var;

            var = Itr5.ITR.ITR5;
            ImportSchedule115TD(ref var);
            Itr5.ITR.ITR5 = var;

            var = Itr5.ITR.ITR5;
            ImportITRU(ref var);
            Itr5.ITR.ITR5 = var;
        }

        /// <summary>
        /// Builds the updated-return part A and part B sections of the ITR5 object passed in, from
        /// the form's ITR-U controls. Both sections are replaced with new objects, so any earlier
        /// contents are discarded. The loops share the form field i as their counter and reset it
        /// to 0 first.
        /// </summary>
        private void GenerateITRU(ref ITR5U_24MainJson.ITRJson.ITR5Json ITR5)
        {
            ITR5.PartA_139_8A = new ITR5U_24MainJson.ITRJson.ITR5Json.PartA_139_8AJson();
            ITR5.PartA_139_8A.PAN = mskITRUpan.Text;
            ITR5.PartA_139_8A.Name = Strings.Trim(txtITRUAssesseeName.Text);
            // The assessment year is written as the fixed string "2024" rather than read from the
            // form.
            ITR5.PartA_139_8A.AssessmentYear = "2024";
            // The combo text is compared in binary mode, so only an exact "Yes" gives "Y"; "yes",
            // an empty box or any other choice gives "N".
            ITR5.PartA_139_8A.PreviouslyFiledForThisAY = Conversions.ToString(Interaction.IIf(Operators.CompareString(cboITRUAssyr.Text, "Yes", false) == 0, "Y", "N"));
            // Keeps the text before the first hyphen, untrimmed; text with no hyphen is kept whole
            // and an empty combo gives an empty string.
            ITR5.PartA_139_8A.PreviouslyFiledForThisAY_139_8A = cboITRUField139.Text.Split('-')[0];

            // The original-return details block is created only when the section 139(8A) combo has
            // a value. The filing date is assigned only if the text parses as a date, and is then
            // written as yyyy-MM-dd.
            if (Operators.CompareString(cboITRUField139.Text, "", false) != 0)
            {
                ITR5.PartA_139_8A.Applicable_139_8A = new ITR5U_24MainJson.ITRJson.ITR5Json.Applicable_139_8AJson();
                ITR5.PartA_139_8A.Applicable_139_8A.ITRForm = cboITRUITRType.Text;
                ITR5.PartA_139_8A.Applicable_139_8A.AcknowledgementNo = txtITRUAck.Text;
                if (Information.IsDate(mskITRUDate.Text))
                {
                    ITR5.PartA_139_8A.Applicable_139_8A.OrigRetFiledDate = Strings.Format(Conversions.ToDate(mskITRUDate.Text), "yyyy-MM-dd");
                }
            }
            ITR5.PartA_139_8A.LaidOutIn_139_8A = Conversions.ToString(Interaction.IIf(Operators.CompareString(cboITRUfill139.Text, "Yes", false) == 0, "Y", "N"));
            ITR5.PartA_139_8A.ITRFormUpdatingInc = "ITR5";
            // Each row up to NonEmptyRowCount becomes one reason entry taken from column 0, so
            // with a count of 3 rows 0, 1 and 2 are read. Conversions.ToString turns an empty cell
            // value into an empty string.
            if (sprITRUReasons_Sheet1.NonEmptyRowCount > 0)
            {

                ITR5.PartA_139_8A.UpdatingInc = new ITR5U_24MainJson.ITRJson.ITR5Json.PartA_139_8AJson.UpdatingIncJson();
                ITR5.PartA_139_8A.UpdatingInc.ReasonsForUpdatingIncDtls = new List<ITR5U_24MainJson.ITRJson.ITR5Json.PartA_139_8AJson.UpdatingIncJson.ReasonsForUpdatingIncDtlsJson>();
                var loopTo = sprITRUReasons_Sheet1.NonEmptyRowCount - 1;
                this.i = 0;
                while (i <= loopTo)
                {
                    ITR5U_24MainJson.ITRJson.ITR5Json.PartA_139_8AJson.UpdatingIncJson.ReasonsForUpdatingIncDtlsJson rsn = new ITR5U_24MainJson.ITRJson.ITR5Json.PartA_139_8AJson.UpdatingIncJson.ReasonsForUpdatingIncDtlsJson();
                    rsn.ReasonsForUpdatingIncome = Conversions.ToString(sprITRUReasons_Sheet1.Cells[i, 0].Value);
                    ITR5.PartA_139_8A.UpdatingInc.ReasonsForUpdatingIncDtls.Add(rsn);
                    this.i += 1;
                }
            }

            // Without reason rows UpdatingInc would still be null here, so it is created to give
            // the DIN and notice date somewhere to go.
            if (ITR5.PartA_139_8A.UpdatingInc == null)
            {
                ITR5.PartA_139_8A.UpdatingInc = new ITR5U_24MainJson.ITRJson.ITR5Json.PartA_139_8AJson.UpdatingIncJson();
            }
            ITR5.PartA_139_8A.UpdatingInc.DIN = txtDINNo.Text;

            if (Information.IsDate(this.mskDate148.Text))
            {
                ITR5.PartA_139_8A.UpdatingInc.DateofNotice = Strings.Format(Conversions.ToDate(this.mskDate148.Text), "yyyy-MM-dd");
            }
            ITR5.PartA_139_8A.UpdatedReturnDuringPeriod = cboITRUTaxReturn.Text.Split('-')[0];

            // The unabsorbed depreciation block is created if either the tax-credit combo has a
            // value or the return grid has rows. The non-short-circuit "|" evaluates both sides,
            // which here only reads the controls.
            if (Operators.CompareString(cboITRUTaxcredit.Text, "", false) != 0 | sprITRUReturn_Sheet1.NonEmptyRowCount > 0)
            {
                ITR5.PartA_139_8A.RetrntoRedCarriedFL = new ITR5U_24MainJson.ITRJson.ITR5Json.PartA_139_8AJson.RetrntoRedCarriedFLJson();
                ITR5.PartA_139_8A.RetrntoRedCarriedFL.UnabsorbedDepreciation = Conversions.ToString(Interaction.IIf(Operators.CompareString(cboITRUTaxcredit.Text, "Yes", false) == 0, "Y", "N"));
                // Each grid row gives a year taken as cell text and two flags taken from cell
                // values. When the combo is set but the grid is empty, the year list is never
                // created.
                if (sprITRUReturn_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR5.PartA_139_8A.RetrntoRedCarriedFL.UDYear = new ITR5U_24MainJson.ITRJson.ITR5Json.PartA_139_8AJson.RetrntoRedCarriedFLJson.UDYearJson();
                    ITR5.PartA_139_8A.RetrntoRedCarriedFL.UDYear.UnabsorbedDepreciationYearDtls = new List<ITR5U_24MainJson.ITRJson.ITR5Json.PartA_139_8AJson.RetrntoRedCarriedFLJson.UDYearJson.UnabsorbedDepreciationYearDtlsJson>();
                    var loopTo1 = sprITRUReturn_Sheet1.NonEmptyRowCount - 1;
                    this.i = 0;
                    while (i <= loopTo1)
                    {
                        ITR5U_24MainJson.ITRJson.ITR5Json.PartA_139_8AJson.RetrntoRedCarriedFLJson.UDYearJson.UnabsorbedDepreciationYearDtlsJson rsn = new ITR5U_24MainJson.ITRJson.ITR5Json.PartA_139_8AJson.RetrntoRedCarriedFLJson.UDYearJson.UnabsorbedDepreciationYearDtlsJson();
                        rsn.UnabsorbedDepreciationYear = sprITRUReturn_Sheet1.Cells[i, 0].Text;
                        rsn.ReturnFiledEffectFlg = Conversions.ToString(sprITRUReturn_Sheet1.Cells[i, 1].Value);
                        rsn.ReturnType = Conversions.ToString(sprITRUReturn_Sheet1.Cells[i, 2].Value);
                        ITR5.PartA_139_8A.RetrntoRedCarriedFL.UDYear.UnabsorbedDepreciationYearDtls.Add(rsn);
                        this.i += 1;
                    }
                }
            }

            // Each amount goes through Val, Math.Round and ToInt64. Val reads the leading number,
            // so "12.6" becomes 13 and "abc" becomes 0. Math.Round rounds halves to the even
            // neighbour, so 2.5 gives 2 and 3.5 gives 4.
            ITR5.PartB_ATI = new ITR5U_24MainJson.ITRJson.ITR5Json.PartB_ATIJson();
            ITR5.PartB_ATI.HeadOfInc = new ITR5U_24MainJson.ITRJson.ITR5Json.PartB_ATIJson.HeadOfIncJson();
            ITR5.PartB_ATI.HeadOfInc.IncomeFromHP = Convert.ToInt64(Math.Round(Conversion.Val(this.txtITRUHP.Text)));
            ITR5.PartB_ATI.HeadOfInc.IncomeFromBP = Convert.ToInt64(Math.Round(Conversion.Val(this.txtITRUBP.Text)));
            ITR5.PartB_ATI.HeadOfInc.IncomeFromCG = Convert.ToInt64(Math.Round(Conversion.Val(this.txtITRUCG.Text)));
            ITR5.PartB_ATI.HeadOfInc.IncomeFromOS = Convert.ToInt64(Math.Round(Conversion.Val(this.txtITRUOS.Text)));
            ITR5.PartB_ATI.HeadOfInc.Total = Convert.ToInt64(Math.Round(Conversion.Val(this.txtITRUTotHead.Text)));
            ITR5.PartB_ATI.LatestTotInc = Convert.ToInt64(Math.Round(Conversion.Val(this.txtITRUtotInconLastValidRet.Text)));
            ITR5.PartB_ATI.UpdatedTotInc = Convert.ToInt64(Math.Round(Conversion.Val(this.txtITRUTotIncPartBTI.Text)));
            ITR5.PartB_ATI.AmtPayable = Convert.ToInt64(Math.Round(Conversion.Val(this.txtITRUAmtPayable.Text)));
            ITR5.PartB_ATI.AmtRefundable = Convert.ToInt64(Math.Round(Conversion.Val(this.txtITRUAmtRefundable.Text)));
            ITR5.PartB_ATI.LastAmtPayable = Convert.ToInt64(Math.Round(Conversion.Val(this.txtITRUAmtPayableonLastValidRet.Text)));
            ITR5.PartB_ATI.Refund = Convert.ToInt64(Math.Round(Conversion.Val(this.txtITRURefundClaimed.Text)));
            ITR5.PartB_ATI.TotRefund = Convert.ToInt64(Math.Round(Conversion.Val(this.txtITRURefundIssue.Text)));
            ITR5.PartB_ATI.FeeIncUS234F = Convert.ToInt64(Math.Round(Conversion.Val(this.txtITRU234F.Text)));
            ITR5.PartB_ATI.RegAssessementTAX = Convert.ToInt64(Math.Round(Conversion.Val(this.txtITRURegularSA.Text)));
            ITR5.PartB_ATI.AggrLiabilityRefund = Convert.ToInt64(Math.Round(Conversion.Val(this.txtITRUAggTaxLiaRefundIssue.Text)));
            ITR5.PartB_ATI.AggrLiabilityNoRefund = Convert.ToInt64(Math.Round(Conversion.Val(this.txtITRUAggTaxLiaRefundNotIssue.Text)));
            ITR5.PartB_ATI.AddtnlIncTax = Convert.ToInt64(Math.Round(Conversion.Val(this.txtITRUAddiTaxLia.Text)));
            ITR5.PartB_ATI.NetPayable = Convert.ToInt64(Math.Round(Conversion.Val(this.txtITRUNetAmtPayable.Text)));
            ITR5.PartB_ATI.TaxUS140B = Convert.ToInt64(Math.Round(Conversion.Val(this.txtITRUTax140B.Text)));
            ITR5.PartB_ATI.TaxDue10_11 = Convert.ToInt64(Math.Round(Conversion.Val(this.txtITRUTaxDue.Text)));

            // The first tax-payment schedule is written only when its grid has rows, with one
            // entry per row and serial numbers counting from 1.
            if (sprITRUTxPayment_Sheet1.NonEmptyRowCount > 0)
            {
                ITR5.PartB_ATI.ScheduleIT1 = new ITR5U_24MainJson.ITRJson.ITR5Json.PartB_ATIJson.ScheduleIT1Json();
                ITR5.PartB_ATI.ScheduleIT1.TaxPayment1 = new ITR5U_24MainJson.ITRJson.ITR5Json.PartB_ATIJson.ScheduleIT1Json.TaxPayment1Json();
                ITR5.PartB_ATI.ScheduleIT1.TaxPayment1.TaxPayments = new List<ITR5U_24MainJson.ITRJson.ITR5Json.PartB_ATIJson.TaxPaymentsJson>();
                var loopTo2 = sprITRUTxPayment_Sheet1.NonEmptyRowCount - 1;
                this.i = 0;
                while (i <= loopTo2)
                {
                    ITR5U_24MainJson.ITRJson.ITR5Json.PartB_ATIJson.TaxPaymentsJson TXP = new ITR5U_24MainJson.ITRJson.ITR5Json.PartB_ATIJson.TaxPaymentsJson();
                    TXP.slno = Conversions.ToLong((this.i + 1).ToString());
                    // IIf evaluates both branches before choosing, and an empty BSR cell gives the
                    // number 0, which Conversions.ToString writes as "0".
                    TXP.BSRCode = Conversions.ToString(Interaction.IIf(Operators.CompareString(this.sprITRUTxPayment_Sheet1.Cells[i, 0].Text, "", false) == 0, 0, this.sprITRUTxPayment_Sheet1.Cells[i, 0].Text));
                    // The deposit date is set only when the cell text parses as a date, formatted
                    // yyyy-MM-dd; otherwise it is not assigned.
                    if (Information.IsDate(sprITRUTxPayment_Sheet1.Cells[i, 1].Text))
                    {
                        TXP.DateDep = Strings.Format(Conversions.ToDate(sprITRUTxPayment_Sheet1.Cells[i, 1].Text), "yyyy-MM-dd");
                    }
                    // Conversions.ToLong reads the raw cell value, so text it cannot convert to a
                    // number throws instead of becoming 0 as it would through Val.
                    TXP.SrlNoOfChaln = Conversions.ToLong(sprITRUTxPayment_Sheet1.Cells[i, 2].Value);
                    TXP.Amt = Convert.ToInt64(Math.Round(Conversion.Val(sprITRUTxPayment_Sheet1.Cells[i, 3].Value)));
                    ITR5.PartB_ATI.ScheduleIT1.TaxPayment1.TaxPayments.Add(TXP);
                    this.i += 1;
                }
                // The schedule total comes from its own text box, not from the rows added above.
                ITR5.PartB_ATI.ScheduleIT1.Total = Convert.ToInt64(Math.Round(Conversion.Val(this.txtITRU140B.Text)));
            }

            // Same row-by-row build as the first payment schedule, for the second payments grid
            // and its own total box.
            if (sprITRUTxPayment2_Sheet1.NonEmptyRowCount > 0)
            {
                ITR5.PartB_ATI.ScheduleIT2 = new ITR5U_24MainJson.ITRJson.ITR5Json.PartB_ATIJson.ScheduleIT2Json();
                ITR5.PartB_ATI.ScheduleIT2.TaxPayment2 = new ITR5U_24MainJson.ITRJson.ITR5Json.PartB_ATIJson.ScheduleIT2Json.TaxPayment2Json();
                ITR5.PartB_ATI.ScheduleIT2.TaxPayment2.TaxPayments = new List<ITR5U_24MainJson.ITRJson.ITR5Json.PartB_ATIJson.TaxPaymentsJson>();
                var loopTo3 = sprITRUTxPayment2_Sheet1.NonEmptyRowCount - 1;
                this.i = 0;
                while (i <= loopTo3)
                {
                    ITR5U_24MainJson.ITRJson.ITR5Json.PartB_ATIJson.TaxPaymentsJson TXP = new ITR5U_24MainJson.ITRJson.ITR5Json.PartB_ATIJson.TaxPaymentsJson();
                    TXP.slno = Conversions.ToLong((this.i + 1).ToString());
                    TXP.BSRCode = Conversions.ToString(Interaction.IIf(Operators.CompareString(this.sprITRUTxPayment2_Sheet1.Cells[i, 0].Text, "", false) == 0, 0, this.sprITRUTxPayment2_Sheet1.Cells[i, 0].Text));
                    if (Information.IsDate(sprITRUTxPayment2_Sheet1.Cells[i, 1].Text))
                    {
                        TXP.DateDep = Strings.Format(Conversions.ToDate(sprITRUTxPayment2_Sheet1.Cells[i, 1].Text), "yyyy-MM-dd");
                    }
                    TXP.SrlNoOfChaln = Conversions.ToLong(sprITRUTxPayment2_Sheet1.Cells[i, 2].Value);
                    // The amount here goes straight through Conversions.ToLong rather than Val and
                    // Math.Round, so a non-numeric cell value raises an exception instead of being
                    // read as 0.
                    TXP.Amt = Conversions.ToLong(sprITRUTxPayment2_Sheet1.Cells[i, 3].Value);
                    ITR5.PartB_ATI.ScheduleIT2.TaxPayment2.TaxPayments.Add(TXP);
                    this.i += 1;
                }
                ITR5.PartB_ATI.ScheduleIT2.Total = Convert.ToInt64(Math.Round(Conversion.Val(this.txtITRU140B2.Text)));
            }
        }
    }
}
