/*
 * Event handlers for the return-entry form: they keep totals, spreadsheet cells and layout in step
 * with what the user types. TextChanged handlers each rebuild one total from several boxes, and
 * the spread Change handlers sum a value column into a box. Writing that result can raise the next
 * handler, so other-source income flows step by step into the current-year set-off sheet and on to
 * Applicability_PartBTIB1. Advance handlers add rows, and Enter and Leave pairs grow and shrink
 * grids. MouseDown handlers record the grid that was last clicked in TPITRMod1.activeSpread, and
 * the acknowledgement handler fills a Word template from the form and saves or converts it.
 */
using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR7U_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Adds one row to the exempt-income grid when the user moves forward past its last cell,
        /// so entry can go on without a separate add-row control.
        /// </summary>
        private void sprExmpIncomeUS1021_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                var _with1 = sprExmpIncomeUS1021_Sheet1;
                _with1.RowCount = _with1.RowCount + 1;
            }
        }
        private void sprExmptIncomeUS1023C_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                var _with2 = sprExmptIncomeUS1023C_Sheet1;
                _with2.RowCount = _with2.RowCount + 1;
            }
        }
        /// <summary>
        /// Records this grid as the one last clicked; other code that reads TPITRMod1.activeSpread
        /// acts on whichever grid was stored most recently.
        /// </summary>
        private void sprBankForeign_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprBankForeign;
        }
        /// <summary>
        /// Clears the box, then adds column 1 of rows 0 to NonEmptyRowCount-1. Conversion.Val reads
        /// empty or non-numeric text as 0, so the first pass starts from 0. With no rows, loopTo is
        /// -1, the loop is skipped and the box stays empty.
        /// </summary>
        private void sprExmpIncomeUS1021_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtExmpIncomeUS1021.Text = "";
            var loopTo = (short)(sprExmpIncomeUS1021_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0; i <= loopTo; i++)
                txtExmpIncomeUS1021.Text = (Conversion.Val(txtExmpIncomeUS1021.Text) + Conversion.Val(sprExmpIncomeUS1021_Sheet1.Cells[i, 1].Value)).ToString();
        }
        private void sprExmptIncomeUS1023C_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtExmptIncomeUS1023C.Text = "";
            var loopTo = (short)(sprExmptIncomeUS1023C_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0; i <= loopTo; i++)
                txtExmptIncomeUS1023C.Text = (Conversion.Val(txtExmptIncomeUS1023C.Text) + Conversion.Val(sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value)).ToString();
        }
        /// <summary>
        /// Doubles the grid's height and lifts it above its neighbours so more rows show while it
        /// has focus. MinimisedSprad halves it again, so the two calls must stay paired; an Enter
        /// with no matching Leave leaves the grid too tall.
        /// </summary>
        private void MaximiseSpread(System.Windows.Forms.Control sprActiveCintrol)
        {
            sprActiveCintrol.Height = (int)Math.Round(Conversion.Val(sprActiveCintrol.Height) * 2.0);
            sprActiveCintrol.BringToFront();
        }
        /// <summary>
        /// Halves the height, rounding with Math.Round. A height doubled by MaximiseSpread is
        /// always even, so a 101-pixel grid goes to 202 and then back to exactly 101.
        /// </summary>
        private void MinimisedSprad(System.Windows.Forms.Control sprActiveCintrol)
        {
            sprActiveCintrol.Height = (int)Math.Round(Conversion.Val(sprActiveCintrol.Height) / 2.0);
        }
        private void sprAuditSec_Enter(object sender, System.EventArgs e)
        {
            MaximiseSpread(sprProjectOrInstDtls);
        }
        private void sprAuditSec_Leave(object sender, System.EventArgs e)
        {
            MinimisedSprad(sprProjectOrInstDtls);
        }
        private void sprSchKPartB_Enter(object sender, System.EventArgs e)
        {
        }
        private void sprSchKPartB_Leave(object sender, System.EventArgs e)
        {
        }
        private void sprSchKPartC_Enter(object sender, System.EventArgs e)
        {
            MaximiseSpread(sprSchKPartC);
        }
        private void sprSchKPartC_Leave(object sender, System.EventArgs e)
        {
            MinimisedSprad(sprSchKPartC);
        }
        private void sprSchLAuthorName_Enter(object sender, System.EventArgs e)
        {
            MaximiseSpread(sprSchLAuthorName);
        }
        private void sprSchLAuthorName_Leave(object sender, System.EventArgs e)
        {
            MinimisedSprad(sprSchLAuthorName);
        }
        private void sprSchLNamePY_Enter(object sender, System.EventArgs e)
        {
            MaximiseSpread(sprSchLNamePY);
        }
        private void sprSchLNamePY_Leave(object sender, System.EventArgs e)
        {
            MinimisedSprad(sprSchLNamePY);
        }
        private void sprSchLContribution_Enter(object sender, System.EventArgs e)
        {
            MaximiseSpread(sprSchLContribution);
        }
        private void sprSchLContribution_Leave(object sender, System.EventArgs e)
        {
            MinimisedSprad(sprSchLContribution);
        }
        private void sprSchLRelativesName_Enter(object sender, System.EventArgs e)
        {
            MaximiseSpread(sprSchLRelativesName);
        }
        private void sprSchLRelativesName_Leave(object sender, System.EventArgs e)
        {
            MinimisedSprad(sprSchLRelativesName);
        }
        private void sprTDS16A_Enter(object sender, System.EventArgs e)
        {
            MaximiseSpread(sprTDS16A);
        }
        private void sprTDS16A_Leave(object sender, System.EventArgs e)
        {
            MinimisedSprad(sprTDS16A);
        }
        private void sprTDS26QB_Enter(object sender, System.EventArgs e)
        {
            MaximiseSpread(sprTDS26QB);
        }
        private void sprTDS26QB_Leave(object sender, System.EventArgs e)
        {
            MinimisedSprad(sprTDS26QB);
        }
        private void sprTCS_Enter(object sender, System.EventArgs e)
        {
            MaximiseSpread(sprTCS);
        }
        private void sprTCS_Leave(object sender, System.EventArgs e)
        {
            MinimisedSprad(sprTCS);
        }
        /// <summary>
        /// Rebuilds interest income from all five interest boxes without using sender, so the total
        /// is the same whichever box raised the event. Writing txtInterestIncome can in turn change
        /// the gross other-source total.
        /// </summary>
        private void txtOSbnksaving_TextChanged(object sender, System.EventArgs e)
        {
            txtInterestIncome.Text = (Conversion.Val(txtOSbnksaving.Text) + Conversion.Val(txtOSTermDeposit.Text) + Conversion.Val(txtOSTaxRefund.Text) + Conversion.Val(txtOSotherinterest.Text) + Conversion.Val(txtOSPassInc.Text)).ToString();
        }
        /// <summary>
        /// Adds the five property and sum-of-money values into one total; txtTot562x is itself one
        /// of the addends of txtOtherGrossIncome.
        /// </summary>
        private void txtOSaggrtvaluewithoutcons562x_TextChanged(object sender, System.EventArgs e)
        {
            txtTot562x.Text = (Conversion.Val(txtOSaggrtvaluewithoutcons562x.Text) + Conversion.Val(txtimmovpropwithoutcons562x.Text) + Conversion.Val(txtimmovpropinadeqcons562x.Text) + Conversion.Val(txtanyotherpropwithoutcons562x.Text) + Conversion.Val(txtanyotherpropinadeqcons562x.Text)).ToString();
        }
        /// <summary>
        /// Starts at "0" and adds column 1 of each non-empty row into the special-rate income box,
        /// which txtOSTotSI later uses as an addend.
        /// </summary>
        private void sprOSSI_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtIncChrgAtSpecialRate.Text = 0.ToString();
            var loopTo = (short)(sprOSSI_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0; i <= loopTo; i++)
                txtIncChrgAtSpecialRate.Text = (Conversion.Val(txtIncChrgAtSpecialRate.Text) + Conversion.Val(sprOSSI_Sheet1.Cells[i, 1].Value)).ToString();
        }
        /// <summary>
        /// Adds one row to the special-rate grid when the user advances forward past its end.
        /// </summary>
        private void sprOSSI_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                var _with3 = sprOSSI_Sheet1;
                _with3.RowCount = _with3.RowCount + 1;
            }
        }
        /// <summary>
        /// Gross other-source income is the sum of six boxes: dividends, interest, rent, the
        /// txtTot562x total, other income and disallowed exempt income.
        /// </summary>
        private void txtDividendsIncome_TextChanged(object sender, System.EventArgs e)
        {
            txtOtherGrossIncome.Text = (Conversion.Val(txtDividendsIncome.Text) + Conversion.Val(txtInterestIncome.Text) + Conversion.Val(txtRentalIncome.Text) + Conversion.Val(txtTot562x.Text) + Conversion.Val(txtOSOthers.Text) + Conversion.Val(txtOSIncDisallwnExmpUs10.Text)).ToString();
        }
        /// <summary>
        /// Sums column 1 of the non-empty rows of the other-income grid into txtOSOthers, starting
        /// from "0".
        /// </summary>
        private void sprOSOther_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtOSOthers.Text = 0.ToString();
            var loopTo = (short)(sprOSOther_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0; i <= loopTo; i++)
                txtOSOthers.Text = (Conversion.Val(txtOSOthers.Text) + Conversion.Val(sprOSOther_Sheet1.Cells[i, 1].Value)).ToString();
        }
        /// <summary>
        /// Adds the six section boxes into txtOSTot115BBE, which is then one of the addends of
        /// txtOSTotSI.
        /// </summary>
        private void txtOS68_TextChanged(object sender, System.EventArgs e)
        {
            txtOSTot115BBE.Text = (Conversion.Val(txtOS68.Text) + Conversion.Val(txtOS69.Text) + Conversion.Val(txtOS69A.Text) + Conversion.Val(txtOS69B.Text) + Conversion.Val(txtOS69C.Text) + Conversion.Val(txtOS69D.Text)).ToString();
        }
        /// <summary>
        /// Total special-rate income is the sum of lotteries, the txtOSTot115BBE total, the
        /// special-rate grid total, pass-through income and the txtDTAA total.
        /// </summary>
        private void txtWinningFromLotteries_TextChanged(object sender, System.EventArgs e)
        {
            txtOSTotSI.Text = (Conversion.Val(txtWinningFromLotteries.Text) + Conversion.Val(txtOSTot115BBE.Text) + Conversion.Val(txtIncChrgAtSpecialRate.Text) + Conversion.Val(txtOS_SI_PassIncome.Text) + Conversion.Val(txtDTAA.Text)).ToString();
        }
        /// <summary>
        /// In a single pass over the non-empty rows it adds column 0 into txtDTAA and writes to
        /// column 9 the lower of columns 5 and 8, compared as numbers. The text is copied, not the
        /// number. For example, 300 and 200 put "200" in column 9; when the two are equal, column
        /// 8's text is used.
        /// </summary>
        private void sprOS2_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtDTAA.Text = 0.ToString();
            var loopTo = (short)(sprOS2_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0; i <= loopTo; i++)
            {
                txtDTAA.Text = (Conversion.Val(txtDTAA.Text) + Conversion.Val(sprOS2_Sheet1.Cells[i, 0].Value)).ToString();
                if (Conversion.Val(sprOS2_Sheet1.Cells[i, 5].Value) < Conversion.Val(sprOS2_Sheet1.Cells[i, 8].Value))
                {
                    sprOS2_Sheet1.Cells[i, 9].Text = sprOS2_Sheet1.Cells[i, 5].Text;
                }
                else
                {
                    sprOS2_Sheet1.Cells[i, 9].Text = sprOS2_Sheet1.Cells[i, 8].Text;
                }
            }
        }
        /// <summary>
        /// Total deductions are expenses plus depreciation plus interest.
        /// </summary>
        private void txtExpensesSec57_TextChanged(object sender, System.EventArgs e)
        {
            txtTotalSec57.Text = (Conversion.Val(txtExpensesSec57.Text) + Conversion.Val(txtDepreciationSec57.Text) + Conversion.Val(txtIntExp57.Text)).ToString();
        }
        /// <summary>
        /// Net other-source income is gross income minus the txtTotalSec57 total plus the two
        /// deduction boxes, worked out exactly as written. The result goes to txtIncomeFrmOthSrc,
        /// whose own handler carries it into the set-off sheet.
        /// </summary>
        private void txtOtherGrossIncome_TextChanged(object sender, System.EventArgs e)
        {
            txtIncomeFrmOthSrc.Text = (Conversion.Val(txtOtherGrossIncome.Text) - Conversion.Val(txtTotalSec57.Text) + Conversion.Val(txtOSDed58.Text) + Conversion.Val(txtOSDed59.Text)).ToString();
        }
        /// <summary>
        /// Splits net other-source income into a profit or a loss for the set-off sheet. A positive
        /// value goes to txtOtherIncome and cell [12,1], and cell [0,4] is zeroed. Zero or a
        /// negative value zeroes both of those, and its negation goes to [0,4], so -5000 is stored
        /// there as 5000.
        /// </summary>
        private void txtIncomeFrmOthSrc_TextChanged(object sender, System.EventArgs e)
        {
            if (Conversion.Val(txtIncomeFrmOthSrc.Text) > 0d)
            {
                txtOtherIncome.Text = Conversion.Val(txtIncomeFrmOthSrc.Text).ToString();
                sprCurrYearSetoff_Sheet1.Cells[12, 1].Value = Conversion.Val(txtIncomeFrmOthSrc.Text);
                sprCurrYearSetoff_Sheet1.Cells[0, 4].Value = 0;
            }
            else
            {
                txtOtherIncome.Text = 0.ToString();
                sprCurrYearSetoff_Sheet1.Cells[0, 4].Value = -Conversion.Val(txtIncomeFrmOthSrc.Text);
                sprCurrYearSetoff_Sheet1.Cells[12, 1].Value = 0;
            }
            // Only the positive part of net income is added to the special-rate total: with
            // txtOSTotSI at 1000 and net income at -5000 the result is 1000, and with net income
            // at 3000 it is 4000.
            txtIncSplRate.Text = Conversion.Val(txtOSTotSI.Text).ToString();
            txtOtherIncomeOthSource.Text = (Conversion.Val(txtOSTotSI.Text) + Conversions.ToDouble(Interaction.IIf(Conversion.Val(txtIncomeFrmOthSrc.Text) < 0d, 0, Conversion.Val(txtIncomeFrmOthSrc.Text)))).ToString();
            // Called directly with null sender and arguments so the set-off sheet recalculates at
            // once from the cells written just above.
            sprCurrYearSetoff_Change(null, null);
        }
        /// <summary>
        /// Race-horse balance is receipts minus the race-horse deduction plus the two race-horse
        /// deduction boxes, and it may come out negative.
        /// </summary>
        private void txtReceiptRaceHorse_TextChanged(object sender, System.EventArgs e)
        {
            txtBalanceRaceHorseIncome.Text = (Conversion.Val(txtReceiptRaceHorse.Text) - Conversion.Val(txtDeductionSec57RaceHorse.Text) + Conversion.Val(txtOSDed58RaceHor.Text) + Conversion.Val(txtOSDed59RaceHor.Text)).ToString();
        }
        /// <summary>
        /// Runs when the other-source total changes. Only a positive race-horse balance is carried
        /// into txtRaceHorseIncome, into the combined other-source income and into set-off cell
        /// [13,1]. For example, a balance of -200 with a total of 4000 gives 0, 4000 and 0.
        /// </summary>
        private void txtOtherIncomeOthSource_TextChanged(object sender, System.EventArgs e)
        {
            txtRaceHorseIncome.Text = Interaction.IIf(Conversion.Val(txtBalanceRaceHorseIncome.Text) < 0d, 0, Conversion.Val(txtBalanceRaceHorseIncome.Text)).ToString();
            txtOtherSourceIncome.Text = (Conversion.Val(txtOtherIncomeOthSource.Text) + Conversions.ToDouble(Interaction.IIf(Conversion.Val(txtBalanceRaceHorseIncome.Text) > 0d, Conversion.Val(txtBalanceRaceHorseIncome.Text), 0))).ToString();
            if (Conversion.Val(txtRaceHorseIncome.Text) >= 0d)
            {
                sprCurrYearSetoff_Sheet1.Cells[13, 1].Value = Conversion.Val(txtRaceHorseIncome.Text);
            }
            else
            {
                sprCurrYearSetoff_Sheet1.Cells[13, 1].Value = 0;
            }
            // This box gets the other-source total without the race-horse part.
            // Applicability_PartBTIB1 runs last, once every figure above has been written.
            txtIncomFromOtherSources.Text = Conversion.Val(txtOtherIncomeOthSource.Text).ToString();
            Applicability_PartBTIB1();
        }
        /// <summary>
        /// Turns n into Roman numerals, in capitals when bytCase is 1 and in small letters for any
        /// other value. Zero gives "0", and a negative n gives "-" followed by the numeral for its
        /// absolute value. Thousands are written as repeated M, so 4000 gives "MMMM".
        /// </summary>
        private string FormatRoman(int n, byte bytCase)
        {
            string FormatRoman;
            if (n == 0)
            {
                FormatRoman = "0";
            }
            else
            {
                string Roman;
                if (bytCase == 1)
                {
                    Roman = "IVXLCDM";
                }
                else
                {
                    Roman = "ivxlcdm";
                }
                // Handles three decimal digits from the lowest up. b points to the ones, tens and
                // then hundreds letter in Roman, and b+1 and b+2 are the five and ten letters for
                // that place. Each digit's letters are put in front of the result built so far.
                int tmp = Math.Abs(n);
                string crmn = "";
                int b = 1;
                do
                {
                    int c = tmp % 10;
                    tmp /= 10;
                    switch (c)
                    {
                        // Digits 0 to 3: PadLeft puts c copies of the unit letter in front of the
                        // text so far; a 0 adds nothing.
                        case var @case when 0 <= @case && @case <= 3:
                            {
                                crmn = crmn.PadLeft(c + Strings.Len(crmn), Conversions.ToChar(Strings.Mid(Roman, b, 1)));
                                break;
                            }

                        case 4:
                            {
                                crmn = Strings.Mid(Roman, b, 2) + crmn;
                                break;
                            }

                        // Digits 5 to 8: the five letter comes first and then c-5 unit letters, so
                        // 7 in the ones place gives "VII".
                        case var case1 when 5 <= case1 && case1 <= 8:
                            {
                                crmn = Strings.Mid(Roman, b + 1, 1) + crmn.PadLeft(c - 5 + Strings.Len(crmn), Conversions.ToChar(Strings.Mid(Roman, b, 1)));
                                break;
                            }

                        // Digit 9: unit letter then ten letter. Tracing 1994: 4 gives "IV", 9
                        // gives "XC" for "XCIV", 9 gives "CM" for "CMXCIV", and the 1 left over
                        // after the loop adds "M" for "MCMXCIV".
                        case 9:
                            {
                                crmn = Strings.Mid(Roman, b, 1) + Strings.Mid(Roman, b + 2, 1) + crmn;
                                break;
                            }
                    }

                    b = b + 2;
                }
                while (b <= 5);
                // Whatever is left in tmp after the hundreds is the count of thousands, and that
                // many M letters are put in front.
                crmn = crmn.PadLeft(tmp + Strings.Len(crmn), 'M');
                if (n < 0)
                    crmn = "-" + crmn;
                FormatRoman = crmn;
            }
            return FormatRoman;
        }
        /// <summary>
        /// When the dropdown closes on text with "|", the text is split on "|". Part 2 goes to
        /// column 0 and part 1 to column 1, both trimmed, so "a | 01 | text" gives "text" and "01".
        /// Text that already has no "|" is left as it is.
        /// </summary>
        private void sprBusinessActivity_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            var str = sprBusinessActivity_Sheet1.Cells[e.Row, 0].Text;
            if (str.Contains("|"))
            {
                sprBusinessActivity_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(str, "|", -1, global::Microsoft.VisualBasic.CompareMethod.Binary)[2]);
                sprBusinessActivity_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(str, "|", -1, global::Microsoft.VisualBasic.CompareMethod.Binary)[1]);
            }
        }
        /// <summary>
        /// Copies the value in row 13, column 2 of that grid into the box; Conversion.Val turns an
        /// empty cell into 0.
        /// </summary>
        private void sprSchET_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtIncChrgbleUS13B.Text = Conversion.Val(sprSchET_Sheet1.Cells[13, 2].Value).ToString();
        }
        /// <summary>
        /// Builds the acknowledgement document from the Word template in the Report folder. It
        /// stops with a message when the PAN box is empty, because the PAN is also part of the
        /// output file name.
        /// </summary>
        private void PicNonEReturnAckno_Click(object sender, System.EventArgs e)
        {
            try
            {
                if (Operators.CompareString(txtPAN.Text, "", false) == 0)
                {
                    Interaction.MsgBox("Enter PAN of the Assessee after that click here.");
                    return;
                }
                Cursor = System.Windows.Forms.Cursors.WaitCursor;
                var wordDocument1 = new Syncfusion.DocIO.DLS.WordDocument(System.Windows.Forms.Application.StartupPath + @"\Report\Acknowledgement20U", Syncfusion.DocIO.FormatType.Docx);
                var Bookmarks = new Syncfusion.DocIO.DLS.BookmarksNavigator(wordDocument1);
                // Bold 11-point Times New Roman. It is applied only to the text inserted where
                // ApplyCharacterFormat is called; other inserts keep the template's formatting.
                var font1 = new Syncfusion.DocIO.DLS.WCharacterFormat(wordDocument1);
                font1.Bold = true;
                font1.FontSize = 11f;
                font1.FontName = "Times New Roman";
                {
                    var withBlock = Bookmarks;
                    withBlock.MoveToBookmark("AY");
                    withBlock.InsertText(Strings.Trim(TPITRMod1.strAY));
                    withBlock.MoveToBookmark("FY");
                    withBlock.InsertText(Strings.Trim(TPITRMod1.strAY)).ApplyCharacterFormat(font1);
                    withBlock.MoveToBookmark("ReceivedWithanks");
                    withBlock.InsertText(Strings.Trim(txtAssesseeName.Text));
                    withBlock.MoveToBookmark("LastName");
                    withBlock.InsertText(txtAssesseeName.Text);
                    withBlock.MoveToBookmark("FormNumber");
                    withBlock.InsertText("ITR-7U");
                    withBlock.MoveToBookmark("Status");
                    withBlock.InsertText(cboStatus.Text);
                    withBlock.MoveToBookmark("filed_us");
                    withBlock.InsertText(cboReturnCode.Text);
                    withBlock.MoveToBookmark("eAckNo");
                    withBlock.InsertText(txtOrgAckNo.Text);
                    // Each PAN character goes to its own bookmark. Strings.Mid returns an empty
                    // string past the end of the text, so a short PAN leaves the later boxes
                    // blank.
                    withBlock.MoveToBookmark("PAN1");
                    withBlock.InsertText(Strings.Mid(txtPAN.Text, 1, 1));
                    withBlock.MoveToBookmark("PAN2");
                    withBlock.InsertText(Strings.Mid(txtPAN.Text, 2, 1));
                    withBlock.MoveToBookmark("PAN3");
                    withBlock.InsertText(Strings.Mid(txtPAN.Text, 3, 1));
                    withBlock.MoveToBookmark("PAN4");
                    withBlock.InsertText(Strings.Mid(txtPAN.Text, 4, 1));
                    withBlock.MoveToBookmark("PAN5");
                    withBlock.InsertText(Strings.Mid(txtPAN.Text, 5, 1));
                    withBlock.MoveToBookmark("PAN6");
                    withBlock.InsertText(Strings.Mid(txtPAN.Text, 6, 1));
                    withBlock.MoveToBookmark("PAN7");
                    withBlock.InsertText(Strings.Mid(txtPAN.Text, 7, 1));
                    withBlock.MoveToBookmark("PAN8");
                    withBlock.InsertText(Strings.Mid(txtPAN.Text, 8, 1));
                    withBlock.MoveToBookmark("PAN9");
                    withBlock.InsertText(Strings.Mid(txtPAN.Text, 9, 1));
                    withBlock.MoveToBookmark("PAN10");
                    withBlock.InsertText(Strings.Mid(txtPAN.Text, 10, 1));
                    withBlock.MoveToBookmark("FlatDoorBuilding");
                    withBlock.InsertText(txtAddress1.Text);
                    withBlock.MoveToBookmark("NameOfPremises");
                    withBlock.InsertText(txtAddress2.Text);
                    withBlock.MoveToBookmark("RoadStreet");
                    withBlock.InsertText(txtAddress3.Text);
                    withBlock.MoveToBookmark("AreaLocality");
                    withBlock.InsertText(txtAddress4.Text);
                    withBlock.MoveToBookmark("TownCity");
                    withBlock.InsertText(txtCity.Text);
                    withBlock.MoveToBookmark("State");
                    withBlock.InsertText(cboState.Text);
                    withBlock.MoveToBookmark("Country");
                    withBlock.InsertText(cboCountry.Text);
                    // The PIN is spread one digit per bookmark in the same way as the PAN.
                    withBlock.MoveToBookmark("PIN1");
                    withBlock.InsertText(Strings.Mid(txtPIN.Text, 1, 1));
                    withBlock.MoveToBookmark("PIN2");
                    withBlock.InsertText(Strings.Mid(txtPIN.Text, 2, 1));
                    withBlock.MoveToBookmark("PIN3");
                    withBlock.InsertText(Strings.Mid(txtPIN.Text, 3, 1));
                    withBlock.MoveToBookmark("PIN4");
                    withBlock.InsertText(Strings.Mid(txtPIN.Text, 4, 1));
                    withBlock.MoveToBookmark("PIN5");
                    withBlock.InsertText(Strings.Mid(txtPIN.Text, 5, 1));
                    withBlock.MoveToBookmark("PIN6");
                    withBlock.InsertText(Strings.Mid(txtPIN.Text, 6, 1));
                    // Goes through every address of the local host and keeps the last IPv4 one. It
                    // stays empty when there is none, and the result is printed in the IPAddress
                    // bookmark.
                    string strIPAddr = string.Empty;
                    var strarr = System.Net.Dns.GetHostEntry(System.Net.Dns.GetHostName()).AddressList;
                    int i = 0;
                    while (i < strarr.Length)
                    {
                        var strar = strarr[i];
                        if (strar.AddressFamily == System.Net.Sockets.AddressFamily.InterNetwork)
                        {
                            strIPAddr = strar.ToString();
                        }

                        i += 1;
                    }

                    withBlock.MoveToBookmark("AckDate");
                    withBlock.InsertText(mskRetDate.Text).ApplyCharacterFormat(font1);
                    withBlock.MoveToBookmark("IPAddress");
                    withBlock.InsertText(strIPAddr).ApplyCharacterFormat(font1);
                    withBlock.MoveToBookmark("AckPan");
                    withBlock.InsertText(txtVerfPAN.Text).ApplyCharacterFormat(font1);
                    withBlock.MoveToBookmark("VerifiedPerson");
                    withBlock.InsertText(txtFullName.Text).ApplyCharacterFormat(font1);
                    // The business-income figure from row 54, column 4 is printed in Ack1a only
                    // when it is negative; otherwise that bookmark is left as the template has it.
                    if (Conversion.Val(sprSchBP_Sheet1.Cells[54, 4].Value) < 0d)
                    {
                        withBlock.MoveToBookmark("Ack1a");
                        withBlock.InsertText(Conversion.Val(sprSchBP_Sheet1.Cells[54, 4].Value).ToString());
                    }

                    withBlock.MoveToBookmark("Ack1b");
                    withBlock.InsertText(txtGrossTotalIncome.Text);
                    withBlock.MoveToBookmark("Ack1e");
                    withBlock.InsertText(txtITRUAmtPayable.Text);
                    withBlock.MoveToBookmark("Ack1f");
                    withBlock.InsertText(txtITRUAddiTaxLia.Text);
                    withBlock.MoveToBookmark("Ack1g");
                    withBlock.InsertText(txtITRUNetAmtPayable.Text);
                    withBlock.MoveToBookmark("Ack1h");
                    withBlock.InsertText(txtITRUTax140B.Text);
                    // Ack1i shows tax due with "(+)" when due is above 0. Otherwise it shows the
                    // refund with "(-)" when the refund is above 0, and "0" when neither is.
                    if (Conversion.Val(txtITRUTaxDue.Text) > 0d)
                    {
                        withBlock.MoveToBookmark("Ack1i");
                        withBlock.InsertText("(+)" + txtITRUTaxDue.Text);
                    }
                    else if (Conversion.Val(txtRefund.Text) > 0d)
                    {
                        withBlock.MoveToBookmark("Ack1i");
                        withBlock.InsertText("(-)" + txtRefund.Text);
                    }
                    else
                    {
                        withBlock.MoveToBookmark("Ack1i");
                        withBlock.InsertText("0");
                    }
                }

                // Saved to ITRWord as PAN + "Ack20U AY " + the first four characters of the
                // assessment year. With the PDF box checked the path goes to ConvertPDF without
                // ".docx"; otherwise the .docx is opened with the shell's default program.
                wordDocument1.Save(System.Windows.Forms.Application.StartupPath + @"\ITRWord\" + txtPAN.Text + @"Ack20U AY " + Strings.Left(TPITRMod1.strAY, 4).ToString() + ".docx");
                if (chkPDF.Checked == true)
                {
                    TPITRMod1.ConvertPDF(System.Windows.Forms.Application.StartupPath + @"\ITRWord\" + txtPAN.Text + @"Ack20U AY " + Strings.Left(TPITRMod1.strAY, 4).ToString());
                }
                else
                {
                    System.Diagnostics.Process.Start(System.Windows.Forms.Application.StartupPath + @"\ITRWord\" + txtPAN.Text + @"Ack20U AY " + Strings.Left(TPITRMod1.strAY, 4).ToString() + ".docx");
                }

                Cursor = System.Windows.Forms.Cursors.Default;
            }
            catch (Exception ex)
            {
                string stemp = "frmITR7 - PicNonEReturnAckno_Click";
                ClsError.LogError(ref stemp);
                ClsError.ReportErrors();
            }
        }
        /// <summary>
        /// Marks the business-activity grid as the active spread for code that reads
        /// TPITRMod1.activeSpread.
        /// </summary>
        private void sprBusinessActivity_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprBusinessActivity;
        }
        /// <summary>
        /// With TPITRMod1.blnImportITR set, the data is saved at once with no confirmation and no
        /// success message. Otherwise the user must answer Yes before SaveToDataBase("7") runs and
        /// the success message appears.
        /// </summary>
        private void btnSaveToComputation_Click(object sender, System.EventArgs e)
        {
            if (TPITRMod1.blnImportITR == true)
            {
                clsSaveData objSaveData = new clsSaveData();
                objSaveData.SaveToDataBase("7");
            }
            else if (System.Windows.Forms.MessageBox.Show("Are you sure want to Delete existing Incomes and Tax Details in Computation and Add New as per ITR Data Showing.' ", "GalreRen IT", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question) == System.Windows.Forms.DialogResult.Yes)
            {
                clsSaveData objSaveData = new clsSaveData();
                objSaveData.SaveToDataBase("7");
                Interaction.MsgBox("Data Saved Successfully..");
            }
        }
        /// <summary>
        /// Copies the chargeable donation value into the anonymous donations box as a number, so
        /// empty text becomes "0".
        /// </summary>
        private void txtDonationChargable_TextChanged(object sender, System.EventArgs e)
        {
            txtAnonymousDonations.Text = Conversion.Val(txtDonationChargable.Text).ToString();
        }
        /// <summary>
        /// Only a dropdown closing in column 1 sets off classification of that row. The row index
        /// is passed to ClassificationCode as a short.
        /// </summary>
        private void sprProjectOrInstDtls_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            if (e.Column == 1)
            {
                ClassificationCode(Conversions.ToShort(e.Row));
            }
        }
    }
}
