/*
 * Loads one assessee's tax payments and tax credits for one assessment year from the database into
 * the form's FarPoint Spread grids. Three payment tables are written in turn into the advance-tax
 * grid through one shared row cursor. TDS/TCS records are then sent to one of four grids (salary
 * TDS, other TDS, TCS, and a fourth TDS grid) according to their description, their TDS/TCS flag
 * and a check on the deductor field. The assessee number and year come from shared fields on
 * TPITRMod1, which must be set before the call. After each group is written, that grid's change
 * handler is called directly so its logic runs over the loaded rows.
 */
using System;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR3_24 : Form
    {
        /// <summary>
        /// Each grid is written from row 0 onward and grows one row at a time when its cursor
        /// reaches the end. Existing rows are not cleared, so any cell this method does not write
        /// keeps whatever it held before the call.
        /// </summary>
        private void FillScheduleTDS()
        {
            // iAdv is the next free row in the advance-tax grid and is shared by all three payment
            // queries. iSal, i1, i2 and i3 are the next free rows in the salary TDS, other TDS,
            // TCS and fourth TDS grids.
            int i, iAdv = 0, iSal = 0, i1 = 0, i2 = 0, i3 = 0;
            DataTable dt = new DataTable();
            // The query text is built in the shared TPITRMod1.strsql field, which each later query
            // overwrites. Single quotes in the year are doubled so the value stays inside its
            // quoted SQL literal; for example, an apostrophe in the year becomes two apostrophes.
            TPITRMod1.strsql = "Select * from AdvTaxDetails where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString()
                                                                                + " And AY='" + TPITRMod1.strAY.Replace("'", "''") + "'";
            dt = Connect.GetTable(TPITRMod1.strsql);
            // The loop bound is Count - 1 with an inclusive test, so an empty result gives -1 and
            // the body never runs.
            var loopTo = dt.Rows.Count - 1;
            for (i = 0; i <= loopTo; i++)
            {
                // The cursor rises by at most one per record, so growing the grid by a single row
                // is enough to keep the next write in range. The growth happens before the amount
                // test below, so a record that is skipped while the cursor sits at the end still
                // adds one blank row, which the next written record reuses.
                if (iAdv >= sprAdvanceTax_Sheet1.RowCount)
                    sprAdvanceTax_Sheet1.RowCount += 1;
                // Only challans with a positive amount are listed. Conversion.Val returns 0 for
                // blank or non-numeric text, so such rows are skipped and the cursor does not
                // move.
                if (Conversion.Val(dt.Rows[i]["ChallanAmount"].ToString()) > 0d)
                {
                    // Column 0 holds the payment type, which tells these rows apart from the
                    // self-assessment rows appended after them in the same grid.
                    sprAdvanceTax_Sheet1.Cells[iAdv, 0].Text = "Advance Tax";
                    sprAdvanceTax_Sheet1.Cells[iAdv, 1].Text = dt.Rows[i]["BSRCode"].ToString();
                    sprAdvanceTax_Sheet1.Cells[iAdv, 2].Text = dt.Rows[i]["ChallanDate"].ToString();
                    sprAdvanceTax_Sheet1.Cells[iAdv, 3].Text = dt.Rows[i]["ChallanNo"].ToString();
                    // The amount is stored as a number through Value rather than as Text. Val
                    // reads only the leading numeric part, so "1500" gives 1500 and a blank gives
                    // 0.
                    sprAdvanceTax_Sheet1.Cells[iAdv, 4].Value = Conversion.Val(dt.Rows[i]["ChallanAmount"].ToString());
                    iAdv += 1;
                }
            }

            // These rows are appended after the advance-tax rows because iAdv is not reset. They
            // are labelled "SA Tax" and, unlike advance tax, are listed even when the amount is
            // zero.
            TPITRMod1.strsql = "Select * FROM TaxPaidbeforeSelfAssessment WHERE AssesseeNo = "
                               + TPITRMod1.intAssesseeNo.ToString() + " AND AY = '" + TPITRMod1.strAY.Replace("'", "''") + "' ;";
            dt = new DataTable();
            dt = Connect.GetTable(TPITRMod1.strsql);
            var loopTo1 = dt.Rows.Count - 1;
            for (i = 0; i <= loopTo1; i++)
            {
                if (iAdv >= sprAdvanceTax_Sheet1.RowCount)
                    sprAdvanceTax_Sheet1.RowCount += 1;
                // The column layout matches the advance-tax rows, but the source fields differ:
                // DateOfPayment, ChallanSrNo and Amount.
                sprAdvanceTax_Sheet1.Cells[iAdv, 0].Text = "SA Tax";
                sprAdvanceTax_Sheet1.Cells[iAdv, 1].Text = dt.Rows[i]["BSRCode"].ToString();
                sprAdvanceTax_Sheet1.Cells[iAdv, 2].Text = dt.Rows[i]["DateOfPayment"].ToString();
                sprAdvanceTax_Sheet1.Cells[iAdv, 3].Text = dt.Rows[i]["ChallanSrNo"].ToString();
                sprAdvanceTax_Sheet1.Cells[iAdv, 4].Value = Conversion.Val(dt.Rows[i]["Amount"].ToString());
                iAdv += 1;
            }

            // This second self-assessment source is appended after the previous one, again with no
            // amount filter. It uses the same field names and the same columns.
            TPITRMod1.strsql = "Select * from SATax where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString()
                                                                       + " And AY='" + TPITRMod1.strAY.Replace("'", "''") + "'";
            dt = new DataTable();
            dt = Connect.GetTable(TPITRMod1.strsql);
            var loopTo2 = dt.Rows.Count - 1;
            for (i = 0; i <= loopTo2; i++)
            {
                if (iAdv >= sprAdvanceTax_Sheet1.RowCount)
                    sprAdvanceTax_Sheet1.RowCount += 1;
                sprAdvanceTax_Sheet1.Cells[iAdv, 0].Text = "SA Tax";
                sprAdvanceTax_Sheet1.Cells[iAdv, 1].Text = dt.Rows[i]["BSRCode"].ToString();
                sprAdvanceTax_Sheet1.Cells[iAdv, 2].Text = dt.Rows[i]["DateOfPayment"].ToString();
                sprAdvanceTax_Sheet1.Cells[iAdv, 3].Text = dt.Rows[i]["ChallanSrNo"].ToString();
                sprAdvanceTax_Sheet1.Cells[iAdv, 4].Value = Conversion.Val(dt.Rows[i]["Amount"].ToString());
                iAdv += 1;
            }

            // The grid's change handler is called directly, with a throwaway sender and a change
            // at cell (0,0). This makes its logic run once over all the payment rows just loaded,
            // without any user edit.
            sprAdvanceTax_Change(RuntimeHelpers.GetObjectValue(new object()),
                                 new ChangeEventArgs(new SpreadView(sprAdvanceTax), 0, 0));
            // All TDS and TCS records for the assessee and year are read in one query and sorted
            // into the four grids below.
            TPITRMod1.strsql = "select * from TDSDetails where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString()
                                                                            + " and AY='" + TPITRMod1.strAY.Replace("'", "''") + "'";
            dt.Clear();
            dt = new DataTable();
            dt = Connect.GetTable(TPITRMod1.strsql);
            // With no rows the grids are left as they are, but their change handlers are still
            // called at the end of the method.
            if (dt.Rows.Count > 0)
            {
                var loopTo3 = dt.Rows.Count - 1;
                for (i = 0; i <= loopTo3; i++)
                {
                    // Every record grows each of the four grids whose cursor has reached its end,
                    // even though the record is written to only one of them. The other grids can
                    // therefore gain a blank trailing row, which later records reuse.
                    if (iSal >= sprTDS16_Sheet1.RowCount)
                        sprTDS16_Sheet1.RowCount += 1;
                    if (i1 >= sprTDS16A_Sheet1.RowCount)
                        sprTDS16A_Sheet1.RowCount += 1;
                    if (i2 >= sprTCS_Sheet1.RowCount)
                        sprTCS_Sheet1.RowCount += 1;
                    if (i3 >= sprTDS26QB_Sheet1.RowCount)
                        sprTDS26QB_Sheet1.RowCount += 1;
                    // Routing runs in this order. Description "from Salary" goes to the salary
                    // grid. Otherwise a TDSTCS value of "TCS" goes to the TCS grid. Otherwise the
                    // three rent/property/agricultural-land descriptions, or a DeductorTAN for
                    // which TPITRMod1.CheckPAN returns false, go to the fourth TDS grid.
                    // Everything else goes to the other-TDS grid. All string tests are exact and
                    // case-sensitive.
                    switch (dt.Rows[i]["Description"].ToString())
                    {
                        case "from Salary":
                            {
                                sprTDS16_Sheet1.Cells[iSal, 0].Text = dt.Rows[i]["DeductorTAN"].ToString();
                                sprTDS16_Sheet1.Cells[iSal, 1].Text = dt.Rows[i]["DeductorName"].ToString();
                                // Salary amounts are copied as raw text, not passed through
                                // Conversion.Val like the other grids, so a blank field stays
                                // blank instead of becoming "0".
                                sprTDS16_Sheet1.Cells[iSal, 2].Text = dt.Rows[i]["AmountPaid"].ToString();
                                sprTDS16_Sheet1.Cells[iSal, 3].Text = dt.Rows[i]["TaxDeducted"].ToString();
                                iSal += 1;
                                break;
                            }

                        default:
                            {
                                // CompareString with false is a binary, case-sensitive comparison,
                                // so "tcs" would not match and the record would fall through to
                                // the TDS branches.
                                if (Operators.CompareString(dt.Rows[i]["TDSTCS"].ToString(), "TCS", false) == 0)
                                {
                                    // A non-blank TDSFor after trimming marks a credit claimed for
                                    // another person. Only blank or whitespace-only values count
                                    // as self.
                                    if (Operators.CompareString(Strings.Trim(dt.Rows[i]["TDSFor"].ToString()), "",
                                                                false) != 0)
                                    {
                                        // In the other-person layout, tax sits in column 6,
                                        // claimed amount in column 8 and the other person's PAN in
                                        // column 2. In the self layout, tax sits in column 5 and
                                        // claimed amount in column 7. Both layouts write the
                                        // carried-forward amount to column 10.
                                        sprTCS_Sheet1.Cells[i2, 0].Text = "2 - Spouse or Other Person";
                                        sprTCS_Sheet1.Cells[i2, 2].Text = dt.Rows[i]["OthPAN"].ToString();
                                        sprTCS_Sheet1.Cells[i2, 6].Text =
                                            Conversion.Val(dt.Rows[i]["TaxDeducted"].ToString()).ToString();
                                        sprTCS_Sheet1.Cells[i2, 8].Text =
                                            Conversion.Val(dt.Rows[i]["AmountClaimed"].ToString()).ToString();
                                        sprTCS_Sheet1.Cells[i2, 10].Text =
                                            Conversion.Val(dt.Rows[i]["AmountCarryfd"].ToString()).ToString();
                                    }
                                    else
                                    {
                                        // A self row records the deductor in column 1 and the
                                        // SpousePAN field in column 9. The other-person row leaves
                                        // both of these columns unwritten.
                                        sprTCS_Sheet1.Cells[i2, 0].Text = "1 - Self";
                                        sprTCS_Sheet1.Cells[i2, 1].Text = dt.Rows[i]["DeductorTAN"].ToString();
                                        sprTCS_Sheet1.Cells[i2, 5].Text =
                                            Conversion.Val(dt.Rows[i]["TaxDeducted"].ToString()).ToString();
                                        sprTCS_Sheet1.Cells[i2, 7].Text =
                                            Conversion.Val(dt.Rows[i]["AmountClaimed"].ToString()).ToString();
                                        sprTCS_Sheet1.Cells[i2, 9].Text = dt.Rows[i]["SpousePAN"].ToString();
                                        sprTCS_Sheet1.Cells[i2, 10].Text =
                                            Conversion.Val(dt.Rows[i]["AmountCarryfd"].ToString()).ToString();
                                    }

                                    // Brought-forward columns are filled only when the amount is
                                    // positive. Otherwise columns 3 and 4 keep whatever the row
                                    // held before.
                                    if (Conversion.Val(dt.Rows[i]["AmountBroughtfd"].ToString()) > 0d)
                                    {
                                        // Here the year goes through Val, unlike the other grids,
                                        // which copy it as text. Val stops at the first
                                        // non-numeric character, so "2019-20" is shown as 2019.
                                        sprTCS_Sheet1.Cells[i2, 3].Text = Conversion
                                            .Val(dt.Rows[i]["DeductedYear"].ToString()).ToString();
                                        sprTCS_Sheet1.Cells[i2, 4].Text = Conversion
                                            .Val(dt.Rows[i]["AmountBroughtfd"].ToString()).ToString();
                                    }

                                    i2 += 1;
                                }
                                else if (Operators.CompareString(dt.Rows[i]["Description"].ToString(),
                                                                 "Rent Paid by Ind/HUF u/s 194IB", false) == 0 |
                                         Operators.CompareString(dt.Rows[i]["Description"].ToString(),
                                                                 "Sales of Immovable Property u/s 194IA", false) == 0 |
                                         Operators.CompareString(dt.Rows[i]["Description"].ToString(),
                                                                 "Sale of Agricultural land u/s 2(14)", false) == 0 |
                                         !TPITRMod1.CheckPAN(dt.Rows[i]["DeductorTAN"].ToString()))
                                {
                                    // This grid receives the rent, property and land sales plus
                                    // any record whose DeductorTAN fails TPITRMod1.CheckPAN. The
                                    // `|` operators in the test are not short-circuit, so CheckPAN
                                    // is called for every record that reaches it.
                                    sprTDS26QB_Sheet1.Cells[i3, 3].Text = dt.Rows[i]["DeductorTAN"].ToString();
                                    {
                                        // Brought-forward year and amount are written only for a
                                        // positive amount. The year is kept as text here.
                                        if (Conversion.Val(dt.Rows[i]["AmountBroughtfd"].ToString()) > 0d)
                                        {
                                            sprTDS26QB_Sheet1.Cells[i3, 4].Text = dt.Rows[i]["DeductedYear"].ToString();
                                            sprTDS26QB_Sheet1.Cells[i3, 5].Text = Conversion
                                                .Val(dt.Rows[i]["AmountBroughtfd"].ToString()).ToString();
                                        }
                                    }
                                    // The same TDSFor test as in the TCS grid picks between the
                                    // other-PAN layout and the self layout of this grid.
                                    if (Operators.CompareString(Strings.Trim(dt.Rows[i]["TDSFor"].ToString()), "",
                                                                false) != 0)
                                    {
                                        sprTDS26QB_Sheet1.Cells[i3, 0].Text = "O - Other PAN";
                                        sprTDS26QB_Sheet1.Cells[i3, 1].Text = dt.Rows[i]["OthPAN"].ToString();
                                        // Column 9 takes the claimed amount in both layouts.
                                        // Columns 7 and 8 (other income and tax) are used only for
                                        // other-PAN rows, while a self row puts its tax in column
                                        // 6.
                                        sprTDS26QB_Sheet1.Cells[i3, 9].Text = Conversion
                                            .Val(dt.Rows[i]["AmountClaimed"].ToString()).ToString();
                                        sprTDS26QB_Sheet1.Cells[i3, 7].Text = Conversion
                                            .Val(dt.Rows[i]["OthIncome"].ToString()).ToString();
                                        sprTDS26QB_Sheet1.Cells[i3, 8].Text = Conversion
                                            .Val(dt.Rows[i]["TaxDeducted"].ToString()).ToString();
                                        sprTDS26QB_Sheet1.Cells[i3, 13].Text = Conversion
                                            .Val(dt.Rows[i]["AmountPaid"].ToString()).ToString();
                                        // Description is mapped to an income-head code in column
                                        // 14. The rent, property-sale and agricultural-land
                                        // descriptions that routed the record here map to HP, CG
                                        // and EI. A description that matches no case leaves column
                                        // 14 as it was.
                                        switch (dt.Rows[i]["Description"].ToString())
                                        {
                                            case "from Business / Profession":
                                                {
                                                    sprTDS26QB_Sheet1.Cells[i3, 14].Value = "BP";
                                                    break;
                                                }

                                            case "from House Property":
                                            case "Rent Paid by Ind/HUF u/s 194IB":
                                                {
                                                    sprTDS26QB_Sheet1.Cells[i3, 14].Value = "HP";
                                                    break;
                                                }

                                            case "from Capital Gain":
                                            case "Sales of Immovable Property u/s 194IA":
                                                {
                                                    sprTDS26QB_Sheet1.Cells[i3, 14].Value = "CG";
                                                    break;
                                                }

                                            case "from Other Sources":
                                                {
                                                    sprTDS26QB_Sheet1.Cells[i3, 14].Value = "OS";
                                                    break;
                                                }

                                            case "from Exempt Income":
                                            case "Sale of Agricultural land u/s 2(14)":
                                                {
                                                    sprTDS26QB_Sheet1.Cells[i3, 14].Value = "EI";
                                                    break;
                                                }
                                        }

                                        // The carried-forward amount is copied as raw text, unlike
                                        // the other amounts in this row, which are normalised
                                        // through Val.
                                        sprTDS26QB_Sheet1.Cells[i3, 15].Text = dt.Rows[i]["AmountCarryfd"].ToString();
                                    }
                                    else
                                    {
                                        // A self row writes no PAN in column 1. It uses the same
                                        // income-head mapping as the other-PAN branch above.
                                        sprTDS26QB_Sheet1.Cells[i3, 0].Text = "S - Self";
                                        sprTDS26QB_Sheet1.Cells[i3, 6].Text =
                                            Conversion.Val(dt.Rows[i]["TaxDeducted"].ToString()).ToString();
                                        sprTDS26QB_Sheet1.Cells[i3, 9].Text =
                                            Conversion.Val(dt.Rows[i]["AmountClaimed"].ToString()).ToString();
                                        sprTDS26QB_Sheet1.Cells[i3, 13].Text =
                                            Conversion.Val(dt.Rows[i]["AmountPaid"].ToString()).ToString();
                                        switch (dt.Rows[i]["Description"].ToString())
                                        {
                                            case "from Business / Profession":
                                                {
                                                    sprTDS26QB_Sheet1.Cells[i3, 14].Value = "BP";
                                                    break;
                                                }

                                            case "from House Property":
                                            case "Rent Paid by Ind/HUF u/s 194IB":
                                                {
                                                    sprTDS26QB_Sheet1.Cells[i3, 14].Value = "HP";
                                                    break;
                                                }

                                            case "from Capital Gain":
                                            case "Sales of Immovable Property u/s 194IA":
                                                {
                                                    sprTDS26QB_Sheet1.Cells[i3, 14].Value = "CG";
                                                    break;
                                                }

                                            case "from Other Sources":
                                                {
                                                    sprTDS26QB_Sheet1.Cells[i3, 14].Value = "OS";
                                                    break;
                                                }

                                            case "from Exempt Income":
                                            case "Sale of Agricultural land u/s 2(14)":
                                                {
                                                    sprTDS26QB_Sheet1.Cells[i3, 14].Value = "EI";
                                                    break;
                                                }
                                        }

                                        sprTDS26QB_Sheet1.Cells[i3, 15].Text = dt.Rows[i]["AmountCarryfd"].ToString();
                                    }

                                    // Spouse columns 10 to 12 are filled only when TDSSpouse,
                                    // after trimming, is exactly "Yes". Any other value, including
                                    // "yes", leaves them untouched. This applies to either layout.
                                    if (Operators.CompareString(Strings.Trim(dt.Rows[i]["TDSSpouse"].ToString()), "Yes",
                                                                false) == 0)
                                    {
                                        sprTDS26QB_Sheet1.Cells[i3, 10].Text =
                                            Conversion.Val(dt.Rows[i]["SpouseInc"].ToString()).ToString();
                                        sprTDS26QB_Sheet1.Cells[i3, 11].Text =
                                            Conversion.Val(dt.Rows[i]["SpouseAmount"].ToString()).ToString();
                                        sprTDS26QB_Sheet1.Cells[i3, 12].Text = dt.Rows[i]["SpousePAN"].ToString();
                                    }

                                    // The cursor advances once per routed record whichever layout
                                    // was used, which keeps it in step with the growth check at
                                    // the top of the loop.
                                    i3 += 1;
                                }
                                else
                                {
                                    // The other-TDS grid receives every non-salary, non-TCS record
                                    // that did not match the fourth grid's test.
                                    sprTDS16A_Sheet1.Cells[i1, 3].Text = dt.Rows[i]["DeductorTAN"].ToString();
                                    // This test is != 0 rather than > 0, so a negative
                                    // brought-forward amount is also shown here, though not in the
                                    // TCS or fourth TDS grid.
                                    if (Conversion.Val(dt.Rows[i]["AmountBroughtfd"].ToString()) != 0d)
                                    {
                                        sprTDS16A_Sheet1.Cells[i1, 4].Text = dt.Rows[i]["DeductedYear"].ToString();
                                        sprTDS16A_Sheet1.Cells[i1, 5].Text =
                                            Conversion.Val(dt.Rows[i]["AmountBroughtfd"].ToString()).ToString();
                                    }

                                    // The column layout matches the fourth TDS grid: other-PAN
                                    // rows use columns 1, 7, 8, 9, 13 and 15, and self rows use
                                    // columns 6, 9, 13 and 15.
                                    if (Operators.CompareString(Strings.Trim(dt.Rows[i]["TDSFor"].ToString()), "",
                                                                false) != 0)
                                    {
                                        sprTDS16A_Sheet1.Cells[i1, 0].Text = "O - Other PAN";
                                        sprTDS16A_Sheet1.Cells[i1, 1].Text = dt.Rows[i]["OthPAN"].ToString();
                                        sprTDS16A_Sheet1.Cells[i1, 9].Text =
                                            Conversion.Val(dt.Rows[i]["AmountClaimed"].ToString()).ToString();
                                        sprTDS16A_Sheet1.Cells[i1, 7].Text =
                                            Conversion.Val(dt.Rows[i]["OthIncome"].ToString()).ToString();
                                        sprTDS16A_Sheet1.Cells[i1, 8].Text =
                                            Conversion.Val(dt.Rows[i]["TaxDeducted"].ToString()).ToString();
                                        sprTDS16A_Sheet1.Cells[i1, 13].Text =
                                            Conversion.Val(dt.Rows[i]["AmountPaid"].ToString()).ToString();
                                        // The head mapping adds "TDS Deducted u/s 194N" mapped to
                                        // NA, and drops the rent, property and land descriptions,
                                        // which are routed to the fourth grid before reaching this
                                        // branch.
                                        switch (dt.Rows[i]["Description"].ToString())
                                        {
                                            case "from Business / Profession":
                                                {
                                                    sprTDS16A_Sheet1.Cells[i1, 14].Value = "BP";
                                                    break;
                                                }

                                            case "from House Property":
                                                {
                                                    sprTDS16A_Sheet1.Cells[i1, 14].Value = "HP";
                                                    break;
                                                }

                                            case "from Capital Gain":
                                                {
                                                    sprTDS16A_Sheet1.Cells[i1, 14].Value = "CG";
                                                    break;
                                                }

                                            case "from Other Sources":
                                                {
                                                    sprTDS16A_Sheet1.Cells[i1, 14].Value = "OS";
                                                    break;
                                                }

                                            case "from Exempt Income":
                                                {
                                                    sprTDS16A_Sheet1.Cells[i1, 14].Value = "EI";
                                                    break;
                                                }

                                            case "TDS Deducted u/s 194N":
                                                {
                                                    sprTDS16A_Sheet1.Cells[i1, 14].Value = "NA";
                                                    break;
                                                }
                                        }

                                        sprTDS16A_Sheet1.Cells[i1, 15].Text = dt.Rows[i]["AmountCarryfd"].ToString();
                                    }
                                    else
                                    {
                                        // Self rows use the same head mapping as the other-PAN
                                        // branch, including NA for 194N.
                                        sprTDS16A_Sheet1.Cells[i1, 0].Text = "S - Self";
                                        sprTDS16A_Sheet1.Cells[i1, 6].Text =
                                            Conversion.Val(dt.Rows[i]["TaxDeducted"].ToString()).ToString();
                                        sprTDS16A_Sheet1.Cells[i1, 9].Text =
                                            Conversion.Val(dt.Rows[i]["AmountClaimed"].ToString()).ToString();
                                        sprTDS16A_Sheet1.Cells[i1, 13].Text =
                                            Conversion.Val(dt.Rows[i]["AmountPaid"].ToString()).ToString();
                                        switch (dt.Rows[i]["Description"].ToString())
                                        {
                                            case "from Business / Profession":
                                                {
                                                    sprTDS16A_Sheet1.Cells[i1, 14].Value = "BP";
                                                    break;
                                                }

                                            case "from House Property":
                                                {
                                                    sprTDS16A_Sheet1.Cells[i1, 14].Value = "HP";
                                                    break;
                                                }

                                            case "from Capital Gain":
                                                {
                                                    sprTDS16A_Sheet1.Cells[i1, 14].Value = "CG";
                                                    break;
                                                }

                                            case "from Other Sources":
                                                {
                                                    sprTDS16A_Sheet1.Cells[i1, 14].Value = "OS";
                                                    break;
                                                }

                                            case "from Exempt Income":
                                                {
                                                    sprTDS16A_Sheet1.Cells[i1, 14].Value = "EI";
                                                    break;
                                                }

                                            case "TDS Deducted u/s 194N":
                                                {
                                                    sprTDS16A_Sheet1.Cells[i1, 14].Value = "NA";
                                                    break;
                                                }
                                        }

                                        sprTDS16A_Sheet1.Cells[i1, 15].Text = dt.Rows[i]["AmountCarryfd"].ToString();
                                    }

                                    // The spouse columns use the same exact "Yes" test as in the
                                    // fourth TDS grid.
                                    if (Operators.CompareString(Strings.Trim(dt.Rows[i]["TDSSpouse"].ToString()), "Yes",
                                                                false) == 0)
                                    {
                                        sprTDS16A_Sheet1.Cells[i1, 10].Text =
                                            Conversion.Val(dt.Rows[i]["SpouseInc"].ToString()).ToString();
                                        sprTDS16A_Sheet1.Cells[i1, 11].Text =
                                            Conversion.Val(dt.Rows[i]["SpouseAmount"].ToString()).ToString();
                                        sprTDS16A_Sheet1.Cells[i1, 12].Text = dt.Rows[i]["SpousePAN"].ToString();
                                    }

                                    // Only this grid's cursor moves; the other three cursors keep
                                    // their positions for later records.
                                    i1 += 1;
                                }

                                break;
                            }
                    }
                }
            }

            // dt now holds the TDS query result; the earlier payment tables were replaced without
            // being disposed.
            dt.Dispose();
            // Each TDS/TCS grid's change handler is called once over its filled rows, in the order
            // fourth TDS grid, salary, other TDS, then TCS. Each call uses the same dummy sender
            // and change at cell (0,0) as the advance-tax call.
            sprTDS26QB_Change(RuntimeHelpers.GetObjectValue(new object()),
                              new ChangeEventArgs(new SpreadView(sprTDS26QB), 0, 0));
            sprTDS16_Change(RuntimeHelpers.GetObjectValue(new object()),
                            new ChangeEventArgs(new SpreadView(sprTDS16), 0, 0));
            sprTDS16A_Change(RuntimeHelpers.GetObjectValue(new object()),
                             new ChangeEventArgs(new SpreadView(sprTDS16A), 0, 0));
            sprTCS_Change(RuntimeHelpers.GetObjectValue(new object()),
                          new ChangeEventArgs(new SpreadView(sprTCS), 0, 0));
        }
    }
}
