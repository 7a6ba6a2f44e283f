/*
 * Keeps the trust return's derived totals in step with user input and reconciles audit-report
 * figures against the form. Each TextChanged handler reads a fixed set of boxes through
 * Conversion.Val, adds or subtracts them, and writes the result into a total box. Several totals
 * read other total boxes (txtTotalDed, txtTotalAddition, txttotalPartB33x, txtSumPartB36,
 * txtPartB39), so a total is only right if those inputs are already current. Grid handlers add
 * rows on advance, split "code - text" combo picks across two cells, and record the last clicked
 * grid in TPITRMod1.activeSpread. The 10BB import puts JSON figures in column 5 and the form's own
 * figures in column 3 of Sprform10bb, then Sprform10bb_Change marks mismatched rows.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Drawing;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using System.IO;
using BriteRex.API21;
using System.Data.SqlClient;
using FarPoint.Win.Spread.Model;
using System.Linq;
using Newtonsoft.Json;
namespace ElveTra
{
    public partial class frmITR7_25 : Form
    {

        internal virtual FarPoint.Win.Spread.FpSpread sprFirm { get; set; }
        internal virtual FarPoint.Win.Spread.FpSpread sprUnlisted { get; set; }
        internal virtual SheetView sprSchduleIE4_Sheet1 { get; set; }
        internal virtual SheetView spr115BBI_Sheet1 { get; set; }

        /// <summary>
        /// Conversion.Val reads only a leading number, so empty or non-numeric text counts as 0 and
        /// "12abc" counts as 12; the eight values are summed as doubles into txtTotalAddition.
        /// </summary>
        private void txtIncomeChargeable11B_TextChanged(object sender, EventArgs e)
        {
            txtTotalAddition.Text = Conversions.ToString(Conversion.Val(txtIncomeChargeable11B.Text) + Conversion.Val(txtIncomeExemptionUs11.Text) + Conversion.Val(txtIncomeChargeableUs12.Text) + Conversion.Val(txtAmtDsllwblUs111RWS40AIA.Text) + Conversion.Val(txtAmtExemption11D2017.Text) + Conversion.Val(txtIncExp3BUS80G.Text) + Conversion.Val(txtIncExp1BUS80G.Text) + Conversion.Val(txtExmpnotallowIT.Text));
            // Copies the 11B figure into the 115BBI box as a number, so an empty source shows "0"
            // there.
            txtIncCharge115BBI.Text = Conversions.ToString(Conversion.Val(txtIncomeChargeable11B.Text));
        }

        /// <summary>
        /// Total deductions are the sum of these six boxes; txtBusinessTrustIncome_TextChanged
        /// later subtracts this total from the corpus figure.
        /// </summary>
        private void txtAmtDeemedToBeApplied_TextChanged(object sender, EventArgs e)
        {
            txtTotalDed.Text = Conversions.ToString(Conversion.Val(txtAmtApplied.Text) + Conversion.Val(txtRepaymentOfLoan.Text) + Conversion.Val(txtAmtAppliedSpecifiedMode.Text) + Conversion.Val(txtAmtDeemedToBeApplied.Text) + Conversion.Val(txtAmtAccumulatedAmtTotal.Text) + Conversion.Val(txtAmtAccumulated112.Text));
        }

        /// <summary>
        /// Example: corpus 100 with deductions 150 gives -50, raised to 0; with additions 40 and
        /// business-trust income 10 the total is 50.
        /// </summary>
        private void txtBusinessTrustIncome_TextChanged(object sender, EventArgs e)
        {
            double num = Conversion.Val(txtCorpusNotExemption.Text) - Conversion.Val(txtTotalDed.Text);

            if (num < 0d)
            {
                num = 0d;
            }

            txt7Total.Text = Conversions.ToString(num + Conversion.Val(txtTotalAddition.Text) + Conversion.Val(txtBusinessTrustIncome.Text));

            // The first floor covers only corpus minus deductions; this second check stops
            // negative additions or business income from leaving a negative total.
            if (Conversion.Val(txt7Total.Text) < 0d)
            {
                txt7Total.Text = Conversions.ToString(0);
            }
        }

        private void sprVDA_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            // Reruns the grid's change logic with null sender and arguments, so any code there
            // that reads them would fail on this path.
            sprVDA_Change(null, null);
        }

        private void chkAuto6_CheckedChanged(object sender, EventArgs e)
        {
            if (chkAuto6.Checked)
            {
                // Sets 15% of income held under trust, e.g. 1000 gives 150; Math.Round rounds
                // exact midpoints to the even whole number.
                txtAmtAccumulatedAmtTotal.Text = Conversions.ToString(Math.Round(Conversion.Val(txtIncomeHeldUnderTrust.Text) * 0.15d));
            }
            else
            {
                txtAmtAccumulatedAmtTotal.Text = Conversions.ToString(0);
            }
        }

        private void sprSchjA2_Advance(object sender, AdvanceEventArgs e)
        {
            // AdvanceNext is true when the user moves forward past the sheet's last cell, so one
            // row is added and entry can go on.
            if (e.AdvanceNext)
            {
                SheetView obj = sprSchjA2_Sheet1;
                SheetView obj2 = obj;
                // obj and obj2 refer to the same sheet; checked makes an int overflow throw
                // instead of wrapping to a negative count.
                obj.RowCount = checked(obj2.RowCount + 1);
            }
        }

        private void sprschJB_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView obj = sprschJB_Sheet1;
                SheetView obj2 = obj;
                obj.RowCount = checked(obj2.RowCount + 1);
            }
        }

        private void txtAccumulate15_TextChanged(object sender, EventArgs e)
        {
            // Mirrors the box into row 0, column 1 of the 115BBI grid as a number.
            spr115BBI_Sheet1.Cells[0, 1].Text = Conversions.ToString(Conversion.Val(txtAccumulate15.Text));
        }

        private void txtTotAmountNotAppliedCurrAY_TextChanged(object sender, EventArgs e)
        {
            // Mirrors the box into row 1, column 1 of the 115BBI grid.
            spr115BBI_Sheet1.Cells[1, 1].Text = Conversions.ToString(Conversion.Val(txtTotAmountNotAppliedCurrAY.Text));
        }

        private void txtPartB33ix_TextChanged(object sender, EventArgs e)
        {
            // Item x is the plain sum of items i to ix.
            txttotalPartB33x.Text = Conversions.ToString(Conversion.Val(txtPartB33i.Text) + Conversion.Val(txtPartB33ii.Text) + Conversion.Val(txtPartB33iii.Text) + Conversion.Val(txtPartB33iv.Text) + Conversion.Val(txtPartB33v.Text) + Conversion.Val(txtPartB33vi.Text) + Conversion.Val(txtPartB33vii.Text) + Conversion.Val(txtPartB33viii.Text) + Conversion.Val(txtPartB33ix.Text));
        }

        private void txtPartB34v_TextChanged(object sender, EventArgs e)
        {
            // Item vi adds items i to v and the txtIncTaxAct amount.
            txttotalPartB34vi.Text = Conversions.ToString(Conversion.Val(txtPartB34i.Text) + Conversion.Val(txtPartB34ii.Text) + Conversion.Val(txtPartB34iii.Text) + Conversion.Val(txtPartB34iv.Text) + Conversion.Val(txtPartB34v.Text) + Conversion.Val(txtIncTaxAct.Text));
        }

        private void txtPartB35_TextChanged(object sender, EventArgs e)
        {
            // Items 31 minus 32 plus 33x count only when positive: 31 = 500, 32 = 700, 33x = 100
            // gives -100, so 36 becomes 34vi plus 35 alone.
            double num = Conversion.Val(txtPartB31.Text) - Conversion.Val(txtPartB32.Text) + Conversion.Val(txttotalPartB33x.Text);

            if (num > 0d)
            {
                txtSumPartB36.Text = Conversions.ToString(num + Conversion.Val(txttotalPartB34vi.Text) + Conversion.Val(txtPartB35.Text));
            }
            else
            {
                txtSumPartB36.Text = Conversions.ToString(Conversion.Val(txttotalPartB34vi.Text) + Conversion.Val(txtPartB35.Text));
            }
        }

        private void txtT3STCG30Per_TextChanged(object sender, EventArgs e)
        {
            // Short-term gains total, floored at zero after the five boxes are added.
            txtPartB37iiia.Text = Conversions.ToString(Conversion.Val(txtT3STCGApp.Text) + Conversion.Val(txtT3STCG15Per.Text) + Conversion.Val(txtT3STCG30Per.Text) + Conversion.Val(txtT3STCGDTAA.Text) + Conversion.Val(txtT3STCG20Per.Text));
            if (Conversion.Val(txtPartB37iiia.Text) < 0d)
            {
                txtPartB37iiia.Text = Conversions.ToString(0);
            }
        }

        private void txtT3LTCGDTAA_TextChanged(object sender, EventArgs e)
        {
            // Long-term gains total, floored at zero after the four boxes are added.
            txtPartB37iiib.Text = Conversions.ToString(Conversion.Val(txtT3LTCG10Per.Text) + Conversion.Val(txtT3LTCG20Per.Text) + Conversion.Val(txtT3LTCGDTAA.Text) + Conversion.Val(txtT3LTCG125Per.Text));
            if (Conversion.Val(txtPartB37iiib.Text) < 0d)
            {
                txtPartB37iiib.Text = Conversions.ToString(0);
            }
        }

        private void txtPartB37iiib_TextChanged(object sender, EventArgs e)
        {
            // Adds the two floored subtotals and floors the result again.
            txtPartB37iiic.Text = Conversions.ToString(Conversion.Val(txtPartB37iiia.Text) + Conversion.Val(txtPartB37iiib.Text));
            if (Conversion.Val(txtPartB37iiic.Text) < 0d)
            {
                txtPartB37iiic.Text = Conversions.ToString(0);
            }
        }

        private void txtPartB37iv_TextChanged(object sender, EventArgs e)
        {
            // Sums items i, ii, iiie and iv into item v.
            txtPartB37v.Text = Conversions.ToString(Conversion.Val(txtPartB37i.Text) + Conversion.Val(txtPartB37ii.Text) + Conversion.Val(txtPartB37iiie.Text) + Conversion.Val(txtPartB37iv.Text));
        }

        private void txtPartB38_TextChanged(object sender, EventArgs e)
        {
            // Item 39 is item 36 plus item 37v minus item 38, with no floor, so it can be
            // negative.
            txtPartB39.Text = Conversions.ToString(Conversion.Val(txtSumPartB36.Text) + Conversion.Val(txtPartB37v.Text) - Conversion.Val(txtPartB38.Text));
        }

        private void txtPartB312_TextChanged(object sender, EventArgs e)
        {
            // Item 313 subtracts items 310, 311 and 312 from item 39, also with no floor.
            txtPartB313.Text = Conversions.ToString(Conversion.Val(txtPartB39.Text) - Conversion.Val(txtPartB310.Text) - Conversion.Val(txtPartB311.Text) - Conversion.Val(txtPartB312.Text));
        }

        private void sprVDA_MouseDown(object sender, MouseEventArgs e)
        {
            // Records which grid the mouse was last pressed on in the shared
            // TPITRMod1.activeSpread field.
            TPITRMod1.activeSpread = sprVDA;
        }

        private void sprSchIA_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSchIA;
        }

        private void sprSchDA_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSchDA;
        }

        private void txtCorpusDonationUS80G_TextChanged_1(object sender, EventArgs e)
        {
            txtVoluntryCorpus.Text = Conversions.ToString(Conversion.Val(txtCorpusDonationUS80G.Text) + Conversion.Val(txtCorpusOtherThan80G.Text));
        }

        private void sprDeduct9_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            string text = "";
            // Only picks holding a hyphen are split: text before the first hyphen stays in column
            // 2 and the next piece goes to column 3, so "A - B - C" gives "A" and "B", and "C" is
            // dropped.
            if (sprDeduct9_Sheet1.Cells[e.Row, 2].Text.Contains("-"))
            {
                text = sprDeduct9_Sheet1.Cells[e.Row, 2].Text;
                sprDeduct9_Sheet1.Cells[e.Row, 2].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[0]);
                sprDeduct9_Sheet1.Cells[e.Row, 3].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[1]);
            }

            // Returns focus to the code cell after the split.
            sprDeduct9_Sheet1.SetActiveCell(e.Row, 2);
        }

        private void sprSTCG4_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            string text = "";
            // Same split as sprDeduct9, on the STCG4 grid.
            if (sprSTCG4_Sheet1.Cells[e.Row, 2].Text.Contains("-"))
            {
                text = sprSTCG4_Sheet1.Cells[e.Row, 2].Text;
                sprSTCG4_Sheet1.Cells[e.Row, 2].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[0]);
                sprSTCG4_Sheet1.Cells[e.Row, 3].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[1]);
            }

            sprSTCG4_Sheet1.SetActiveCell(e.Row, 2);
        }

        private void txtFCorpusFundDonationOther80G2b_TextChanged(object sender, EventArgs e)
        {
            // Corpus fund donation total is the 80G and non-80G amounts added together.
            txtFCorpusFundDonation.Text = Conversions.ToString(Conversion.Val(txtFCorpusFundDonationOther80G2b.Text) + Conversion.Val(txtFCorpusFundDonationUS80G2b.Text));
        }

        private void sprSchduleIE4_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // Resets the total first because the loop builds the sum by reading back and rewriting
            // this box.
            txtIE4GrossAnnualReceipt.Text = Conversions.ToString(0);
            int num = checked(sprSchduleIE4_Sheet1.NonEmptyRowCount - 1);
            // i is a class member, not a local, so this loop overwrites any value other code keeps
            // in it.
            i = 0;
            while (i <= num)
            {
                // Adds column 8 of each row from 0 to NonEmptyRowCount - 1; on an empty sheet num
                // is -1, the loop does not run and the total stays 0.
                txtIE4GrossAnnualReceipt.Text = Conversions.ToString(Conversion.Val(txtIE4GrossAnnualReceipt.Text) + Conversion.Val(sprSchduleIE4_Sheet1.Cells[i, 8].Text));
                i = checked(i + 1);
            }
        }
        private void sprFirm_Enter(object sender, EventArgs e)
        {
            // Calls MaximiseSpread on entry; the matching Leave handler calls MinimisedSprad.
            MaximiseSpread(sprFirm);
        }

        private void sprFirm_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprFirm);
        }
        private void sprUnlisted_Enter(object sender, EventArgs e)
        {
            // Same enter/leave pairing as sprFirm, for the unlisted grid.
            MaximiseSpread(sprUnlisted);
        }

        private void sprUnlisted_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprUnlisted);
        }

        private void btnimport10bb_Click(object sender, EventArgs e)
        {
            OpenFileDialog openFileDialog = new OpenFileDialog();
            openFileDialog.DefaultExt = ".json";
            openFileDialog.Filter = "json File (*.json)|*.json";
            if (openFileDialog.ShowDialog() != DialogResult.Cancel)
            {
                ImportJson10bb(openFileDialog.FileName);
                MessageBox.Show("Import Json Successfully");
                // Reruns the comparison with null arguments so rows are coloured for the newly
                // imported values.
                Sprform10bb_Change(null, null);
            }
        }
        private void ImportJson10bb(string FileName)
        {
            // Read errors and malformed JSON are not caught here and pass up to the click handler.
            string json = File.ReadAllText(FileName);
            FORM10BB23MainWithMetaDataJson.Form10BB23MainJson form10BB23MainJson1;
            // Text holding "filingType" anywhere is first read as the wrapper type and its data
            // member is used; if data is null, the whole text is read again as a bare form.
            if (json.Contains("filingType"))
            {
                FORM10BB23MainWithMetaDataJson form10BB23MainJson = new FORM10BB23MainWithMetaDataJson();
                form10BB23MainJson = JsonConvert.DeserializeObject<FORM10BB23MainWithMetaDataJson>(json);
                form10BB23MainJson1 = form10BB23MainJson.data;
                if (form10BB23MainJson1 == null)
                {
                    form10BB23MainJson1 = JsonConvert.DeserializeObject<FORM10BB23MainWithMetaDataJson.Form10BB23MainJson>(json);
                    if (form10BB23MainJson1 == null)
                        return;
                }
            }
            else
            {
                form10BB23MainJson1 = JsonConvert.DeserializeObject<FORM10BB23MainWithMetaDataJson.Form10BB23MainJson>(json);
                // A null result, such as from a file holding only null, returns before any cell is
                // written.
                if (form10BB23MainJson1 == null)
                    return;
            }

            // Column 5, rows 0 to 10, receives the figures reported in the imported form.
            Sprform10bb_Sheet1.Cells[0, 5].Value = form10BB23MainJson1.form10bbnewApplIncDonFundA;
            Sprform10bb_Sheet1.Cells[1, 5].Value = form10BB23MainJson1.form10bbnewApplIncDonFundB;
            Sprform10bb_Sheet1.Cells[2, 5].Value = form10BB23MainJson1.form10bbnewApplIncDonFundC;
            Sprform10bb_Sheet1.Cells[3, 5].Value = form10BB23MainJson1.form10bbnewApplIncDonFundD;
            Sprform10bb_Sheet1.Cells[4, 5].Value = form10BB23MainJson1.form10bbnewApplIncDonFundE;
            Sprform10bb_Sheet1.Cells[5, 5].Value = form10BB23MainJson1.form10bbnewApplIncDonFundF;
            Sprform10bb_Sheet1.Cells[6, 5].Value = form10BB23MainJson1.form10bbnewApplDisAmount;
            Sprform10bb_Sheet1.Cells[7, 5].Value = form10BB23MainJson1.form10bbnewAplIncAutoAmtB;
            Sprform10bb_Sheet1.Cells[8, 5].Value = form10BB23MainJson1.form10bbnewApplIncDonFundI;
            Sprform10bb_Sheet1.Cells[9, 5].Value = form10BB23MainJson1.form10bbnewApplIncDonFundJ;
            Sprform10bb_Sheet1.Cells[10, 5].Value = form10BB23MainJson1.form10bbnewApplIncDonFundK;

            // Column 3 holds the form's own figures: rows 0 to 5 come from Schedule ER column 3
            // rows 14 and 16 to 20 (row 15 is not read), and rows 6 to 10 come from text boxes;
            // Val turns empty cells into 0.
            Sprform10bb_Sheet1.Cells[0, 3].Value = Conversion.Val(sprSchER_Sheet1.Cells[14, 3].Value);
            Sprform10bb_Sheet1.Cells[1, 3].Value = Conversion.Val(sprSchER_Sheet1.Cells[16, 3].Value);
            Sprform10bb_Sheet1.Cells[2, 3].Value = Conversion.Val(sprSchER_Sheet1.Cells[17, 3].Value);
            Sprform10bb_Sheet1.Cells[3, 3].Value = Conversion.Val(sprSchER_Sheet1.Cells[18, 3].Value);
            Sprform10bb_Sheet1.Cells[4, 3].Value = Conversion.Val(sprSchER_Sheet1.Cells[19, 3].Value);
            Sprform10bb_Sheet1.Cells[5, 3].Value = Conversion.Val(sprSchER_Sheet1.Cells[20, 3].Value);
            Sprform10bb_Sheet1.Cells[6, 3].Value = Conversion.Val(txtAmtDsllwblUs111RWS40AIA.Text);
            Sprform10bb_Sheet1.Cells[7, 3].Value = Conversion.Val(txtAmtExemption11D2017.Text);
            Sprform10bb_Sheet1.Cells[8, 3].Value = Conversion.Val(txtAmtDeemedToBeApplied.Text);
            Sprform10bb_Sheet1.Cells[9, 3].Value = Conversion.Val(txtAmtAccumulated112.Text);
            Sprform10bb_Sheet1.Cells[10, 3].Value = Conversion.Val(txtAmtAccumulatedAmtTotal.Text);

            // Rows 11 to 19 repeat the pattern: imported figures in column 5.
            Sprform10bb_Sheet1.Cells[11, 5].Value = form10BB23MainJson1.form10bbnewAnnAmt;
            Sprform10bb_Sheet1.Cells[12, 5].Value = form10BB23MainJson1.form10bbnewIncomeAccAmt;
            Sprform10bb_Sheet1.Cells[13, 5].Value = form10BB23MainJson1.form10bbnewDeemedIncAmt;
            Sprform10bb_Sheet1.Cells[14, 5].Value = form10BB23MainJson1.form10bbnewEarlierInc;
            Sprform10bb_Sheet1.Cells[15, 5].Value = form10BB23MainJson1.form10bbnewAplCorpus;
            Sprform10bb_Sheet1.Cells[16, 5].Value = form10BB23MainJson1.form10bbnewBrrFund;
            Sprform10bb_Sheet1.Cells[17, 5].Value = form10BB23MainJson1.form10bbnewAplAnyOthr;
            Sprform10bb_Sheet1.Cells[18, 5].Value = form10BB23MainJson1.form10bbnewApplInvAmount;
            Sprform10bb_Sheet1.Cells[19, 5].Value = form10BB23MainJson1.form10bbnewApplRepayAmount;

            // Matching form figures for rows 11 to 19 in column 3, from a text box, Schedule ER
            // rows 24 to 29, and two more boxes.
            Sprform10bb_Sheet1.Cells[11, 3].Value = Conversion.Val(txtIncomeExemptionUs11.Text);
            Sprform10bb_Sheet1.Cells[12, 3].Value = Conversion.Val(sprSchER_Sheet1.Cells[24, 3].Value);
            Sprform10bb_Sheet1.Cells[13, 3].Value = Conversion.Val(sprSchER_Sheet1.Cells[25, 3].Value);
            Sprform10bb_Sheet1.Cells[14, 3].Value = Conversion.Val(sprSchER_Sheet1.Cells[26, 3].Value);
            Sprform10bb_Sheet1.Cells[15, 3].Value = Conversion.Val(sprSchER_Sheet1.Cells[27, 3].Value);
            Sprform10bb_Sheet1.Cells[16, 3].Value = Conversion.Val(sprSchER_Sheet1.Cells[28, 3].Value);
            Sprform10bb_Sheet1.Cells[17, 3].Value = Conversion.Val(sprSchER_Sheet1.Cells[29, 3].Value);
            Sprform10bb_Sheet1.Cells[18, 3].Value = Conversion.Val(txtAmtAppliedSpecifiedMode.Text);
            Sprform10bb_Sheet1.Cells[19, 3].Value = Conversion.Val(txtRepaymentOfLoan.Text);
        }
        private void Sprform10bb_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // Scans rows 0 to NonEmptyRowCount - 1; the short counter is widened back through a
            // checked cast on each step.
            int num2 = checked(Sprform10bb_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0; i <= num2; i = checked((short)unchecked((int)i + 1)))
            {
                // Uses Visual Basic object equality with binary text comparison, so a row with 100
                // in column 3 and 250 in column 5 turns pink and equal rows go back to white.
                if (Conversions.ToBoolean(Operators.NotObject(Operators.CompareObjectEqual(Sprform10bb_Sheet1.Cells[i, 3].Value, Sprform10bb_Sheet1.Cells[i, 5].Value, false))))
                {
                    Sprform10bb_Sheet1.Rows[i].BackColor = Color.LightPink;
                }
                else
                {
                    Sprform10bb_Sheet1.Rows[i].BackColor = Color.White;
                }
            }
        }
        private void btnimport10b_Click(object sender, EventArgs e)
        {
            OpenFileDialog openFileDialog = new OpenFileDialog();
            openFileDialog.DefaultExt = ".json";
            openFileDialog.Filter = "json File (*.json)|*.json";
            if (openFileDialog.ShowDialog() != DialogResult.Cancel)
            {               
                // Follows the same dialog flow as the 10BB import, but no row comparison is run
                // afterwards.
                ImportJson10b(openFileDialog.FileName);
                MessageBox.Show("Import Json Successfully");
            }
        }
    }
}
