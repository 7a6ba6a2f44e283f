/*
 * Change and TextChanged handlers on the form recompute derived figures whenever a spreadsheet
 * cell or text box is edited, reading every input through Conversion.Val so blank or non-numeric
 * text counts as 0. The business sheet is recalculated top-down in column 4, and each subtotal
 * feeds later rows in the same pass. Its final figure goes to one of three text boxes, and its row
 * 49 feeds two set-off sheets before the current-year set-off handler is called. The capital-gains
 * handler runs CGIntraSetoff first, copies column 12 results into the same three-way choice of
 * text boxes and into the set-off sheet, then calls Applicability_PartBTIB1. The remaining
 * handlers sum sheet columns into total boxes or keep the donation boxes consistent.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;
using OpenQA.Selenium;
using OpenQA.Selenium.Support.Extensions;
using OpenQA.Selenium.Support.UI;
using System;
using System.CodeDom.Compiler;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Security.Cryptography;
using System.Windows.Forms;
using BriteRex.API21;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using FarPoint.Win.Spread;
using Syncfusion.DocToPDFConverter;
using Syncfusion.DocIO.DLS;

namespace ElveTra
{
    public partial class frmITR7_25 : Form
    {
        /// <summary>
        /// Recomputes every derived row of column 4 on any change to the sheet, then pushes the
        /// results outward to the set-off sheets and a profit text box.
        /// </summary>
        private void sprSchBP_Change(object sender, ChangeEventArgs e)
        {
            checked
            {
                // Row 10 (rows 7 to 9) must be written before row 11 subtracts it; e.g. row 1 =
                // 1000, rows 2 to 5 = 50 each and rows 7 to 9 = 10, 20, 30 give row 10 = 60 and
                // row 11 = 1000 - 200 - 60 = 740.
                this.sprSchBP_Sheet1.Cells[10, 4].Value = (object)(Conversion.Val(this.sprSchBP_Sheet1.Cells[7, 4].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[8, 4].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[9, 4].Value));
                this.sprSchBP_Sheet1.Cells[11, 4].Value = (object)(Conversion.Val(this.sprSchBP_Sheet1.Cells[1, 4].Value) - Conversion.Val(this.sprSchBP_Sheet1.Cells[2, 4].Value) - Conversion.Val(this.sprSchBP_Sheet1.Cells[3, 4].Value) - Conversion.Val(this.sprSchBP_Sheet1.Cells[4, 4].Value) - Conversion.Val(this.sprSchBP_Sheet1.Cells[5, 4].Value) - Conversion.Val(this.sprSchBP_Sheet1.Cells[10, 4].Value));
                // Row 13 is a numeric copy of row 12, and row 14 then adds it to row 11.
                this.sprSchBP_Sheet1.Cells[13, 4].Value = (object)Conversion.Val(this.sprSchBP_Sheet1.Cells[12, 4].Value);
                this.sprSchBP_Sheet1.Cells[14, 4].Value = (object)(Conversion.Val(this.sprSchBP_Sheet1.Cells[11, 4].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[13, 4].Value));
                // Row 19 is computed before row 20, which takes row 14 plus row 15 minus row 19.
                this.sprSchBP_Sheet1.Cells[19, 4].Value = (object)(Conversion.Val(this.sprSchBP_Sheet1.Cells[17, 4].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[18, 4].Value));
                this.sprSchBP_Sheet1.Cells[20, 4].Value = (object)(Conversion.Val(this.sprSchBP_Sheet1.Cells[14, 4].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[15, 4].Value) - Conversion.Val(this.sprSchBP_Sheet1.Cells[19, 4].Value));
                // Rows 32 and 41 are plain sums of rows 21 to 31 and 33 to 40, and both are needed
                // by row 42 below.
                this.sprSchBP_Sheet1.Cells[32, 4].Value = (object)(Conversion.Val(this.sprSchBP_Sheet1.Cells[21, 4].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[22, 4].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[23, 4].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[24, 4].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[25, 4].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[26, 4].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[27, 4].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[28, 4].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[29, 4].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[30, 4].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[31, 4].Value));
                this.sprSchBP_Sheet1.Cells[41, 4].Value = (object)(Conversion.Val(this.sprSchBP_Sheet1.Cells[33, 4].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[34, 4].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[35, 4].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[36, 4].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[37, 4].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[38, 4].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[39, 4].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[40, 4].Value));
                // Row 42 depends on rows 20, 32 and 41 written above, so these lines cannot be
                // reordered.
                this.sprSchBP_Sheet1.Cells[42, 4].Value = (object)(Conversion.Val(this.sprSchBP_Sheet1.Cells[20, 4].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[32, 4].Value) - Conversion.Val(this.sprSchBP_Sheet1.Cells[41, 4].Value));
                this.sprSchBP_Sheet1.Cells[47, 4].Value = (object)(Conversion.Val(this.sprSchBP_Sheet1.Cells[44, 4].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[45, 4].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[46, 4].Value));
                this.sprSchBP_Sheet1.Cells[48, 4].Value = (object)(Conversion.Val(this.sprSchBP_Sheet1.Cells[42, 4].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[47, 4].Value));
                // Row 49 receives row 48's stored object as is, without Val, so it holds exactly
                // what was just written to row 48.
                this.sprSchBP_Sheet1.Cells[49, 4].Value = RuntimeHelpers.GetObjectValue(this.sprSchBP_Sheet1.Cells[48, 4].Value);
                // Rows 54 and 61 are independent blocks; row 61 needs row 59 first, and row 63
                // combines rows 49, 54 and 61.
                this.sprSchBP_Sheet1.Cells[54, 4].Value = (object)(Conversion.Val(this.sprSchBP_Sheet1.Cells[51, 4].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[52, 4].Value) - Conversion.Val(this.sprSchBP_Sheet1.Cells[53, 4].Value));
                this.sprSchBP_Sheet1.Cells[59, 4].Value = (object)(Conversion.Val(this.sprSchBP_Sheet1.Cells[56, 4].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[57, 4].Value) - Conversion.Val(this.sprSchBP_Sheet1.Cells[58, 4].Value));
                this.sprSchBP_Sheet1.Cells[61, 4].Value = (object)(Conversion.Val(this.sprSchBP_Sheet1.Cells[59, 4].Value) - Conversion.Val(this.sprSchBP_Sheet1.Cells[60, 4].Value));
                this.sprSchBP_Sheet1.Cells[63, 4].Value = (object)(Conversion.Val(this.sprSchBP_Sheet1.Cells[49, 4].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[54, 4].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[61, 4].Value));

                // A negative row 49 is treated as a loss: its magnitude (e.g. -500 becomes 500)
                // goes into column 3 of both set-off sheets and the income cell [2,1] is zeroed.
                // Zero or positive takes the else branch, which puts the amount in [2,1] and
                // zeroes both loss cells.
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSchBP_Sheet1.Cells[49, 4].Value)) < 0.0)
                {
                    this.sprCurrYearSetoff_Sheet1.Cells[0, 3].Value = (object)-Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSchBP_Sheet1.Cells[49, 4].Value));
                    this.sprCurrYearSetoff_Sheet1.Cells[2, 1].Value = (object)0;

                    this.sprBPSetOff_Sheet1.Cells[3, 3].Value = (object)-Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSchBP_Sheet1.Cells[49, 4].Value));
                }
                else
                {
                    this.sprCurrYearSetoff_Sheet1.Cells[0, 3].Value = (object)0;
                    this.sprCurrYearSetoff_Sheet1.Cells[2, 1].Value = (object)Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSchBP_Sheet1.Cells[49, 4].Value));
                    this.sprBPSetOff_Sheet1.Cells[3, 3].Value = (object)0;
                }
                // Only a positive row 63 updates a text box; when it is zero or negative, none of
                // the three boxes is touched and they keep their previous text.
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSchBP_Sheet1.Cells[63, 4].Value)) > 0.0)
                {
                    // The non-short-circuit | evaluates all three tests. Any exempt-income amount
                    // or a combo text found in ArrPartBT1AppItem wins over the provision flag, and
                    // the flag is compared case-sensitively against "Yes". Otherwise the figure
                    // goes to txtProfitGains.
                    if (Conversion.Val(this.txtExmpIncomeUS1021.Text) > 0.0 | Conversion.Val(this.txtExmptIncomeUS1023C.Text) > 0.0 | ArrPartBT1AppItem.Contains(cboSecExemptionClaimed.Text))
                        this.txtt2ProfBusGain.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSchBP_Sheet1.Cells[63, 4].Value)));
                    else if (Operators.CompareString(this.cbo22provisionFlag.Text, "Yes", false) == 0)
                        this.txtPartB37ii.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSchBP_Sheet1.Cells[63, 4].Value)));
                    else
                        this.txtProfitGains.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSchBP_Sheet1.Cells[63, 4].Value)));
                }
                // Called directly with null sender and args after all set-off cells above are
                // written, so that handler recalculates from the new values; it must stay last.
                this.sprCurrYearSetoff_Change((object)null, (ChangeEventArgs)null);
            }
        }

        /// <summary>
        /// Copies the capital-gains results in column 12 into text boxes and the current-year
        /// set-off sheet, then recomputes the total and rechecks applicability.
        /// </summary>
        private void sprCGSetOffLOsses_Change(object sender, ChangeEventArgs e)
        {
            // Runs before any column 12 cell is read, so every read below sees whatever
            // CGIntraSetoff leaves in the sheet.
            CGIntraSetoff();
            checked
            {
                // Same routing order as the business handler but without the ArrPartBT1AppItem
                // test: exempt income selects the T2 boxes, otherwise a case-sensitive "Yes" flag
                // selects T3, otherwise the TI boxes. Rows 5 and 9 are never copied to a box.
                if (Conversion.Val(this.txtExmpIncomeUS1021.Text)>0.0| Conversion.Val(this.txtExmptIncomeUS1023C.Text)>0.0)
                {
                    this.txtT2STCG15Per.Text = Conversions.ToString(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[1, 12].Value));
                    this.txtT2STCG20Per.Text = Conversions.ToString(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[2, 12].Value));
                    this.txtT2STCG30Per.Text = Conversions.ToString(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[3, 12].Value));
                    this.txtT2STCGApp.Text = Conversions.ToString(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[4, 12].Value));
                    this.txtT2LTCG10Per.Text = Conversions.ToString(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[6, 12].Value));
                    this.txtT2LTCG125Per.Text = Conversions.ToString(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[7, 12].Value));
                    this.txtT2LTCG20Per.Text = Conversions.ToString(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[8, 12].Value));
                }
                else
                {
                    if (Operators.CompareString(this.cbo22provisionFlag.Text, "Yes", false) == 0)
                    {
                        this.txtT3STCG15Per.Text = Conversions.ToString(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[1, 12].Value));
                        this.txtT3STCG20Per.Text = Conversions.ToString(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[2, 12].Value));
                        this.txtT3STCG30Per.Text = Conversions.ToString(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[3, 12].Value));
                        this.txtT3STCGApp.Text = Conversions.ToString(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[4, 12].Value));
                        this.txtT3LTCG10Per.Text = Conversions.ToString(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[6, 12].Value));
                        this.txtT3LTCG125Per.Text = Conversions.ToString(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[7, 12].Value));
                        this.txtT3LTCG20Per.Text = Conversions.ToString(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[8, 12].Value));
                    }
                    else
                    {
                        this.txtTISTCG15Per.Text = Conversions.ToString(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[1, 12].Value));
                        this.txtTISTCG20Per.Text = Conversions.ToString(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[2, 12].Value));
                        this.txtTISTCG30Per.Text = Conversions.ToString(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[3, 12].Value));
                        this.txtTISTCGApp.Text = Conversions.ToString(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[4, 12].Value));
                        this.txtTILTCG10Per.Text = Conversions.ToString(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[6, 12].Value));
                        this.txtTILTCG125Per.Text = Conversions.ToString(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[7, 12].Value));
                        this.txtTILTCG20Per.Text = Conversions.ToString(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[8, 12].Value));
                    }
                }

                // These set-off writes happen in every branch. Column 12 rows 1, 3 and 4 map to
                // set-off rows 5, 6 and 7.
                this.sprCurrYearSetoff_Sheet1.Cells[5, 1].Value = (object)Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCGSetOffLOsses_Sheet1.Cells[1, 12].Value));
                this.sprCurrYearSetoff_Sheet1.Cells[6, 1].Value = (object)Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCGSetOffLOsses_Sheet1.Cells[3, 12].Value));
                this.sprCurrYearSetoff_Sheet1.Cells[7, 1].Value = (object)Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCGSetOffLOsses_Sheet1.Cells[4, 12].Value));

                // Rows 6 and 8 map to set-off rows 9 and 10; row 7 is skipped here and placed
                // below.
                this.sprCurrYearSetoff_Sheet1.Cells[9, 1].Value = (object)Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCGSetOffLOsses_Sheet1.Cells[6, 12].Value));
                this.sprCurrYearSetoff_Sheet1.Cells[10, 1].Value = (object)Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCGSetOffLOsses_Sheet1.Cells[8, 12].Value));

                // Rows 2 and 7 go to the separate set-off rows 15 and 16 rather than beside rows 1
                // and 6.
                this.sprCurrYearSetoff_Sheet1.Cells[15, 1].Value = (object)Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCGSetOffLOsses_Sheet1.Cells[2, 12].Value));
                this.sprCurrYearSetoff_Sheet1.Cells[16, 1].Value = (object)Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCGSetOffLOsses_Sheet1.Cells[7, 12].Value));
                // The total covers rows 1 through 9, including rows 5 and 9, which reach no other
                // box or cell in this handler.
                this.txtTotalCG.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCGSetOffLOsses_Sheet1.Cells[1, 12].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCGSetOffLOsses_Sheet1.Cells[2, 12].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCGSetOffLOsses_Sheet1.Cells[3, 12].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCGSetOffLOsses_Sheet1.Cells[4, 12].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCGSetOffLOsses_Sheet1.Cells[5, 12].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCGSetOffLOsses_Sheet1.Cells[6, 12].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCGSetOffLOsses_Sheet1.Cells[7, 12].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCGSetOffLOsses_Sheet1.Cells[8, 12].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCGSetOffLOsses_Sheet1.Cells[9, 12].Value)));
            }
            // Called after every box and cell above is updated, outside the checked block.
            Applicability_PartBTIB1();
        }

        /// <summary>
        /// Rebuilds the total in txtTotalSATax from column 4 of the sheet each time any cell
        /// changes.
        /// </summary>
        private void sprAdvanceTax_Change(object sender, ChangeEventArgs e)
        {
            checked
            {
                // The running sum is kept in the text box itself and reparsed with Val on each
                // pass, so it must be reset first. With no non-empty rows, num is -1, the loop is
                // skipped and the box shows 0; rows holding 1500 and 2500 give 4000.
                this.txtTotalSATax.Text = Conversions.ToString(0.0);
                int num = this.sprAdvanceTax_Sheet1.NonEmptyRowCount - 1;
                int index = 0;
                while (index <= num)
                {
                    this.txtTotalSATax.Text = Conversions.ToString(Conversion.Val(this.txtTotalSATax.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprAdvanceTax_Sheet1.Cells[index, 4].Value)));
                    ++index;
                }
            }
        }

        /// <summary>
        /// Rebuilds txtTotalTCS by adding columns 7 and 8 of every row from 0 to NonEmptyRowCount -
        /// 1.
        /// </summary>
        private void sprTCS_Change(object sender, ChangeEventArgs e)
        {
            checked
            {
                // Reset to an empty string, which Val reads as 0; unlike the advance-tax total,
                // the box stays blank rather than showing 0 when the sheet has no rows.
                this.txtTotalTCS.Text = "";
                int num = this.sprTCS_Sheet1.NonEmptyRowCount - 1;
                int index = 0;
                while (index <= num)
                {
                    this.txtTotalTCS.Text = Conversions.ToString(Conversion.Val(this.txtTotalTCS.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprTCS_Sheet1.Cells[index, 7].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprTCS_Sheet1.Cells[index, 8].Value)));
                    ++index;
                }
            }
        }

        /// <summary>
        /// Rebuilds txtTDS16A from column 9 of each row up to NonEmptyRowCount - 1, using the same
        /// empty-string reset as the TCS total.
        /// </summary>
        private void sprTDS16A_Change(object sender, ChangeEventArgs e)
        {
            checked
            {
                this.txtTDS16A.Text = "";
                int num = this.sprTDS16A_Sheet1.NonEmptyRowCount - 1;
                int index = 0;
                while (index <= num)
                {
                    this.txtTDS16A.Text = Conversions.ToString(Conversion.Val(this.txtTDS16A.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprTDS16A_Sheet1.Cells[index, 9].Value)));
                    ++index;
                }
            }
        }

        /// <summary>
        /// Foreign total = corpus donation + other-than-corpus amount; e.g. 200 and 300 give 500.
        /// This handler recomputes it only when the other-than-corpus box changes.
        /// </summary>
        private void txtFOtherThanCorpusFund_TextChanged(object sender, EventArgs e)
        {
            this.txtForeignContriFund.Text = Conversions.ToString(Conversion.Val(this.txtFCorpusFundDonation.Text) + Conversion.Val(this.txtFOtherThanCorpusFund.Text));
        }

        /// <summary>
        /// Total = voluntary amount + the foreign total box, so it uses whatever foreign total is
        /// currently displayed.
        /// </summary>
        private void txtVoluntaryContriFund_TextChanged(object sender, EventArgs e)
        {
            this.txtTotalContriFund.Text = Conversions.ToString(Conversion.Val(this.txtVoluntaryContriFund.Text) + Conversion.Val(this.txtForeignContriFund.Text));
        }

        /// <summary>
        /// Splits the aggregate anonymous amount into a chargeable part and an other part that
        /// always add back to the aggregate.
        /// </summary>
        private void txtAnonymousAggregateInc_TextChanged(object sender, EventArgs e)
        {

            // Chargeable = aggregate - received, clamped at 0. With aggregate 800 and received 300
            // it is 500; with received 1000 it is 0.
            if (Conversion.Val(this.txtAnonymousAggregateInc.Text) - Conversion.Val(this.txtDonationRcvd.Text) > 0.0)
                this.txtDonationChargable.Text = Conversions.ToString(Conversion.Val(this.txtAnonymousAggregateInc.Text) - Conversion.Val(this.txtDonationRcvd.Text));
            else
                this.txtDonationChargable.Text = Conversions.ToString(0);
            // Reads the chargeable box just written, so other = aggregate - chargeable: 300 in the
            // first example above, 800 in the second.
            this.txtDonationOther.Text = Conversions.ToString(Conversion.Val(this.txtAnonymousAggregateInc.Text) - Conversion.Val(this.txtDonationChargable.Text));
        }

        /// <summary>
        /// Repeats the aggregate-change logic so that editing either input gives the same split;
        /// both handlers must be changed together.
        /// </summary>
        private void txtDonationRcvd_TextChanged(object sender, EventArgs e)
        {
            // Same clamp: a received amount at or above the aggregate makes chargeable 0.
            if (Conversion.Val(this.txtAnonymousAggregateInc.Text) - Conversion.Val(this.txtDonationRcvd.Text) > 0.0)
                this.txtDonationChargable.Text = Conversions.ToString(Conversion.Val(this.txtAnonymousAggregateInc.Text) - Conversion.Val(this.txtDonationRcvd.Text));
            else
                this.txtDonationChargable.Text = Conversions.ToString(0);
            // Depends on the chargeable box having just been rewritten above.
            this.txtDonationOther.Text = Conversions.ToString(Conversion.Val(this.txtAnonymousAggregateInc.Text) - Conversion.Val(this.txtDonationChargable.Text));
        }
    }
}
