/*
 * Loads an ITR-3 JSON return file into this form's text boxes, combo boxes and FarPoint
 * spreadsheets. ImportFromJson deserializes the file with Newtonsoft.Json and stops with a message
 * if it has no ITR3 section. Otherwise it passes the ITR3 object by ref through a fixed sequence
 * of per-schedule import methods, writing the object back after each step. While this runs, the
 * return-type combo's SelectedIndexChanged handler is detached. At the end, the Change handlers of
 * several sheets are called directly and the handler is reattached.
 * ImportScheduleFSI_TR_ESR_Schedule5A2014 is one of these steps; it copies foreign source income,
 * tax relief, section 35 deduction and spouse apportionment data into their grids and fields.
 */
using System;
using System.IO;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;

namespace ElveTra
{
    public partial class frmITR3_26 : Form
    {

        /// <summary>
        /// Reads the whole file as text and maps it onto the ITR3_26MainJson model. There is no
        /// try/catch here, so exceptions from File.ReadAllText or JsonConvert.DeserializeObject go
        /// back to the caller. The object model fills the controls; nothing is returned.
        /// </summary>
        public void ImportFromJson(string FileName)
        {
            BriteRex.API21.ITR3_26MainJson ITR3MainJson = new BriteRex.API21.ITR3_26MainJson();
            ITR3MainJson = JsonConvert.DeserializeObject<BriteRex.API21.ITR3_26MainJson>(File.ReadAllText(FileName));

            // Checking for Json file (if file other then ITR3 using this Json file then handle)
            if (Information.IsNothing(ITR3MainJson.ITR.ITR3))
            {
                // The method returns before the combo handler is unsubscribed, so this early exit
                // needs no matching re-subscription and the form is left untouched.
                TPITRMod1.ShowErrorMessage("Please select ITR-3 Json file.");
                return;
            }

            // This is paired with the += at the end of the method. Any new early return added
            // between the two must also reattach the handler, or the combo stops reacting to user
            // changes afterwards.
            cboReturnType.SelectedIndexChanged -= new EventHandler(cboReturnType_SelectedIndexChanged);

            // Part A start
            var ITR3MainJson_0 = ITR3MainJson.ITR.ITR3;
            // Each step follows the same three lines: copy ITR3 into a local, pass the local by
            // ref, and store it back. A ref argument has to be a variable. Storing it back keeps
            // any object the callee assigns to its ref parameter, so later steps see that
            // replacement.
            ImportPartA_GEN1(ref ITR3MainJson_0);
            ITR3MainJson.ITR.ITR3 = ITR3MainJson_0;

            // The steps run strictly in the order written, and each one starts from the object
            // left by the previous step. Part A general, balance sheet, profit and loss, other
            // information and quantitative details are loaded before the schedules.
            ITR3MainJson_0 = ITR3MainJson.ITR.ITR3;
            ImportPartA_GEN2(ref ITR3MainJson_0);
            ITR3MainJson.ITR.ITR3 = ITR3MainJson_0;

            ITR3MainJson_0 = ITR3MainJson.ITR.ITR3;
            ImportPartA_BS(ref ITR3MainJson_0);
            ITR3MainJson.ITR.ITR3 = ITR3MainJson_0;

            ITR3MainJson_0 = ITR3MainJson.ITR.ITR3;
            ImportPartA_PL(ref ITR3MainJson_0);
            ITR3MainJson.ITR.ITR3 = ITR3MainJson_0;

            ITR3MainJson_0 = ITR3MainJson.ITR.ITR3;
            ImportPartA_OI(ref ITR3MainJson_0);
            ITR3MainJson.ITR.ITR3 = ITR3MainJson_0;

            ITR3MainJson_0 = ITR3MainJson.ITR.ITR3;
            ImportPARTA_QD(ref ITR3MainJson_0);
            ITR3MainJson.ITR.ITR3 = ITR3MainJson_0;


            // Schedule S
            ITR3MainJson_0 = ITR3MainJson.ITR.ITR3;
            ImportScheduleS(ref ITR3MainJson_0);
            ITR3MainJson.ITR.ITR3 = ITR3MainJson_0;

            // Schedule HP
            ITR3MainJson_0 = ITR3MainJson.ITR.ITR3;
            ImportScheduleHP(ref ITR3MainJson_0);
            ITR3MainJson.ITR.ITR3 = ITR3MainJson_0;

            // Schedule BF (PGBP)
            ITR3MainJson_0 = ITR3MainJson.ITR.ITR3;
            ImortITR3ScheduleBP(ref ITR3MainJson_0);
            ITR3MainJson.ITR.ITR3 = ITR3MainJson_0;

            // Schedule DPM
            ITR3MainJson_0 = ITR3MainJson.ITR.ITR3;
            ImportScheduleDPM(ref ITR3MainJson_0);
            ITR3MainJson.ITR.ITR3 = ITR3MainJson_0;

            // Schedule DOA
            ITR3MainJson_0 = ITR3MainJson.ITR.ITR3;
            ImportScheduleDOA(ref ITR3MainJson_0);
            ITR3MainJson.ITR.ITR3 = ITR3MainJson_0;

            // Schedule DEP (DCG)
            ITR3MainJson_0 = ITR3MainJson.ITR.ITR3;
            ImportScheduleDEP_DCG(ref ITR3MainJson_0);
            ITR3MainJson.ITR.ITR3 = ITR3MainJson_0;

            // Schedule ICDS
            ITR3MainJson_0 = ITR3MainJson.ITR.ITR3;
            ImportScheduleICDS(ref ITR3MainJson_0);
            ITR3MainJson.ITR.ITR3 = ITR3MainJson_0;

            // Schedule UD taken from ITR4
            ITR3MainJson_0 = ITR3MainJson.ITR.ITR3;
            ImportITR4ScheduleUD(ref ITR3MainJson_0);
            ITR3MainJson.ITR.ITR3 = ITR3MainJson_0;

            // Schedule 10AA
            ITR3MainJson_0 = ITR3MainJson.ITR.ITR3;
            ImportSchedule10AA(ref ITR3MainJson_0);
            ITR3MainJson.ITR.ITR3 = ITR3MainJson_0;


            // Schedule CGFor23
            if (!(ITR3MainJson.ITR.ITR3.ScheduleCGFor23 is null))
            {
                // Only ScheduleCGFor23 and ScheduleOS are null-checked at this level.
                // ImportScheduleCGFor23 is therefore reached only when that section exists in the
                // file; the other import methods are called unconditionally.
                ITR3MainJson_0 = ITR3MainJson.ITR.ITR3;
                ImportScheduleCGFor23(ref ITR3MainJson_0);
                ITR3MainJson.ITR.ITR3 = ITR3MainJson_0;
            }

            // Schedule 112A
            ITR3MainJson_0 = ITR3MainJson.ITR.ITR3;
            ImportSchedule112A(ref ITR3MainJson_0);
            ITR3MainJson.ITR.ITR3 = ITR3MainJson_0;

            // Schedule VDA
            ITR3MainJson_0 = ITR3MainJson.ITR.ITR3;
            ImportScheduleVDA(ref ITR3MainJson_0);
            ITR3MainJson.ITR.ITR3 = ITR3MainJson_0;

            // Schedule OS
            if (!(ITR3MainJson.ITR.ITR3.ScheduleOS is null))
            {
                // As with CGFor23, ImportScheduleOS runs only when the file carries a ScheduleOS
                // section. When it is absent, the Schedule OS controls keep whatever they held
                // before the import.
                ITR3MainJson_0 = ITR3MainJson.ITR.ITR3;
                ImportScheduleOS(ref ITR3MainJson_0);
                ITR3MainJson.ITR.ITR3 = ITR3MainJson_0;
            }

            // Schedule CYLA
            ITR3MainJson_0 = ITR3MainJson.ITR.ITR3;
            ImportScheduleCYLA(ref ITR3MainJson_0);
            ITR3MainJson.ITR.ITR3 = ITR3MainJson_0;

            // Schedule BFLA
            ITR3MainJson_0 = ITR3MainJson.ITR.ITR3;
            ImportScheduleBFLA(ref ITR3MainJson_0);
            ITR3MainJson.ITR.ITR3 = ITR3MainJson_0;

            // Schedule CFL
            ITR3MainJson_0 = ITR3MainJson.ITR.ITR3;
            ImportScheduleCFL(ref ITR3MainJson_0);
            ITR3MainJson.ITR.ITR3 = ITR3MainJson_0;


            // Schedule VIA
            ITR3MainJson_0 = ITR3MainJson.ITR.ITR3;
            ImportScheduleVIA(ref ITR3MainJson_0);
            ITR3MainJson.ITR.ITR3 = ITR3MainJson_0;


            // Schedule 80G
            ITR3MainJson_0 = ITR3MainJson.ITR.ITR3;
            ImportSchedule80G(ref ITR3MainJson_0);
            ITR3MainJson.ITR.ITR3 = ITR3MainJson_0;

            // Schedule 80GGA
            ITR3MainJson_0 = ITR3MainJson.ITR.ITR3;
            ImportSchedule80GGA(ref ITR3MainJson_0);
            ITR3MainJson.ITR.ITR3 = ITR3MainJson_0;

            // Schedule 80DD 80U & 80GGC
            ITR3MainJson_0 = ITR3MainJson.ITR.ITR3;
            Import80DD_80U_80GGC(ref ITR3MainJson_0);
            ITR3MainJson.ITR.ITR3 = ITR3MainJson_0;

            // Schedule 80D
            ITR3MainJson_0 = ITR3MainJson.ITR.ITR3;
            ImportSchedule80D(ref ITR3MainJson_0);
            ITR3MainJson.ITR.ITR3 = ITR3MainJson_0;

            // Schedule 80RA
            ITR3MainJson_0 = ITR3MainJson.ITR.ITR3;
            ImportSchedule80RA(ref ITR3MainJson_0);
            ITR3MainJson.ITR.ITR3 = ITR3MainJson_0;

            // Schedule 80IA
            ITR3MainJson_0 = ITR3MainJson.ITR.ITR3;
            ImportSchedule80IA(ref ITR3MainJson_0);
            ITR3MainJson.ITR.ITR3 = ITR3MainJson_0;


            // Schedule AMT
            ITR3MainJson_0 = ITR3MainJson.ITR.ITR3;
            ImportScheduleAMT(ref ITR3MainJson_0);
            ITR3MainJson.ITR.ITR3 = ITR3MainJson_0;

            // Schedule SI & SPI
            ITR3MainJson_0 = ITR3MainJson.ITR.ITR3;
            ImportScheduleSI_SPI(ref ITR3MainJson_0);
            ITR3MainJson.ITR.ITR3 = ITR3MainJson_0;

            // Schedule TPSA
            ITR3MainJson_0 = ITR3MainJson.ITR.ITR3;
            ImportTPSA(ref ITR3MainJson_0);
            ITR3MainJson.ITR.ITR3 = ITR3MainJson_0;


            // Schedule FSI, TR, ESR & Schedule 5A-2014
            ITR3MainJson_0 = ITR3MainJson.ITR.ITR3;
            // Loads four schedules in one call: foreign source income, tax relief, section 35
            // deductions and Schedule 5A. See that method for the grid rows and columns each one
            // writes.
            ImportScheduleFSI_TR_ESR_Schedule5A2014(ref ITR3MainJson_0);
            ITR3MainJson.ITR.ITR3 = ITR3MainJson_0;

            // Schedule FA
            ITR3MainJson_0 = ITR3MainJson.ITR.ITR3;
            ImportScheduleFA(ref ITR3MainJson_0);
            ITR3MainJson.ITR.ITR3 = ITR3MainJson_0;

            // Schedule AL
            ITR3MainJson_0 = ITR3MainJson.ITR.ITR3;
            ImportScheduleAL(ref ITR3MainJson_0);
            ITR3MainJson.ITR.ITR3 = ITR3MainJson_0;

            // Part B - TI & Part B- TTI
            ITR3MainJson_0 = ITR3MainJson.ITR.ITR3;
            ImportPartB_TI_TTI(ref ITR3MainJson_0);
            ITR3MainJson.ITR.ITR3 = ITR3MainJson_0;

            // Schedule TDS
            ITR3MainJson_0 = ITR3MainJson.ITR.ITR3;
            ImportScheduleTDS(ref ITR3MainJson_0);
            ITR3MainJson.ITR.ITR3 = ITR3MainJson_0;

            // Verification
            ITR3MainJson_0 = ITR3MainJson.ITR.ITR3;
            ImportVerification(ref ITR3MainJson_0);
            ITR3MainJson.ITR.ITR3 = ITR3MainJson_0;



            // This step runs last among the import calls, after Part B, TDS and Verification. It
            // still comes before the sheet Change handlers below, so they see its values.
            ITR3MainJson_0 = ITR3MainJson.ITR.ITR3;
            ImportScheduleHRA_80C_80D_80E(ref ITR3MainJson_0);
            ITR3MainJson.ITR.ITR3 = ITR3MainJson_0;

            // Each sheet's Change handler is called directly with a new object as sender and a
            // ChangeEventArgs for cell row 0, column 0 of a new SpreadView over that sheet.
            // RuntimeHelpers.GetObjectValue returns a reference-type object as is. This lets the
            // handlers' logic run over the imported data without a real user edit.
            sprIncChargebleIT3_Change(RuntimeHelpers.GetObjectValue(new object()), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprIncChargebleIT3), 0, 0));
            sprSch10AA_Change(RuntimeHelpers.GetObjectValue(new object()), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprSch10AA), 0, 0));
            sprSchIFPartenerDetail_Change(RuntimeHelpers.GetObjectValue(new object()), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprSchIFPartenerDetail), 0, 0));
            sprAdvanceTax_Change(RuntimeHelpers.GetObjectValue(new object()), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprAdvanceTax), 0, 0));
            sprTDS16_Change(RuntimeHelpers.GetObjectValue(new object()), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprTDS16), 0, 0));
            sprTCS_Change(RuntimeHelpers.GetObjectValue(new object()), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprTCS), 0, 0));
            sprTDS16A_Change(RuntimeHelpers.GetObjectValue(new object()), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprTDS16A), 0, 0));
            sprTDS26QB_Change(RuntimeHelpers.GetObjectValue(new object()), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprTDS26QB), 0, 0));
            // sprITR2SchdTR_Change has already been called inside
            // ImportScheduleFSI_TR_ESR_Schedule5A2014. Here it runs a second time, after every
            // later import step has finished.
            sprITR2SchdTR_Change(RuntimeHelpers.GetObjectValue(new object()), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprITR2SchdTR), 0, 0));

            // The handler is reattached only after every import step and every direct Change call.
            // Filling cboReturnType and the other fields above therefore never ran it.
            cboReturnType.SelectedIndexChanged += new EventHandler(cboReturnType_SelectedIndexChanged);

        }

        // Import Schedule FSI, TR, ESR & Schedule 5A-2014
        private void ImportScheduleFSI_TR_ESR_Schedule5A2014(ref BriteRex.API21.ITR3_26MainJson.ITRJSon.ITR3JSon ITR3)
        {
            // cnt is the next free row in the FSI sheet and is shared by every country entry. It
            // is a short with checked increments, so going past 32767 rows throws
            // OverflowException.
            short cnt;
            string CountryName, CountryCode, TaxIdentNum;
            // The whole FSI block is skipped when the section is missing. In that case the FSI
            // sheet keeps its existing rows and cnt is never used.
            if (!Information.IsNothing(ITR3.ScheduleFSI))
            {
                // Each country entry can take up to four rows, one per income head present, in the
                // fixed order salary, house property, capital gain, other sources. For example,
                // country A with salary and other sources, then country B with capital gain, gives
                // A on rows 0 and 1 and B on row 2.
                cnt = 0;
                foreach (var ScheduleFSIDtls_Loopvar in ITR3.ScheduleFSI.ScheduleFSIDtls)
                {
                    BriteRex.API21.ITR3_26MainJson.ITRJSon.ScheduleFSIJson.ScheduleFSIDtlsJson ScheduleFSIDtls = ScheduleFSIDtls_Loopvar;
                    if (cnt >= sprITR2SchdTR_Sheet1.RowCount)
                    {
                        sprITR2SchdTR_Sheet1.RowCount += 5;
                    }

                    // The country name, code and tax identification number are read once per
                    // entry. They are then repeated in columns 0 to 2 of every income-head row
                    // written for that entry.
                    CountryName = ScheduleFSIDtls.CountryName;
                    CountryCode = ScheduleFSIDtls.CountryCodeExcludingIndia;
                    TaxIdentNum = ScheduleFSIDtls.TaxIdentificationNo;

                    if (!Information.IsNothing(ScheduleFSIDtls.IncFromSal))
                    {
                        // The sheet grows by one row when cnt reaches RowCount - 1, so there is
                        // always one empty row after the last written row. For example, with
                        // RowCount 3 and cnt 2, the check 2 >= 2 raises RowCount to 4, row 2 is
                        // written and row 3 stays blank.
                        if (cnt >= sprITR2SchdFSI_Sheet1.RowCount - 1)
                        {
                            sprITR2SchdFSI_Sheet1.RowCount += 1;
                        }

                        sprITR2SchdFSI_Sheet1.Cells[cnt, 0].Text = CountryName;
                        sprITR2SchdFSI_Sheet1.Cells[cnt, 1].Text = CountryCode;
                        sprITR2SchdFSI_Sheet1.Cells[cnt, 2].Text = TaxIdentNum;
                        // Column 3 carries a fixed label naming the income head. Columns 4 to 7
                        // carry the amounts converted with Conversions.ToString. Column 8 carries
                        // the DTAA relief section text exactly as it appears in the file.
                        sprITR2SchdFSI_Sheet1.Cells[cnt, 3].Text = "Salary";
                        sprITR2SchdFSI_Sheet1.Cells[cnt, 4].Text = Conversions.ToString(ScheduleFSIDtls.IncFromSal.IncFrmOutsideInd);
                        sprITR2SchdFSI_Sheet1.Cells[cnt, 5].Text = Conversions.ToString(ScheduleFSIDtls.IncFromSal.TaxPaidOutsideInd);
                        sprITR2SchdFSI_Sheet1.Cells[cnt, 6].Text = Conversions.ToString(ScheduleFSIDtls.IncFromSal.TaxPayableinInd);
                        sprITR2SchdFSI_Sheet1.Cells[cnt, 7].Text = Conversions.ToString(ScheduleFSIDtls.IncFromSal.TaxReliefinInd);
                        sprITR2SchdFSI_Sheet1.Cells[cnt, 8].Text = ScheduleFSIDtls.IncFromSal.DTAAReliefUs90or90A;
                        // cnt is advanced only after a row is written, so a head that is null
                        // takes no row. The next head present goes straight into the following
                        // slot.
                        cnt = checked((short)(cnt + 1));
                    }
                    // The house property row uses the same column layout and growth rule as the
                    // salary row. It is written after the salary row for the same country.
                    if (!Information.IsNothing(ScheduleFSIDtls.IncFromHP))
                    {
                        if (cnt >= sprITR2SchdFSI_Sheet1.RowCount - 1)
                        {
                            sprITR2SchdFSI_Sheet1.RowCount += 1;
                        }

                        sprITR2SchdFSI_Sheet1.Cells[cnt, 0].Text = CountryName;
                        sprITR2SchdFSI_Sheet1.Cells[cnt, 1].Text = CountryCode;
                        sprITR2SchdFSI_Sheet1.Cells[cnt, 2].Text = TaxIdentNum;
                        sprITR2SchdFSI_Sheet1.Cells[cnt, 3].Text = "House Property";
                        sprITR2SchdFSI_Sheet1.Cells[cnt, 4].Text = Conversions.ToString(ScheduleFSIDtls.IncFromHP.IncFrmOutsideInd);
                        sprITR2SchdFSI_Sheet1.Cells[cnt, 5].Text = Conversions.ToString(ScheduleFSIDtls.IncFromHP.TaxPaidOutsideInd);
                        sprITR2SchdFSI_Sheet1.Cells[cnt, 6].Text = Conversions.ToString(ScheduleFSIDtls.IncFromHP.TaxPayableinInd);
                        sprITR2SchdFSI_Sheet1.Cells[cnt, 7].Text = Conversions.ToString(ScheduleFSIDtls.IncFromHP.TaxReliefinInd);
                        sprITR2SchdFSI_Sheet1.Cells[cnt, 8].Text = ScheduleFSIDtls.IncFromHP.DTAAReliefUs90or90A;
                        cnt = checked((short)(cnt + 1));
                    }
                    // The capital gain row follows the same pattern and is labelled "Capital Gain"
                    // in column 3.
                    if (!Information.IsNothing(ScheduleFSIDtls.IncCapGain))
                    {
                        if (cnt >= sprITR2SchdFSI_Sheet1.RowCount - 1)
                        {
                            sprITR2SchdFSI_Sheet1.RowCount += 1;
                        }

                        sprITR2SchdFSI_Sheet1.Cells[cnt, 0].Text = CountryName;
                        sprITR2SchdFSI_Sheet1.Cells[cnt, 1].Text = CountryCode;
                        sprITR2SchdFSI_Sheet1.Cells[cnt, 2].Text = TaxIdentNum;
                        sprITR2SchdFSI_Sheet1.Cells[cnt, 3].Text = "Capital Gain";
                        sprITR2SchdFSI_Sheet1.Cells[cnt, 4].Text = Conversions.ToString(ScheduleFSIDtls.IncCapGain.IncFrmOutsideInd);
                        sprITR2SchdFSI_Sheet1.Cells[cnt, 5].Text = Conversions.ToString(ScheduleFSIDtls.IncCapGain.TaxPaidOutsideInd);
                        sprITR2SchdFSI_Sheet1.Cells[cnt, 6].Text = Conversions.ToString(ScheduleFSIDtls.IncCapGain.TaxPayableinInd);
                        sprITR2SchdFSI_Sheet1.Cells[cnt, 7].Text = Conversions.ToString(ScheduleFSIDtls.IncCapGain.TaxReliefinInd);
                        sprITR2SchdFSI_Sheet1.Cells[cnt, 8].Text = ScheduleFSIDtls.IncCapGain.DTAAReliefUs90or90A;
                        cnt = checked((short)(cnt + 1));
                    }
                    // The other sources row is the last of the up to four rows a single country
                    // entry can produce.
                    if (!Information.IsNothing(ScheduleFSIDtls.IncOthSrc))
                    {
                        if (cnt >= sprITR2SchdFSI_Sheet1.RowCount - 1)
                        {
                            sprITR2SchdFSI_Sheet1.RowCount += 1;
                        }

                        sprITR2SchdFSI_Sheet1.Cells[cnt, 0].Text = CountryName;
                        sprITR2SchdFSI_Sheet1.Cells[cnt, 1].Text = CountryCode;
                        sprITR2SchdFSI_Sheet1.Cells[cnt, 2].Text = TaxIdentNum;
                        sprITR2SchdFSI_Sheet1.Cells[cnt, 3].Text = "Other Sources";
                        sprITR2SchdFSI_Sheet1.Cells[cnt, 4].Text = Conversions.ToString(ScheduleFSIDtls.IncOthSrc.IncFrmOutsideInd);
                        sprITR2SchdFSI_Sheet1.Cells[cnt, 5].Text = Conversions.ToString(ScheduleFSIDtls.IncOthSrc.TaxPaidOutsideInd);
                        sprITR2SchdFSI_Sheet1.Cells[cnt, 6].Text = Conversions.ToString(ScheduleFSIDtls.IncOthSrc.TaxPayableinInd);
                        sprITR2SchdFSI_Sheet1.Cells[cnt, 7].Text = Conversions.ToString(ScheduleFSIDtls.IncOthSrc.TaxReliefinInd);
                        sprITR2SchdFSI_Sheet1.Cells[cnt, 8].Text = ScheduleFSIDtls.IncOthSrc.DTAAReliefUs90or90A;
                        cnt = checked((short)(cnt + 1));
                    }
                }
            }

            // TR_cnt starts at 0 on its own, so tax relief rows fill the TR sheet from the top no
            // matter how many FSI rows were written.
            short TR_cnt;
            if (!Information.IsNothing(ITR3.ScheduleTR1))
            {
                // The country list is checked separately from ScheduleTR1. The summary fields
                // below are still loaded when ScheduleTR1 is present but its list is null.
                if (!Information.IsNothing(ITR3.ScheduleTR1.ScheduleTR))
                {
                    TR_cnt = 0;
                    foreach (var ScheduleTR_Loopvar in ITR3.ScheduleTR1.ScheduleTR)
                    {
                        var ScheduleTR = ScheduleTR_Loopvar;
                        // Unlike the FSI sheet, the TR sheet grows only when the counter equals or
                        // passes RowCount, and by exactly one row, leaving no spare row. For
                        // example, with RowCount 2, the third entry has TR_cnt 2, which raises
                        // RowCount to 3.
                        if (TR_cnt >= sprITR2SchdTR_Sheet1.RowCount)
                        {
                            sprITR2SchdTR_Sheet1.RowCount += 1;
                        }

                        sprITR2SchdTR_Sheet1.Cells[TR_cnt, 0].Text = ScheduleTR.CountryName;
                        sprITR2SchdTR_Sheet1.Cells[TR_cnt, 1].Text = ScheduleTR.CountryCodeExcludingIndia;
                        sprITR2SchdTR_Sheet1.Cells[TR_cnt, 2].Text = ScheduleTR.TaxIdentificationNo;
                        // Columns 3 and 4 hold the tax paid outside India and the relief claimed,
                        // as text. Column 5 holds the section under which relief is claimed, as
                        // given in the file.
                        sprITR2SchdTR_Sheet1.Cells[TR_cnt, 3].Text = Conversions.ToString(ScheduleTR.TaxPaidOutsideIndia);
                        sprITR2SchdTR_Sheet1.Cells[TR_cnt, 4].Text = Conversions.ToString(ScheduleTR.TaxReliefOutsideIndia);
                        sprITR2SchdTR_Sheet1.Cells[TR_cnt, 5].Text = ScheduleTR.ReliefClaimedUsSection;
                        TR_cnt = checked((short)(TR_cnt + 1));
                    }
                }

                // The totals are copied from the file's own summary fields rather than added up
                // from the rows written above.
                txtTotTaxOnFSI.Text = Conversions.ToString(ITR3.ScheduleTR1.TotalTaxPaidOutsideIndia);
                txtTotIncDTAAppl.Text = Conversions.ToString(ITR3.ScheduleTR1.TaxReliefOutsideIndiaDTAA);
                txtTotIncDTANotAppl.Text = Conversions.ToString(ITR3.ScheduleTR1.TaxReliefOutsideIndiaNotDTAA);
                // The flag string from the file is assigned to cboTR.Text as it stands. The amount
                // refunded and the assessment year of relief follow into their text boxes.
                cboTR.Text = ITR3.ScheduleTR1.TaxPaidOutsideIndFlg;
                txtTotalTaxRefund.Text = Conversions.ToString(ITR3.ScheduleTR1.AmtTaxRefunded);
                txtTaxReliefAY.Text = ITR3.ScheduleTR1.AssmtYrTaxRelief;
            }
            // This runs whether or not ScheduleTR1 was present, so the TR sheet's Change logic
            // always runs at this point of the import.
            sprITR2SchdTR_Change(RuntimeHelpers.GetObjectValue(new object()), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprITR2SchdTR), 0, 0));

            // Import Schedule ESR
            if (!Information.IsNothing(ITR3.ScheduleESR))
            {
                // Rows 0 to 8 of the deduction grid map, in order, to sub-sections 35(1)(i), (ii),
                // (iia), (iii), (iv), 35(2AA), 35(2AB), 35CCC and 35CCD. Columns 1 to 3 hold the
                // amount debited to profit and loss, the amount allowable and the excess. Only
                // ScheduleESR is null-checked, so each of these nine sub-objects must be present
                // whenever ScheduleESR is. Cells are set through Value rather than Text.
                sprDeduction35_Sheet1.Cells[0, 1].Value = ITR3.ScheduleESR.DeductionUs35.Section35_1_i.DeductUs35.AmtDebPL;
                sprDeduction35_Sheet1.Cells[0, 2].Value = ITR3.ScheduleESR.DeductionUs35.Section35_1_i.DeductUs35.AmtUs35Allowable;
                sprDeduction35_Sheet1.Cells[0, 3].Value = ITR3.ScheduleESR.DeductionUs35.Section35_1_i.DeductUs35.ExcessAmtOverDebPL;


                // Row 1 takes section 35(1)(ii), with the same three columns as row 0.
                sprDeduction35_Sheet1.Cells[1, 1].Value = ITR3.ScheduleESR.DeductionUs35.Section35_1_ii.DeductUs35.AmtDebPL;
                sprDeduction35_Sheet1.Cells[1, 2].Value = ITR3.ScheduleESR.DeductionUs35.Section35_1_ii.DeductUs35.AmtUs35Allowable;
                sprDeduction35_Sheet1.Cells[1, 3].Value = ITR3.ScheduleESR.DeductionUs35.Section35_1_ii.DeductUs35.ExcessAmtOverDebPL;


                sprDeduction35_Sheet1.Cells[2, 1].Value = ITR3.ScheduleESR.DeductionUs35.Section35_1_iia.DeductUs35.AmtDebPL;
                sprDeduction35_Sheet1.Cells[2, 2].Value = ITR3.ScheduleESR.DeductionUs35.Section35_1_iia.DeductUs35.AmtUs35Allowable;
                sprDeduction35_Sheet1.Cells[2, 3].Value = ITR3.ScheduleESR.DeductionUs35.Section35_1_iia.DeductUs35.ExcessAmtOverDebPL;


                sprDeduction35_Sheet1.Cells[3, 1].Value = ITR3.ScheduleESR.DeductionUs35.Section35_1_iii.DeductUs35.AmtDebPL;
                sprDeduction35_Sheet1.Cells[3, 2].Value = ITR3.ScheduleESR.DeductionUs35.Section35_1_iii.DeductUs35.AmtUs35Allowable;
                sprDeduction35_Sheet1.Cells[3, 3].Value = ITR3.ScheduleESR.DeductionUs35.Section35_1_iii.DeductUs35.ExcessAmtOverDebPL;


                sprDeduction35_Sheet1.Cells[4, 1].Value = ITR3.ScheduleESR.DeductionUs35.Section35_1_iv.DeductUs35.AmtDebPL;
                sprDeduction35_Sheet1.Cells[4, 2].Value = ITR3.ScheduleESR.DeductionUs35.Section35_1_iv.DeductUs35.AmtUs35Allowable;
                sprDeduction35_Sheet1.Cells[4, 3].Value = ITR3.ScheduleESR.DeductionUs35.Section35_1_iv.DeductUs35.ExcessAmtOverDebPL;


                // From row 5 onward the rows hold sections 35(2AA), 35(2AB), 35CCC and 35CCD, each
                // with the same three columns.
                sprDeduction35_Sheet1.Cells[5, 1].Value = ITR3.ScheduleESR.DeductionUs35.Section35_2AA.DeductUs35.AmtDebPL;
                sprDeduction35_Sheet1.Cells[5, 2].Value = ITR3.ScheduleESR.DeductionUs35.Section35_2AA.DeductUs35.AmtUs35Allowable;
                sprDeduction35_Sheet1.Cells[5, 3].Value = ITR3.ScheduleESR.DeductionUs35.Section35_2AA.DeductUs35.ExcessAmtOverDebPL;


                sprDeduction35_Sheet1.Cells[6, 1].Value = ITR3.ScheduleESR.DeductionUs35.Section35_2AB.DeductUs35.AmtDebPL;
                sprDeduction35_Sheet1.Cells[6, 2].Value = ITR3.ScheduleESR.DeductionUs35.Section35_2AB.DeductUs35.AmtUs35Allowable;
                sprDeduction35_Sheet1.Cells[6, 3].Value = ITR3.ScheduleESR.DeductionUs35.Section35_2AB.DeductUs35.ExcessAmtOverDebPL;


                sprDeduction35_Sheet1.Cells[7, 1].Value = ITR3.ScheduleESR.DeductionUs35.Section35_CCC.DeductUs35.AmtDebPL;
                sprDeduction35_Sheet1.Cells[7, 2].Value = ITR3.ScheduleESR.DeductionUs35.Section35_CCC.DeductUs35.AmtUs35Allowable;
                sprDeduction35_Sheet1.Cells[7, 3].Value = ITR3.ScheduleESR.DeductionUs35.Section35_CCC.DeductUs35.ExcessAmtOverDebPL;


                sprDeduction35_Sheet1.Cells[8, 1].Value = ITR3.ScheduleESR.DeductionUs35.Section35_CCD.DeductUs35.AmtDebPL;
                sprDeduction35_Sheet1.Cells[8, 2].Value = ITR3.ScheduleESR.DeductionUs35.Section35_CCD.DeductUs35.AmtUs35Allowable;
                sprDeduction35_Sheet1.Cells[8, 3].Value = ITR3.ScheduleESR.DeductionUs35.Section35_CCD.DeductUs35.ExcessAmtOverDebPL;

            }

            // Import Schedule 5A
            if (!Information.IsNothing(ITR3.Schedule5A2014))
            {
                // The combo is set to "Yes" only when the section exists. Nothing here sets it to
                // another value when the section is absent.
                cboSch5A.Text = "Yes";

                // Spouse identity goes into fixed cells: name in row 0 column 2, PAN in row 1
                // column 2 and Aadhaar in row 1 column 4.
                sprITR2Sch5A_Sheet1.Cells[0, 2].Text = ITR3.Schedule5A2014.NameOfSpouse;
                sprITR2Sch5A_Sheet1.Cells[1, 2].Text = ITR3.Schedule5A2014.PANOfSpouse;
                sprITR2Sch5A_Sheet1.Cells[1, 4].Text = ITR3.Schedule5A2014.AadhaarOfSpouse;

                // House Prop
                if (!Information.IsNothing(ITR3.Schedule5A2014.HPHeadIncome))
                {
                    // Rows 3 to 6 hold house property, business, capital gain and other sources in
                    // that order. Columns 2 to 5 hold income received under the head, amount
                    // apportioned to the spouse, TDS deducted and TDS apportioned to the spouse. A
                    // head missing from the file leaves its row unchanged.
                    sprITR2Sch5A_Sheet1.Cells[3, 2].Text = Conversions.ToString(ITR3.Schedule5A2014.HPHeadIncome.IncRecvdUndHead);
                    sprITR2Sch5A_Sheet1.Cells[3, 3].Text = Conversions.ToString(ITR3.Schedule5A2014.HPHeadIncome.AmtApprndOfSpouse);
                    sprITR2Sch5A_Sheet1.Cells[3, 4].Text = Conversions.ToString(ITR3.Schedule5A2014.HPHeadIncome.AmtTDSDeducted);
                    sprITR2Sch5A_Sheet1.Cells[3, 5].Text = Conversions.ToString(ITR3.Schedule5A2014.HPHeadIncome.TDSApprndOfSpouse);
                }

                // Business
                if (!Information.IsNothing(ITR3.Schedule5A2014.BusHeadIncome))
                {
                    // The business head is row 4, with the same four columns as the house property
                    // row.
                    sprITR2Sch5A_Sheet1.Cells[4, 2].Text = Conversions.ToString(ITR3.Schedule5A2014.BusHeadIncome.IncRecvdUndHead);
                    sprITR2Sch5A_Sheet1.Cells[4, 3].Text = Conversions.ToString(ITR3.Schedule5A2014.BusHeadIncome.AmtApprndOfSpouse);
                    sprITR2Sch5A_Sheet1.Cells[4, 4].Text = Conversions.ToString(ITR3.Schedule5A2014.BusHeadIncome.AmtTDSDeducted);
                    sprITR2Sch5A_Sheet1.Cells[4, 5].Text = Conversions.ToString(ITR3.Schedule5A2014.BusHeadIncome.TDSApprndOfSpouse);
                }

                // Capital Gain
                if (!Information.IsNothing(ITR3.Schedule5A2014.CapGainHeadIncome))
                {
                    // The capital gain head is row 5.
                    sprITR2Sch5A_Sheet1.Cells[5, 2].Text = Conversions.ToString(ITR3.Schedule5A2014.CapGainHeadIncome.IncRecvdUndHead);
                    sprITR2Sch5A_Sheet1.Cells[5, 3].Text = Conversions.ToString(ITR3.Schedule5A2014.CapGainHeadIncome.AmtApprndOfSpouse);
                    sprITR2Sch5A_Sheet1.Cells[5, 4].Text = Conversions.ToString(ITR3.Schedule5A2014.CapGainHeadIncome.AmtTDSDeducted);
                    sprITR2Sch5A_Sheet1.Cells[5, 5].Text = Conversions.ToString(ITR3.Schedule5A2014.CapGainHeadIncome.TDSApprndOfSpouse);
                }

                // Other Sources
                if (!Information.IsNothing(ITR3.Schedule5A2014.OtherSourcesHeadIncome))
                {
                    // The other sources head is row 6, the last of the optional head rows.
                    sprITR2Sch5A_Sheet1.Cells[6, 2].Text = Conversions.ToString(ITR3.Schedule5A2014.OtherSourcesHeadIncome.IncRecvdUndHead);
                    sprITR2Sch5A_Sheet1.Cells[6, 3].Text = Conversions.ToString(ITR3.Schedule5A2014.OtherSourcesHeadIncome.AmtApprndOfSpouse);
                    sprITR2Sch5A_Sheet1.Cells[6, 4].Text = Conversions.ToString(ITR3.Schedule5A2014.OtherSourcesHeadIncome.AmtTDSDeducted);
                    sprITR2Sch5A_Sheet1.Cells[6, 5].Text = Conversions.ToString(ITR3.Schedule5A2014.OtherSourcesHeadIncome.TDSApprndOfSpouse);
                }

                // Total
                sprITR2Sch5A_Sheet1.Cells[7, 2].Text = Conversions.ToString(ITR3.Schedule5A2014.TotalHeadIncome.IncRecvdUndHead);
                // Row 7 holds the totals. Unlike the four head rows, it is filled from
                // TotalHeadIncome with no null check, so TotalHeadIncome must be present whenever
                // Schedule5A2014 is. The totals come from the file rather than from adding rows 3
                // to 6.
                sprITR2Sch5A_Sheet1.Cells[7, 3].Text = Conversions.ToString(ITR3.Schedule5A2014.TotalHeadIncome.AmtApprndOfSpouse);
                sprITR2Sch5A_Sheet1.Cells[7, 4].Text = Conversions.ToString(ITR3.Schedule5A2014.TotalHeadIncome.AmtTDSDeducted);
                sprITR2Sch5A_Sheet1.Cells[7, 5].Text = Conversions.ToString(ITR3.Schedule5A2014.TotalHeadIncome.TDSApprndOfSpouse);
            }

        }
    }
}
