/*
 * Loads the current assessee's tax payment and tax deduction records for the current assessment
 * year from the database and copies them into four spreadsheet grids on the form. Prepaid tax is
 * read from three tables in a fixed order and appended to one grid under a single shared row
 * counter, so advance tax rows come first and the two kinds of SA Tax rows follow. Deduction
 * records are then sent one by one to one of three grids: a collection grid, a grid for rent and
 * property-sale deductions and for deductors that fail the PAN check, or the general deduction
 * grid. Each grid's change handler is called directly after its rows are written, and the advance
 * tax handler runs before any deduction rows are loaded. The assessee and year come from shared
 * TPITRMod1 fields, which must be set before this method is called.
 */
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using System;
using System.Data;

namespace ElveTra
{
    public partial class frmITR5_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Fills the grids in place and returns nothing. Rows are written from row 0 upward and
        /// grids only grow here, so rows beyond those written are never cleared or removed.
        /// </summary>
        private void FillScheduleTDS()
        {
            // Each counter is the next row to write in one grid: x194 for sprTDS16A, x194N for
            // sprTCS and axNA for sprTDS26QB. A counter moves on only when a record is written to
            // its own grid.
            int x194 = default, x194N = default, axNA = default;
            // The year goes inside a quoted SQL literal, so any single quote in it is doubled (a'b
            // becomes a''b). The assessee number is joined unquoted and is read as a number. The
            // shared TPITRMod1.strsql field is overwritten by each query in this method.
            TPITRMod1.strsql = "Select * from AdvTaxDetails where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY='" +  TPITRMod1.strAY.Replace("'", "''") + "'";
            var dt = Connect.GetTable(TPITRMod1.strsql);
            // AdvNo is the next free row in sprAdvanceTax. It is shared by all three payment
            // loops, so each later table appends after the rows of the earlier ones.
            int AdvNo = 0;
            for (var i = 0; i <= dt.Rows.Count - 1; i++)
            {
                // The row is added before the amount test. When a record is skipped, AdvNo stays
                // put, so the next record reuses this row instead of adding another.
                if (AdvNo >= sprAdvanceTax_Sheet1.RowCount)
                    sprAdvanceTax_Sheet1.RowCount += 1;
                // Advance
                if (Conversion.Val(dt.Rows[i]["ChallanAmount"].ToString()) > 0)
                {
                    // Records whose ChallanAmount Val reads as zero, negative or non-numeric are
                    // skipped. Val parses the leading number, so "1500.50" gives 1500.5 and an
                    // empty or null value gives 0.
                    sprAdvanceTax_Sheet1.Cells[AdvNo, 0].Text = "Advance Tax";
                    // Columns 1 to 3 copy BSRCode, ChallanDate and ChallanNo as raw text with no
                    // formatting. Column 4 receives the parsed number through Value rather than
                    // Text.
                    sprAdvanceTax_Sheet1.Cells[AdvNo, 1].Text = dt.Rows[i]["BSRCode"].ToString();  
                    sprAdvanceTax_Sheet1.Cells[AdvNo, 2].Text = dt.Rows[i]["ChallanDate"].ToString();
                    sprAdvanceTax_Sheet1.Cells[AdvNo, 3].Text = dt.Rows[i]["ChallanNo"].ToString();
                    sprAdvanceTax_Sheet1.Cells[AdvNo, 4].Value = Conversion.Val(dt.Rows[i]["ChallanAmount"].ToString());
                    AdvNo += 1;
                }
            }
            // This second source uses different column names (DateOfPayment, ChallanSrNo, Amount)
            // but fills the same five grid columns. Its rows are all labelled SA Tax, and none are
            // skipped for a zero amount.
            TPITRMod1.strsql = "Select * FROM TaxPaidbeforeSelfAssessment WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo +
                " AND AY = '" + TPITRMod1.strAY.Replace("'", "''") + "' ;";
            dt = new System.Data.DataTable();
            dt = Connect.GetTable(TPITRMod1.strsql);
            for (var i = 0; i <= dt.Rows.Count - 1; i++)
            {
                // Same grow-then-write step as above, but every record here is written, so AdvNo
                // rises by one per row.
                if (AdvNo >= sprAdvanceTax_Sheet1.RowCount)
                    sprAdvanceTax_Sheet1.RowCount += 1;
                sprAdvanceTax_Sheet1.Cells[AdvNo, 0].Text = "SA Tax";
                sprAdvanceTax_Sheet1.Cells[AdvNo, 1].Text = dt.Rows[i]["BSRCode"].ToString();
                sprAdvanceTax_Sheet1.Cells[AdvNo, 2].Text = dt.Rows[i]["DateOfPayment"].ToString();
                sprAdvanceTax_Sheet1.Cells[AdvNo, 3].Text = dt.Rows[i]["ChallanSrNo"].ToString();
                sprAdvanceTax_Sheet1.Cells[AdvNo, 4].Value = Conversion.Val(dt.Rows[i]["Amount"].ToString());
                AdvNo += 1;
            }
            // SATax rows are appended after both earlier tables under the same SA Tax label, so
            // nothing in the grid shows which of the two tables an SA Tax row came from.
            TPITRMod1.strsql = "Select * from SATax where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY='" + TPITRMod1.strAY.Replace("'", "''") + "'";
            dt = new System.Data.DataTable();
            dt = Connect.GetTable(TPITRMod1.strsql);
            for (var i = 0; i <= dt.Rows.Count - 1; i++)
            {
                if (AdvNo >= sprAdvanceTax_Sheet1.RowCount)
                    sprAdvanceTax_Sheet1.RowCount += 1;
                sprAdvanceTax_Sheet1.Cells[AdvNo, 0].Text = "SA Tax";
                sprAdvanceTax_Sheet1.Cells[AdvNo, 1].Text = dt.Rows[i]["BSRCode"].ToString();
                sprAdvanceTax_Sheet1.Cells[AdvNo, 2].Text = dt.Rows[i]["DateOfPayment"].ToString();
                sprAdvanceTax_Sheet1.Cells[AdvNo, 3].Text = dt.Rows[i]["ChallanSrNo"].ToString();
                sprAdvanceTax_Sheet1.Cells[AdvNo, 4].Value = Conversion.Val(dt.Rows[i]["Amount"].ToString());
                AdvNo += 1;
            }
            // The grid's change handler is called directly once all three payment loops finish,
            // with a fresh object as sender and the position row 0, column 0. It runs before the
            // deduction query below, so it sees the deduction grids before this method fills them.
            sprAdvanceTax_Change(new object(), new ChangeEventArgs(new SpreadView(sprAdvanceTax), 0, 0));

            // TDS Schedule
            TPITRMod1.strsql = "Select * From TDSDetails Where AssesseeNo=" + TPITRMod1.intAssesseeNo + 
                               " And AY='" + TPITRMod1.strAY.Replace("'", "''") + "'";
            dt = new System.Data.DataTable();
            dt = Connect.GetTable(TPITRMod1.strsql);
            // With no deduction rows the loop is skipped, but the three change handlers at the end
            // still run.
            if (dt.Rows.Count > 0)
            {
                for (var i = 0; i <= dt.Rows.Count - 1; i++)
                {
                    // All three grids are grown before the record's kind is known, so a grid can
                    // gain a row this record does not fill. Because that grid's counter did not
                    // move, its next record fills that row, so each grid has at most one row past
                    // its counter unless it started larger.
                    if (axNA >= sprTDS26QB_Sheet1.RowCount)
                        sprTDS26QB_Sheet1.RowCount += 1;
                    if (x194 >= sprTDS16A_Sheet1.RowCount)
                        sprTDS16A_Sheet1.RowCount += 1;
                    if (x194N >= sprTCS_Sheet1.RowCount)
                        sprTCS_Sheet1.RowCount += 1;
                    // Only an exact, case-sensitive "TCS" sends a record to the collection grid.
                    // Any other value, including blank, goes on to the deduction grids.
                    if (dt.Rows[i]["TDSTCS"].ToString() == "TCS")
                    {
                        // A TDSFor that is non-blank after trimming marks the entry as another
                        // person's and fills OthPAN. A blank TDSFor marks it Self and fills the
                        // spouse columns instead.
                        if (Strings.Trim(dt.Rows[i]["TDSFor"].ToString()) != "")
                        {
                            sprTCS_Sheet1.Cells[x194N, 0].Text = "O - Other Person";
                            sprTCS_Sheet1.Cells[x194N, 1].Text = dt.Rows[i]["DeductorTAN"].ToString();
                            sprTCS_Sheet1.Cells[x194N, 2].Text = dt.Rows[i]["OthPAN"].ToString();
                            // Val followed by "" turns the number back into text, so "2500.00"
                            // shows as "2500" and a null or non-numeric value shows as "0".
                            sprTCS_Sheet1.Cells[x194N, 6].Text = Conversion.Val(dt.Rows[i]["TaxDeducted"].ToString()) + "";
                            sprTCS_Sheet1.Cells[x194N, 7].Text = Conversion.Val(dt.Rows[i]["AmountClaimed"].ToString()) + "";
                            sprTCS_Sheet1.Cells[x194N, 10].Text = Conversion.Val(dt.Rows[i]["AmountCarryfd"].ToString()) + "";
                        }
                        else
                        {
                            sprTCS_Sheet1.Cells[x194N, 0].Text = "S - Self";
                            sprTCS_Sheet1.Cells[x194N, 1].Text = dt.Rows[i]["DeductorTAN"].ToString();

                            // Self rows put TaxDeducted in column 5 rather than column 6 and leave
                            // column 2 empty. SpouseAmount is copied as raw text, not through Val.
                            sprTCS_Sheet1.Cells[x194N, 5].Text = Conversion.Val(dt.Rows[i]["TaxDeducted"].ToString()) + "";
                            sprTCS_Sheet1.Cells[x194N, 7].Text = Conversion.Val(dt.Rows[i]["AmountClaimed"].ToString()) + "";
                            sprTCS_Sheet1.Cells[x194N, 8].Text = dt.Rows[i]["SpouseAmount"].ToString();
                            sprTCS_Sheet1.Cells[x194N, 9].Text = dt.Rows[i]["SpousePAN"].ToString();
                            sprTCS_Sheet1.Cells[x194N, 10].Text = Conversion.Val(dt.Rows[i]["AmountCarryfd"].ToString()) + "";
                        }
                        // The year and the brought-forward amount are filled only when
                        // AmountBroughtfd is positive. DeductedYear also passes through Val, so a
                        // value with trailing text keeps only its leading number, e.g. "12 x"
                        // becomes "12".
                        if (Conversion.Val(dt.Rows[i]["AmountBroughtfd"].ToString()) > 0)
                        {
                            sprTCS_Sheet1.Cells[x194N, 3].Text = Conversion.Val(dt.Rows[i]["DeductedYear"].ToString()) + "";
                            sprTCS_Sheet1.Cells[x194N, 4].Text = Conversion.Val(dt.Rows[i]["AmountBroughtfd"].ToString()) + "";
                        }
                        // x194N advances for every TCS record, whichever branch filled it.
                        x194N += 1;
                    }
                    else
                    {
                        // The non-short-circuit | means CheckPAN runs on DeductorTAN for every
                        // non-TCS record, even when a description already matched. Both
                        // descriptions are compared exactly and untrimmed. Any record whose
                        // DeductorTAN CheckPAN rejects also lands in this grid.
                        if (dt.Rows[i]["Description"].ToString() == "Rent Paid by Ind/HUF u/s 194IB" |
                            dt.Rows[i]["Description"].ToString() == "Sales of Immovable Property u/s 194IA" |
                            TPITRMod1.CheckPAN(dt.Rows[i]["DeductorTAN"].ToString()) == false)
                        {
                            sprTDS26QB_Sheet1.Cells[axNA, 3].Text = dt.Rows[i]["DeductorTAN"].ToString();
                            // The brought-forward test here is > 0, and the year is copied as raw
                            // text, unlike the TCS grid, which passes the year through Val.
                            if (Conversion.Val(dt.Rows[i]["AmountBroughtfd"].ToString()) > 0)
                            {
                                sprTDS26QB_Sheet1.Cells[axNA, 5].Text = dt.Rows[i]["DeductedYear"].ToString();
                                sprTDS26QB_Sheet1.Cells[axNA, 6].Text = Conversion.Val(dt.Rows[i]["AmountBroughtfd"].ToString()) + "";
                            }
                            // NA Schedule
                            if (dt.Rows[i]["Section"].ToString().Contains("–") == true)
                            {
                                // Only the text before the first dash is kept as the section code.
                                // The en dash is tried before the plain hyphen, so "194C -
                                // Contractors" becomes "194C", and a value with no dash is only
                                // trimmed.
                                sprTDS26QB_Sheet1.Cells[axNA, 17].Text = dt.Rows[i]["Section"].ToString().Split('–')[0].Trim();
                            }
                            else if (dt.Rows[i]["Section"].ToString().Contains("-") == true)
                            {
                                sprTDS26QB_Sheet1.Cells[axNA, 17].Text = dt.Rows[i]["Section"].ToString().Split('-')[0].Trim();
                            }
                            else
                                sprTDS26QB_Sheet1.Cells[axNA, 17].Text = dt.Rows[i]["Section"].ToString().Trim();
                            // Other-PAN rows write AmountClaimed into both column 9 and column 10
                            // and OthIncome into column 8. Self rows fill column 7 with
                            // TaxDeducted and leave columns 8 and 9 empty.
                            if (Strings.Trim(dt.Rows[i]["TDSFor"].ToString()) != "")
                            {
                                sprTDS26QB_Sheet1.Cells[axNA, 0].Text = "O - Other PAN";
                                sprTDS26QB_Sheet1.Cells[axNA, 1].Text = dt.Rows[i]["OthPAN"].ToString();
                                sprTDS26QB_Sheet1.Cells[axNA, 10].Text = Conversion.Val(dt.Rows[i]["AmountClaimed"].ToString()) + "";
                                sprTDS26QB_Sheet1.Cells[axNA, 9].Text = Conversion.Val(dt.Rows[i]["AmountClaimed"].ToString()) + "";
                                sprTDS26QB_Sheet1.Cells[axNA, 8].Text = Conversion.Val(dt.Rows[i]["OthIncome"].ToString()) + "";
                                sprTDS26QB_Sheet1.Cells[axNA, 14].Text = Conversion.Val(dt.Rows[i]["AmountPaid"].ToString()) + "";
                                // The description is trimmed before matching. A description that
                                // matches no case leaves column 15 as it was. The two
                                // section-specific descriptions used in the routing test map to HP
                                // and CG.
                                switch (Strings.Trim(dt.Rows[i]["Description"].ToString()))
                                {
                                    case "from House Property":
                                    case "Rent Paid by Ind/HUF u/s 194IB":
                                        {
                                            sprTDS26QB_Sheet1.Cells[axNA, 15].Value = "HP";
                                            break;
                                        }
                                    case "from Business / Profession":
                                        {
                                            sprTDS26QB_Sheet1.Cells[axNA, 15].Value = "BP";
                                            break;
                                        }
                                    case "from Capital Gain":
                                    case "Sales of Immovable Property u/s 194IA":
                                        {
                                            sprTDS26QB_Sheet1.Cells[axNA, 15].Value = "CG";
                                            break;
                                        }
                                    case "from Other Sources":
                                        {
                                            sprTDS26QB_Sheet1.Cells[axNA, 15].Value = "OS";
                                            break;
                                        }
                                    case "from Exempt Income":
                                        {
                                            sprTDS26QB_Sheet1.Cells[axNA, 15].Value = "EI";
                                            break;
                                        }
                                }

                                // AmountCarryfd is copied as raw text, not through Val, so a null
                                // shows as blank rather than "0".
                                sprTDS26QB_Sheet1.Cells[axNA, 16].Text = dt.Rows[i]["AmountCarryfd"].ToString();
                            }
                            else
                            {
                                sprTDS26QB_Sheet1.Cells[axNA, 0].Text = "S - Self";
                                sprTDS26QB_Sheet1.Cells[axNA, 7].Text = Conversion.Val(dt.Rows[i]["TaxDeducted"].ToString()) + "";
                                sprTDS26QB_Sheet1.Cells[axNA, 10].Text = Conversion.Val(dt.Rows[i]["AmountClaimed"].ToString()) + "";
                                sprTDS26QB_Sheet1.Cells[axNA, 14].Text = Conversion.Val(dt.Rows[i]["AmountPaid"].ToString()) + "";
                                // Same head-code mapping as the other-PAN branch, repeated for
                                // Self rows, with the trimmed description.
                                switch (Strings.Trim(dt.Rows[i]["Description"].ToString()))
                                {
                                    case "from House Property":
                                    case "Rent Paid by Ind/HUF u/s 194IB":
                                        {
                                            sprTDS26QB_Sheet1.Cells[axNA, 15].Value = "HP";
                                            break;
                                        }
                                    case "from Business / Profession":
                                        {
                                            sprTDS26QB_Sheet1.Cells[axNA, 15].Value = "BP";
                                            break;
                                        }
                                    case "from Capital Gain":
                                    case "Sales of Immovable Property u/s 194IA":
                                        {
                                            sprTDS26QB_Sheet1.Cells[axNA, 15].Value = "CG";
                                            break;
                                        }
                                    case "from Other Sources":
                                        {
                                            sprTDS26QB_Sheet1.Cells[axNA, 15].Value = "OS";
                                            break;
                                        }
                                    case "from Exempt Income":
                                        {
                                            sprTDS26QB_Sheet1.Cells[axNA, 15].Value = "EI";
                                            break;
                                        }
                                }

                                sprTDS26QB_Sheet1.Cells[axNA, 16].Text = dt.Rows[i]["AmountCarryfd"].ToString();
                            }
                            // axNA advances once for each record routed to this grid.
                            axNA += 1;
                        }
                        // 194 Schedule
                        else
                        {
                            // In this grid the head code goes to column 14 instead of 15 and the
                            // section code to column 16 instead of 17. DeductorTAN stays in column
                            // 3 in both grids.
                            sprTDS16A_Sheet1.Cells[x194, 3].Text = dt.Rows[i]["DeductorTAN"].ToString();
                            // This grid tests AmountBroughtfd for non-zero rather than positive,
                            // so a negative brought-forward amount is also shown with its year.
                            if (Conversion.Val(dt.Rows[i]["AmountBroughtfd"].ToString()) != 0)
                            {
                                sprTDS16A_Sheet1.Cells[x194, 4].Text = dt.Rows[i]["DeductedYear"].ToString();
                                sprTDS16A_Sheet1.Cells[x194, 5].Text = Conversion.Val(dt.Rows[i]["AmountBroughtfd"].ToString()) + "";
                            }
                            if (dt.Rows[i]["Section"].ToString().Contains("–") == true)
                            {
                                sprTDS16A_Sheet1.Cells[x194, 16].Text = dt.Rows[i]["Section"].ToString().Split('–')[0].Trim();
                            }
                            else if (dt.Rows[i]["Section"].ToString().Contains("-") == true)
                            {
                                sprTDS16A_Sheet1.Cells[x194, 16].Text = dt.Rows[i]["Section"].ToString().Split('-')[0].Trim();
                            }
                            else
                                sprTDS16A_Sheet1.Cells[x194, 16].Text = dt.Rows[i]["Section"].ToString().Trim();


                            // Other-PAN rows write AmountClaimed into columns 8 and 9, OthIncome
                            // into column 7, and OthPAN into both column 1 and column 12.
                            if (Strings.Trim(dt.Rows[i]["TDSFor"].ToString()) != "")
                            {
                                sprTDS16A_Sheet1.Cells[x194, 0].Text = "O - Other PAN";
                                sprTDS16A_Sheet1.Cells[x194, 1].Text = dt.Rows[i]["OthPAN"].ToString();
                                sprTDS16A_Sheet1.Cells[x194, 9].Text = Conversion.Val(dt.Rows[i]["AmountClaimed"].ToString()) + "";
                                sprTDS16A_Sheet1.Cells[x194, 8].Text = Conversion.Val(dt.Rows[i]["AmountClaimed"].ToString()) + "";
                                sprTDS16A_Sheet1.Cells[x194, 7].Text = Conversion.Val(dt.Rows[i]["OthIncome"].ToString()) + "";
                                sprTDS16A_Sheet1.Cells[x194, 12].Text = dt.Rows[i]["OthPAN"].ToString();
                                sprTDS16A_Sheet1.Cells[x194, 13].Text = Conversion.Val(dt.Rows[i]["AmountPaid"].ToString()) + "";
                                // Unlike sprTDS26QB, the description is not trimmed before
                                // matching, so one with trailing spaces leaves column 14 unset.
                                // This grid also maps the 194N description to NA.
                                switch (dt.Rows[i]["Description"].ToString())
                                {
                                    case "from Business / Profession":
                                        {
                                            sprTDS16A_Sheet1.Cells[x194, 14].Value = "BP";
                                            break;
                                        }

                                    case "from House Property":
                                    case "Rent Paid by Ind/HUF u/s 194IB":
                                        {
                                            sprTDS16A_Sheet1.Cells[x194, 14].Value = "HP";
                                            break;
                                        }

                                    case "from Capital Gain":
                                    case "Sales of Immovable Property u/s 194IA":
                                        {
                                            sprTDS16A_Sheet1.Cells[x194, 14].Value = "CG";
                                            break;
                                        }

                                    case "from Other Sources":
                                        {
                                            sprTDS16A_Sheet1.Cells[x194, 14].Value = "OS";
                                            break;
                                        }

                                    case "from Exempt Income":
                                        {
                                            sprTDS16A_Sheet1.Cells[x194, 14].Value = "EI";
                                            break;
                                        }

                                    case "TDS Deducted u/s 194N":
                                        {
                                            sprTDS16A_Sheet1.Cells[x194, 14].Value = "NA";
                                            break;
                                        }
                                }

                                // Copied as raw text like the other carry-forward cells, so a null
                                // shows as blank.
                                sprTDS16A_Sheet1.Cells[x194, 15].Text = dt.Rows[i]["AmountCarryfd"].ToString();
                            }
                            else
                            {
                                // Self rows put TaxDeducted in column 6 and AmountClaimed only in
                                // column 9, leaving columns 1, 7, 8 and 12 empty.
                                sprTDS16A_Sheet1.Cells[x194, 0].Text = "S - Self";
                                sprTDS16A_Sheet1.Cells[x194, 6].Text = Conversion.Val(dt.Rows[i]["TaxDeducted"].ToString()) + "";
                                sprTDS16A_Sheet1.Cells[x194, 9].Text = Conversion.Val(dt.Rows[i]["AmountClaimed"].ToString()) + "";
                                sprTDS16A_Sheet1.Cells[x194, 13].Text = Conversion.Val(dt.Rows[i]["AmountPaid"].ToString()) + "";
                                switch (dt.Rows[i]["Description"].ToString())
                                {
                                    case "from Business / Profession":
                                        {
                                            sprTDS16A_Sheet1.Cells[x194, 14].Value = "BP";
                                            break;
                                        }

                                    case "from House Property":
                                    case "Rent Paid by Ind/HUF u/s 194IB":
                                        {
                                            sprTDS16A_Sheet1.Cells[x194, 14].Value = "HP";
                                            break;
                                        }

                                    case "from Capital Gain":
                                    case "Sales of Immovable Property u/s 194IA":
                                        {
                                            sprTDS16A_Sheet1.Cells[x194, 14].Value = "CG";
                                            break;
                                        }

                                    case "from Other Sources":
                                        {
                                            sprTDS16A_Sheet1.Cells[x194, 14].Value = "OS";
                                            break;
                                        }

                                    case "from Exempt Income":
                                        {
                                            sprTDS16A_Sheet1.Cells[x194, 14].Value = "EI";
                                            break;
                                        }

                                    case "TDS Deducted u/s 194N":
                                        {
                                            sprTDS16A_Sheet1.Cells[x194, 14].Value = "NA";
                                            break;
                                        }
                                }

                                sprTDS16A_Sheet1.Cells[x194, 15].Text = dt.Rows[i]["AmountCarryfd"].ToString();
                            }
                            // x194 advances once for each record routed to the general grid.
                            x194 += 1;
                        }
                    }
                }
            }
            dt.Dispose();
            // The three deduction grids' change handlers are called directly in this order, after
            // every record has been placed. Each gets a fresh sender and the position row 0,
            // column 0.
            sprTDS26QB_Change(new object(), new ChangeEventArgs(new SpreadView(sprTDS26QB), 0, 0));
            sprTDS16A_Change(new object(), new ChangeEventArgs(new SpreadView(sprTDS16A), 0, 0));
            sprTCS_Change(new object(), new ChangeEventArgs(new SpreadView(sprTCS), 0, 0));
        }
    }
}
