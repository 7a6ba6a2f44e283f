/*
 * Rewrites one assessee's stored deduction data for the year held in TPITRMod1.strAY. It first
 * deletes that assessee's Deduction and Investment80CCE rows, then rebuilds them from whichever
 * return form ITRName selects. Forms "1", "3" and "4" are read row by row from a deduction
 * spreadsheet, while form "2" is read from one pair of text boxes per deduction code. Forms "2"
 * and "3" also delete and rebuild the Deduction80D rows from their Self/Family and Parents fields
 * and two flag combo boxes. TPITRMod1.blnIsMySql picks one of two mirrored branches that differ
 * only in the command class and connection used for single-row inserts. TPITRMod1.strsql is shared
 * scratch text, so each statement must be used before the next assignment overwrites it.
 */
using System;
using System.Data;
using System.Linq;
using System.Windows.Forms;
using static Microsoft.VisualBasic.Conversion;
using static Microsoft.VisualBasic.Interaction;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class clsSaveData
    {
        /// <summary>
        /// Reads the default form instances exposed by My.MyProject.Forms, so the form for the
        /// given ITRName must already hold the values to save. ITRName is compared as text ("1",
        /// "2", "3" or "4"). Any other value, including null, matches no case, so only the two
        /// deletes at the top run and nothing is written back. lnAssNo is written into the SQL text
        /// as its decimal digits inside quotes and is also passed as a string parameter to the
        /// inserts.
        /// </summary>
        private void SaveDeductionVIA2024(string ITRName, long lnAssNo)
        {
            // A running total that lives for the whole method and is never reset between
            // spreadsheet rows. The 80C handling below relies on this: each 80C, 80CCC or
            // 80CCDEmployeeOrSE row adds its amount, and an 80C row writes the total reached so
            // far.
            double DeductibleAmt = 0d;
            // Scratch holder for the description text of the current row. Each branch overwrites
            // it before use, so no value carries from one row to the next.
            string strDeduction = "";
            // The deletes run before any branch is chosen, so every call starts from an empty
            // Deduction set for this assessee and year. Without them, re-saving would add a second
            // copy of each row. For lnAssNo 42 the filter reads AssesseeNo='42' and AY equal to
            // the current strAY text.
            TPITRMod1.strsql = "Delete from Deduction where AssesseeNo='" + lnAssNo + "'" + "  and AY='" + TPITRMod1.strAY + "'";
            // Connect.RunSql is used for the deletes on both database kinds, while the inserts
            // below build their own provider-specific commands.
            Connect.RunSql(TPITRMod1.strsql);
            // Investment80CCE is cleared in the same way because every branch that saves 80C-type
            // amounts inserts fresh rows into it.
            TPITRMod1.strsql = "Delete from Investment80CCE where AssesseeNo='" + lnAssNo + "'" + "  and AY='" + TPITRMod1.strAY + "'";
            // Nothing in this method wraps the statements in a transaction. If a later insert
            // throws, these deletes and any inserts already executed stay as they are, and the
            // exception leaves the method.
            Connect.RunSql(TPITRMod1.strsql);
            // tempTable and TempRow stay null except in cases "2" and "3", which load a table
            // through Connect.GetTable before touching either variable.
            var tempTable = default(DataTable);
            var TempRow = default(DataRow);
            // When this flag is false, the single-row inserts use SqlClient over TPITRMod1.cnTPIT.
            // The else branch repeats the same logic with MySqlCommand over TPITRMod1.cnTPITMysql.
            if (!TPITRMod1.blnIsMySql)
            {
                // The null-coalescing turns a null ITRName into an empty string, which falls
                // through every case without error.
                switch (ITRName ?? "")
                {
                    // ITR1 reads frmITR1_24.sprDeduction_Sheet1, where column 0 holds the
                    // deduction code, column 1 the gross amount, column 2 the deductible amount
                    // and column 3 free text.
                    case "1":
                        {
                            // The loop visits row indices 0 through NonEmptyRowCount - 1. When the
                            // count is 0 the bound is -1 and the body never runs, leaving both
                            // tables empty for this assessee after the deletes.
                            for (int i = 0, loopTo = My.MyProject.Forms.frmITR1_24.sprDeduction_Sheet1.NonEmptyRowCount - 1; i <= loopTo; i++)
                            {
                                // A row is saved only when its column 1 amount parses to something
                                // other than zero. Blank or non-numeric cells give 0 and are
                                // skipped, while negative amounts pass the test and are saved.
                                if (Val(My.MyProject.Forms.frmITR1_24.sprDeduction_Sheet1.Cells[i, 1].Value) != 0d)
                                {
                                    // The code text in column 0 decides the route. A null Text
                                    // becomes an empty string and so goes to the default branch
                                    // like any unlisted code.
                                    switch (My.MyProject.Forms.frmITR1_24.sprDeduction_Sheet1.Cells[i, 0].Text ?? "")
                                    {
                                        case "80CCC":
                                        case "80CCDEmployeeOrSE":
                                        // These three codes share one path: each gets an
                                        // Investment80CCE row, each adds to DeductibleAmt, and
                                        // only the 80C code also writes a Deduction row holding
                                        // the combined total.
                                        case "80C":
                                            {
                                                // The statement uses named placeholders, so the
                                                // description and amount are sent as parameters
                                                // rather than pasted into the text.
                                                TPITRMod1.strsql = "Insert into Investment80CCE (AssesseeNo,AY,InvestmentDesc,InvestmentAmt) values(@AssesseeNo,@AY,@InvestmentDesc,@InvestmentAmt)";
                                                // The shared connection is opened only when it is
                                                // not already open and is not closed here. It
                                                // therefore stays open for later rows and for code
                                                // after this method.
                                                if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
                                                    TPITRMod1.cnTPIT.Open();
                                                // A new command is built for each row and bound to
                                                // the shared connection. Nothing else is carried
                                                // between rows except DeductibleAmt.
                                                var cmd = new System.Data.SqlClient.SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                                                // AssesseeNo is bound as a string here, matching the
                                                // quoted value used in the delete filters above.
                                                cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
                                                cmd.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                                                // The 80C row gets a fixed description, while 80CCC
                                                // and 80CCDEmployeeOrSE rows take theirs from
                                                // DeductionText.
                                                if (My.MyProject.Forms.frmITR1_24.sprDeduction_Sheet1.Cells[i, 0].Text == "80C")
                                                {
                                                    strDeduction = "Life Insurance Premia";
                                                }
                                                else
                                                {
                                                    // DeductionText maps the code text to the
                                                    // description stored in InvestmentDesc. For this
                                                    // branch it only sees 80CCC or 80CCDEmployeeOrSE.
                                                    strDeduction = DeductionText((My.MyProject.Forms.frmITR1_24.sprDeduction_Sheet1.Cells[i, 0].Text).ToString());
                                                }

                                                // InvestmentDesc carries either the fixed 80C text
                                                // or the DeductionText result chosen just above.
                                                cmd.Parameters.AddWithValue("InvestmentDesc", strDeduction);
                                                // The amount stored is the column 1 value as parsed
                                                // by Val, the same number that passed the non-zero
                                                // test.
                                                cmd.Parameters.AddWithValue("InvestmentAmt", Val(My.MyProject.Forms.frmITR1_24.sprDeduction_Sheet1.Cells[i, 1].Value));
                                                // The investment row is written before the running
                                                // total is updated, so for an 80C row its own amount
                                                // is stored here and is then also included in the
                                                // Deduction total below.
                                                cmd.ExecuteNonQuery();
                                                // Worked example: with rows 80CCC 20000 then 80C
                                                // 140000, the total is 20000 after the first row and
                                                // 160000 when the 80C row is reached.
                                                DeductibleAmt = DeductibleAmt + Val(My.MyProject.Forms.frmITR1_24.sprDeduction_Sheet1.Cells[i, 1].Value);
                                                // Only an 80C row writes a Deduction row, and it
                                                // uses the total reached so far. 80CCC or
                                                // 80CCDEmployeeOrSE rows placed below the 80C row
                                                // still increase DeductibleAmt, but no later
                                                // Deduction row reflects them. Two 80C rows would
                                                // write two Deduction rows with growing totals.
                                                if (My.MyProject.Forms.frmITR1_24.sprDeduction_Sheet1.Cells[i, 0].Text == "80C")
                                                {
                                                    // This insert leaves DedOtherInfo out, unlike the
                                                    // default branch, because the combined 80C figure
                                                    // has no single free-text cell behind it.
                                                    TPITRMod1.strsql = "Insert into Deduction (AssesseeNo,AY,Deduction,strDeduction,DedGrossAmt,DeductibleAmt) values(@AssesseeNo,@AY,@Deduction,@strDeduction,@DedGrossAmt,@DeductibleAmt)";
                                                    // The open check is repeated because this command is
                                                    // built separately from the investment insert. It
                                                    // has no effect when the connection is still open
                                                    // from that insert.
                                                    if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
                                                        TPITRMod1.cnTPIT.Open();
                                                    // cmd is reassigned to a fresh command. The
                                                    // investment command has already executed, so
                                                    // replacing it loses nothing.
                                                    cmd = new System.Data.SqlClient.SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                                                    cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
                                                    cmd.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                                                    // For the Deduction table, the 80C description comes
                                                    // from DeductionText rather than the fixed
                                                    // investment text, so the two tables can carry
                                                    // different wording for the same code.
                                                    strDeduction = DeductionText((My.MyProject.Forms.frmITR1_24.sprDeduction_Sheet1.Cells[i, 0].Text).ToString());
                                                    // The full DeductionText result goes into the
                                                    // Deduction column, and the strDeduction column
                                                    // below gets a shortened form of it.
                                                    cmd.Parameters.AddWithValue("Deduction", strDeduction);
                                                    // The Contains check guarantees that Split yields at
                                                    // least two parts, so index 1 exists. For "A-B" the
                                                    // stored short text is "B"; for "A-B-C" it is still
                                                    // "B"; for "A-" it is an empty string.
                                                    if (strDeduction.Contains("-"))
                                                    {
                                                        cmd.Parameters.AddWithValue("strDeduction", strDeduction.Split('-')[1]);
                                                    }
                                                    else
                                                    {
                                                        // Without a hyphen the short column repeats the
                                                        // whole description.
                                                        cmd.Parameters.AddWithValue("strDeduction", strDeduction);
                                                    }

                                                    // The gross figure is the running total, not this
                                                    // row's own column 1 value. In the example above
                                                    // that is 160000.
                                                    cmd.Parameters.AddWithValue("DedGrossAmt", DeductibleAmt);
                                                    // The deductible figure is capped at 150000. For a
                                                    // total of 160000 the stored value is 150000, and
                                                    // for 90000 it is 90000. Because IIf returns object,
                                                    // the capped case passes an int and the other a
                                                    // double.
                                                    cmd.Parameters.AddWithValue("DeductibleAmt", IIf(DeductibleAmt > 150000d, 150000, DeductibleAmt));
                                                    // After this insert the 80C row has produced two
                                                    // records: one in Investment80CCE with its own
                                                    // amount, and one in Deduction with the combined and
                                                    // capped figures.
                                                    cmd.ExecuteNonQuery();
                                                }

                                                // The break keeps the 80C family away from the
                                                // default branch, so these codes never get a plain
                                                // per-row Deduction insert.
                                                break;
                                            }

                                        // Every other non-empty code, and an empty code, lands
                                        // here and writes one Deduction row straight from the
                                        // sheet's four columns, with no totalling or cap.
                                        default:
                                            {
                                                // This insert includes DedOtherInfo, which the 80C
                                                // combined insert omits.
                                                TPITRMod1.strsql = "Insert into Deduction (AssesseeNo,AY,Deduction,strDeduction,DedGrossAmt,DeductibleAmt,DedOtherInfo) values(@AssesseeNo,@AY,@Deduction,@strDeduction,@DedGrossAmt,@DeductibleAmt,@DedOtherInfo)";
                                                // The open-on-demand check runs per row and simply
                                                // skips the Open call when the connection is already
                                                // open.
                                                if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
                                                    TPITRMod1.cnTPIT.Open();
                                                // Here cmd is a new local in this case block; the
                                                // 80C path above declares its own, so the two never
                                                // share a command.
                                                var cmd = new System.Data.SqlClient.SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                                                cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
                                                cmd.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                                                // DeductionText receives whatever code text is in
                                                // column 0, including codes it may not list. Its
                                                // result is used unchanged for the Deduction column.
                                                strDeduction = DeductionText((My.MyProject.Forms.frmITR1_24.sprDeduction_Sheet1.Cells[i, 0].Text).ToString());
                                                cmd.Parameters.AddWithValue("Deduction", strDeduction);
                                                // The same hyphen split as in the 80C path produces
                                                // the short description for the strDeduction column.
                                                if (strDeduction.Contains("-"))
                                                {
                                                    cmd.Parameters.AddWithValue("strDeduction", strDeduction.Split('-')[1]);
                                                }
                                                else
                                                {
                                                    cmd.Parameters.AddWithValue("strDeduction", strDeduction);
                                                }

                                                // Column 1 supplies the gross amount, the same value
                                                // that passed the non-zero filter.
                                                cmd.Parameters.AddWithValue("DedGrossAmt", Val(My.MyProject.Forms.frmITR1_24.sprDeduction_Sheet1.Cells[i, 1].Value));
                                                // Column 2 supplies the deductible amount
                                                // independently. A blank cell there is stored as 0
                                                // even when column 1 is non-zero.
                                                cmd.Parameters.AddWithValue("DeductibleAmt", Val(My.MyProject.Forms.frmITR1_24.sprDeduction_Sheet1.Cells[i, 2].Value));
                                                // Column 3 is passed as its display text without
                                                // parsing.
                                                cmd.Parameters.AddWithValue("DedOtherInfo", My.MyProject.Forms.frmITR1_24.sprDeduction_Sheet1.Cells[i, 3].Text);
                                                // Each qualifying row produces exactly one Deduction
                                                // insert here, so the number of rows written equals
                                                // the number of qualifying non-80C-family rows.
                                                cmd.ExecuteNonQuery();
                                                break;
                                            }
                                    }
                                }
                            }

                            // Leaves the ITR1 case. ITR1 never touches Deduction80D in this
                            // method.
                            break;
                        }

                    // ITR4 repeats the ITR1 logic exactly but reads frmITR4_24's deduction sheet.
                    // A change to one case needs the same change in the other to keep both forms
                    // saving alike.
                    case "4":
                        {
                            // Indices run from 0 up to NonEmptyRowCount - 1 on the ITR4 sheet, and
                            // an empty sheet writes nothing.
                            for (int i = 0, loopTo1 = My.MyProject.Forms.frmITR4_24.sprDeduction_Sheet1.NonEmptyRowCount - 1; i <= loopTo1; i++)
                            {
                                // The zero filter on column 1 applies here too: a row with a code
                                // but no gross amount is left out of both tables.
                                if (Val(My.MyProject.Forms.frmITR4_24.sprDeduction_Sheet1.Cells[i, 1].Value) != 0d)
                                {
                                    // A null code text is replaced by an empty string, so such a
                                    // row falls to the default insert.
                                    switch (My.MyProject.Forms.frmITR4_24.sprDeduction_Sheet1.Cells[i, 0].Text ?? "")
                                    {
                                        case "80CCC":
                                        case "80CCDEmployeeOrSE":
                                        // As in ITR1, 80CCC and 80CCDEmployeeOrSE rows feed the
                                        // shared total that the 80C row writes out.
                                        case "80C":
                                            {
                                                // One Investment80CCE row is written per qualifying
                                                // 80C-family sheet row.
                                                TPITRMod1.strsql = "Insert into Investment80CCE (AssesseeNo,AY,InvestmentDesc,InvestmentAmt) values(@AssesseeNo,@AY,@InvestmentDesc,@InvestmentAmt)";
                                                if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
                                                    TPITRMod1.cnTPIT.Open();
                                                var cmd = new System.Data.SqlClient.SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                                                cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
                                                cmd.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                                                // The fixed description applies only when the code
                                                // is exactly 80C; the string comparison is
                                                // case-sensitive.
                                                if (My.MyProject.Forms.frmITR4_24.sprDeduction_Sheet1.Cells[i, 0].Text == "80C")
                                                {
                                                    strDeduction = "Life Insurance Premia";
                                                }
                                                else
                                                {
                                                    // The other two codes take their Investment80CCE
                                                    // description from DeductionText.
                                                    strDeduction = DeductionText((My.MyProject.Forms.frmITR4_24.sprDeduction_Sheet1.Cells[i, 0].Text).ToString());
                                                }

                                                cmd.Parameters.AddWithValue("InvestmentDesc", strDeduction);
                                                // Val turns the cell value into a double for the
                                                // InvestmentAmt parameter.
                                                cmd.Parameters.AddWithValue("InvestmentAmt", Val(My.MyProject.Forms.frmITR4_24.sprDeduction_Sheet1.Cells[i, 1].Value));
                                                cmd.ExecuteNonQuery();
                                                // Worked example: rows 80CCDEmployeeOrSE 50000,
                                                // 80CCC 30000, 80C 100000 bring the total to 180000
                                                // by the 80C row.
                                                DeductibleAmt = DeductibleAmt + Val(My.MyProject.Forms.frmITR4_24.sprDeduction_Sheet1.Cells[i, 1].Value);
                                                // With the example above, this writes DedGrossAmt
                                                // 180000 and DeductibleAmt 150000.
                                                if (My.MyProject.Forms.frmITR4_24.sprDeduction_Sheet1.Cells[i, 0].Text == "80C")
                                                {
                                                    // The combined 80C row is written without
                                                    // DedOtherInfo, so that column takes whatever the
                                                    // database assigns by default.
                                                    TPITRMod1.strsql = "Insert into Deduction (AssesseeNo,AY,Deduction,strDeduction,DedGrossAmt,DeductibleAmt) values(@AssesseeNo,@AY,@Deduction,@strDeduction,@DedGrossAmt,@DeductibleAmt)";
                                                    if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
                                                        TPITRMod1.cnTPIT.Open();
                                                    cmd = new System.Data.SqlClient.SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                                                    cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
                                                    cmd.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                                                    // DeductionText is called again here for the 80C
                                                    // code; strDeduction no longer holds the fixed
                                                    // investment text after this line.
                                                    strDeduction = DeductionText((My.MyProject.Forms.frmITR4_24.sprDeduction_Sheet1.Cells[i, 0].Text).ToString());
                                                    cmd.Parameters.AddWithValue("Deduction", strDeduction);
                                                    if (strDeduction.Contains("-"))
                                                    {
                                                        cmd.Parameters.AddWithValue("strDeduction", strDeduction.Split('-')[1]);
                                                    }
                                                    else
                                                    {
                                                        cmd.Parameters.AddWithValue("strDeduction", strDeduction);
                                                    }

                                                    // The gross figure is the running total accumulated
                                                    // so far in the ITR4 loop.
                                                    cmd.Parameters.AddWithValue("DedGrossAmt", DeductibleAmt);
                                                    // The cap applies only to the Deduction row; the
                                                    // Investment80CCE rows keep their uncapped amounts.
                                                    cmd.Parameters.AddWithValue("DeductibleAmt", IIf(DeductibleAmt > 150000d, 150000, DeductibleAmt));
                                                    cmd.ExecuteNonQuery();
                                                }

                                                break;
                                            }

                                        // Every code outside the 80C family writes one Deduction
                                        // row from columns 1 to 3.
                                        default:
                                            {
                                                // This insert includes DedOtherInfo from column 3.
                                                TPITRMod1.strsql = "Insert into Deduction (AssesseeNo,AY,Deduction,strDeduction,DedGrossAmt,DeductibleAmt,DedOtherInfo) values(@AssesseeNo,@AY,@Deduction,@strDeduction,@DedGrossAmt,@DeductibleAmt,@DedOtherInfo)";
                                                if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
                                                    TPITRMod1.cnTPIT.Open();
                                                var cmd = new System.Data.SqlClient.SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                                                cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
                                                cmd.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                                                // The description for the generic row comes from
                                                // DeductionText applied to the code text.
                                                strDeduction = DeductionText((My.MyProject.Forms.frmITR4_24.sprDeduction_Sheet1.Cells[i, 0].Text).ToString());
                                                cmd.Parameters.AddWithValue("Deduction", strDeduction);
                                                if (strDeduction.Contains("-"))
                                                {
                                                    cmd.Parameters.AddWithValue("strDeduction", strDeduction.Split('-')[1]);
                                                }
                                                else
                                                {
                                                    cmd.Parameters.AddWithValue("strDeduction", strDeduction);
                                                }

                                                // Gross comes from column 1.
                                                cmd.Parameters.AddWithValue("DedGrossAmt", Val(My.MyProject.Forms.frmITR4_24.sprDeduction_Sheet1.Cells[i, 1].Value));
                                                // Deductible comes from column 2 with no cap or
                                                // cross-check against column 1.
                                                cmd.Parameters.AddWithValue("DeductibleAmt", Val(My.MyProject.Forms.frmITR4_24.sprDeduction_Sheet1.Cells[i, 2].Value));
                                                // Other info comes from column 3.
                                                cmd.Parameters.AddWithValue("DedOtherInfo", My.MyProject.Forms.frmITR4_24.sprDeduction_Sheet1.Cells[i, 3].Text);
                                                cmd.ExecuteNonQuery();
                                                break;
                                            }
                                    }
                                }
                            }

                            // Leaves the ITR4 case. Like ITR1, ITR4 does not rebuild Deduction80D
                            // here.
                            break;
                        }

                    // ITR3 first runs the same sheet loop as ITR1 and ITR4, and then rebuilds
                    // Deduction80D from the form's own fields.
                    case "3":
                        {
                            // Save VIA Deduction
                            for (int i = 0, loopTo2 = My.MyProject.Forms.frmITR3_24.sprDeduction_Sheet1.NonEmptyRowCount - 1; i <= loopTo2; i++)
                            {
                                // Rows whose column 1 parses to zero are skipped before the code
                                // is even looked at.
                                if (Val(My.MyProject.Forms.frmITR3_24.sprDeduction_Sheet1.Cells[i, 1].Value) != 0d)
                                {
                                    // Routing is by the column 0 code text, with null treated as
                                    // empty.
                                    switch (My.MyProject.Forms.frmITR3_24.sprDeduction_Sheet1.Cells[i, 0].Text ?? "")
                                    {
                                        case "80CCC":
                                        case "80CCDEmployeeOrSE":
                                        // The three 80C-family codes write Investment80CCE rows
                                        // and feed DeductibleAmt, and only 80C also writes the
                                        // combined Deduction row.
                                        case "80C":
                                            {
                                                // A parameterised insert into Investment80CCE on the
                                                // SqlClient connection.
                                                TPITRMod1.strsql = "Insert into Investment80CCE (AssesseeNo,AY,InvestmentDesc,InvestmentAmt) values(@AssesseeNo,@AY,@InvestmentDesc,@InvestmentAmt)";
                                                if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
                                                    TPITRMod1.cnTPIT.Open();
                                                var cmd = new System.Data.SqlClient.SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                                                cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
                                                cmd.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                                                // Only the exact code 80C gets the fixed investment
                                                // description.
                                                if (My.MyProject.Forms.frmITR3_24.sprDeduction_Sheet1.Cells[i, 0].Text == "80C")
                                                {
                                                    strDeduction = "Life Insurance Premia";
                                                }
                                                else
                                                {
                                                    // 80CCC and 80CCDEmployeeOrSE take their description
                                                    // from DeductionText.
                                                    strDeduction = DeductionText((My.MyProject.Forms.frmITR3_24.sprDeduction_Sheet1.Cells[i, 0].Text).ToString());
                                                }

                                                cmd.Parameters.AddWithValue("InvestmentDesc", strDeduction);
                                                // The investment amount is this row's own column 1
                                                // value.
                                                cmd.Parameters.AddWithValue("InvestmentAmt", Val(My.MyProject.Forms.frmITR3_24.sprDeduction_Sheet1.Cells[i, 1].Value));
                                                cmd.ExecuteNonQuery();
                                                // The total grows with each 80C-family row in sheet
                                                // order. It is shared across the whole ITR3 loop and
                                                // starts at 0 because DeductibleAmt was set at
                                                // method entry.
                                                DeductibleAmt = DeductibleAmt + Val(My.MyProject.Forms.frmITR3_24.sprDeduction_Sheet1.Cells[i, 1].Value);
                                                // An 80C row writes the combined figure here. Rows
                                                // of the family below it contribute to no Deduction
                                                // row.
                                                if (My.MyProject.Forms.frmITR3_24.sprDeduction_Sheet1.Cells[i, 0].Text == "80C")
                                                {
                                                    TPITRMod1.strsql = "Insert into Deduction (AssesseeNo,AY,Deduction,strDeduction,DedGrossAmt,DeductibleAmt) values(@AssesseeNo,@AY,@Deduction,@strDeduction,@DedGrossAmt,@DeductibleAmt)";
                                                    if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
                                                        TPITRMod1.cnTPIT.Open();
                                                    // A fresh command replaces the already-executed
                                                    // investment command.
                                                    cmd = new System.Data.SqlClient.SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                                                    cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
                                                    cmd.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                                                    // The Deduction row uses DeductionText's wording for
                                                    // 80C rather than the fixed investment text.
                                                    strDeduction = DeductionText((My.MyProject.Forms.frmITR3_24.sprDeduction_Sheet1.Cells[i, 0].Text).ToString());
                                                    cmd.Parameters.AddWithValue("Deduction", strDeduction);
                                                    if (strDeduction.Contains("-"))
                                                    {
                                                        cmd.Parameters.AddWithValue("strDeduction", strDeduction.Split('-')[1]);
                                                    }
                                                    else
                                                    {
                                                        cmd.Parameters.AddWithValue("strDeduction", strDeduction);
                                                    }

                                                    // DedGrossAmt is the uncapped total, for example
                                                    // 175000 after 80CCC 25000 and 80C 150000.
                                                    cmd.Parameters.AddWithValue("DedGrossAmt", DeductibleAmt);
                                                    // For that example the capped DeductibleAmt stored
                                                    // is 150000.
                                                    cmd.Parameters.AddWithValue("DeductibleAmt", IIf(DeductibleAmt > 150000d, 150000, DeductibleAmt));
                                                    cmd.ExecuteNonQuery();
                                                }

                                                break;
                                            }

                                        // All other codes take the generic single-row Deduction
                                        // insert.
                                        default:
                                            {
                                                // Same seven-column insert as in ITR1 and ITR4,
                                                // including DedOtherInfo.
                                                TPITRMod1.strsql = "Insert into Deduction (AssesseeNo,AY,Deduction,strDeduction,DedGrossAmt,DeductibleAmt,DedOtherInfo) values(@AssesseeNo,@AY,@Deduction,@strDeduction,@DedGrossAmt,@DeductibleAmt,@DedOtherInfo)";
                                                if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
                                                    TPITRMod1.cnTPIT.Open();
                                                var cmd = new System.Data.SqlClient.SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                                                cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
                                                cmd.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                                                // DeductionText supplies the full description, and
                                                // the hyphen split below supplies the short one.
                                                strDeduction = DeductionText((My.MyProject.Forms.frmITR3_24.sprDeduction_Sheet1.Cells[i, 0].Text).ToString());
                                                cmd.Parameters.AddWithValue("Deduction", strDeduction);
                                                if (strDeduction.Contains("-"))
                                                {
                                                    cmd.Parameters.AddWithValue("strDeduction", strDeduction.Split('-')[1]);
                                                }
                                                else
                                                {
                                                    cmd.Parameters.AddWithValue("strDeduction", strDeduction);
                                                }

                                                // Gross amount from column 1.
                                                cmd.Parameters.AddWithValue("DedGrossAmt", Val(My.MyProject.Forms.frmITR3_24.sprDeduction_Sheet1.Cells[i, 1].Value));
                                                // Deductible amount from column 2.
                                                cmd.Parameters.AddWithValue("DeductibleAmt", Val(My.MyProject.Forms.frmITR3_24.sprDeduction_Sheet1.Cells[i, 2].Value));
                                                // Free-text column 3 is saved as shown.
                                                cmd.Parameters.AddWithValue("DedOtherInfo", My.MyProject.Forms.frmITR3_24.sprDeduction_Sheet1.Cells[i, 3].Text);
                                                cmd.ExecuteNonQuery();

                                                // Ends the generic branch; control then continues to
                                                // the next sheet row.
                                                break;
                                            }
                                    }
                                }
                            }

                            // Save Deduction 80D
                            TPITRMod1.strsql = "Delete from Deduction80D where AssesseeNo='" + lnAssNo + "'" + "  and AY='" + TPITRMod1.strAY + "'";
                            // Deduction80D is cleared only in the ITR2 and ITR3 cases, so ITR1 and
                            // ITR4 saves leave existing Deduction80D rows untouched.
                            Connect.RunSql(TPITRMod1.strsql);
                            // Selecting right after the delete returns no rows, so the table
                            // fetched next serves only as an empty container with Deduction80D's
                            // columns.
                            TPITRMod1.strsql = "Select * from Deduction80D where AssesseeNo='" + lnAssNo + "'" + "  and AY='" + TPITRMod1.strAY + "'";
                            // tempTable is replaced here. Every row added below therefore has the
                            // Added state, and none of them are earlier database rows.
                            tempTable = Connect.GetTable(TPITRMod1.strsql);
                            // Senior Citizen Flag
                            TempRow = tempTable.NewRow();
                            // DataRow's string indexer throws for a column the table lacks, so
                            // these names must match the Deduction80D select result exactly.
                            TempRow["AssesseeNo"] = lnAssNo.ToString();
                            TempRow["AY"] = TPITRMod1.strAY.ToString();
                            // Desc80D acts as the key for each row. The two flag rows are written
                            // on every ITR3 save, whatever the amounts are.
                            TempRow["Desc80D"] = "SeniorCitizenFlag";
                            // The flag row stores the combo box's display text in PremiumDesc and
                            // leaves PremiumAmt at the column default, which is DBNull unless the
                            // schema sets one.
                            TempRow["PremiumDesc"] = My.MyProject.Forms.frmITR3_24.cboSeniorCitizenFlag.Text;
                            // NewRow only creates a detached row with the table's schema; the row
                            // joins the table here.
                            tempTable.Rows.Add(TempRow);
                            // A separate NewRow call is needed for each record, because a row
                            // already added cannot be added again.
                            TempRow = tempTable.NewRow();
                            TempRow["AssesseeNo"] = lnAssNo.ToString();
                            TempRow["AY"] = TPITRMod1.strAY.ToString();
                            // The second fixed row records the parents' flag in the same
                            // PremiumDesc column.
                            TempRow["Desc80D"] = "ParentsSeniorCitizenFlag";
                            // Like the first flag row, this one is written even when the combo box
                            // is empty, storing an empty string.
                            TempRow["PremiumDesc"] = My.MyProject.Forms.frmITR3_24.cboParentsSeniorCitizenFlag.Text;
                            tempTable.Rows.Add(TempRow);

                            // Deduction for Self & Family
                            if (Val(My.MyProject.Forms.frmITR3_24.txtSelfAndFamily.Text) != 0d)
                            {
                                // This group is written only when the Self and Family total box
                                // parses to non-zero. Negative values also pass, and its two
                                // detail rows are then written even if they are zero.
                                TempRow = tempTable.NewRow();
                                TempRow["AssesseeNo"] = lnAssNo.ToString();
                                TempRow["AY"] = TPITRMod1.strAY.ToString();
                                // The group total row uses the key SelfAndFamily, and its amount
                                // is the same value that passed the test above.
                                TempRow["Desc80D"] = "SelfAndFamily";
                                // PremiumAmt holds Val of the text, so an entry such as 25000 is
                                // stored as 25000 and an empty box as 0.
                                TempRow["PremiumAmt"] = Val(My.MyProject.Forms.frmITR3_24.txtSelfAndFamily.Text);
                                tempTable.Rows.Add(TempRow);
                                // The detail rows follow the group total and share the same
                                // assessee and year values.
                                TempRow = tempTable.NewRow();
                                TempRow["AssesseeNo"] = lnAssNo.ToString();
                                TempRow["AY"] = TPITRMod1.strAY.ToString();
                                // SelfFamilyHI stores the health-insurance premium box for self
                                // and family.
                                TempRow["Desc80D"] = "SelfFamilyHI";
                                // A blank detail box is stored as 0 rather than being skipped,
                                // unlike the gating total.
                                TempRow["PremiumAmt"] = Val(My.MyProject.Forms.frmITR3_24.txtHealthInsPremSlfFam.Text);
                                tempTable.Rows.Add(TempRow);
                                // The third row of the group holds the preventive check-up box.
                                TempRow = tempTable.NewRow();
                                TempRow["AssesseeNo"] = lnAssNo.ToString();
                                TempRow["AY"] = TPITRMod1.strAY.ToString();
                                TempRow["Desc80D"] = "SelfFamilyPHC";
                                // Once added, this group contributes three rows to the table.
                                TempRow["PremiumAmt"] = Val(My.MyProject.Forms.frmITR3_24.txtPrevHlthChckUpSlfFam.Text);
                                tempTable.Rows.Add(TempRow);
                            }

                            // Deduction for Self & Family for Senior Citizen
                            if (Val(My.MyProject.Forms.frmITR3_24.txtSelfAndFamilySeniorCitizen.Text) != 0d)
                            {
                                // The senior-citizen self/family group is gated by its own total
                                // box, independently of the non-senior group, so both groups can
                                // be saved together.
                                TempRow = tempTable.NewRow();
                                TempRow["AssesseeNo"] = lnAssNo.ToString();
                                TempRow["AY"] = TPITRMod1.strAY.ToString();
                                // SelfFamilySen is the group's total row, and three detail rows
                                // follow it.
                                TempRow["Desc80D"] = "SelfFamilySen";
                                // The stored total is the same Val result that gated the group.
                                TempRow["PremiumAmt"] = Val(My.MyProject.Forms.frmITR3_24.txtSelfAndFamilySeniorCitizen.Text);
                                tempTable.Rows.Add(TempRow);
                                // The senior groups carry one more detail row than the non-senior
                                // ones: ME, besides HI and PHC.
                                TempRow = tempTable.NewRow();
                                TempRow["AssesseeNo"] = lnAssNo.ToString();
                                TempRow["AY"] = TPITRMod1.strAY.ToString();
                                TempRow["Desc80D"] = "SelfFamilySenHI";
                                // The HI detail for senior self/family reads the SrCtzn premium
                                // box.
                                TempRow["PremiumAmt"] = Val(My.MyProject.Forms.frmITR3_24.txtHlthInsPremSlfFamSrCtzn.Text);
                                tempTable.Rows.Add(TempRow);
                                TempRow = tempTable.NewRow();
                                TempRow["AssesseeNo"] = lnAssNo.ToString();
                                TempRow["AY"] = TPITRMod1.strAY.ToString();
                                TempRow["Desc80D"] = "SelfFamilySenPHC";
                                TempRow["PremiumAmt"] = Val(My.MyProject.Forms.frmITR3_24.txtPrevHlthChckUpSlfFamSrCtzn.Text);
                                tempTable.Rows.Add(TempRow);
                                // The fourth row of this group reads the senior medical-expense
                                // box under the key SelfFamilySenME.
                                TempRow = tempTable.NewRow();
                                TempRow["AssesseeNo"] = lnAssNo.ToString();
                                TempRow["AY"] = TPITRMod1.strAY.ToString();
                                TempRow["Desc80D"] = "SelfFamilySenME";
                                // As with the other details, a blank box is written as 0.
                                TempRow["PremiumAmt"] = Val(My.MyProject.Forms.frmITR3_24.txtMedicalExpSlfFamSrCtzn.Text);
                                tempTable.Rows.Add(TempRow);
                            }

                            // Deduction for Parents
                            if (Val(My.MyProject.Forms.frmITR3_24.txtParents.Text) != 0d)
                            {
                                // The parents group is gated by the parents total box and written
                                // under the key prefix Perent, which is used exactly as the
                                // readers of this table must look for it.
                                TempRow = tempTable.NewRow();
                                TempRow["AssesseeNo"] = lnAssNo.ToString();
                                TempRow["AY"] = TPITRMod1.strAY.ToString();
                                // The total row's key is Perent, and its detail rows use PerentHI
                                // and PerentPHC.
                                TempRow["Desc80D"] = "Perent";
                                // The parents total is stored as parsed by Val.
                                TempRow["PremiumAmt"] = Val(My.MyProject.Forms.frmITR3_24.txtParents.Text);
                                tempTable.Rows.Add(TempRow);
                                // The HI detail follows the total row.
                                TempRow = tempTable.NewRow();
                                TempRow["AssesseeNo"] = lnAssNo.ToString();
                                TempRow["AY"] = TPITRMod1.strAY.ToString();
                                TempRow["Desc80D"] = "PerentHI";
                                TempRow["PremiumAmt"] = Val(My.MyProject.Forms.frmITR3_24.txtHlthInsPremParents.Text);
                                tempTable.Rows.Add(TempRow);
                                // The PHC detail completes the three-row parents group.
                                TempRow = tempTable.NewRow();
                                TempRow["AssesseeNo"] = lnAssNo.ToString();
                                TempRow["AY"] = TPITRMod1.strAY.ToString();
                                TempRow["Desc80D"] = "PerentPHC";
                                TempRow["PremiumAmt"] = Val(My.MyProject.Forms.frmITR3_24.txtPrevHlthChckUpParents.Text);
                                tempTable.Rows.Add(TempRow);
                            }

                            // Deduction for Parents for Senior Citizen
                            if (Val(My.MyProject.Forms.frmITR3_24.txtParentsSeniorCitizen.Text) != 0d)
                            {
                                // The senior parents group adds four rows under PerentSen keys
                                // when its total box is non-zero.
                                TempRow = tempTable.NewRow();
                                TempRow["AssesseeNo"] = lnAssNo.ToString();
                                TempRow["AY"] = TPITRMod1.strAY.ToString();
                                // PerentSen holds the group total.
                                TempRow["Desc80D"] = "PerentSen";
                                // Its amount is the gating value.
                                TempRow["PremiumAmt"] = Val(My.MyProject.Forms.frmITR3_24.txtParentsSeniorCitizen.Text);
                                tempTable.Rows.Add(TempRow);
                                TempRow = tempTable.NewRow();
                                TempRow["AssesseeNo"] = lnAssNo.ToString();
                                TempRow["AY"] = TPITRMod1.strAY.ToString();
                                TempRow["Desc80D"] = "PerentSenHI";
                                TempRow["PremiumAmt"] = Val(My.MyProject.Forms.frmITR3_24.txtHlthInsPremParentsSrCtzn.Text);
                                tempTable.Rows.Add(TempRow);
                                TempRow = tempTable.NewRow();
                                TempRow["AssesseeNo"] = lnAssNo.ToString();
                                TempRow["AY"] = TPITRMod1.strAY.ToString();
                                TempRow["Desc80D"] = "PerentSenPHC";
                                TempRow["PremiumAmt"] = Val(My.MyProject.Forms.frmITR3_24.txtPrevHlthChckUpParentsSrCtzn.Text);
                                tempTable.Rows.Add(TempRow);
                                // Like the senior self/family group, senior parents adds an ME row
                                // as its fourth record.
                                TempRow = tempTable.NewRow();
                                TempRow["AssesseeNo"] = lnAssNo.ToString();
                                TempRow["AY"] = TPITRMod1.strAY.ToString();
                                TempRow["Desc80D"] = "PerentSenME";
                                // The medical-expense box for senior parents is stored as parsed.
                                TempRow["PremiumAmt"] = Val(My.MyProject.Forms.frmITR3_24.txtMedicalExpParentsSrCtzn.Text);
                                tempTable.Rows.Add(TempRow);
                            }

                            // strsql still holds the Deduction80D select text at this point, which
                            // is what Connect.UpdateDataSet receives together with the table. It
                            // must be called before strsql is reassigned. At least the two flag
                            // rows are always pending here.
                            Connect.UpdateDataSet(TPITRMod1.strsql, tempTable);
                            // Ends ITR3, which has now written Deduction, Investment80CCE and
                            // Deduction80D rows.
                            break;
                        }

                    // ITR2 has no deduction sheet; each code has its own Amt and Allowable text
                    // boxes, and rows are built in a DataTable instead of with one insert per row.
                    case "2":
                        {
                            // Save VIA Deduction
                            TPITRMod1.strsql = "Select * from Deduction where AssesseeNo='" + lnAssNo + "'" + "  and AY='" + TPITRMod1.strAY + "'";
                            // After the delete at method entry this select returns an empty table
                            // shaped like Deduction, so every row added below is new.
                            tempTable = Connect.GetTable(TPITRMod1.strsql);
                            // Each code block is written only when its Amt box parses above zero,
                            // so a negative or blank entry leaves that code out. This is stricter
                            // than the non-zero test used for the sheets.
                            if (Val(My.MyProject.Forms.frmITR2_24.txt80CAmt.Text) > 0d)
                            {
                                // The 80C row groups three boxes together, so unlike the sheet
                                // cases there is no running total and no cap applied in code.
                                TempRow = tempTable.NewRow();
                                TempRow["AssesseeNo"] = lnAssNo.ToString();
                                TempRow["AY"] = TPITRMod1.strAY;
                                // The code text is passed to DeductionText as a literal here
                                // because ITR2 has no code column.
                                strDeduction = DeductionText("80C");
                                TempRow["Deduction"] = strDeduction;
                                // The hyphen test protects the Split index, as in the sheet cases.
                                if (strDeduction.Contains("-"))
                                {
                                    // Only the part between the first and second hyphen is kept
                                    // for strDeduction.
                                    TempRow["strDeduction"] = strDeduction.Split('-')[1];
                                }
                                else
                                {
                                    // A description without a hyphen is stored whole in both
                                    // columns.
                                    TempRow["strDeduction"] = strDeduction;
                                }

                                // Gross is the 80C amount plus the 80CCC amount plus the 80CCD(1)
                                // allowable box, not txt80CCD1EmployeeAmt. Example: 120000 + 30000
                                // + 10000 gives 160000. The 80CCC and 80CCD(1) parts are counted
                                // only when 80C itself is above zero.
                                TempRow["DedGrossAmt"] = Val(My.MyProject.Forms.frmITR2_24.txt80CAmt.Text) + Val(My.MyProject.Forms.frmITR2_24.txt80CCCAmt.Text) + Val(My.MyProject.Forms.frmITR2_24.txt80CCD1EmployeeAllowable.Text);
                                // Deductible is the sum of the three Allowable boxes as the form
                                // shows them, with no 150000 limit applied here.
                                TempRow["DeductibleAmt"] = Val(My.MyProject.Forms.frmITR2_24.txt80CAllowable.Text) + Val(My.MyProject.Forms.frmITR2_24.txt80CCCAllowable.Text) + Val(My.MyProject.Forms.frmITR2_24.txt80CCD1EmployeeAllowable.Text);
                                // The row joins the table and waits for the single UpdateDataSet
                                // call after all codes are handled.
                                tempTable.Rows.Add(TempRow);
                            }

                            // 80CCD1B stands alone with its own Amt and Allowable pair.
                            if (Val(My.MyProject.Forms.frmITR2_24.txt80CCD1BAmt.Text) > 0d)
                            {
                                TempRow = tempTable.NewRow();
                                TempRow["AssesseeNo"] = lnAssNo.ToString();
                                TempRow["AY"] = TPITRMod1.strAY;
                                // The key passed to DeductionText is the literal 80CCD1B.
                                strDeduction = DeductionText("80CCD1B");
                                TempRow["Deduction"] = strDeduction;
                                if (strDeduction.Contains("-"))
                                {
                                    TempRow["strDeduction"] = strDeduction.Split('-')[1];
                                }
                                else
                                {
                                    TempRow["strDeduction"] = strDeduction;
                                }

                                // Gross comes from the Amt box that gated the row.
                                TempRow["DedGrossAmt"] = Val(My.MyProject.Forms.frmITR2_24.txt80CCD1BAmt.Text);
                                // Deductible comes from the matching Allowable box, which may be
                                // smaller or zero.
                                TempRow["DeductibleAmt"] = Val(My.MyProject.Forms.frmITR2_24.txt80CCD1BAllowable.Text);
                                tempTable.Rows.Add(TempRow);
                            }

                            // The 80D total row here sits in the Deduction table, separate from
                            // the detailed Deduction80D rows written later in this case.
                            if (Val(My.MyProject.Forms.frmITR2_24.txt80DAmt.Text) > 0d)
                            {
                                TempRow = tempTable.NewRow();
                                TempRow["AssesseeNo"] = lnAssNo.ToString();
                                TempRow["AY"] = TPITRMod1.strAY;
                                // DeductionText is asked for 80D.
                                strDeduction = DeductionText("80D");
                                TempRow["Deduction"] = strDeduction;
                                if (strDeduction.Contains("-"))
                                {
                                    TempRow["strDeduction"] = strDeduction.Split('-')[1];
                                }
                                else
                                {
                                    TempRow["strDeduction"] = strDeduction;
                                }

                                TempRow["DedGrossAmt"] = Val(My.MyProject.Forms.frmITR2_24.txt80DAmt.Text);
                                TempRow["DeductibleAmt"] = Val(My.MyProject.Forms.frmITR2_24.txt80DAllowable.Text);
                                tempTable.Rows.Add(TempRow);
                            }

                            // The employer contribution row is gated by txt80CCD2EmployerAmt but
                            // described with DeductionText("80CCDEmployer").
                            if (Val(My.MyProject.Forms.frmITR2_24.txt80CCD2EmployerAmt.Text) > 0d)
                            {
                                TempRow = tempTable.NewRow();
                                TempRow["AssesseeNo"] = lnAssNo.ToString();
                                TempRow["AY"] = TPITRMod1.strAY;
                                // The key passed is 80CCDEmployer, the name DeductionText receives
                                // for this code in the sheet cases as well.
                                strDeduction = DeductionText("80CCDEmployer");
                                TempRow["Deduction"] = strDeduction;
                                if (strDeduction.Contains("-"))
                                {
                                    TempRow["strDeduction"] = strDeduction.Split('-')[1];
                                }
                                else
                                {
                                    TempRow["strDeduction"] = strDeduction;
                                }

                                TempRow["DedGrossAmt"] = Val(My.MyProject.Forms.frmITR2_24.txt80CCD2EmployerAmt.Text);
                                TempRow["DeductibleAmt"] = Val(My.MyProject.Forms.frmITR2_24.txt80CCD2EmployerAllowable.Text);
                                tempTable.Rows.Add(TempRow);
                            }

                            // 80DD follows the same Amt-gated, Allowable-stored pattern.
                            if (Val(My.MyProject.Forms.frmITR2_24.txt80DDAmt.Text) > 0d)
                            {
                                TempRow = tempTable.NewRow();
                                TempRow["AssesseeNo"] = lnAssNo.ToString();
                                TempRow["AY"] = TPITRMod1.strAY;
                                strDeduction = DeductionText("80DD");
                                TempRow["Deduction"] = strDeduction;
                                if (strDeduction.Contains("-"))
                                {
                                    TempRow["strDeduction"] = strDeduction.Split('-')[1];
                                }
                                else
                                {
                                    TempRow["strDeduction"] = strDeduction;
                                }

                                TempRow["DedGrossAmt"] = Val(My.MyProject.Forms.frmITR2_24.txt80DDAmt.Text);
                                TempRow["DeductibleAmt"] = Val(My.MyProject.Forms.frmITR2_24.txt80DDAllowable.Text);
                                tempTable.Rows.Add(TempRow);
                            }

                            // 80DDB is handled the same way.
                            if (Val(My.MyProject.Forms.frmITR2_24.txt80DDBAmt.Text) > 0d)
                            {
                                TempRow = tempTable.NewRow();
                                TempRow["AssesseeNo"] = lnAssNo.ToString();
                                TempRow["AY"] = TPITRMod1.strAY;
                                strDeduction = DeductionText("80DDB");
                                TempRow["Deduction"] = strDeduction;
                                if (strDeduction.Contains("-"))
                                {
                                    TempRow["strDeduction"] = strDeduction.Split('-')[1];
                                }
                                else
                                {
                                    TempRow["strDeduction"] = strDeduction;
                                }

                                TempRow["DedGrossAmt"] = Val(My.MyProject.Forms.frmITR2_24.txt80DDBAmt.Text);
                                TempRow["DeductibleAmt"] = Val(My.MyProject.Forms.frmITR2_24.txt80DDBAllowable.Text);
                                tempTable.Rows.Add(TempRow);
                            }

                            // 80E uses its own Amt and Allowable boxes.
                            if (Val(My.MyProject.Forms.frmITR2_24.txt80EAmt.Text) > 0d)
                            {
                                TempRow = tempTable.NewRow();
                                TempRow["AssesseeNo"] = lnAssNo.ToString();
                                TempRow["AY"] = TPITRMod1.strAY;
                                strDeduction = DeductionText("80E");
                                TempRow["Deduction"] = strDeduction;
                                if (strDeduction.Contains("-"))
                                {
                                    TempRow["strDeduction"] = strDeduction.Split('-')[1];
                                }
                                else
                                {
                                    TempRow["strDeduction"] = strDeduction;
                                }

                                TempRow["DedGrossAmt"] = Val(My.MyProject.Forms.frmITR2_24.txt80EAmt.Text);
                                TempRow["DeductibleAmt"] = Val(My.MyProject.Forms.frmITR2_24.txt80EAllowable.Text);
                                tempTable.Rows.Add(TempRow);
                            }

                            // 80EE follows the same pattern.
                            if (Val(My.MyProject.Forms.frmITR2_24.txt80EEAmt.Text) > 0d)
                            {
                                TempRow = tempTable.NewRow();
                                TempRow["AssesseeNo"] = lnAssNo.ToString();
                                TempRow["AY"] = TPITRMod1.strAY;
                                strDeduction = DeductionText("80EE");
                                TempRow["Deduction"] = strDeduction;
                                if (strDeduction.Contains("-"))
                                {
                                    TempRow["strDeduction"] = strDeduction.Split('-')[1];
                                }
                                else
                                {
                                    TempRow["strDeduction"] = strDeduction;
                                }

                                TempRow["DedGrossAmt"] = Val(My.MyProject.Forms.frmITR2_24.txt80EEAmt.Text);
                                TempRow["DeductibleAmt"] = Val(My.MyProject.Forms.frmITR2_24.txt80EEAllowable.Text);
                                tempTable.Rows.Add(TempRow);
                            }

                            // 80G stores only the total Amt and Allowable; no donee detail is
                            // saved here.
                            if (Val(My.MyProject.Forms.frmITR2_24.txt80GAmt.Text) > 0d)
                            {
                                TempRow = tempTable.NewRow();
                                TempRow["AssesseeNo"] = lnAssNo.ToString();
                                TempRow["AY"] = TPITRMod1.strAY;
                                strDeduction = DeductionText("80G");
                                TempRow["Deduction"] = strDeduction;
                                if (strDeduction.Contains("-"))
                                {
                                    TempRow["strDeduction"] = strDeduction.Split('-')[1];
                                }
                                else
                                {
                                    TempRow["strDeduction"] = strDeduction;
                                }

                                TempRow["DedGrossAmt"] = Val(My.MyProject.Forms.frmITR2_24.txt80GAmt.Text);
                                TempRow["DeductibleAmt"] = Val(My.MyProject.Forms.frmITR2_24.txt80GAllowable.Text);
                                tempTable.Rows.Add(TempRow);
                            }

                            // 80GG follows the same pattern.
                            if (Val(My.MyProject.Forms.frmITR2_24.txt80GGAmt.Text) > 0d)
                            {
                                TempRow = tempTable.NewRow();
                                TempRow["AssesseeNo"] = lnAssNo.ToString();
                                TempRow["AY"] = TPITRMod1.strAY;
                                strDeduction = DeductionText("80GG");
                                TempRow["Deduction"] = strDeduction;
                                if (strDeduction.Contains("-"))
                                {
                                    TempRow["strDeduction"] = strDeduction.Split('-')[1];
                                }
                                else
                                {
                                    TempRow["strDeduction"] = strDeduction;
                                }

                                TempRow["DedGrossAmt"] = Val(My.MyProject.Forms.frmITR2_24.txt80GGAmt.Text);
                                TempRow["DeductibleAmt"] = Val(My.MyProject.Forms.frmITR2_24.txt80GGAllowable.Text);
                                tempTable.Rows.Add(TempRow);
                            }

                            // 80GGA follows the same pattern.
                            if (Val(My.MyProject.Forms.frmITR2_24.txt80GGAAmt.Text) > 0d)
                            {
                                TempRow = tempTable.NewRow();
                                TempRow["AssesseeNo"] = lnAssNo.ToString();
                                TempRow["AY"] = TPITRMod1.strAY;
                                strDeduction = DeductionText("80GGA");
                                TempRow["Deduction"] = strDeduction;
                                if (strDeduction.Contains("-"))
                                {
                                    TempRow["strDeduction"] = strDeduction.Split('-')[1];
                                }
                                else
                                {
                                    TempRow["strDeduction"] = strDeduction;
                                }

                                TempRow["DedGrossAmt"] = Val(My.MyProject.Forms.frmITR2_24.txt80GGAAmt.Text);
                                TempRow["DeductibleAmt"] = Val(My.MyProject.Forms.frmITR2_24.txt80GGAAllowable.Text);
                                tempTable.Rows.Add(TempRow);
                            }

                            // 80GGC follows the same pattern.
                            if (Val(My.MyProject.Forms.frmITR2_24.txt80GGCAmt.Text) > 0d)
                            {
                                TempRow = tempTable.NewRow();
                                TempRow["AssesseeNo"] = lnAssNo.ToString();
                                TempRow["AY"] = TPITRMod1.strAY;
                                strDeduction = DeductionText("80GGC");
                                TempRow["Deduction"] = strDeduction;
                                if (strDeduction.Contains("-"))
                                {
                                    TempRow["strDeduction"] = strDeduction.Split('-')[1];
                                }
                                else
                                {
                                    TempRow["strDeduction"] = strDeduction;
                                }

                                TempRow["DedGrossAmt"] = Val(My.MyProject.Forms.frmITR2_24.txt80GGCAmt.Text);
                                TempRow["DeductibleAmt"] = Val(My.MyProject.Forms.frmITR2_24.txt80GGCAllowable.Text);
                                tempTable.Rows.Add(TempRow);
                            }

                            // 80QQB follows the same pattern.
                            if (Val(My.MyProject.Forms.frmITR2_24.txt80QQBAmt.Text) > 0d)
                            {
                                TempRow = tempTable.NewRow();
                                TempRow["AssesseeNo"] = lnAssNo.ToString();
                                TempRow["AY"] = TPITRMod1.strAY;
                                strDeduction = DeductionText("80QQB");
                                TempRow["Deduction"] = strDeduction;
                                if (strDeduction.Contains("-"))
                                {
                                    TempRow["strDeduction"] = strDeduction.Split('-')[1];
                                }
                                else
                                {
                                    TempRow["strDeduction"] = strDeduction;
                                }

                                TempRow["DedGrossAmt"] = Val(My.MyProject.Forms.frmITR2_24.txt80QQBAmt.Text);
                                TempRow["DeductibleAmt"] = Val(My.MyProject.Forms.frmITR2_24.txt80QQBAllowable.Text);
                                tempTable.Rows.Add(TempRow);
                            }

                            // 80RRB follows the same pattern.
                            if (Val(My.MyProject.Forms.frmITR2_24.txt80RRBAmt.Text) > 0d)
                            {
                                TempRow = tempTable.NewRow();
                                TempRow["AssesseeNo"] = lnAssNo.ToString();
                                TempRow["AY"] = TPITRMod1.strAY;
                                strDeduction = DeductionText("80RRB");
                                TempRow["Deduction"] = strDeduction;
                                if (strDeduction.Contains("-"))
                                {
                                    TempRow["strDeduction"] = strDeduction.Split('-')[1];
                                }
                                else
                                {
                                    TempRow["strDeduction"] = strDeduction;
                                }

                                TempRow["DedGrossAmt"] = Val(My.MyProject.Forms.frmITR2_24.txt80RRBAmt.Text);
                                TempRow["DeductibleAmt"] = Val(My.MyProject.Forms.frmITR2_24.txt80RRBAllowable.Text);
                                tempTable.Rows.Add(TempRow);
                            }

                            // 80TTA follows the same pattern.
                            if (Val(My.MyProject.Forms.frmITR2_24.txt80TTAAmt.Text) > 0d)
                            {
                                TempRow = tempTable.NewRow();
                                TempRow["AssesseeNo"] = lnAssNo.ToString();
                                TempRow["AY"] = TPITRMod1.strAY;
                                strDeduction = DeductionText("80TTA");
                                TempRow["Deduction"] = strDeduction;
                                if (strDeduction.Contains("-"))
                                {
                                    TempRow["strDeduction"] = strDeduction.Split('-')[1];
                                }
                                else
                                {
                                    TempRow["strDeduction"] = strDeduction;
                                }

                                TempRow["DedGrossAmt"] = Val(My.MyProject.Forms.frmITR2_24.txt80TTAAmt.Text);
                                TempRow["DeductibleAmt"] = Val(My.MyProject.Forms.frmITR2_24.txt80TTAAllowable.Text);
                                tempTable.Rows.Add(TempRow);
                            }

                            // 80U is the last code block; after it the table holds one row for
                            // each code whose Amt box was above zero.
                            if (Val(My.MyProject.Forms.frmITR2_24.txt80UAmt.Text) > 0d)
                            {
                                TempRow = tempTable.NewRow();
                                TempRow["AssesseeNo"] = lnAssNo.ToString();
                                TempRow["AY"] = TPITRMod1.strAY;
                                strDeduction = DeductionText("80U");
                                TempRow["Deduction"] = strDeduction;
                                if (strDeduction.Contains("-"))
                                {
                                    TempRow["strDeduction"] = strDeduction.Split('-')[1];
                                }
                                else
                                {
                                    TempRow["strDeduction"] = strDeduction;
                                }

                                TempRow["DedGrossAmt"] = Val(My.MyProject.Forms.frmITR2_24.txt80UAmt.Text);
                                TempRow["DeductibleAmt"] = Val(My.MyProject.Forms.frmITR2_24.txt80UAllowable.Text);
                                tempTable.Rows.Add(TempRow);
                            }

                            // strsql still holds the Deduction select text here. It has to be
                            // handed over before the Investment80CCE inserts below overwrite
                            // strsql.
                            Connect.UpdateDataSet(TPITRMod1.strsql, tempTable);

                            // Save Investment80CCE
                            if (Val(My.MyProject.Forms.frmITR2_24.txt80CAmt.Text) > 0d)
                            {
                                // The Investment80CCE rows use literal descriptions rather than
                                // DeductionText. Each one depends only on its own Amt box being
                                // above zero.
                                TPITRMod1.strsql = "Insert into Investment80CCE (AssesseeNo,AY,InvestmentDesc,InvestmentAmt) values(@AssesseeNo,@AY,@InvestmentDesc,@InvestmentAmt)";
                                // These inserts use the shared SqlClient connection directly,
                                // while the Deduction rows above went through Connect.
                                if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
                                    TPITRMod1.cnTPIT.Open();
                                var cmd = new System.Data.SqlClient.SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                                cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
                                cmd.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                                // The 80C investment row gets the same fixed text that the sheet
                                // cases use.
                                cmd.Parameters.AddWithValue("InvestmentDesc", "Life Insurance Premia");
                                // The stored investment amount is the raw Amt box, not the
                                // Allowable figure used in the Deduction row.
                                cmd.Parameters.AddWithValue("InvestmentAmt", Val(My.MyProject.Forms.frmITR2_24.txt80CAmt.Text));
                                cmd.ExecuteNonQuery();
                            }

                            // This 80CCC row is written even when 80C is zero, even though the
                            // combined 80C Deduction row is then absent.
                            if (Val(My.MyProject.Forms.frmITR2_24.txt80CCCAmt.Text) > 0d)
                            {
                                TPITRMod1.strsql = "Insert into Investment80CCE (AssesseeNo,AY,InvestmentDesc,InvestmentAmt) values(@AssesseeNo,@AY,@InvestmentDesc,@InvestmentAmt)";
                                if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
                                    TPITRMod1.cnTPIT.Open();
                                var cmd = new System.Data.SqlClient.SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                                cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
                                cmd.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                                // 80CCC gets a literal description here rather than the
                                // DeductionText wording the sheet cases use.
                                cmd.Parameters.AddWithValue("InvestmentDesc", "Contribution to Pension Funds u/s 80CCC");
                                cmd.Parameters.AddWithValue("InvestmentAmt", Val(My.MyProject.Forms.frmITR2_24.txt80CCCAmt.Text));
                                cmd.ExecuteNonQuery();
                            }

                            // This row is gated on txt80CCD1EmployeeAmt and stores that box, while
                            // the 80C gross above added the allowable box instead.
                            if (Val(My.MyProject.Forms.frmITR2_24.txt80CCD1EmployeeAmt.Text) > 0d)
                            {
                                TPITRMod1.strsql = "Insert into Investment80CCE (AssesseeNo,AY,InvestmentDesc,InvestmentAmt) values(@AssesseeNo,@AY,@InvestmentDesc,@InvestmentAmt)";
                                if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
                                    TPITRMod1.cnTPIT.Open();
                                var cmd = new System.Data.SqlClient.SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                                cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
                                cmd.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                                // The 80CCD(1) row also uses a literal description string.
                                cmd.Parameters.AddWithValue("InvestmentDesc", "Employees Contribution to New Pension Scheme u/s 80CCD(1)");
                                // The stored figure is the employee Amt box.
                                cmd.Parameters.AddWithValue("InvestmentAmt", Val(My.MyProject.Forms.frmITR2_24.txt80CCD1EmployeeAmt.Text));
                                cmd.ExecuteNonQuery();
                            }

                            // Save Deduction 80D
                            TPITRMod1.strsql = "Delete from Deduction80D where AssesseeNo='" + lnAssNo + "'" + "  and AY='" + TPITRMod1.strAY + "'";
                            // The ITR2 Deduction80D rebuild mirrors ITR3's, reading the same field
                            // names from frmITR2_24.
                            Connect.RunSql(TPITRMod1.strsql);
                            // As in ITR3, the select after the delete yields an empty, correctly
                            // shaped table.
                            TPITRMod1.strsql = "Select * from Deduction80D where AssesseeNo='" + lnAssNo + "'" + "  and AY='" + TPITRMod1.strAY + "'";
                            // tempTable now refers to the Deduction80D table; the Deduction table
                            // was already handed off above.
                            tempTable = Connect.GetTable(TPITRMod1.strsql);
                            // Senior Citizen Flag
                            TempRow = tempTable.NewRow();
                            // The assessee number is stored as text, consistent with the other
                            // tables.
                            TempRow["AssesseeNo"] = lnAssNo.ToString();
                            TempRow["AY"] = TPITRMod1.strAY.ToString();
                            TempRow["Desc80D"] = "SeniorCitizenFlag";
                            // Both flag rows are written on every ITR2 save, even if the combo
                            // boxes are blank.
                            TempRow["PremiumDesc"] = My.MyProject.Forms.frmITR2_24.cboSeniorCitizenFlag.Text;
                            tempTable.Rows.Add(TempRow);
                            TempRow = tempTable.NewRow();
                            TempRow["AssesseeNo"] = lnAssNo.ToString();
                            TempRow["AY"] = TPITRMod1.strAY.ToString();
                            TempRow["Desc80D"] = "ParentsSeniorCitizenFlag";
                            // The parents' flag comes from frmITR2_24's combo box.
                            TempRow["PremiumDesc"] = My.MyProject.Forms.frmITR2_24.cboParentsSeniorCitizenFlag.Text;
                            tempTable.Rows.Add(TempRow);

                            // Deduction for Self & Family
                            if (Val(My.MyProject.Forms.frmITR2_24.txtSelfAndFamily.Text) != 0d)
                            {
                                // The non-senior self/family group adds three rows when its total
                                // is non-zero.
                                TempRow = tempTable.NewRow();
                                TempRow["AssesseeNo"] = lnAssNo.ToString();
                                TempRow["AY"] = TPITRMod1.strAY.ToString();
                                TempRow["Desc80D"] = "SelfAndFamily";
                                // The total row's amount is the gating value.
                                TempRow["PremiumAmt"] = Val(My.MyProject.Forms.frmITR2_24.txtSelfAndFamily.Text);
                                tempTable.Rows.Add(TempRow);
                                TempRow = tempTable.NewRow();
                                TempRow["AssesseeNo"] = lnAssNo.ToString();
                                TempRow["AY"] = TPITRMod1.strAY.ToString();
                                TempRow["Desc80D"] = "SelfFamilyHI";
                                TempRow["PremiumAmt"] = Val(My.MyProject.Forms.frmITR2_24.txtHealthInsPremSlfFam.Text);
                                tempTable.Rows.Add(TempRow);
                                TempRow = tempTable.NewRow();
                                TempRow["AssesseeNo"] = lnAssNo.ToString();
                                TempRow["AY"] = TPITRMod1.strAY.ToString();
                                TempRow["Desc80D"] = "SelfFamilyPHC";
                                TempRow["PremiumAmt"] = Val(My.MyProject.Forms.frmITR2_24.txtPrevHlthChckUpSlfFam.Text);
                                tempTable.Rows.Add(TempRow);
                            }

                            // Deduction for Self & Family for Senior Citizen
                            if (Val(My.MyProject.Forms.frmITR2_24.txtSelfAndFamilySeniorCitizen.Text) != 0d)
                            {
                                // The senior self/family group adds four rows, including ME.
                                TempRow = tempTable.NewRow();
                                TempRow["AssesseeNo"] = lnAssNo.ToString();
                                TempRow["AY"] = TPITRMod1.strAY.ToString();
                                TempRow["Desc80D"] = "SelfFamilySen";
                                TempRow["PremiumAmt"] = Val(My.MyProject.Forms.frmITR2_24.txtSelfAndFamilySeniorCitizen.Text);
                                tempTable.Rows.Add(TempRow);
                                TempRow = tempTable.NewRow();
                                TempRow["AssesseeNo"] = lnAssNo.ToString();
                                TempRow["AY"] = TPITRMod1.strAY.ToString();
                                TempRow["Desc80D"] = "SelfFamilySenHI";
                                TempRow["PremiumAmt"] = Val(My.MyProject.Forms.frmITR2_24.txtHlthInsPremSlfFamSrCtzn.Text);
                                tempTable.Rows.Add(TempRow);
                                TempRow = tempTable.NewRow();
                                TempRow["AssesseeNo"] = lnAssNo.ToString();
                                TempRow["AY"] = TPITRMod1.strAY.ToString();
                                TempRow["Desc80D"] = "SelfFamilySenPHC";
                                TempRow["PremiumAmt"] = Val(My.MyProject.Forms.frmITR2_24.txtPrevHlthChckUpSlfFamSrCtzn.Text);
                                tempTable.Rows.Add(TempRow);
                                TempRow = tempTable.NewRow();
                                TempRow["AssesseeNo"] = lnAssNo.ToString();
                                TempRow["AY"] = TPITRMod1.strAY.ToString();
                                TempRow["Desc80D"] = "SelfFamilySenME";
                                TempRow["PremiumAmt"] = Val(My.MyProject.Forms.frmITR2_24.txtMedicalExpSlfFamSrCtzn.Text);
                                tempTable.Rows.Add(TempRow);
                            }

                            // Deduction for Parents
                            if (Val(My.MyProject.Forms.frmITR2_24.txtParents.Text) != 0d)
                            {
                                // The parents group uses the Perent key prefix, matching ITR3.
                                TempRow = tempTable.NewRow();
                                TempRow["AssesseeNo"] = lnAssNo.ToString();
                                TempRow["AY"] = TPITRMod1.strAY.ToString();
                                TempRow["Desc80D"] = "Perent";
                                TempRow["PremiumAmt"] = Val(My.MyProject.Forms.frmITR2_24.txtParents.Text);
                                tempTable.Rows.Add(TempRow);
                                TempRow = tempTable.NewRow();
                                TempRow["AssesseeNo"] = lnAssNo.ToString();
                                TempRow["AY"] = TPITRMod1.strAY.ToString();
                                TempRow["Desc80D"] = "PerentHI";
                                TempRow["PremiumAmt"] = Val(My.MyProject.Forms.frmITR2_24.txtHlthInsPremParents.Text);
                                tempTable.Rows.Add(TempRow);
                                TempRow = tempTable.NewRow();
                                TempRow["AssesseeNo"] = lnAssNo.ToString();
                                TempRow["AY"] = TPITRMod1.strAY.ToString();
                                TempRow["Desc80D"] = "PerentPHC";
                                TempRow["PremiumAmt"] = Val(My.MyProject.Forms.frmITR2_24.txtPrevHlthChckUpParents.Text);
                                tempTable.Rows.Add(TempRow);
                            }

                            // Deduction for Parents for Senior Citizen
                            if (Val(My.MyProject.Forms.frmITR2_24.txtParentsSeniorCitizen.Text) != 0d)
                            {
                                // The senior parents group adds four rows.
                                TempRow = tempTable.NewRow();
                                TempRow["AssesseeNo"] = lnAssNo.ToString();
                                TempRow["AY"] = TPITRMod1.strAY.ToString();
                                TempRow["Desc80D"] = "PerentSen";
                                TempRow["PremiumAmt"] = Val(My.MyProject.Forms.frmITR2_24.txtParentsSeniorCitizen.Text);
                                tempTable.Rows.Add(TempRow);
                                TempRow = tempTable.NewRow();
                                TempRow["AssesseeNo"] = lnAssNo.ToString();
                                TempRow["AY"] = TPITRMod1.strAY.ToString();
                                TempRow["Desc80D"] = "PerentSenHI";
                                TempRow["PremiumAmt"] = Val(My.MyProject.Forms.frmITR2_24.txtHlthInsPremParentsSrCtzn.Text);
                                tempTable.Rows.Add(TempRow);
                                TempRow = tempTable.NewRow();
                                TempRow["AssesseeNo"] = lnAssNo.ToString();
                                TempRow["AY"] = TPITRMod1.strAY.ToString();
                                TempRow["Desc80D"] = "PerentSenPHC";
                                TempRow["PremiumAmt"] = Val(My.MyProject.Forms.frmITR2_24.txtPrevHlthChckUpParentsSrCtzn.Text);
                                tempTable.Rows.Add(TempRow);
                                TempRow = tempTable.NewRow();
                                TempRow["AssesseeNo"] = lnAssNo.ToString();
                                TempRow["AY"] = TPITRMod1.strAY.ToString();
                                TempRow["Desc80D"] = "PerentSenME";
                                TempRow["PremiumAmt"] = Val(My.MyProject.Forms.frmITR2_24.txtMedicalExpParentsSrCtzn.Text);
                                tempTable.Rows.Add(TempRow);
                            }

                            // strsql holds the Deduction80D select text at this call, so the
                            // pending rows are sent with the matching query.
                            Connect.UpdateDataSet(TPITRMod1.strsql, tempTable);
                            // Ends ITR2; all three tables have now been rewritten for this
                            // assessee.
                            break;
                        }
                }
            }
            else
            {
                // The MySQL branch repeats the four cases. Only the command type and the
                // cnTPITMysql connection change, while the Connect calls stay the same.
                switch (ITRName ?? "")
                {
                    // ITR1 on MySQL walks the same frmITR1_24 sheet with the same column meanings.
                    case "1":
                        {
                            // An empty sheet gives a bound of -1, so nothing is written after the
                            // deletes.
                            for (int i = 0, loopTo3 = My.MyProject.Forms.frmITR1_24.sprDeduction_Sheet1.NonEmptyRowCount - 1; i <= loopTo3; i++)
                            {
                                // The non-zero test on column 1 decides whether the row is saved
                                // at all.
                                if (Val(My.MyProject.Forms.frmITR1_24.sprDeduction_Sheet1.Cells[i, 1].Value) != 0d)
                                {
                                    // A null code text becomes empty and goes to the default
                                    // insert.
                                    switch (My.MyProject.Forms.frmITR1_24.sprDeduction_Sheet1.Cells[i, 0].Text ?? "")
                                    {
                                        case "80CCC":
                                        case "80CCDEmployeeOrSE":
                                        // The 80C family shares the running DeductibleAmt total,
                                        // as in the SqlClient branch.
                                        case "80C":
                                            {
                                                TPITRMod1.strsql = "Insert into Investment80CCE (AssesseeNo,AY,InvestmentDesc,InvestmentAmt) values(@AssesseeNo,@AY,@InvestmentDesc,@InvestmentAmt)";
                                                // The MySQL connection is opened on demand and left
                                                // open afterwards.
                                                if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                                                    TPITRMod1.cnTPITMysql.Open();
                                                // MySqlCommand takes the same statement text with
                                                // @-named placeholders.
                                                var cmd = new MySql.Data.MySqlClient.MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                                                cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
                                                cmd.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                                                // Only the exact code 80C uses the fixed investment
                                                // description.
                                                if (My.MyProject.Forms.frmITR1_24.sprDeduction_Sheet1.Cells[i, 0].Text == "80C")
                                                {
                                                    // This literal matches the one used in every other
                                                    // 80C investment insert in this method.
                                                    strDeduction = "Life Insurance Premia";
                                                }
                                                else
                                                {
                                                    strDeduction = DeductionText((My.MyProject.Forms.frmITR1_24.sprDeduction_Sheet1.Cells[i, 0].Text).ToString());
                                                }

                                                // The description is bound as a parameter, so its
                                                // text is not pasted into the SQL.
                                                cmd.Parameters.AddWithValue("InvestmentDesc", strDeduction);
                                                cmd.Parameters.AddWithValue("InvestmentAmt", Val(My.MyProject.Forms.frmITR1_24.sprDeduction_Sheet1.Cells[i, 1].Value));
                                                cmd.ExecuteNonQuery();
                                                // Example: 80CCC 10000 followed by 80C 145000 brings
                                                // the total to 155000.
                                                DeductibleAmt = DeductibleAmt + Val(My.MyProject.Forms.frmITR1_24.sprDeduction_Sheet1.Cells[i, 1].Value);
                                                // For that example the Deduction row gets gross
                                                // 155000 and capped deductible 150000.
                                                if (My.MyProject.Forms.frmITR1_24.sprDeduction_Sheet1.Cells[i, 0].Text == "80C")
                                                {
                                                    TPITRMod1.strsql = "Insert into Deduction (AssesseeNo,AY,Deduction,strDeduction,DedGrossAmt,DeductibleAmt) values(@AssesseeNo,@AY,@Deduction,@strDeduction,@DedGrossAmt,@DeductibleAmt)";
                                                    if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                                                        TPITRMod1.cnTPITMysql.Open();
                                                    // A new MySqlCommand replaces the executed
                                                    // investment command.
                                                    cmd = new MySql.Data.MySqlClient.MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                                                    cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
                                                    cmd.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                                                    // The Deduction description for 80C comes from
                                                    // DeductionText.
                                                    strDeduction = DeductionText((My.MyProject.Forms.frmITR1_24.sprDeduction_Sheet1.Cells[i, 0].Text).ToString());
                                                    cmd.Parameters.AddWithValue("Deduction", strDeduction);
                                                    if (strDeduction.Contains("-"))
                                                    {
                                                        cmd.Parameters.AddWithValue("strDeduction", strDeduction.Split('-')[1]);
                                                    }
                                                    else
                                                    {
                                                        cmd.Parameters.AddWithValue("strDeduction", strDeduction);
                                                    }

                                                    // Gross is the running total.
                                                    cmd.Parameters.AddWithValue("DedGrossAmt", DeductibleAmt);
                                                    // The IIf cap keeps the stored deductible at or
                                                    // below 150000.
                                                    cmd.Parameters.AddWithValue("DeductibleAmt", IIf(DeductibleAmt > 150000d, 150000, DeductibleAmt));
                                                    cmd.ExecuteNonQuery();
                                                }

                                                break;
                                            }

                                        // Other codes write one Deduction row from columns 1 to 3.
                                        default:
                                            {
                                                // The generic insert includes DedOtherInfo.
                                                TPITRMod1.strsql = "Insert into Deduction (AssesseeNo,AY,Deduction,strDeduction,DedGrossAmt,DeductibleAmt,DedOtherInfo) values(@AssesseeNo,@AY,@Deduction,@strDeduction,@DedGrossAmt,@DeductibleAmt,@DedOtherInfo)";
                                                if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                                                    TPITRMod1.cnTPITMysql.Open();
                                                // Each generic row gets its own MySqlCommand.
                                                var cmd = new MySql.Data.MySqlClient.MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                                                cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
                                                cmd.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                                                strDeduction = DeductionText((My.MyProject.Forms.frmITR1_24.sprDeduction_Sheet1.Cells[i, 0].Text).ToString());
                                                cmd.Parameters.AddWithValue("Deduction", strDeduction);
                                                if (strDeduction.Contains("-"))
                                                {
                                                    cmd.Parameters.AddWithValue("strDeduction", strDeduction.Split('-')[1]);
                                                }
                                                else
                                                {
                                                    cmd.Parameters.AddWithValue("strDeduction", strDeduction);
                                                }

                                                // Gross from column 1, which is known to be non-zero
                                                // here.
                                                cmd.Parameters.AddWithValue("DedGrossAmt", Val(My.MyProject.Forms.frmITR1_24.sprDeduction_Sheet1.Cells[i, 1].Value));
                                                cmd.Parameters.AddWithValue("DeductibleAmt", Val(My.MyProject.Forms.frmITR1_24.sprDeduction_Sheet1.Cells[i, 2].Value));
                                                // Column 3 text is stored as displayed.
                                                cmd.Parameters.AddWithValue("DedOtherInfo", My.MyProject.Forms.frmITR1_24.sprDeduction_Sheet1.Cells[i, 3].Text);
                                                cmd.ExecuteNonQuery();
                                                break;
                                            }
                                    }
                                }
                            }

                            break;
                        }

                    // ITR4 on MySQL mirrors the ITR1 case, reading frmITR4_24.
                    case "4":
                        {
                            // The row range is 0 through NonEmptyRowCount - 1 of the ITR4 sheet.
                            for (int i = 0, loopTo4 = My.MyProject.Forms.frmITR4_24.sprDeduction_Sheet1.NonEmptyRowCount - 1; i <= loopTo4; i++)
                            {
                                if (Val(My.MyProject.Forms.frmITR4_24.sprDeduction_Sheet1.Cells[i, 1].Value) != 0d)
                                {
                                    switch (My.MyProject.Forms.frmITR4_24.sprDeduction_Sheet1.Cells[i, 0].Text ?? "")
                                    {
                                        case "80CCC":
                                        case "80CCDEmployeeOrSE":
                                        case "80C":
                                            {
                                                TPITRMod1.strsql = "Insert into Investment80CCE (AssesseeNo,AY,InvestmentDesc,InvestmentAmt) values(@AssesseeNo,@AY,@InvestmentDesc,@InvestmentAmt)";
                                                if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                                                    TPITRMod1.cnTPITMysql.Open();
                                                // One MySqlCommand per investment row on the shared
                                                // MySQL connection.
                                                var cmd = new MySql.Data.MySqlClient.MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                                                cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
                                                cmd.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                                                if (My.MyProject.Forms.frmITR4_24.sprDeduction_Sheet1.Cells[i, 0].Text == "80C")
                                                {
                                                    strDeduction = "Life Insurance Premia";
                                                }
                                                else
                                                {
                                                    strDeduction = DeductionText((My.MyProject.Forms.frmITR4_24.sprDeduction_Sheet1.Cells[i, 0].Text).ToString());
                                                }

                                                cmd.Parameters.AddWithValue("InvestmentDesc", strDeduction);
                                                cmd.Parameters.AddWithValue("InvestmentAmt", Val(My.MyProject.Forms.frmITR4_24.sprDeduction_Sheet1.Cells[i, 1].Value));
                                                cmd.ExecuteNonQuery();
                                                // The total accumulates in sheet order across the
                                                // whole ITR4 loop.
                                                DeductibleAmt = DeductibleAmt + Val(My.MyProject.Forms.frmITR4_24.sprDeduction_Sheet1.Cells[i, 1].Value);
                                                // The combined Deduction row is written only at an
                                                // 80C row.
                                                if (My.MyProject.Forms.frmITR4_24.sprDeduction_Sheet1.Cells[i, 0].Text == "80C")
                                                {
                                                    TPITRMod1.strsql = "Insert into Deduction (AssesseeNo,AY,Deduction,strDeduction,DedGrossAmt,DeductibleAmt) values(@AssesseeNo,@AY,@Deduction,@strDeduction,@DedGrossAmt,@DeductibleAmt)";
                                                    if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                                                        TPITRMod1.cnTPITMysql.Open();
                                                    cmd = new MySql.Data.MySqlClient.MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                                                    cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
                                                    cmd.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                                                    strDeduction = DeductionText((My.MyProject.Forms.frmITR4_24.sprDeduction_Sheet1.Cells[i, 0].Text).ToString());
                                                    cmd.Parameters.AddWithValue("Deduction", strDeduction);
                                                    if (strDeduction.Contains("-"))
                                                    {
                                                        cmd.Parameters.AddWithValue("strDeduction", strDeduction.Split('-')[1]);
                                                    }
                                                    else
                                                    {
                                                        cmd.Parameters.AddWithValue("strDeduction", strDeduction);
                                                    }

                                                    // Gross is the accumulated figure.
                                                    cmd.Parameters.AddWithValue("DedGrossAmt", DeductibleAmt);
                                                    // Deductible is capped at 150000.
                                                    cmd.Parameters.AddWithValue("DeductibleAmt", IIf(DeductibleAmt > 150000d, 150000, DeductibleAmt));
                                                    cmd.ExecuteNonQuery();
                                                }

                                                break;
                                            }

                                        // Unlisted codes get the plain per-row insert.
                                        default:
                                            {
                                                TPITRMod1.strsql = "Insert into Deduction (AssesseeNo,AY,Deduction,strDeduction,DedGrossAmt,DeductibleAmt,DedOtherInfo) values(@AssesseeNo,@AY,@Deduction,@strDeduction,@DedGrossAmt,@DeductibleAmt,@DedOtherInfo)";
                                                if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                                                    TPITRMod1.cnTPITMysql.Open();
                                                var cmd = new MySql.Data.MySqlClient.MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                                                cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
                                                cmd.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                                                strDeduction = DeductionText((My.MyProject.Forms.frmITR4_24.sprDeduction_Sheet1.Cells[i, 0].Text).ToString());
                                                cmd.Parameters.AddWithValue("Deduction", strDeduction);
                                                if (strDeduction.Contains("-"))
                                                {
                                                    cmd.Parameters.AddWithValue("strDeduction", strDeduction.Split('-')[1]);
                                                }
                                                else
                                                {
                                                    cmd.Parameters.AddWithValue("strDeduction", strDeduction);
                                                }

                                                cmd.Parameters.AddWithValue("DedGrossAmt", Val(My.MyProject.Forms.frmITR4_24.sprDeduction_Sheet1.Cells[i, 1].Value));
                                                cmd.Parameters.AddWithValue("DeductibleAmt", Val(My.MyProject.Forms.frmITR4_24.sprDeduction_Sheet1.Cells[i, 2].Value));
                                                cmd.Parameters.AddWithValue("DedOtherInfo", My.MyProject.Forms.frmITR4_24.sprDeduction_Sheet1.Cells[i, 3].Text);
                                                cmd.ExecuteNonQuery();
                                                break;
                                            }
                                    }
                                }
                            }

                            break;
                        }

                    // ITR3 on MySQL runs the sheet loop and then the Deduction80D rebuild, as in
                    // the SqlClient branch.
                    case "3":
                        {
                            // The loop covers indices 0 through NonEmptyRowCount - 1 of the ITR3
                            // sheet.
                            for (int i = 0, loopTo5 = My.MyProject.Forms.frmITR3_24.sprDeduction_Sheet1.NonEmptyRowCount - 1; i <= loopTo5; i++)
                            {
                                if (Val(My.MyProject.Forms.frmITR3_24.sprDeduction_Sheet1.Cells[i, 1].Value) != 0d)
                                {
                                    switch (My.MyProject.Forms.frmITR3_24.sprDeduction_Sheet1.Cells[i, 0].Text ?? "")
                                    {
                                        case "80CCC":
                                        case "80CCDEmployeeOrSE":
                                        case "80C":
                                            {
                                                TPITRMod1.strsql = "Insert into Investment80CCE (AssesseeNo,AY,InvestmentDesc,InvestmentAmt) values(@AssesseeNo,@AY,@InvestmentDesc,@InvestmentAmt)";
                                                if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                                                    TPITRMod1.cnTPITMysql.Open();
                                                // Investment inserts use MySqlCommand on
                                                // cnTPITMysql.
                                                var cmd = new MySql.Data.MySqlClient.MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                                                cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
                                                cmd.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                                                if (My.MyProject.Forms.frmITR3_24.sprDeduction_Sheet1.Cells[i, 0].Text == "80C")
                                                {
                                                    strDeduction = "Life Insurance Premia";
                                                }
                                                else
                                                {
                                                    strDeduction = DeductionText((My.MyProject.Forms.frmITR3_24.sprDeduction_Sheet1.Cells[i, 0].Text).ToString());
                                                }

                                                cmd.Parameters.AddWithValue("InvestmentDesc", strDeduction);
                                                cmd.Parameters.AddWithValue("InvestmentAmt", Val(My.MyProject.Forms.frmITR3_24.sprDeduction_Sheet1.Cells[i, 1].Value));
                                                cmd.ExecuteNonQuery();
                                                // DeductibleAmt keeps growing across the ITR3 rows
                                                // of the 80C family.
                                                DeductibleAmt = DeductibleAmt + Val(My.MyProject.Forms.frmITR3_24.sprDeduction_Sheet1.Cells[i, 1].Value);
                                                // An 80C row writes the total reached so far.
                                                if (My.MyProject.Forms.frmITR3_24.sprDeduction_Sheet1.Cells[i, 0].Text == "80C")
                                                {
                                                    TPITRMod1.strsql = "Insert into Deduction (AssesseeNo,AY,Deduction,strDeduction,DedGrossAmt,DeductibleAmt) values(@AssesseeNo,@AY,@Deduction,@strDeduction,@DedGrossAmt,@DeductibleAmt)";
                                                    if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                                                        TPITRMod1.cnTPITMysql.Open();
                                                    cmd = new MySql.Data.MySqlClient.MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                                                    cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
                                                    cmd.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                                                    strDeduction = DeductionText((My.MyProject.Forms.frmITR3_24.sprDeduction_Sheet1.Cells[i, 0].Text).ToString());
                                                    cmd.Parameters.AddWithValue("Deduction", strDeduction);
                                                    if (strDeduction.Contains("-"))
                                                    {
                                                        cmd.Parameters.AddWithValue("strDeduction", strDeduction.Split('-')[1]);
                                                    }
                                                    else
                                                    {
                                                        cmd.Parameters.AddWithValue("strDeduction", strDeduction);
                                                    }

                                                    // Gross is the running total.
                                                    cmd.Parameters.AddWithValue("DedGrossAmt", DeductibleAmt);
                                                    // Deductible is capped at 150000.
                                                    cmd.Parameters.AddWithValue("DeductibleAmt", IIf(DeductibleAmt > 150000d, 150000, DeductibleAmt));
                                                    cmd.ExecuteNonQuery();
                                                }

                                                break;
                                            }

                                        // Other codes use the seven-column insert.
                                        default:
                                            {
                                                TPITRMod1.strsql = "Insert into Deduction (AssesseeNo,AY,Deduction,strDeduction,DedGrossAmt,DeductibleAmt,DedOtherInfo) values(@AssesseeNo,@AY,@Deduction,@strDeduction,@DedGrossAmt,@DeductibleAmt,@DedOtherInfo)";
                                                if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                                                    TPITRMod1.cnTPITMysql.Open();
                                                var cmd = new MySql.Data.MySqlClient.MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                                                cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
                                                cmd.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                                                strDeduction = DeductionText((My.MyProject.Forms.frmITR3_24.sprDeduction_Sheet1.Cells[i, 0].Text).ToString());
                                                cmd.Parameters.AddWithValue("Deduction", strDeduction);
                                                if (strDeduction.Contains("-"))
                                                {
                                                    cmd.Parameters.AddWithValue("strDeduction", strDeduction.Split('-')[1]);
                                                }
                                                else
                                                {
                                                    cmd.Parameters.AddWithValue("strDeduction", strDeduction);
                                                }

                                                cmd.Parameters.AddWithValue("DedGrossAmt", Val(My.MyProject.Forms.frmITR3_24.sprDeduction_Sheet1.Cells[i, 1].Value));
                                                cmd.Parameters.AddWithValue("DeductibleAmt", Val(My.MyProject.Forms.frmITR3_24.sprDeduction_Sheet1.Cells[i, 2].Value));
                                                cmd.Parameters.AddWithValue("DedOtherInfo", My.MyProject.Forms.frmITR3_24.sprDeduction_Sheet1.Cells[i, 3].Text);
                                                cmd.ExecuteNonQuery();
                                                break;
                                            }
                                    }
                                }
                            }

                            // Save Deduction 80D
                            TPITRMod1.strsql = "Delete from Deduction80D where AssesseeNo='" + lnAssNo + "'" + "  and AY='" + TPITRMod1.strAY + "'";
                            // Deduction80D is cleared before rebuilding, through Connect, as in
                            // the other branch.
                            Connect.RunSql(TPITRMod1.strsql);
                            // The select after the delete returns no rows and supplies the column
                            // layout.
                            TPITRMod1.strsql = "Select * from Deduction80D where AssesseeNo='" + lnAssNo + "'" + "  and AY='" + TPITRMod1.strAY + "'";
                            // Every row added to this table afterwards has the Added state.
                            tempTable = Connect.GetTable(TPITRMod1.strsql);
                            // Senior Citizen Flag
                            TempRow = tempTable.NewRow();
                            TempRow["AssesseeNo"] = lnAssNo.ToString();
                            TempRow["AY"] = TPITRMod1.strAY.ToString();
                            TempRow["Desc80D"] = "SeniorCitizenFlag";
                            // The flag row stores the combo text in PremiumDesc.
                            TempRow["PremiumDesc"] = My.MyProject.Forms.frmITR3_24.cboSeniorCitizenFlag.Text;
                            tempTable.Rows.Add(TempRow);
                            TempRow = tempTable.NewRow();
                            TempRow["AssesseeNo"] = lnAssNo.ToString();
                            TempRow["AY"] = TPITRMod1.strAY.ToString();
                            TempRow["Desc80D"] = "ParentsSeniorCitizenFlag";
                            TempRow["PremiumDesc"] = My.MyProject.Forms.frmITR3_24.cboParentsSeniorCitizenFlag.Text;
                            tempTable.Rows.Add(TempRow);

                            // Deduction for Self & Family
                            if (Val(My.MyProject.Forms.frmITR3_24.txtSelfAndFamily.Text) != 0d)
                            {
                                // The non-senior self/family group adds three rows when its total
                                // is non-zero.
                                TempRow = tempTable.NewRow();
                                TempRow["AssesseeNo"] = lnAssNo.ToString();
                                TempRow["AY"] = TPITRMod1.strAY.ToString();
                                TempRow["Desc80D"] = "SelfAndFamily";
                                TempRow["PremiumAmt"] = Val(My.MyProject.Forms.frmITR3_24.txtSelfAndFamily.Text);
                                tempTable.Rows.Add(TempRow);
                                TempRow = tempTable.NewRow();
                                TempRow["AssesseeNo"] = lnAssNo.ToString();
                                TempRow["AY"] = TPITRMod1.strAY.ToString();
                                TempRow["Desc80D"] = "SelfFamilyHI";
                                TempRow["PremiumAmt"] = Val(My.MyProject.Forms.frmITR3_24.txtHealthInsPremSlfFam.Text);
                                tempTable.Rows.Add(TempRow);
                                TempRow = tempTable.NewRow();
                                TempRow["AssesseeNo"] = lnAssNo.ToString();
                                TempRow["AY"] = TPITRMod1.strAY.ToString();
                                TempRow["Desc80D"] = "SelfFamilyPHC";
                                TempRow["PremiumAmt"] = Val(My.MyProject.Forms.frmITR3_24.txtPrevHlthChckUpSlfFam.Text);
                                tempTable.Rows.Add(TempRow);
                            }

                            // Deduction for Self & Family for Senior Citizen
                            if (Val(My.MyProject.Forms.frmITR3_24.txtSelfAndFamilySeniorCitizen.Text) != 0d)
                            {
                                // The senior self/family group adds four rows.
                                TempRow = tempTable.NewRow();
                                TempRow["AssesseeNo"] = lnAssNo.ToString();
                                TempRow["AY"] = TPITRMod1.strAY.ToString();
                                TempRow["Desc80D"] = "SelfFamilySen";
                                TempRow["PremiumAmt"] = Val(My.MyProject.Forms.frmITR3_24.txtSelfAndFamilySeniorCitizen.Text);
                                tempTable.Rows.Add(TempRow);
                                TempRow = tempTable.NewRow();
                                TempRow["AssesseeNo"] = lnAssNo.ToString();
                                TempRow["AY"] = TPITRMod1.strAY.ToString();
                                TempRow["Desc80D"] = "SelfFamilySenHI";
                                TempRow["PremiumAmt"] = Val(My.MyProject.Forms.frmITR3_24.txtHlthInsPremSlfFamSrCtzn.Text);
                                tempTable.Rows.Add(TempRow);
                                TempRow = tempTable.NewRow();
                                TempRow["AssesseeNo"] = lnAssNo.ToString();
                                TempRow["AY"] = TPITRMod1.strAY.ToString();
                                TempRow["Desc80D"] = "SelfFamilySenPHC";
                                TempRow["PremiumAmt"] = Val(My.MyProject.Forms.frmITR3_24.txtPrevHlthChckUpSlfFamSrCtzn.Text);
                                tempTable.Rows.Add(TempRow);
                                TempRow = tempTable.NewRow();
                                TempRow["AssesseeNo"] = lnAssNo.ToString();
                                TempRow["AY"] = TPITRMod1.strAY.ToString();
                                TempRow["Desc80D"] = "SelfFamilySenME";
                                TempRow["PremiumAmt"] = Val(My.MyProject.Forms.frmITR3_24.txtMedicalExpSlfFamSrCtzn.Text);
                                tempTable.Rows.Add(TempRow);
                            }

                            // Deduction for Parents
                            if (Val(My.MyProject.Forms.frmITR3_24.txtParents.Text) != 0d)
                            {
                                // The parents group adds three Perent-keyed rows.
                                TempRow = tempTable.NewRow();
                                TempRow["AssesseeNo"] = lnAssNo.ToString();
                                TempRow["AY"] = TPITRMod1.strAY.ToString();
                                TempRow["Desc80D"] = "Perent";
                                TempRow["PremiumAmt"] = Val(My.MyProject.Forms.frmITR3_24.txtParents.Text);
                                tempTable.Rows.Add(TempRow);
                                TempRow = tempTable.NewRow();
                                TempRow["AssesseeNo"] = lnAssNo.ToString();
                                TempRow["AY"] = TPITRMod1.strAY.ToString();
                                TempRow["Desc80D"] = "PerentHI";
                                TempRow["PremiumAmt"] = Val(My.MyProject.Forms.frmITR3_24.txtHlthInsPremParents.Text);
                                tempTable.Rows.Add(TempRow);
                                TempRow = tempTable.NewRow();
                                TempRow["AssesseeNo"] = lnAssNo.ToString();
                                TempRow["AY"] = TPITRMod1.strAY.ToString();
                                TempRow["Desc80D"] = "PerentPHC";
                                TempRow["PremiumAmt"] = Val(My.MyProject.Forms.frmITR3_24.txtPrevHlthChckUpParents.Text);
                                tempTable.Rows.Add(TempRow);
                            }

                            // Deduction for Parents for Senior Citizen
                            if (Val(My.MyProject.Forms.frmITR3_24.txtParentsSeniorCitizen.Text) != 0d)
                            {
                                // The senior parents group adds four rows.
                                TempRow = tempTable.NewRow();
                                TempRow["AssesseeNo"] = lnAssNo.ToString();
                                TempRow["AY"] = TPITRMod1.strAY.ToString();
                                TempRow["Desc80D"] = "PerentSen";
                                TempRow["PremiumAmt"] = Val(My.MyProject.Forms.frmITR3_24.txtParentsSeniorCitizen.Text);
                                tempTable.Rows.Add(TempRow);
                                TempRow = tempTable.NewRow();
                                TempRow["AssesseeNo"] = lnAssNo.ToString();
                                TempRow["AY"] = TPITRMod1.strAY.ToString();
                                TempRow["Desc80D"] = "PerentSenHI";
                                TempRow["PremiumAmt"] = Val(My.MyProject.Forms.frmITR3_24.txtHlthInsPremParentsSrCtzn.Text);
                                tempTable.Rows.Add(TempRow);
                                TempRow = tempTable.NewRow();
                                TempRow["AssesseeNo"] = lnAssNo.ToString();
                                TempRow["AY"] = TPITRMod1.strAY.ToString();
                                TempRow["Desc80D"] = "PerentSenPHC";
                                TempRow["PremiumAmt"] = Val(My.MyProject.Forms.frmITR3_24.txtPrevHlthChckUpParentsSrCtzn.Text);
                                tempTable.Rows.Add(TempRow);
                                TempRow = tempTable.NewRow();
                                TempRow["AssesseeNo"] = lnAssNo.ToString();
                                TempRow["AY"] = TPITRMod1.strAY.ToString();
                                TempRow["Desc80D"] = "PerentSenME";
                                TempRow["PremiumAmt"] = Val(My.MyProject.Forms.frmITR3_24.txtMedicalExpParentsSrCtzn.Text);
                                tempTable.Rows.Add(TempRow);
                            }

                            // strsql still holds the Deduction80D select text when the table is
                            // handed to Connect.
                            Connect.UpdateDataSet(TPITRMod1.strsql, tempTable);
                            break;
                        }

                    // ITR2 on MySQL builds the Deduction rows in a DataTable, then inserts the
                    // Investment80CCE rows with MySqlCommand.
                    case "2":
                        {
                            // Save VIA Deduction
                            TPITRMod1.strsql = "Select * from Deduction where AssesseeNo='" + lnAssNo + "'" + "  and AY='" + TPITRMod1.strAY + "'";
                            // The select after the top delete gives an empty Deduction table to
                            // fill.
                            tempTable = Connect.GetTable(TPITRMod1.strsql);
                            // The 80C row is written only when the 80C Amt box is above zero.
                            if (Val(My.MyProject.Forms.frmITR2_24.txt80CAmt.Text) > 0d)
                            {
                                TempRow = tempTable.NewRow();
                                TempRow["AssesseeNo"] = lnAssNo.ToString();
                                TempRow["AY"] = TPITRMod1.strAY;
                                strDeduction = DeductionText("80C");
                                TempRow["Deduction"] = strDeduction;
                                if (strDeduction.Contains("-"))
                                {
                                    TempRow["strDeduction"] = strDeduction.Split('-')[1];
                                }
                                else
                                {
                                    TempRow["strDeduction"] = strDeduction;
                                }

                                // Gross adds 80C Amt, 80CCC Amt and the 80CCD(1) allowable box;
                                // for example 90000 + 20000 + 15000 gives 125000.
                                TempRow["DedGrossAmt"] = Val(My.MyProject.Forms.frmITR2_24.txt80CAmt.Text) + Val(My.MyProject.Forms.frmITR2_24.txt80CCCAmt.Text) + Val(My.MyProject.Forms.frmITR2_24.txt80CCD1EmployeeAllowable.Text);
                                // Deductible adds the three Allowable boxes with no cap in code.
                                TempRow["DeductibleAmt"] = Val(My.MyProject.Forms.frmITR2_24.txt80CAllowable.Text) + Val(My.MyProject.Forms.frmITR2_24.txt80CCCAllowable.Text) + Val(My.MyProject.Forms.frmITR2_24.txt80CCD1EmployeeAllowable.Text);
                                tempTable.Rows.Add(TempRow);
                            }

                            // 80CCD1B is saved from its own pair of boxes.
                            if (Val(My.MyProject.Forms.frmITR2_24.txt80CCD1BAmt.Text) > 0d)
                            {
                                TempRow = tempTable.NewRow();
                                TempRow["AssesseeNo"] = lnAssNo.ToString();
                                TempRow["AY"] = TPITRMod1.strAY;
                                strDeduction = DeductionText("80CCD1B");
                                TempRow["Deduction"] = strDeduction;
                                if (strDeduction.Contains("-"))
                                {
                                    TempRow["strDeduction"] = strDeduction.Split('-')[1];
                                }
                                else
                                {
                                    TempRow["strDeduction"] = strDeduction;
                                }

                                TempRow["DedGrossAmt"] = Val(My.MyProject.Forms.frmITR2_24.txt80CCD1BAmt.Text);
                                TempRow["DeductibleAmt"] = Val(My.MyProject.Forms.frmITR2_24.txt80CCD1BAllowable.Text);
                                tempTable.Rows.Add(TempRow);
                            }

                            // In this branch the employer row is added before the 80D row, the
                            // reverse of the SqlClient branch; only the order of rows within the
                            // table differs.
                            if (Val(My.MyProject.Forms.frmITR2_24.txt80CCD2EmployerAmt.Text) > 0d)
                            {
                                TempRow = tempTable.NewRow();
                                TempRow["AssesseeNo"] = lnAssNo.ToString();
                                TempRow["AY"] = TPITRMod1.strAY;
                                strDeduction = DeductionText("80CCDEmployer");
                                TempRow["Deduction"] = strDeduction;
                                if (strDeduction.Contains("-"))
                                {
                                    TempRow["strDeduction"] = strDeduction.Split('-')[1];
                                }
                                else
                                {
                                    TempRow["strDeduction"] = strDeduction;
                                }

                                TempRow["DedGrossAmt"] = Val(My.MyProject.Forms.frmITR2_24.txt80CCD2EmployerAmt.Text);
                                TempRow["DeductibleAmt"] = Val(My.MyProject.Forms.frmITR2_24.txt80CCD2EmployerAllowable.Text);
                                tempTable.Rows.Add(TempRow);
                            }

                            // The 80D total row follows the employer row here.
                            if (Val(My.MyProject.Forms.frmITR2_24.txt80DAmt.Text) > 0d)
                            {
                                TempRow = tempTable.NewRow();
                                TempRow["AssesseeNo"] = lnAssNo.ToString();
                                TempRow["AY"] = TPITRMod1.strAY;
                                strDeduction = DeductionText("80D");
                                TempRow["Deduction"] = strDeduction;
                                if (strDeduction.Contains("-"))
                                {
                                    TempRow["strDeduction"] = strDeduction.Split('-')[1];
                                }
                                else
                                {
                                    TempRow["strDeduction"] = strDeduction;
                                }

                                TempRow["DedGrossAmt"] = Val(My.MyProject.Forms.frmITR2_24.txt80DAmt.Text);
                                TempRow["DeductibleAmt"] = Val(My.MyProject.Forms.frmITR2_24.txt80DAllowable.Text);
                                tempTable.Rows.Add(TempRow);
                            }

                            // 80DD and the codes after it come in the same order as in the
                            // SqlClient branch.
                            if (Val(My.MyProject.Forms.frmITR2_24.txt80DDAmt.Text) > 0d)
                            {
                                TempRow = tempTable.NewRow();
                                TempRow["AssesseeNo"] = lnAssNo.ToString();
                                TempRow["AY"] = TPITRMod1.strAY;
                                strDeduction = DeductionText("80DD");
                                TempRow["Deduction"] = strDeduction;
                                if (strDeduction.Contains("-"))
                                {
                                    TempRow["strDeduction"] = strDeduction.Split('-')[1];
                                }
                                else
                                {
                                    TempRow["strDeduction"] = strDeduction;
                                }

                                TempRow["DedGrossAmt"] = Val(My.MyProject.Forms.frmITR2_24.txt80DDAmt.Text);
                                TempRow["DeductibleAmt"] = Val(My.MyProject.Forms.frmITR2_24.txt80DDAllowable.Text);
                                tempTable.Rows.Add(TempRow);
                            }

                            if (Val(My.MyProject.Forms.frmITR2_24.txt80DDBAmt.Text) > 0d)
                            {
                                TempRow = tempTable.NewRow();
                                TempRow["AssesseeNo"] = lnAssNo.ToString();
                                TempRow["AY"] = TPITRMod1.strAY;
                                strDeduction = DeductionText("80DDB");
                                TempRow["Deduction"] = strDeduction;
                                if (strDeduction.Contains("-"))
                                {
                                    TempRow["strDeduction"] = strDeduction.Split('-')[1];
                                }
                                else
                                {
                                    TempRow["strDeduction"] = strDeduction;
                                }

                                TempRow["DedGrossAmt"] = Val(My.MyProject.Forms.frmITR2_24.txt80DDBAmt.Text);
                                TempRow["DeductibleAmt"] = Val(My.MyProject.Forms.frmITR2_24.txt80DDBAllowable.Text);
                                tempTable.Rows.Add(TempRow);
                            }

                            if (Val(My.MyProject.Forms.frmITR2_24.txt80EAmt.Text) > 0d)
                            {
                                TempRow = tempTable.NewRow();
                                TempRow["AssesseeNo"] = lnAssNo.ToString();
                                TempRow["AY"] = TPITRMod1.strAY;
                                strDeduction = DeductionText("80E");
                                TempRow["Deduction"] = strDeduction;
                                if (strDeduction.Contains("-"))
                                {
                                    TempRow["strDeduction"] = strDeduction.Split('-')[1];
                                }
                                else
                                {
                                    TempRow["strDeduction"] = strDeduction;
                                }

                                TempRow["DedGrossAmt"] = Val(My.MyProject.Forms.frmITR2_24.txt80EAmt.Text);
                                TempRow["DeductibleAmt"] = Val(My.MyProject.Forms.frmITR2_24.txt80EAllowable.Text);
                                tempTable.Rows.Add(TempRow);
                            }

                            if (Val(My.MyProject.Forms.frmITR2_24.txt80EEAmt.Text) > 0d)
                            {
                                TempRow = tempTable.NewRow();
                                TempRow["AssesseeNo"] = lnAssNo.ToString();
                                TempRow["AY"] = TPITRMod1.strAY;
                                strDeduction = DeductionText("80EE");
                                TempRow["Deduction"] = strDeduction;
                                if (strDeduction.Contains("-"))
                                {
                                    TempRow["strDeduction"] = strDeduction.Split('-')[1];
                                }
                                else
                                {
                                    TempRow["strDeduction"] = strDeduction;
                                }

                                TempRow["DedGrossAmt"] = Val(My.MyProject.Forms.frmITR2_24.txt80EEAmt.Text);
                                TempRow["DeductibleAmt"] = Val(My.MyProject.Forms.frmITR2_24.txt80EEAllowable.Text);
                                tempTable.Rows.Add(TempRow);
                            }

                            if (Val(My.MyProject.Forms.frmITR2_24.txt80GAmt.Text) > 0d)
                            {
                                TempRow = tempTable.NewRow();
                                TempRow["AssesseeNo"] = lnAssNo.ToString();
                                TempRow["AY"] = TPITRMod1.strAY;
                                strDeduction = DeductionText("80G");
                                TempRow["Deduction"] = strDeduction;
                                if (strDeduction.Contains("-"))
                                {
                                    TempRow["strDeduction"] = strDeduction.Split('-')[1];
                                }
                                else
                                {
                                    TempRow["strDeduction"] = strDeduction;
                                }

                                TempRow["DedGrossAmt"] = Val(My.MyProject.Forms.frmITR2_24.txt80GAmt.Text);
                                TempRow["DeductibleAmt"] = Val(My.MyProject.Forms.frmITR2_24.txt80GAllowable.Text);
                                tempTable.Rows.Add(TempRow);
                            }

                            if (Val(My.MyProject.Forms.frmITR2_24.txt80GGAmt.Text) > 0d)
                            {
                                TempRow = tempTable.NewRow();
                                TempRow["AssesseeNo"] = lnAssNo.ToString();
                                TempRow["AY"] = TPITRMod1.strAY;
                                strDeduction = DeductionText("80GG");
                                TempRow["Deduction"] = strDeduction;
                                if (strDeduction.Contains("-"))
                                {
                                    TempRow["strDeduction"] = strDeduction.Split('-')[1];
                                }
                                else
                                {
                                    TempRow["strDeduction"] = strDeduction;
                                }

                                TempRow["DedGrossAmt"] = Val(My.MyProject.Forms.frmITR2_24.txt80GGAmt.Text);
                                TempRow["DeductibleAmt"] = Val(My.MyProject.Forms.frmITR2_24.txt80GGAllowable.Text);
                                tempTable.Rows.Add(TempRow);
                            }

                            if (Val(My.MyProject.Forms.frmITR2_24.txt80GGAAmt.Text) > 0d)
                            {
                                TempRow = tempTable.NewRow();
                                TempRow["AssesseeNo"] = lnAssNo.ToString();
                                TempRow["AY"] = TPITRMod1.strAY;
                                strDeduction = DeductionText("80GGA");
                                TempRow["Deduction"] = strDeduction;
                                if (strDeduction.Contains("-"))
                                {
                                    TempRow["strDeduction"] = strDeduction.Split('-')[1];
                                }
                                else
                                {
                                    TempRow["strDeduction"] = strDeduction;
                                }

                                TempRow["DedGrossAmt"] = Val(My.MyProject.Forms.frmITR2_24.txt80GGAAmt.Text);
                                TempRow["DeductibleAmt"] = Val(My.MyProject.Forms.frmITR2_24.txt80GGAAllowable.Text);
                                tempTable.Rows.Add(TempRow);
                            }

                            if (Val(My.MyProject.Forms.frmITR2_24.txt80GGCAmt.Text) > 0d)
                            {
                                TempRow = tempTable.NewRow();
                                TempRow["AssesseeNo"] = lnAssNo.ToString();
                                TempRow["AY"] = TPITRMod1.strAY;
                                strDeduction = DeductionText("80GGC");
                                TempRow["Deduction"] = strDeduction;
                                if (strDeduction.Contains("-"))
                                {
                                    TempRow["strDeduction"] = strDeduction.Split('-')[1];
                                }
                                else
                                {
                                    TempRow["strDeduction"] = strDeduction;
                                }

                                TempRow["DedGrossAmt"] = Val(My.MyProject.Forms.frmITR2_24.txt80GGCAmt.Text);
                                TempRow["DeductibleAmt"] = Val(My.MyProject.Forms.frmITR2_24.txt80GGCAllowable.Text);
                                tempTable.Rows.Add(TempRow);
                            }

                            if (Val(My.MyProject.Forms.frmITR2_24.txt80QQBAmt.Text) > 0d)
                            {
                                TempRow = tempTable.NewRow();
                                TempRow["AssesseeNo"] = lnAssNo.ToString();
                                TempRow["AY"] = TPITRMod1.strAY;
                                strDeduction = DeductionText("80QQB");
                                TempRow["Deduction"] = strDeduction;
                                if (strDeduction.Contains("-"))
                                {
                                    TempRow["strDeduction"] = strDeduction.Split('-')[1];
                                }
                                else
                                {
                                    TempRow["strDeduction"] = strDeduction;
                                }

                                TempRow["DedGrossAmt"] = Val(My.MyProject.Forms.frmITR2_24.txt80QQBAmt.Text);
                                TempRow["DeductibleAmt"] = Val(My.MyProject.Forms.frmITR2_24.txt80QQBAllowable.Text);
                                tempTable.Rows.Add(TempRow);
                            }

                            if (Val(My.MyProject.Forms.frmITR2_24.txt80RRBAmt.Text) > 0d)
                            {
                                TempRow = tempTable.NewRow();
                                TempRow["AssesseeNo"] = lnAssNo.ToString();
                                TempRow["AY"] = TPITRMod1.strAY;
                                strDeduction = DeductionText("80RRB");
                                TempRow["Deduction"] = strDeduction;
                                if (strDeduction.Contains("-"))
                                {
                                    TempRow["strDeduction"] = strDeduction.Split('-')[1];
                                }
                                else
                                {
                                    TempRow["strDeduction"] = strDeduction;
                                }

                                TempRow["DedGrossAmt"] = Val(My.MyProject.Forms.frmITR2_24.txt80RRBAmt.Text);
                                TempRow["DeductibleAmt"] = Val(My.MyProject.Forms.frmITR2_24.txt80RRBAllowable.Text);
                                tempTable.Rows.Add(TempRow);
                            }

                            if (Val(My.MyProject.Forms.frmITR2_24.txt80TTAAmt.Text) > 0d)
                            {
                                TempRow = tempTable.NewRow();
                                TempRow["AssesseeNo"] = lnAssNo.ToString();
                                TempRow["AY"] = TPITRMod1.strAY;
                                strDeduction = DeductionText("80TTA");
                                TempRow["Deduction"] = strDeduction;
                                if (strDeduction.Contains("-"))
                                {
                                    TempRow["strDeduction"] = strDeduction.Split('-')[1];
                                }
                                else
                                {
                                    TempRow["strDeduction"] = strDeduction;
                                }

                                TempRow["DedGrossAmt"] = Val(My.MyProject.Forms.frmITR2_24.txt80TTAAmt.Text);
                                TempRow["DeductibleAmt"] = Val(My.MyProject.Forms.frmITR2_24.txt80TTAAllowable.Text);
                                tempTable.Rows.Add(TempRow);
                            }

                            // 80U is the last Deduction code added.
                            if (Val(My.MyProject.Forms.frmITR2_24.txt80UAmt.Text) > 0d)
                            {
                                TempRow = tempTable.NewRow();
                                TempRow["AssesseeNo"] = lnAssNo.ToString();
                                TempRow["AY"] = TPITRMod1.strAY;
                                strDeduction = DeductionText("80U");
                                TempRow["Deduction"] = strDeduction;
                                if (strDeduction.Contains("-"))
                                {
                                    TempRow["strDeduction"] = strDeduction.Split('-')[1];
                                }
                                else
                                {
                                    TempRow["strDeduction"] = strDeduction;
                                }

                                TempRow["DedGrossAmt"] = Val(My.MyProject.Forms.frmITR2_24.txt80UAmt.Text);
                                TempRow["DeductibleAmt"] = Val(My.MyProject.Forms.frmITR2_24.txt80UAllowable.Text);
                                tempTable.Rows.Add(TempRow);
                            }

                            // This call must come before strsql is reassigned for the investment
                            // inserts.
                            Connect.UpdateDataSet(TPITRMod1.strsql, tempTable);

                            // Save Investment80CCE
                            if (Val(My.MyProject.Forms.frmITR2_24.txt80CAmt.Text) > 0d)
                            {
                                // Each investment row depends only on its own Amt box being above
                                // zero.
                                TPITRMod1.strsql = "Insert into Investment80CCE (AssesseeNo,AY,InvestmentDesc,InvestmentAmt) values(@AssesseeNo,@AY,@InvestmentDesc,@InvestmentAmt)";
                                // The MySQL connection opens on demand.
                                if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                                    TPITRMod1.cnTPITMysql.Open();
                                // A separate MySqlCommand is used for each investment row.
                                var cmd = new MySql.Data.MySqlClient.MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                                cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
                                cmd.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                                // The fixed 80C investment description.
                                cmd.Parameters.AddWithValue("InvestmentDesc", "Life Insurance Premia");
                                cmd.Parameters.AddWithValue("InvestmentAmt", Val(My.MyProject.Forms.frmITR2_24.txt80CAmt.Text));
                                cmd.ExecuteNonQuery();
                            }

                            // The 80CCC row is independent of whether 80C was saved.
                            if (Val(My.MyProject.Forms.frmITR2_24.txt80CCCAmt.Text) > 0d)
                            {
                                TPITRMod1.strsql = "Insert into Investment80CCE (AssesseeNo,AY,InvestmentDesc,InvestmentAmt) values(@AssesseeNo,@AY,@InvestmentDesc,@InvestmentAmt)";
                                if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                                    TPITRMod1.cnTPITMysql.Open();
                                var cmd = new MySql.Data.MySqlClient.MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                                cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
                                cmd.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                                cmd.Parameters.AddWithValue("InvestmentDesc", "Contribution to Pension Funds u/s 80CCC");
                                cmd.Parameters.AddWithValue("InvestmentAmt", Val(My.MyProject.Forms.frmITR2_24.txt80CCCAmt.Text));
                                cmd.ExecuteNonQuery();
                            }

                            // Gated and valued on the employee Amt box, while the Deduction gross
                            // used the allowable box.
                            if (Val(My.MyProject.Forms.frmITR2_24.txt80CCD1EmployeeAmt.Text) > 0d)
                            {
                                TPITRMod1.strsql = "Insert into Investment80CCE (AssesseeNo,AY,InvestmentDesc,InvestmentAmt) values(@AssesseeNo,@AY,@InvestmentDesc,@InvestmentAmt)";
                                if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                                    TPITRMod1.cnTPITMysql.Open();
                                var cmd = new MySql.Data.MySqlClient.MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                                cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
                                cmd.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                                // The literal description is used for the 80CCD(1) investment row.
                                cmd.Parameters.AddWithValue("InvestmentDesc", "Employees Contribution to New Pension Scheme u/s 80CCD(1)");
                                cmd.Parameters.AddWithValue("InvestmentAmt", Val(My.MyProject.Forms.frmITR2_24.txt80CCD1EmployeeAmt.Text));
                                cmd.ExecuteNonQuery();
                            }

                            // Save Deduction 80D
                            TPITRMod1.strsql = "Delete from Deduction80D where AssesseeNo='" + lnAssNo + "'" + "  and AY='" + TPITRMod1.strAY + "'";
                            // Deduction80D is cleared for this assessee and year before its rows
                            // are rebuilt.
                            Connect.RunSql(TPITRMod1.strsql);
                            TPITRMod1.strsql = "Select * from Deduction80D where AssesseeNo='" + lnAssNo + "'" + "  and AY='" + TPITRMod1.strAY + "'";
                            // An empty table shaped like Deduction80D is fetched to hold the new
                            // rows.
                            tempTable = Connect.GetTable(TPITRMod1.strsql);
                            // Senior Citizen Flag
                            TempRow = tempTable.NewRow();
                            TempRow["AssesseeNo"] = lnAssNo.ToString();
                            TempRow["AY"] = TPITRMod1.strAY.ToString();
                            TempRow["Desc80D"] = "SeniorCitizenFlag";
                            // The self flag comes from frmITR2_24's combo box.
                            TempRow["PremiumDesc"] = My.MyProject.Forms.frmITR2_24.cboSeniorCitizenFlag.Text;
                            tempTable.Rows.Add(TempRow);
                            TempRow = tempTable.NewRow();
                            TempRow["AssesseeNo"] = lnAssNo.ToString();
                            TempRow["AY"] = TPITRMod1.strAY.ToString();
                            TempRow["Desc80D"] = "ParentsSeniorCitizenFlag";
                            TempRow["PremiumDesc"] = My.MyProject.Forms.frmITR2_24.cboParentsSeniorCitizenFlag.Text;
                            tempTable.Rows.Add(TempRow);

                            // Deduction for Self & Family
                            if (Val(My.MyProject.Forms.frmITR2_24.txtSelfAndFamily.Text) != 0d)
                            {
                                // The non-senior self/family group adds three rows.
                                TempRow = tempTable.NewRow();
                                TempRow["AssesseeNo"] = lnAssNo.ToString();
                                TempRow["AY"] = TPITRMod1.strAY.ToString();
                                TempRow["Desc80D"] = "SelfAndFamily";
                                TempRow["PremiumAmt"] = Val(My.MyProject.Forms.frmITR2_24.txtSelfAndFamily.Text);
                                tempTable.Rows.Add(TempRow);
                                TempRow = tempTable.NewRow();
                                TempRow["AssesseeNo"] = lnAssNo.ToString();
                                TempRow["AY"] = TPITRMod1.strAY.ToString();
                                TempRow["Desc80D"] = "SelfFamilyHI";
                                TempRow["PremiumAmt"] = Val(My.MyProject.Forms.frmITR2_24.txtHealthInsPremSlfFam.Text);
                                tempTable.Rows.Add(TempRow);
                                TempRow = tempTable.NewRow();
                                TempRow["AssesseeNo"] = lnAssNo.ToString();
                                TempRow["AY"] = TPITRMod1.strAY.ToString();
                                TempRow["Desc80D"] = "SelfFamilyPHC";
                                TempRow["PremiumAmt"] = Val(My.MyProject.Forms.frmITR2_24.txtPrevHlthChckUpSlfFam.Text);
                                tempTable.Rows.Add(TempRow);
                            }

                            // Deduction for Self & Family for Senior Citizen
                            if (Val(My.MyProject.Forms.frmITR2_24.txtSelfAndFamilySeniorCitizen.Text) != 0d)
                            {
                                // The senior self/family group adds four rows, including ME.
                                TempRow = tempTable.NewRow();
                                TempRow["AssesseeNo"] = lnAssNo.ToString();
                                TempRow["AY"] = TPITRMod1.strAY.ToString();
                                TempRow["Desc80D"] = "SelfFamilySen";
                                TempRow["PremiumAmt"] = Val(My.MyProject.Forms.frmITR2_24.txtSelfAndFamilySeniorCitizen.Text);
                                tempTable.Rows.Add(TempRow);
                                TempRow = tempTable.NewRow();
                                TempRow["AssesseeNo"] = lnAssNo.ToString();
                                TempRow["AY"] = TPITRMod1.strAY.ToString();
                                TempRow["Desc80D"] = "SelfFamilySenHI";
                                TempRow["PremiumAmt"] = Val(My.MyProject.Forms.frmITR2_24.txtHlthInsPremSlfFamSrCtzn.Text);
                                tempTable.Rows.Add(TempRow);
                                TempRow = tempTable.NewRow();
                                TempRow["AssesseeNo"] = lnAssNo.ToString();
                                TempRow["AY"] = TPITRMod1.strAY.ToString();
                                TempRow["Desc80D"] = "SelfFamilySenPHC";
                                TempRow["PremiumAmt"] = Val(My.MyProject.Forms.frmITR2_24.txtPrevHlthChckUpSlfFamSrCtzn.Text);
                                tempTable.Rows.Add(TempRow);
                                TempRow = tempTable.NewRow();
                                TempRow["AssesseeNo"] = lnAssNo.ToString();
                                TempRow["AY"] = TPITRMod1.strAY.ToString();
                                TempRow["Desc80D"] = "SelfFamilySenME";
                                TempRow["PremiumAmt"] = Val(My.MyProject.Forms.frmITR2_24.txtMedicalExpSlfFamSrCtzn.Text);
                                tempTable.Rows.Add(TempRow);
                            }

                            // Deduction for Parents
                            if (Val(My.MyProject.Forms.frmITR2_24.txtParents.Text) != 0d)
                            {
                                // The parents group adds three rows under the Perent keys.
                                TempRow = tempTable.NewRow();
                                TempRow["AssesseeNo"] = lnAssNo.ToString();
                                TempRow["AY"] = TPITRMod1.strAY.ToString();
                                TempRow["Desc80D"] = "Perent";
                                TempRow["PremiumAmt"] = Val(My.MyProject.Forms.frmITR2_24.txtParents.Text);
                                tempTable.Rows.Add(TempRow);
                                TempRow = tempTable.NewRow();
                                TempRow["AssesseeNo"] = lnAssNo.ToString();
                                TempRow["AY"] = TPITRMod1.strAY.ToString();
                                TempRow["Desc80D"] = "PerentHI";
                                TempRow["PremiumAmt"] = Val(My.MyProject.Forms.frmITR2_24.txtHlthInsPremParents.Text);
                                tempTable.Rows.Add(TempRow);
                                TempRow = tempTable.NewRow();
                                TempRow["AssesseeNo"] = lnAssNo.ToString();
                                TempRow["AY"] = TPITRMod1.strAY.ToString();
                                TempRow["Desc80D"] = "PerentPHC";
                                TempRow["PremiumAmt"] = Val(My.MyProject.Forms.frmITR2_24.txtPrevHlthChckUpParents.Text);
                                tempTable.Rows.Add(TempRow);
                            }

                            // Deduction for Parents for Senior Citizen
                            if (Val(My.MyProject.Forms.frmITR2_24.txtParentsSeniorCitizen.Text) != 0d)
                            {
                                // The senior parents group adds four rows.
                                TempRow = tempTable.NewRow();
                                TempRow["AssesseeNo"] = lnAssNo.ToString();
                                TempRow["AY"] = TPITRMod1.strAY.ToString();
                                TempRow["Desc80D"] = "PerentSen";
                                TempRow["PremiumAmt"] = Val(My.MyProject.Forms.frmITR2_24.txtParentsSeniorCitizen.Text);
                                tempTable.Rows.Add(TempRow);
                                TempRow = tempTable.NewRow();
                                TempRow["AssesseeNo"] = lnAssNo.ToString();
                                TempRow["AY"] = TPITRMod1.strAY.ToString();
                                TempRow["Desc80D"] = "PerentSenHI";
                                TempRow["PremiumAmt"] = Val(My.MyProject.Forms.frmITR2_24.txtHlthInsPremParentsSrCtzn.Text);
                                tempTable.Rows.Add(TempRow);
                                TempRow = tempTable.NewRow();
                                TempRow["AssesseeNo"] = lnAssNo.ToString();
                                TempRow["AY"] = TPITRMod1.strAY.ToString();
                                TempRow["Desc80D"] = "PerentSenPHC";
                                TempRow["PremiumAmt"] = Val(My.MyProject.Forms.frmITR2_24.txtPrevHlthChckUpParentsSrCtzn.Text);
                                tempTable.Rows.Add(TempRow);
                                TempRow = tempTable.NewRow();
                                TempRow["AssesseeNo"] = lnAssNo.ToString();
                                TempRow["AY"] = TPITRMod1.strAY.ToString();
                                TempRow["Desc80D"] = "PerentSenME";
                                TempRow["PremiumAmt"] = Val(My.MyProject.Forms.frmITR2_24.txtMedicalExpParentsSrCtzn.Text);
                                tempTable.Rows.Add(TempRow);
                            }

                            // strsql holds the Deduction80D select text, which
                            // Connect.UpdateDataSet receives with the pending rows.
                            Connect.UpdateDataSet(TPITRMod1.strsql, tempTable);
                            // Ends ITR2 on MySQL, and with it the last case of the method.
                            break;
                        }
                }
            }
        }
    }
}
