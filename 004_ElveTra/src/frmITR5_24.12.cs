/*
 * Handles a few grid events on the ITR-5 form and loads a saved ITR-5 JSON file into its
 * spreadsheets. Three handlers on the FAG grid split a hyphenated entry in the first column across
 * two columns. The Other Income sheet's change handler copies seven of its values into Schedule
 * BP. ImportFromJson deserializes the file, then passes the ITR5 object through each section's
 * import method in a fixed order, skipping optional sections the file leaves out. Before importing
 * Part B it re-runs several sheets' change handlers.
 */
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
using System;
using System.IO;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR5_24 : Form
    {
        /// <summary>
        /// When a combo closes on a row whose first cell holds a hyphen, the text is split at every
        /// hyphen and only the first two pieces are kept: the trimmed first piece stays in column 0
        /// and the trimmed second goes to column 1. For example "A12 - Plant" becomes "A12" and
        /// "Plant", while "A - B - C" becomes "A" and "B". The Contains check makes Split return at
        /// least two pieces, so index 1 exists.
        /// </summary>
        private void sprITR2SchFAG_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            string text = "";
            if (sprITR2SchFAG_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
            {
                text = sprITR2SchFAG_Sheet1.Cells[e.Row, 0].Text;
                sprITR2SchFAG_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[0]);
                sprITR2SchFAG_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[1]);
            }
        }

        /// <summary>
        /// Does the same split as the combo handler, but on the active row, so an entry made by
        /// keyboard is handled too. Piece 0 never contains a hyphen, so after a split column 0 no
        /// longer matches, and later key events on that row leave both cells as they are.
        /// </summary>
        private void sprITR2SchFAG_KeyDown(object sender, KeyEventArgs e)
        {
            string text = "";
            if (sprITR2SchFAG_Sheet1.Cells[sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                text = sprITR2SchFAG_Sheet1.Cells[sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchFAG_Sheet1.Cells[sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[0]);
                sprITR2SchFAG_Sheet1.Cells[sprITR2SchFAG_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[1]);
            }
        }

        /// <summary>
        /// Repeats the KeyDown check on key release. Whichever of the two events first sees the
        /// hyphenated text does the split, and the other finds column 0 already without a hyphen.
        /// </summary>
        private void sprITR2SchFAG_KeyUp(object sender, KeyEventArgs e)
        {
            string text = "";
            if (sprITR2SchFAG_Sheet1.Cells[sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                text = sprITR2SchFAG_Sheet1.Cells[sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchFAG_Sheet1.Cells[sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[0]);
                sprITR2SchFAG_Sheet1.Cells[sprITR2SchFAG_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[1]);
            }
        }

        /// <summary>
        /// Any change anywhere in sprOI recopies all seven values, not just the edited one. Each
        /// value comes from column 4 of a row in sprOI and goes to column 5 of a row in sprSchBP.
        /// The rows don't line up: for example, sprOI row 64 feeds sprSchBP row 84. Conversion.Val
        /// reads only a leading number, so "150abc" gives 150 and non-numeric text gives 0.
        /// </summary>
        private void sprOI_Change(object sender, ChangeEventArgs e)
        {
            sprSchBP_Sheet1.Cells[51, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[37, 4].Value));
            sprSchBP_Sheet1.Cells[52, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[52, 4].Value));
            sprSchBP_Sheet1.Cells[53, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[63, 4].Value));
            sprSchBP_Sheet1.Cells[54, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[72, 4].Value));
            sprSchBP_Sheet1.Cells[55, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[94, 4].Value));
            sprSchBP_Sheet1.Cells[84, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[64, 4].Value));
            sprSchBP_Sheet1.Cells[85, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[83, 4].Value));
        }

        /// <summary>
        /// Fills the form from an ITR-5 JSON file. If the deserialized file has no ITR5 part, an
        /// error message is shown and the method returns before any sheet is touched.
        /// </summary>
        private void ImportFromJson(string FileName)
        {
            // Reads the whole file at once, and Newtonsoft maps its properties onto the
            // ITR5_24MainJson class tree.
            var jsonData = JsonConvert.DeserializeObject<ITR5_24MainJson>(File.ReadAllText(FileName));

            if (jsonData.ITR.ITR5 is null)
            {
                TPITRMod1.ShowErrorMessage("Please select ITR-5 Json file.");
                return;
            }

            // PartA(GEN1)
            ITR5_24MainJson.ITRJson.ITR5Json ITR5json = jsonData.ITR.ITR5;
            // Each section import receives the ITR5 object by ref. The result is stored back into
            // jsonData before the next section reads it, so a replaced or updated object carries
            // forward through this fixed order.
            ImportPartA_GEN1(ref ITR5json);
            jsonData.ITR.ITR5 = ITR5json;

            // PartA(GEN2)
            ITR5json = jsonData.ITR.ITR5;
            ImportPartA_GEN2(ref ITR5json);
            jsonData.ITR.ITR5 = ITR5json;

            // PartA_BS
            ITR5json = jsonData.ITR.ITR5;
            ImportPARTA_BS(ref ITR5json);
            jsonData.ITR.ITR5 = ITR5json;

            // PartA PL
            ITR5json = jsonData.ITR.ITR5;
            ImportPartA_PL(ref ITR5json);
            jsonData.ITR.ITR5 = ITR5json;

            // PartA OI
            if (!(jsonData.ITR.ITR5.PARTA_OI is null)) // Not Mandatory
            {
                // Sections the file may omit are imported only when present. For a missing
                // section, the import method isn't called at all.
                ITR5json = jsonData.ITR.ITR5;
                ImportPartA_OI(ref ITR5json);
                jsonData.ITR.ITR5 = ITR5json;
            }

            // PartA_QD
            ITR5json = jsonData.ITR.ITR5;
            ImportPARTA_QD(ref ITR5json);
            jsonData.ITR.ITR5 = ITR5json;

            // Verification_HP
            ITR5json = jsonData.ITR.ITR5;
            ImportVerification_HP(ref ITR5json);
            jsonData.ITR.ITR5 = ITR5json;

            // Schedule BP
            ITR5json = jsonData.ITR.ITR5;
            ImportScheduleBP(ref ITR5json);
            jsonData.ITR.ITR5 = ITR5json;

            // Schedule DPM
            if (!(jsonData.ITR.ITR5.ScheduleDPM is null)) // Not Mandatory
            {
                ITR5json = jsonData.ITR.ITR5;
                ImportScheduleDPM(ref ITR5json);
                jsonData.ITR.ITR5 = ITR5json;
            }

            // Schedule DOA
            if (!(jsonData.ITR.ITR5.ScheduleDOA is null)) // Not Mandatory
            {
                ITR5json = jsonData.ITR.ITR5;
                ImportScheduleDOA(ref ITR5json);
                jsonData.ITR.ITR5 = ITR5json;
            }

            // Schedule DEP/DCG
            ITR5json = jsonData.ITR.ITR5;
            ImportScheduleDEP_DCG(ref ITR5json);
            jsonData.ITR.ITR5 = ITR5json;

            // Schedule ESR/OS
            ITR5json = jsonData.ITR.ITR5;
            ImportScheduleESR_OS(ref ITR5json);
            jsonData.ITR.ITR5 = ITR5json;

            // Short term capital gain
            ITR5json = jsonData.ITR.ITR5;
            ImportShortTermCapGain(ref ITR5json);
            jsonData.ITR.ITR5 = ITR5json;

            // Long term capital gain
            ITR5json = jsonData.ITR.ITR5;
            ImportLongTermCapGain(ref ITR5json);
            jsonData.ITR.ITR5 = ITR5json;

            // Schedule CG
            if (!(jsonData.ITR.ITR5.ScheduleCG is null)) // Not Mandatory
            {
                ITR5json = jsonData.ITR.ITR5;
                ImportScheduleCG(ref ITR5json);
                jsonData.ITR.ITR5 = ITR5json;
            }

            // Schedule VDA
            ITR5json = jsonData.ITR.ITR5;
            ImportScheduleVDA(ref ITR5json);
            jsonData.ITR.ITR5 = ITR5json;

            // Schedule CYLA
            ITR5json = jsonData.ITR.ITR5;
            ImportScheduleCYLA(ref ITR5json);
            jsonData.ITR.ITR5 = ITR5json;

            // Schedule BFLA
            ITR5json = jsonData.ITR.ITR5;
            ImportScheduleBFLA(ref ITR5json);
            jsonData.ITR.ITR5 = ITR5json;

            // Schedule CFL
            ITR5json = jsonData.ITR.ITR5;
            ImportScheduleCFL(ref ITR5json);
            jsonData.ITR.ITR5 = ITR5json;

            // Schedule UD/10A/10AA
            ITR5json = jsonData.ITR.ITR5;
            ImportScheduleUD_10A_10AA(ref ITR5json);
            jsonData.ITR.ITR5 = ITR5json;

            // Schedule 80G/80GGA/80RA
            ITR5json = jsonData.ITR.ITR5;
            ImportSchedule80G_80GGA_80RA(ref ITR5json);
            jsonData.ITR.ITR5 = ITR5json;

            // Schedule 80GGC/80IAC/80LA
            ITR5json = jsonData.ITR.ITR5;
            ImportSchedule80GGC_80IAC_80LA(ref ITR5json);
            jsonData.ITR.ITR5 = ITR5json;

            // Schedule 80IA/80IB/80IC/80P
            ITR5json = jsonData.ITR.ITR5;
            ImportSchedule80IA_80IB_80IC_80P(ref ITR5json);
            jsonData.ITR.ITR5 = ITR5json;

            // Schedule VIA
            ITR5json = jsonData.ITR.ITR5;
            ImportScheduleVIA(ref ITR5json);
            jsonData.ITR.ITR5 = ITR5json;

            // Schedule AMT/AMTC
            ITR5json = jsonData.ITR.ITR5;
            ImportScheduleAMT_AMTC(ref ITR5json);
            jsonData.ITR.ITR5 = ITR5json;

            // Schedule SI/EI/IT/TDS2/TDS3/TCS/PTI
            ITR5json = jsonData.ITR.ITR5;
            ImportScheduleSI_EI_IT_TDS2_TDS3_TCS_PTI(ref ITR5json);
            jsonData.ITR.ITR5 = ITR5json;

            // Schedule TPSA
            ITR5json = jsonData.ITR.ITR5;
            ImportTPSA(ref ITR5json);
            jsonData.ITR.ITR5 = ITR5json;

            // Schedule FSI/TR
            ITR5json = jsonData.ITR.ITR5;
            ImportScheduleFSI_TR(ref ITR5json);
            jsonData.ITR.ITR5 = ITR5json;

            // Schedule FA
            ITR5json = jsonData.ITR.ITR5;
            ImportScheduleFA(ref ITR5json);
            jsonData.ITR.ITR5 = ITR5json;

            // Schedule 112A/115AD
            ITR5json = jsonData.ITR.ITR5;
            ImportSchedule112A_115AD(ref ITR5json);
            jsonData.ITR.ITR5 = ITR5json;

            // PartB_IncomeChargebleSpl (Other Than Sch.IT)
            sprIncChargebleIT3_Change(RuntimeHelpers.GetObjectValue(new object()), new ChangeEventArgs(new SpreadView(sprIncChargebleIT3), 0, 0));

            // Part B_TotalTaxPayable
            sprAdvanceTax_Change(RuntimeHelpers.GetObjectValue(new object()), new ChangeEventArgs(new SpreadView(sprAdvanceTax), 0, 0));
            // Runs the TDS and TCS sheets' change handlers the same way as the advance tax one,
            // with a fresh plain object as sender.
            sprTDS16A_Change(RuntimeHelpers.GetObjectValue(new object()), new ChangeEventArgs(new SpreadView(sprTDS16A), 0, 0));
            sprTDS26QB_Change(RuntimeHelpers.GetObjectValue(new object()), new ChangeEventArgs(new SpreadView(sprTDS26QB), 0, 0));
            sprTCS_Change(RuntimeHelpers.GetObjectValue(new object()), new ChangeEventArgs(new SpreadView(sprTCS), 0, 0));

            // PartB_TI
            ITR5json = jsonData.ITR.ITR5;
            // The change handlers above are called directly, as if cell (0, 0) of each sheet had
            // changed. Whatever they compute from the imported schedules is therefore in place
            // before Part B_TI and Part B_TTI are read in. Moving these two imports above those
            // calls would change that order.
            ImportPartB_TI(ref ITR5json);
            jsonData.ITR.ITR5 = ITR5json;

            // PartB_TTI
            ITR5json = jsonData.ITR.ITR5;
            ImportPartB_TTI(ref ITR5json);
            jsonData.ITR.ITR5 = ITR5json;

            // Scheulde 115TD
            ITR5json = jsonData.ITR.ITR5;
            // Schedule 115TD is imported last, after both Part B sections.
            ImportSchedule115TD(ref ITR5json);
            jsonData.ITR.ITR5 = ITR5json;
        }
    }
}
