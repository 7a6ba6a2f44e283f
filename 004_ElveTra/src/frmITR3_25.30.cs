/*
 * Loads the tax already paid and the tax deducted or collected at source for one assessee and
 * assessment year from database tables into the form's spreadsheet grids. FillScheduleTDS runs
 * four queries through Connect.GetTable. Each query is built from TPITRMod1.intAssesseeNo and
 * TPITRMod1.strAY, with SqlText applied to the year. The three payment tables are appended to one
 * advance-tax grid. Each TDSDetails row is then routed by ordered tests to exactly one of four
 * grids, and each grid is grown one row at a time as its write cursor reaches the end. After each
 * stage the matching grid Change handlers are called directly with a row 0, column 0 change, so
 * whatever they do runs on the freshly loaded data.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.ComponentModel;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR3_25 : Form
    {
        /// <summary>
        /// Doubles every single quote so the value can sit inside a single-quoted SQL literal, and
        /// turns null into an empty string. For example, O'Neil becomes O''Neil. In this method
        /// only the year goes through it; the assessee number is an int and is concatenated as is.
        /// </summary>
        private static string SqlText(string value)
        {
            return (value ?? "").Replace("'", "''");
        }

        /// <summary>
        /// Fills the advance-tax grid first, then the TDS, TCS and other-deduction grids, writing
        /// cells by fixed column index. It grows each grid instead of clearing it, so rows already
        /// on a sheet beyond the written ones keep their old contents. Every query reuses the
        /// shared TPITRMod1.strsql field, which ends up holding the TDSDetails query.
        /// </summary>
        private void FillScheduleTDS()
        {
            // These four values are write cursors, each holding the next free row of one grid. A
            // cursor advances only when a row is actually written to its grid, so each grid fills
            // from row 0 without gaps, whatever the order of rows in TDSDetails.
            int TDS16Row = 0;
            int TDS16ARow = 0;
            int TCSRow = 0;
            int TDS26QBRow = 0;

            System.Data.DataTable dt = new System.Data.DataTable();

            TPITRMod1.strsql = "Select * from AdvTaxDetails where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY='" + SqlText(TPITRMod1.strAY) + "'";
            dt = Connect.GetTable(TPITRMod1.strsql);
            // Atrow is shared by all three payment sources. Advance tax rows come first, then rows
            // from TaxPaidbeforeSelfAssessment, then rows from SATax, all stacked in that order in
            // the one grid.
            int Atrow = 0;

            // 1st load Advance tax 
            {
                var withBlock = dt;
                // The upper bound is Count - 1, so an empty table gives -1 and the loop body never
                // runs.
                var loopTo = Conversions.ToInteger(withBlock.Rows.Count - 1);
                for (int I = 0, loopTo1 = loopTo; I <= loopTo1; I++)
                {
                    // The grid is grown before the amount check, so a skipped row can still add
                    // one empty row. Because Atrow does not advance in that case, the next
                    // iteration finds Atrow below RowCount and does not grow the grid again. For
                    // example, with RowCount 0 and a first row of amount 0, RowCount becomes 1 and
                    // Atrow stays 0.
                    if (Atrow >= sprAdvanceTax_Sheet1.RowCount)
                        sprAdvanceTax_Sheet1.RowCount = sprAdvanceTax_Sheet1.RowCount + 1;
                    // Only challans with a positive amount are copied. Conversion.Val reads only
                    // the leading numeric part, so text that does not start with a number gives 0
                    // and the row is skipped.
                    if (Conversion.Val(dt.Rows[I]["ChallanAmount"].ToString()) > 0d)
                    {
                        sprAdvanceTax_Sheet1.Cells[Atrow, 0].Text = "Advance Tax";
                        sprAdvanceTax_Sheet1.Cells[Atrow, 1].Text = dt.Rows[I]["BSRCode"].ToString();
                        sprAdvanceTax_Sheet1.Cells[Atrow, 2].Text = dt.Rows[I]["ChallanDate"].ToString();
                        sprAdvanceTax_Sheet1.Cells[Atrow, 3].Text = dt.Rows[I]["ChallanNo"].ToString();
                        // The amount is stored through Value as a number rather than as text,
                        // unlike the other columns in this row.
                        sprAdvanceTax_Sheet1.Cells[Atrow, 4].Value = Conversion.Val(dt.Rows[I]["ChallanAmount"].ToString());
                        Atrow = Atrow + 1;
                    }
                }
            }

            // Self assesment tax
            TPITRMod1.strsql = "Select * FROM TaxPaidbeforeSelfAssessment WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " AND AY = '" + SqlText(TPITRMod1.strAY) + "' ;";
            dt = new System.Data.DataTable();
            dt = Connect.GetTable(TPITRMod1.strsql);
            {
                var withBlock1 = dt;
                var loopTo2 = withBlock1.Rows.Count - 1;
                for (int i = 0, loopTo3 = loopTo2; i <= loopTo3; i++)
                {
                    if (Atrow >= sprAdvanceTax_Sheet1.RowCount)
                        sprAdvanceTax_Sheet1.RowCount = sprAdvanceTax_Sheet1.RowCount + 1;
                    // Self-assessment rows use DateOfPayment, ChallanSrNo and Amount in place of
                    // the challan columns. Unlike advance tax, they are written even when the
                    // amount is zero or blank.
                    sprAdvanceTax_Sheet1.Cells[Atrow, 0].Text = "SA Tax";
                    sprAdvanceTax_Sheet1.Cells[Atrow, 1].Text = withBlock1.Rows[i]["BSRCode"].ToString();
                    sprAdvanceTax_Sheet1.Cells[Atrow, 2].Text = withBlock1.Rows[i]["DateOfPayment"].ToString();
                    sprAdvanceTax_Sheet1.Cells[Atrow, 3].Text = withBlock1.Rows[i]["ChallanSrNo"].ToString();
                    sprAdvanceTax_Sheet1.Cells[Atrow, 4].Value = Conversion.Val(withBlock1.Rows[i]["Amount"].ToString());
                    Atrow = Atrow + 1;
                }
            }


            // normal SA Tax
            TPITRMod1.strsql = "Select * from SATax where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY='" + SqlText(TPITRMod1.strAY) + "'";
            dt = new System.Data.DataTable();
            dt = Connect.GetTable(TPITRMod1.strsql);
            {
                var withBlock2 = dt;
                var loopTo4 = Conversions.ToInteger(withBlock2.Rows.Count - 1);
                for (int i = 0, loopTo5 = loopTo4; i <= loopTo5; i++)
                {
                    if (Atrow >= sprAdvanceTax_Sheet1.RowCount)
                        sprAdvanceTax_Sheet1.RowCount = sprAdvanceTax_Sheet1.RowCount + 1;
                    // SATax rows carry the same "SA Tax" label and the same columns as the
                    // previous table, so the two sources cannot be told apart in the grid.
                    sprAdvanceTax_Sheet1.Cells[Atrow, 0].Text = "SA Tax";
                    sprAdvanceTax_Sheet1.Cells[Atrow, 1].Text = withBlock2.Rows[i]["BSRCode"].ToString();
                    sprAdvanceTax_Sheet1.Cells[Atrow, 2].Text = withBlock2.Rows[i]["DateOfPayment"].ToString();
                    sprAdvanceTax_Sheet1.Cells[Atrow, 3].Text = withBlock2.Rows[i]["ChallanSrNo"].ToString();
                    sprAdvanceTax_Sheet1.Cells[Atrow, 4].Value = Conversion.Val(withBlock2.Rows[i]["Amount"].ToString());
                    Atrow = Atrow + 1;
                }
            }

            // The handler is called by hand with a throwaway sender and a change at row 0, column
            // 0 of a view over sprAdvanceTax. This happens once, after all three payment sources
            // are written and before any TDS rows are loaded.
            sprAdvanceTax_Change(RuntimeHelpers.GetObjectValue(new object()), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(this.sprAdvanceTax), 0, 0));
            TPITRMod1.strsql = "select * from TDSDetails where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + SqlText(TPITRMod1.strAY) + "'";
            dt.Clear();
            dt = new System.Data.DataTable();
            dt = Connect.GetTable(TPITRMod1.strsql);
            // When TDSDetails has no rows, none of the four grids is grown or written and every
            // cursor stays at 0. The Change handlers at the end are still called.
            if (dt.Rows.Count > 0)
            {
                {
                    var withBlock3 = dt;
                    var loopTo6 = Conversions.ToInteger(withBlock3.Rows.Count - 1);
                    for (int i = 0, loopTo7 = loopTo6; i <= loopTo7; i++)
                    {
                        // Row Selection
                        if (TDS16Row >= sprTDS16_Sheet1.RowCount)
                            sprTDS16_Sheet1.RowCount = sprTDS16_Sheet1.RowCount + 1;
                        // All four grids are grown on every iteration, before the row's category
                        // is known. Only the chosen grid's cursor advances, so each grid ends with
                        // at most one trailing empty row past its data. For example, three salary
                        // rows on an empty TDS16A sheet leave that sheet at RowCount 1, with
                        // nothing written to it.
                        if (TDS16ARow >= sprTDS16A_Sheet1.RowCount)
                            sprTDS16A_Sheet1.RowCount = sprTDS16A_Sheet1.RowCount + 1;
                        if (TCSRow >= sprTCS_Sheet1.RowCount)
                            sprTCS_Sheet1.RowCount = sprTCS_Sheet1.RowCount + 1;
                        if (TDS26QBRow >= sprTDS26QB_Sheet1.RowCount)
                            sprTDS26QB_Sheet1.RowCount = sprTDS26QB_Sheet1.RowCount + 1;
                        // The routing order decides the grid. A Description of exactly "from
                        // Salary" goes to TDS16 first, even if TDSTCS is "TCS". Otherwise a TDSTCS
                        // value of "TCS" goes to TCS. Otherwise one of three named descriptions,
                        // or a DeductorTAN for which CheckPAN returns false, goes to TDS26QB.
                        // Everything left goes to TDS16A. All these comparisons are exact and
                        // case-sensitive.
                        if (Operators.CompareString(withBlock3.Rows[i]["Description"].ToString(), "from Salary", false) == 0)
                        {
                            // Salary rows copy the amounts as raw text, without the Conversion.Val
                            // normalising used by the other grids.
                            sprTDS16_Sheet1.Cells[TDS16Row, 0].Text = withBlock3.Rows[i]["DeductorTAN"].ToString();
                            sprTDS16_Sheet1.Cells[TDS16Row, 1].Text = withBlock3.Rows[i]["DeductorName"].ToString();
                            sprTDS16_Sheet1.Cells[TDS16Row, 2].Text = withBlock3.Rows[i]["AmountPaid"].ToString();
                            sprTDS16_Sheet1.Cells[TDS16Row, 3].Text = withBlock3.Rows[i]["TaxDeducted"].ToString();
                            TDS16Row = TDS16Row + 1;
                        }
                        else if (Operators.CompareString(withBlock3.Rows[i]["TDSTCS"].ToString(), "TCS", false) == 0)
                        {
                            // A non-blank TDSFor after trimming marks the entry as belonging to
                            // another person. That branch writes OthPAN and puts the amounts in
                            // columns 6 and 8. The self branch writes DeductorTAN and SpousePAN
                            // and puts the amounts in columns 5 and 7. Column 10 gets the
                            // carried-forward amount in both branches.
                            if (Operators.CompareString(Strings.Trim(withBlock3.Rows[i]["TDSFor"].ToString()), "", false) != 0)
                            {
                                sprTCS_Sheet1.Cells[TCSRow, 0].Text = "2 - Spouse or Other Person";
                                sprTCS_Sheet1.Cells[TCSRow, 2].Text = withBlock3.Rows[i]["OthPAN"].ToString();
                                // Passing the value through Val and back to a string normalises
                                // the number. For example, "2500.00" is written as "2500", and
                                // blank text is written as "0".
                                sprTCS_Sheet1.Cells[TCSRow, 6].Text = Conversions.ToString(Conversion.Val(withBlock3.Rows[i]["TaxDeducted"].ToString()));
                                sprTCS_Sheet1.Cells[TCSRow, 8].Text = Conversions.ToString(Conversion.Val(withBlock3.Rows[i]["AmountClaimed"].ToString()));
                                sprTCS_Sheet1.Cells[TCSRow, 10].Text = Conversions.ToString(Conversion.Val(withBlock3.Rows[i]["AmountCarryfd"].ToString()));
                            }
                            else
                            {
                                sprTCS_Sheet1.Cells[TCSRow, 0].Text = "1 - Self";
                                sprTCS_Sheet1.Cells[TCSRow, 1].Text = withBlock3.Rows[i]["DeductorTAN"].ToString();
                                sprTCS_Sheet1.Cells[TCSRow, 5].Text = Conversions.ToString(Conversion.Val(withBlock3.Rows[i]["TaxDeducted"].ToString()));
                                sprTCS_Sheet1.Cells[TCSRow, 7].Text = Conversions.ToString(Conversion.Val(withBlock3.Rows[i]["AmountClaimed"].ToString()));
                                sprTCS_Sheet1.Cells[TCSRow, 9].Text = withBlock3.Rows[i]["SpousePAN"].ToString();
                                sprTCS_Sheet1.Cells[TCSRow, 10].Text = Conversions.ToString(Conversion.Val(withBlock3.Rows[i]["AmountCarryfd"].ToString()));
                            }

                            // Brought-forward columns are filled only for a positive amount. The
                            // deducted year also goes through Val, so only its leading numeric
                            // part is kept.
                            if (Conversion.Val(withBlock3.Rows[i]["AmountBroughtfd"].ToString()) > 0d)
                            {
                                sprTCS_Sheet1.Cells[TCSRow, 3].Text = Conversions.ToString(Conversion.Val(withBlock3.Rows[i]["DeductedYear"].ToString()));
                                sprTCS_Sheet1.Cells[TCSRow, 4].Text = Conversions.ToString(Conversion.Val(withBlock3.Rows[i]["AmountBroughtfd"].ToString()));
                            }

                            TCSRow = TCSRow + 1;
                        }
                        else if (Operators.CompareString(withBlock3.Rows[i]["Description"].ToString(), "Rent Paid by Ind/HUF u/s 194IB", false) == 0 | Operators.CompareString(withBlock3.Rows[i]["Description"].ToString(), "Sales of Immovable Property u/s 194IA", false) == 0 | Operators.CompareString(withBlock3.Rows[i]["Description"].ToString(), "Sale of Agricultural land u/s 2(14)", false) == 0 | !TPITRMod1.CheckPAN(withBlock3.Rows[i]["DeductorTAN"].ToString()))
                        {
                            sprTDS26QB_Sheet1.Cells[TDS26QBRow, 3].Text = withBlock3.Rows[i]["DeductorTAN"].ToString();
                            // Column 16 gets the Section text before the first separator, trimmed.
                            // An en dash is checked before an ordinary hyphen, so "X1 – Y" gives
                            // "X1". A Section with neither separator is copied whole after
                            // trimming.
                            if (withBlock3.Rows[i]["Section"].ToString().Contains("–"))
                            {
                                sprTDS26QB_Sheet1.Cells[TDS26QBRow, 16].Text = withBlock3.Rows[i]["Section"].ToString().Split('–')[0].Trim();
                            }
                            else if (withBlock3.Rows[i]["Section"].ToString().Contains("-"))
                            {
                                sprTDS26QB_Sheet1.Cells[TDS26QBRow, 16].Text = withBlock3.Rows[i]["Section"].ToString().Split('-')[0].Trim();
                            }
                            else
                            {
                                sprTDS26QB_Sheet1.Cells[TDS26QBRow, 16].Text = withBlock3.Rows[i]["Section"].ToString().Trim();
                            }

                            // As in the TCS grid, the year and the brought-forward amount are
                            // written only when the amount is above zero.
                            if (Conversion.Val(withBlock3.Rows[i]["AmountBroughtfd"].ToString()) > 0d)
                            {
                                sprTDS26QB_Sheet1.Cells[TDS26QBRow, 4].Text = withBlock3.Rows[i]["DeductedYear"].ToString();
                                sprTDS26QB_Sheet1.Cells[TDS26QBRow, 5].Text = Conversions.ToString(Conversion.Val(withBlock3.Rows[i]["AmountBroughtfd"].ToString()));
                            }

                            // The other-PAN branch puts OthIncome in column 7 and TaxDeducted in
                            // column 8. The self branch puts TaxDeducted in column 6 and leaves
                            // columns 7 and 8 unset. Both branches fill columns 9 and 13.
                            if (Operators.CompareString(Strings.Trim(withBlock3.Rows[i]["TDSFor"].ToString()), "", false) != 0)
                            {
                                sprTDS26QB_Sheet1.Cells[TDS26QBRow, 0].Text = "O - Other PAN";
                                sprTDS26QB_Sheet1.Cells[TDS26QBRow, 1].Text = withBlock3.Rows[i]["OthPAN"].ToString();
                                sprTDS26QB_Sheet1.Cells[TDS26QBRow, 9].Text = Conversions.ToString(Conversion.Val(withBlock3.Rows[i]["AmountClaimed"].ToString()));
                                sprTDS26QB_Sheet1.Cells[TDS26QBRow, 7].Text = Conversions.ToString(Conversion.Val(withBlock3.Rows[i]["OthIncome"].ToString()));
                                sprTDS26QB_Sheet1.Cells[TDS26QBRow, 8].Text = Conversions.ToString(Conversion.Val(withBlock3.Rows[i]["TaxDeducted"].ToString()));
                                sprTDS26QB_Sheet1.Cells[TDS26QBRow, 13].Text = Conversions.ToString(Conversion.Val(withBlock3.Rows[i]["AmountPaid"].ToString()));
                                // The trimmed Description is mapped to a two-letter head code in
                                // column 14. A description that matches no case leaves column 14
                                // unset.
                                switch (Strings.Trim(withBlock3.Rows[i]["Description"].ToString()) ?? "")
                                {
                                    case var case12 when case12 == ("from Business / Profession"):
                                        {
                                            sprTDS26QB_Sheet1.Cells[TDS26QBRow, 14].Value = "BP";
                                            break;
                                        }

                                    // Each of the three descriptions that route rows into this
                                    // grid on its own has a case here: rent under 194IB gives HP,
                                    // property sale under 194IA gives CG, and agricultural land
                                    // gives EI.
                                    case var case13 when case13 == ("from House Property"):
                                    case var case14 when case14 == ("Rent Paid by Ind/HUF u/s 194IB"):
                                        {
                                            sprTDS26QB_Sheet1.Cells[TDS26QBRow, 14].Value = "HP";

                                            break;
                                        }

                                    case var case15 when case15 == ("from Capital Gain"):
                                    case var case16 when case16 == ("Sales of Immovable Property u/s 194IA"):
                                        {
                                            sprTDS26QB_Sheet1.Cells[TDS26QBRow, 14].Value = "CG";

                                            break;
                                        }

                                    case var case17 when case17 == ("from Other Sources"):
                                        {
                                            sprTDS26QB_Sheet1.Cells[TDS26QBRow, 14].Value = "OS";

                                            break;
                                        }

                                    case var case18 when case18 == ("from Exempt Income"):
                                    case var case19 when case19 == ("Sale of Agricultural land u/s 2(14)"):
                                        {
                                            sprTDS26QB_Sheet1.Cells[TDS26QBRow, 14].Value = "EI";

                                            break;
                                        }
                                }
                                // The carried-forward amount is copied as raw text here, while the
                                // other amounts in this row go through Val.
                                sprTDS26QB_Sheet1.Cells[TDS26QBRow, 15].Text = withBlock3.Rows[i]["AmountCarryfd"].ToString();
                            }
                            else
                            {
                                sprTDS26QB_Sheet1.Cells[TDS26QBRow, 0].Text = "S - Self";
                                sprTDS26QB_Sheet1.Cells[TDS26QBRow, 6].Text = Conversions.ToString(Conversion.Val(withBlock3.Rows[i]["TaxDeducted"].ToString()));
                                sprTDS26QB_Sheet1.Cells[TDS26QBRow, 9].Text = Conversions.ToString(Conversion.Val(withBlock3.Rows[i]["AmountClaimed"].ToString()));
                                sprTDS26QB_Sheet1.Cells[TDS26QBRow, 13].Text = Conversions.ToString(Conversion.Val(withBlock3.Rows[i]["AmountPaid"].ToString()));

                                // This mapping is the same as in the other-PAN branch. Only the
                                // amount columns written before it differ.
                                switch (Strings.Trim(withBlock3.Rows[i]["Description"].ToString()) ?? "")
                                {
                                    case var case20 when case20 == ("from Business / Profession"):
                                        {
                                            sprTDS26QB_Sheet1.Cells[TDS26QBRow, 14].Value = "BP";
                                            break;
                                        }

                                    case var case21 when case21 == ("from House Property"):
                                    case var case22 when case22 == ("Rent Paid by Ind/HUF u/s 194IB"):
                                        {
                                            sprTDS26QB_Sheet1.Cells[TDS26QBRow, 14].Value = "HP";

                                            break;
                                        }

                                    case var case23 when case23 == ("from Capital Gain"):
                                    case var case24 when case24 == ("Sales of Immovable Property u/s 194IA"):
                                        {
                                            sprTDS26QB_Sheet1.Cells[TDS26QBRow, 14].Value = "CG";

                                            break;
                                        }

                                    case var case25 when case25 == ("from Other Sources"):
                                        {
                                            sprTDS26QB_Sheet1.Cells[TDS26QBRow, 14].Value = "OS";

                                            break;
                                        }

                                    case var case26 when case26 == ("from Exempt Income"):
                                    case var case27 when case27 == ("Sale of Agricultural land u/s 2(14)"):
                                        {
                                            sprTDS26QB_Sheet1.Cells[TDS26QBRow, 14].Value = "EI";

                                            break;
                                        }
                                }

                                sprTDS26QB_Sheet1.Cells[TDS26QBRow, 15].Text = withBlock3.Rows[i]["AmountCarryfd"].ToString();
                            }

                            // Spouse columns 10 to 12 are filled only when TDSSpouse, after
                            // trimming, equals "Yes" exactly, so a value of "yes" in lower case is
                            // ignored.
                            if (Operators.CompareString(Strings.Trim(withBlock3.Rows[i]["TDSSpouse"].ToString()), "Yes", false) == 0)
                            {
                                sprTDS26QB_Sheet1.Cells[TDS26QBRow, 10].Text = Conversions.ToString(Conversion.Val(withBlock3.Rows[i]["SpouseInc"].ToString()));
                                sprTDS26QB_Sheet1.Cells[TDS26QBRow, 11].Text = Conversions.ToString(Conversion.Val(withBlock3.Rows[i]["SpouseAmount"].ToString()));
                                sprTDS26QB_Sheet1.Cells[TDS26QBRow, 12].Text = withBlock3.Rows[i]["SpousePAN"].ToString();
                            }

                            TDS26QBRow = TDS26QBRow + 1;
                        }
                        else
                        {
                            // TDS16A uses the same column layout as TDS26QB, with three
                            // differences. Brought-forward data is written for any non-zero
                            // amount, including negative ones. Description is matched without
                            // trimming. An extra 194N case maps to "NA".
                            sprTDS16A_Sheet1.Cells[TDS16ARow, 3].Text = withBlock3.Rows[i]["DeductorTAN"].ToString();
                            if (withBlock3.Rows[i]["Section"].ToString().Contains("–"))
                            {
                                sprTDS16A_Sheet1.Cells[TDS16ARow, 16].Text = withBlock3.Rows[i]["Section"].ToString().Split('–')[0].Trim();
                            }
                            else if (withBlock3.Rows[i]["Section"].ToString().Contains("-"))
                            {
                                sprTDS16A_Sheet1.Cells[TDS16ARow, 16].Text = withBlock3.Rows[i]["Section"].ToString().Split('-')[0].Trim();
                            }
                            else
                            {
                                sprTDS16A_Sheet1.Cells[TDS16ARow, 16].Text = withBlock3.Rows[i]["Section"].ToString().Trim();
                            }

                            // The test here is non-zero rather than positive, so a negative
                            // brought-forward amount is also written.
                            if (Conversion.Val(withBlock3.Rows[i]["AmountBroughtfd"].ToString()) != 0d)
                            {
                                sprTDS16A_Sheet1.Cells[TDS16ARow, 4].Text = withBlock3.Rows[i]["DeductedYear"].ToString();
                                sprTDS16A_Sheet1.Cells[TDS16ARow, 5].Text = Conversions.ToString(Conversion.Val(withBlock3.Rows[i]["AmountBroughtfd"].ToString()));
                            }

                            if (Operators.CompareString(Strings.Trim(withBlock3.Rows[i]["TDSFor"].ToString()), "", false) != 0)
                            {
                                sprTDS16A_Sheet1.Cells[TDS16ARow, 0].Text = "O - Other PAN";
                                sprTDS16A_Sheet1.Cells[TDS16ARow, 1].Text = withBlock3.Rows[i]["OthPAN"].ToString();
                                sprTDS16A_Sheet1.Cells[TDS16ARow, 9].Text = Conversions.ToString(Conversion.Val(withBlock3.Rows[i]["AmountClaimed"].ToString()));
                                sprTDS16A_Sheet1.Cells[TDS16ARow, 7].Text = Conversions.ToString(Conversion.Val(withBlock3.Rows[i]["OthIncome"].ToString()));
                                sprTDS16A_Sheet1.Cells[TDS16ARow, 8].Text = Conversions.ToString(Conversion.Val(withBlock3.Rows[i]["TaxDeducted"].ToString()));
                                sprTDS16A_Sheet1.Cells[TDS16ARow, 13].Text = Conversions.ToString(Conversion.Val(withBlock3.Rows[i]["AmountPaid"].ToString()));

                                // Description is not trimmed before matching here, so " from Other
                                // Sources" with a leading space gets no code in this grid,
                                // although the TDS26QB mapping would accept it.
                                switch (withBlock3.Rows[i]["Description"].ToString() ?? "")
                                {
                                    case var case28 when case28 == ("from Business / Profession"):
                                        {
                                            sprTDS16A_Sheet1.Cells[TDS16ARow, 14].Value = "BP";
                                            break;
                                        }

                                    case var case29 when case29 == ("from House Property"):
                                    case var case30 when case30 == ("Rent Paid by Ind/HUF u/s 194IB"):
                                        {
                                            sprTDS16A_Sheet1.Cells[TDS16ARow, 14].Value = "HP";

                                            break;
                                        }

                                    case var case31 when case31 == ("from Capital Gain"):
                                    case var case32 when case32 == ("Sales of Immovable Property u/s 194IA"):
                                        {
                                            sprTDS16A_Sheet1.Cells[TDS16ARow, 14].Value = "CG";

                                            break;
                                        }

                                    case var case33 when case33 == ("from Other Sources"):
                                        {
                                            sprTDS16A_Sheet1.Cells[TDS16ARow, 14].Value = "OS";

                                            break;
                                        }

                                    case var case34 when case34 == ("from Exempt Income"):
                                        {
                                            sprTDS16A_Sheet1.Cells[TDS16ARow, 14].Value = "EI";

                                            break;
                                        }

                                    // Only this grid maps 194N to "NA". A 194N row whose
                                    // DeductorTAN fails CheckPAN is routed to TDS26QB instead and
                                    // gets no code in column 14.
                                    case var case35 when case35 == ("TDS Deducted u/s 194N"):
                                        {
                                            sprTDS16A_Sheet1.Cells[TDS16ARow, 14].Value = "NA";
                                            break;
                                        }
                                }
                                sprTDS16A_Sheet1.Cells[TDS16ARow, 15].Text = withBlock3.Rows[i]["AmountCarryfd"].ToString();
                            }
                            else
                            {
                                sprTDS16A_Sheet1.Cells[TDS16ARow, 0].Text = "S - Self";
                                sprTDS16A_Sheet1.Cells[TDS16ARow, 6].Text = Conversions.ToString(Conversion.Val(withBlock3.Rows[i]["TaxDeducted"].ToString()));
                                sprTDS16A_Sheet1.Cells[TDS16ARow, 9].Text = Conversions.ToString(Conversion.Val(withBlock3.Rows[i]["AmountClaimed"].ToString()));
                                sprTDS16A_Sheet1.Cells[TDS16ARow, 13].Text = Conversions.ToString(Conversion.Val(withBlock3.Rows[i]["AmountPaid"].ToString()));

                                switch (withBlock3.Rows[i]["Description"].ToString() ?? "")
                                {
                                    case var case36 when case36 == ("from Business / Profession"):
                                        {
                                            sprTDS16A_Sheet1.Cells[TDS16ARow, 14].Value = "BP";
                                            break;
                                        }

                                    case var case37 when case37 == ("from House Property"):
                                    case var case38 when case38 == ("Rent Paid by Ind/HUF u/s 194IB"):
                                        {
                                            sprTDS16A_Sheet1.Cells[TDS16ARow, 14].Value = "HP";

                                            break;
                                        }

                                    case var case39 when case39 == ("from Capital Gain"):
                                    case var case40 when case40 == ("Sales of Immovable Property u/s 194IA"):
                                        {
                                            sprTDS16A_Sheet1.Cells[TDS16ARow, 14].Value = "CG";

                                            break;
                                        }

                                    case var case41 when case41 == ("from Other Sources"):
                                        {
                                            sprTDS16A_Sheet1.Cells[TDS16ARow, 14].Value = "OS";

                                            break;
                                        }

                                    case var case42 when case42 == ("from Exempt Income"):
                                        {
                                            sprTDS16A_Sheet1.Cells[TDS16ARow, 14].Value = "EI";

                                            break;
                                        }

                                    case var case43 when case43 == ("TDS Deducted u/s 194N"):
                                        {
                                            sprTDS16A_Sheet1.Cells[TDS16ARow, 14].Value = "NA";
                                            break;
                                        }
                                }
                                sprTDS16A_Sheet1.Cells[TDS16ARow, 15].Text = withBlock3.Rows[i]["AmountCarryfd"].ToString();
                            }

                            // The spouse columns follow the same exact "Yes" rule as in the
                            // TDS26QB grid.
                            if (Operators.CompareString(Strings.Trim(withBlock3.Rows[i]["TDSSpouse"].ToString()), "Yes", false) == 0)
                            {
                                sprTDS16A_Sheet1.Cells[TDS16ARow, 10].Text = Conversions.ToString(Conversion.Val(withBlock3.Rows[i]["SpouseInc"].ToString()));
                                sprTDS16A_Sheet1.Cells[TDS16ARow, 11].Text = Conversions.ToString(Conversion.Val(withBlock3.Rows[i]["SpouseAmount"].ToString()));
                                sprTDS16A_Sheet1.Cells[TDS16ARow, 12].Text = withBlock3.Rows[i]["SpousePAN"].ToString();
                            }

                            TDS16ARow = TDS16ARow + 1;
                        }
                    }
                }
            }

            // Only the last table, from the TDSDetails query, is disposed here.
            dt.Dispose();
            // The four handlers run once each, in this order, with the same synthetic row 0,
            // column 0 change. They are called only after every TDSDetails row has been placed, so
            // each handler sees its grid complete. This happens even when no TDS rows were loaded.
            sprTDS26QB_Change(RuntimeHelpers.GetObjectValue(new object()), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(this.sprTDS26QB), 0, 0));
            sprTDS16_Change(RuntimeHelpers.GetObjectValue(new object()), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(this.sprTDS16), 0, 0));
            sprTDS16A_Change(RuntimeHelpers.GetObjectValue(new object()), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(this.sprTDS16A), 0, 0));
            sprTCS_Change(RuntimeHelpers.GetObjectValue(new object()), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(this.sprTCS), 0, 0));
        }
    }
}
