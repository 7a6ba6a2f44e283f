/*
 * Fills a form's payment grids for the current assessee and assessment year, both taken from
 * TPITRMod1. Advance-tax challans and two self-assessment tax tables go into the advance-tax sheet
 * in that order, sharing one running row index. TDSDetails records are then split across three
 * sheets: TCS entries, a 26QB sheet and a 16A sheet. Once a sheet is loaded, the method calls that
 * sheet's change handler directly, so the handler's processing runs without a user edit. Every
 * query value passes through SqlLiteral, and the shared TPITRMod1.strsql field is overwritten
 * before each query.
 */
namespace ElveTra;

using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using ElvaTec;
using System;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

/// <summary>
/// Class frmITR6U_25
/// </summary>
public partial class frmITR6U_25 : Form
{
    /// <summary>
    /// The method reads four tables in a fixed order and writes into sheets that may already hold
    /// rows. It adds rows only when a write index reaches the current RowCount. It never removes or
    /// clears rows, so rows past the last one written keep whatever text they already had.
    /// </summary>
    private void FillScheduleTDS()
    {
        // The assessment-year text is escaped by SqlLiteral before it is placed inside the quoted
        // literal. The assessee number is appended through ToString without quotes.
        TPITRMod1.strsql = "Select * from AdvTaxDetails where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " And AY='" + SqlLiteral(TPITRMod1.strAY) + "'";
        DataTable rs = Connect.GetTable(TPITRMod1.strsql);
        // k is the next free row in the advance-tax sheet. It carries across all three payment
        // queries, so self-assessment rows land directly after the advance-tax rows instead of
        // overwriting them.
        int k = 0;
        int i;
        var loopTo = rs.Rows.Count - 1;
        for (i = 0; i <= loopTo; i++)
        {
            // The row is added before it is known whether this record will be written. For
            // example, a 3-row sheet and a 4th record (k = 3) make RowCount 4. If that record is
            // then skipped, k stays at 3 and the next record fills the same row.
            if (k >= sprAdvanceTax_Sheet1.RowCount)
            {
                var withBlock = sprAdvanceTax_Sheet1;
                withBlock.RowCount = withBlock.RowCount + 1;
            }
            // Only challans whose amount parses to more than zero are listed. Conversion.Val reads
            // just the leading numeric part, so a blank or DBNull amount gives 0 and "12,500"
            // gives 12. Skipped records do not advance k.
            if (Conversion.Val(rs.Rows[i]["ChallanAmount"].ToString()) > 0d)
            {
                sprAdvanceTax_Sheet1.Cells[k, 0].Text = "Advance Tax";
                sprAdvanceTax_Sheet1.Cells[k, 1].Text = rs.Rows[i]["BSRCode"].ToString();
                sprAdvanceTax_Sheet1.Cells[k, 2].Text = rs.Rows[i]["ChallanDate"].ToString();
                sprAdvanceTax_Sheet1.Cells[k, 3].Text = rs.Rows[i]["ChallanNo"].ToString();
                // The amount is stored through Value as a number, while the other cells are plain
                // Text. Any code that reads or sums column 4 therefore sees a double.
                sprAdvanceTax_Sheet1.Cells[k, 4].Value = Conversion.Val(rs.Rows[i]["ChallanAmount"].ToString());
                k = k + 1;
            }
        }
        // Self Assessment Tax
        // Show saved data
        TPITRMod1.strsql = "Select * FROM TaxPaidbeforeSelfAssessment WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() + " AND AY = '" + SqlLiteral(TPITRMod1.strAY) + "' ;";
        rs = new DataTable();
        // Self-assessment payments from TaxPaidbeforeSelfAssessment are appended at row k without
        // any amount filter. Zero or blank amounts still take a row, shown as 0.
        rs = Connect.GetTable(TPITRMod1.strsql);
        var loopTo1 = rs.Rows.Count - 1;
        for (i = 0; i <= loopTo1; i++)
        {
            if (k >= sprAdvanceTax_Sheet1.RowCount)
            {
                var withBlock1 = sprAdvanceTax_Sheet1;
                withBlock1.RowCount = withBlock1.RowCount + 1;
            }
            sprAdvanceTax_Sheet1.Cells[k, 0].Text = "SA Tax";
            sprAdvanceTax_Sheet1.Cells[k, 1].Text = rs.Rows[i]["BSRCode"].ToString();
            sprAdvanceTax_Sheet1.Cells[k, 2].Text = rs.Rows[i]["DateOfPayment"].ToString();
            sprAdvanceTax_Sheet1.Cells[k, 3].Text = rs.Rows[i]["ChallanSrNo"].ToString();
            sprAdvanceTax_Sheet1.Cells[k, 4].Value = Conversion.Val(rs.Rows[i]["Amount"].ToString());
            k = k + 1;
        }
        // SATax rows use the same column layout and the same "SA Tax" label, and are appended
        // after the previous block. Records that appear in both tables therefore show up twice.
        TPITRMod1.strsql = "Select * from SATax where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " And AY='" + SqlLiteral(TPITRMod1.strAY) + "'";
        rs = new DataTable();
        rs = Connect.GetTable(TPITRMod1.strsql);
        var loopTo2 = rs.Rows.Count - 1;
        for (i = 0; i <= loopTo2; i++)
        {
            if (k >= sprAdvanceTax_Sheet1.RowCount)
            {
                var withBlock2 = sprAdvanceTax_Sheet1;
                withBlock2.RowCount = withBlock2.RowCount + 1;
            }
            sprAdvanceTax_Sheet1.Cells[k, 0].Text = "SA Tax";
            sprAdvanceTax_Sheet1.Cells[k, 1].Text = rs.Rows[i]["BSRCode"].ToString();
            sprAdvanceTax_Sheet1.Cells[k, 2].Text = rs.Rows[i]["DateOfPayment"].ToString();
            sprAdvanceTax_Sheet1.Cells[k, 3].Text = rs.Rows[i]["ChallanSrNo"].ToString();
            sprAdvanceTax_Sheet1.Cells[k, 4].Value = Conversion.Val(rs.Rows[i]["Amount"].ToString());
            k = k + 1;
        }
        // The change handler is invoked by hand with a throwaway sender and event arguments
        // pointing at cell 0,0. It runs after all three payment blocks are written, so it sees the
        // complete sheet.
        sprAdvanceTax_Change(RuntimeHelpers.GetObjectValue(new object()), new ChangeEventArgs(new SpreadView(sprAdvanceTax), 0, 0));
        // TDS
        TPITRMod1.strsql = "Select * From TDSDetails Where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " And AY='" + SqlLiteral(TPITRMod1.strAY) + "'";
        rs = new DataTable();
        rs = Connect.GetTable(TPITRMod1.strsql);
        // Each of these holds the next free row in its own sheet. A record advances only the
        // counter of the sheet it is written to.
        int rowTDS16A = 0, rowTCS = 0, rowTDS26QB = 0;
        if (rs.Rows.Count > 0)
        {
            var loopTo3 = rs.Rows.Count - 1;
            for (i = 0; i <= loopTo3; i++)
            {
                // All three sheets are checked and grown before the record's target sheet is
                // chosen. Each sheet therefore always has a row at its own counter, whichever
                // branch runs.
                if (rowTDS26QB >= sprTDS26QB_Sheet1.RowCount)
                {
                    var withBlock3 = sprTDS26QB_Sheet1;
                    withBlock3.RowCount = withBlock3.RowCount + 1;
                }
                if (rowTDS16A >= sprTDS16A_Sheet1.RowCount)
                {
                    var withBlock4 = sprTDS16A_Sheet1;
                    withBlock4.RowCount = withBlock4.RowCount + 1;
                }
                if (rowTCS >= sprTCS_Sheet1.RowCount)
                {
                    var withBlock5 = sprTCS_Sheet1;
                    withBlock5.RowCount = withBlock5.RowCount + 1;
                }
                // The TDSTCS comparison is binary and case-sensitive, so only the exact text "TCS"
                // routes a record to the TCS sheet. "tcs" or "TCS " fall through to the TDS
                // branches.
                if (Operators.CompareString(rs.Rows[i]["TDSTCS"].ToString(), "TCS", false) == 0)
                {
                    // A TDSFor value that is blank after trimming means the credit is the
                    // assessee's own. Any other text marks it as belonging to another PAN.
                    if (Operators.CompareString(Strings.Trim(rs.Rows[i]["TDSFor"].ToString()), "", false) != 0)
                    {
                        sprTCS_Sheet1.Cells[rowTCS, 0].Text = "O - Other PAN";
                        sprTCS_Sheet1.Cells[rowTCS, 1].Text = rs.Rows[i]["DeductorTAN"].ToString();
                        sprTCS_Sheet1.Cells[rowTCS, 2].Text = rs.Rows[i]["OthPAN"].ToString();
                        // For another PAN, the amounts sit one column to the right of the self
                        // layout (6 instead of 5, 8 instead of 7). The other person's PAN goes in
                        // column 2.
                        sprTCS_Sheet1.Cells[rowTCS, 6].Text = Conversions.ToString(Conversion.Val(rs.Rows[i]["TaxDeducted"].ToString()));
                        sprTCS_Sheet1.Cells[rowTCS, 8].Text = Conversions.ToString(Conversion.Val(rs.Rows[i]["AmountClaimed"].ToString()));
                        sprTCS_Sheet1.Cells[rowTCS, 10].Text = Conversions.ToString(Conversion.Val(rs.Rows[i]["AmountCarryfd"].ToString()));
                    }
                    else
                    {
                        sprTCS_Sheet1.Cells[rowTCS, 0].Text = "S - Self";
                        sprTCS_Sheet1.Cells[rowTCS, 1].Text = rs.Rows[i]["DeductorTAN"].ToString();
                        sprTCS_Sheet1.Cells[rowTCS, 5].Text = Conversions.ToString(Conversion.Val(rs.Rows[i]["TaxDeducted"].ToString()));
                        sprTCS_Sheet1.Cells[rowTCS, 7].Text = Conversions.ToString(Conversion.Val(rs.Rows[i]["AmountClaimed"].ToString()));
                        // In the self layout, column 9 receives SpousePAN. TCS records have no
                        // TDSSpouse check, so this column is filled whenever the record is for
                        // self.
                        sprTCS_Sheet1.Cells[rowTCS, 9].Text = rs.Rows[i]["SpousePAN"].ToString();
                        sprTCS_Sheet1.Cells[rowTCS, 10].Text = Conversions.ToString(Conversion.Val(rs.Rows[i]["AmountCarryfd"].ToString()));
                    }

                    // Brought-forward year and amount are written only when the brought-forward
                    // amount parses above zero. Otherwise columns 3 and 4 keep their previous
                    // content.
                    if (Conversion.Val(rs.Rows[i]["AmountBroughtfd"].ToString()) > 0d)
                    {
                        sprTCS_Sheet1.Cells[rowTCS, 3].Text = Conversions.ToString(Conversion.Val(rs.Rows[i]["DeductedYear"].ToString()));
                        sprTCS_Sheet1.Cells[rowTCS, 4].Text = Conversions.ToString(Conversion.Val(rs.Rows[i]["AmountBroughtfd"].ToString()));
                    }

                    rowTCS = rowTCS + 1;
                }
                else if (Operators.CompareString(rs.Rows[i]["Description"].ToString(), "Rent Paid by Ind/HUF u/s 194IB", false) == 0 | Operators.CompareString(rs.Rows[i]["Description"].ToString(), "Sales of Immovable Property u/s 194IA", false) == 0 | !TPITRMod1.CheckPAN(rs.Rows[i]["DeductorTAN"].ToString()))
                {
                    // Records reach this sheet when their Description is one of the two quoted
                    // texts, or when TPITRMod1.CheckPAN returns false for the DeductorTAN. The
                    // conditions are joined with the non-short-circuit |, so CheckPAN runs for
                    // every non-TCS record.
                    sprTDS26QB_Sheet1.Cells[rowTDS26QB, 3].Text = rs.Rows[i]["DeductorTAN"].ToString();
                    if (Conversion.Val(rs.Rows[i]["AmountBroughtfd"].ToString()) > 0d)
                    {
                        sprTDS26QB_Sheet1.Cells[rowTDS26QB, 5].Text = rs.Rows[i]["DeductedYear"].ToString();
                        sprTDS26QB_Sheet1.Cells[rowTDS26QB, 6].Text = Conversions.ToString(Conversion.Val(rs.Rows[i]["AmountBroughtfd"].ToString()));
                    }
                    // Only the part of Section before the first dash is kept. The en dash is tried
                    // before the ASCII hyphen, so "194IA – Property" and "194IA - Property" both
                    // give "194IA". Text with no dash is only trimmed.
                    if (rs.Rows[i]["Section"].ToString().Contains("–"))
                    {
                        sprTDS26QB_Sheet1.Cells[rowTDS26QB, 17].Text = rs.Rows[i]["Section"].ToString().Split('–')[0].Trim();
                    }
                    else if (rs.Rows[i]["Section"].ToString().Contains("-"))
                    {
                        sprTDS26QB_Sheet1.Cells[rowTDS26QB, 17].Text = rs.Rows[i]["Section"].ToString().Split('-')[0].Trim();
                    }
                    else
                    {
                        sprTDS26QB_Sheet1.Cells[rowTDS26QB, 17].Text = rs.Rows[i]["Section"].ToString().Trim();
                    }

                    // Both TDSFor branches write the carried-forward amount and the income head.
                    // Only the other-PAN branch fills the PAN, the other-income figure and columns
                    // 9 and 8.
                    if (Operators.CompareString(Strings.Trim(rs.Rows[i]["TDSFor"].ToString()), "", false) != 0)
                    {
                        sprTDS26QB_Sheet1.Cells[rowTDS26QB, 0].Text = "O - Other PAN";
                        sprTDS26QB_Sheet1.Cells[rowTDS26QB, 1].Text = rs.Rows[i]["OthPAN"].ToString();
                        sprTDS26QB_Sheet1.Cells[rowTDS26QB, 10].Text = Conversions.ToString(Conversion.Val(rs.Rows[i]["AmountClaimed"].ToString()));
                        sprTDS26QB_Sheet1.Cells[rowTDS26QB, 9].Text = Conversions.ToString(Conversion.Val(rs.Rows[i]["AmountClaimed"].ToString()));
                        sprTDS26QB_Sheet1.Cells[rowTDS26QB, 8].Text = Conversions.ToString(Conversion.Val(rs.Rows[i]["OthIncome"].ToString()));
                        sprTDS26QB_Sheet1.Cells[rowTDS26QB, 14].Text = Conversions.ToString(Conversion.Val(rs.Rows[i]["AmountPaid"].ToString()));
                        // Each Description text maps to a two-letter income head in column 15. A
                        // Description that matches no case leaves the cell unchanged. Descriptions
                        // are compared exactly, including case and spacing.
                        switch (rs.Rows[i]["Description"].ToString() ?? "")
                        {
                            case "from House Property":
                                {
                                    sprTDS26QB_Sheet1.Cells[rowTDS26QB, 15].Value = "HP";
                                    break;
                                }

                            case "from Business / Profession":
                                {
                                    sprTDS26QB_Sheet1.Cells[rowTDS26QB, 15].Value = "BP";
                                    break;
                                }

                            // Property-sale records get "CG" here, while 194IB rent records fall
                            // to the last case and get "HP".
                            case "from Capital Gain":
                            case "Sales of Immovable Property u/s 194IA":
                                {
                                    sprTDS26QB_Sheet1.Cells[rowTDS26QB, 15].Value = "CG";
                                    break;
                                }

                            case "from Other Sources":
                                {
                                    sprTDS26QB_Sheet1.Cells[rowTDS26QB, 15].Value = "OS";
                                    break;
                                }

                            case "from Exempt Income":
                                {
                                    sprTDS26QB_Sheet1.Cells[rowTDS26QB, 15].Value = "EI";
                                    break;
                                }

                            case "Rent Paid by Ind/HUF u/s 194IB":
                                {
                                    sprTDS26QB_Sheet1.Cells[rowTDS26QB, 15].Value = "HP";
                                    break;
                                }
                        }
                        // The carried-forward amount is copied as raw text, not passed through
                        // Conversion.Val. A DBNull therefore shows as an empty cell rather than 0.
                        sprTDS26QB_Sheet1.Cells[rowTDS26QB, 16].Text = rs.Rows[i]["AmountCarryfd"].ToString();
                    }
                    else
                    {
                        // For self records the tax deducted goes to column 7. No PAN cell is
                        // written in this sheet.
                        sprTDS26QB_Sheet1.Cells[rowTDS26QB, 0].Text = "S - Self";
                        sprTDS26QB_Sheet1.Cells[rowTDS26QB, 7].Text = Conversions.ToString(Conversion.Val(rs.Rows[i]["TaxDeducted"].ToString()));
                        sprTDS26QB_Sheet1.Cells[rowTDS26QB, 10].Text = Conversions.ToString(Conversion.Val(rs.Rows[i]["AmountClaimed"].ToString()));
                        sprTDS26QB_Sheet1.Cells[rowTDS26QB, 14].Text = Conversions.ToString(Conversion.Val(rs.Rows[i]["AmountPaid"].ToString()));
                        switch (rs.Rows[i]["Description"].ToString() ?? "")
                        {
                            case "from House Property":
                                {
                                    sprTDS26QB_Sheet1.Cells[rowTDS26QB, 15].Value = "HP";
                                    break;
                                }

                            case "from Business / Profession":
                                {
                                    sprTDS26QB_Sheet1.Cells[rowTDS26QB, 15].Value = "BP";
                                    break;
                                }

                            case "from Capital Gain":
                            case "Sales of Immovable Property u/s 194IA":
                                {
                                    sprTDS26QB_Sheet1.Cells[rowTDS26QB, 15].Value = "CG";
                                    break;
                                }

                            case "from Other Sources":
                                {
                                    sprTDS26QB_Sheet1.Cells[rowTDS26QB, 15].Value = "OS";
                                    break;
                                }

                            case "from Exempt Income":
                                {
                                    sprTDS26QB_Sheet1.Cells[rowTDS26QB, 15].Value = "EI";
                                    break;
                                }

                            case "Rent Paid by Ind/HUF u/s 194IB":
                                {
                                    sprTDS26QB_Sheet1.Cells[rowTDS26QB, 15].Value = "HP";
                                    break;
                                }
                        }
                        sprTDS26QB_Sheet1.Cells[rowTDS26QB, 16].Text = rs.Rows[i]["AmountCarryfd"].ToString();
                    }

                    // Spouse income, amount and PAN are written only when TDSSpouse trims to
                    // exactly "Yes". They fill columns 11 to 13 of this sheet.
                    if (Operators.CompareString(Strings.Trim(rs.Rows[i]["TDSSpouse"].ToString()), "Yes", false) == 0)
                    {
                        sprTDS26QB_Sheet1.Cells[rowTDS26QB, 11].Text = Conversions.ToString(Conversion.Val(rs.Rows[i]["SpouseInc"].ToString()));
                        sprTDS26QB_Sheet1.Cells[rowTDS26QB, 12].Text = Conversions.ToString(Conversion.Val(rs.Rows[i]["SpouseAmount"].ToString()));
                        sprTDS26QB_Sheet1.Cells[rowTDS26QB, 13].Text = rs.Rows[i]["SpousePAN"].ToString();
                    }

                    rowTDS26QB = rowTDS26QB + 1;
                }
                else
                {
                    // This is the default route for non-TCS records that match neither rule above.
                    // Here the TAN sits in column 3, and the remaining layout is one column to the
                    // left of the 26QB sheet.
                    sprTDS16A_Sheet1.Cells[rowTDS16A, 3].Text = rs.Rows[i]["DeductorTAN"].ToString();
                    // Unlike the TCS and 26QB sheets, this test is "not zero". A negative
                    // brought-forward amount therefore still fills columns 4 and 5.
                    if (Conversion.Val(rs.Rows[i]["AmountBroughtfd"].ToString()) != 0d)
                    {
                        sprTDS16A_Sheet1.Cells[rowTDS16A, 4].Text = rs.Rows[i]["DeductedYear"].ToString();
                        sprTDS16A_Sheet1.Cells[rowTDS16A, 5].Text = Conversions.ToString(Conversion.Val(rs.Rows[i]["AmountBroughtfd"].ToString()));
                    }
                    if (rs.Rows[i]["Section"].ToString().Contains("–"))
                    {
                        sprTDS16A_Sheet1.Cells[rowTDS16A, 16].Text = rs.Rows[i]["Section"].ToString().Split('–')[0].Trim();
                    }
                    else if (rs.Rows[i]["Section"].ToString().Contains("-"))
                    {
                        sprTDS16A_Sheet1.Cells[rowTDS16A, 16].Text = rs.Rows[i]["Section"].ToString().Split('-')[0].Trim();
                    }
                    else
                    {
                        sprTDS16A_Sheet1.Cells[rowTDS16A, 16].Text = rs.Rows[i]["Section"].ToString().Trim();
                    }

                    if (Operators.CompareString(Strings.Trim(rs.Rows[i]["TDSFor"].ToString()), "", false) != 0)
                    {
                        sprTDS16A_Sheet1.Cells[rowTDS16A, 0].Text = "O - Other PAN";
                        sprTDS16A_Sheet1.Cells[rowTDS16A, 1].Text = rs.Rows[i]["OthPAN"].ToString();
                        sprTDS16A_Sheet1.Cells[rowTDS16A, 9].Text = Conversions.ToString(Conversion.Val(rs.Rows[i]["AmountClaimed"].ToString()));
                        sprTDS16A_Sheet1.Cells[rowTDS16A, 8].Text = Conversions.ToString(Conversion.Val(rs.Rows[i]["AmountClaimed"].ToString()));
                        sprTDS16A_Sheet1.Cells[rowTDS16A, 7].Text = Conversions.ToString(Conversion.Val(rs.Rows[i]["OthIncome"].ToString()));
                        // Column 12 receives OthPAN here. If TDSSpouse is "Yes", the spouse block
                        // below runs later and overwrites column 12 with SpousePAN, so the spouse
                        // PAN wins.
                        sprTDS16A_Sheet1.Cells[rowTDS16A, 12].Text = rs.Rows[i]["OthPAN"].ToString();
                        sprTDS16A_Sheet1.Cells[rowTDS16A, 13].Text = Conversions.ToString(Conversion.Val(rs.Rows[i]["AmountPaid"].ToString()));
                        // This mapping handles more Descriptions than the 26QB sheet. 194N
                        // cash-withdrawal records are marked "NA", and a Description with no match
                        // leaves column 14 as it was.
                        switch (rs.Rows[i]["Description"].ToString() ?? "")
                        {
                            case "Rent Paid by Ind/HUF u/s 194IB":
                                {
                                    sprTDS16A_Sheet1.Cells[rowTDS16A, 14].Value = "HP";
                                    break;
                                }

                            case "Sales of Immovable Property u/s 194IA":
                                {
                                    sprTDS16A_Sheet1.Cells[rowTDS16A, 14].Value = "CG";
                                    break;
                                }

                            case "TDS Deducted u/s 194N":
                                {
                                    sprTDS16A_Sheet1.Cells[rowTDS16A, 14].Value = "NA";
                                    break;
                                }

                            case "from House Property":
                                {
                                    sprTDS16A_Sheet1.Cells[rowTDS16A, 14].Value = "HP";
                                    break;
                                }

                            case "from Business / Profession":
                                {
                                    sprTDS16A_Sheet1.Cells[rowTDS16A, 14].Value = "BP";
                                    break;
                                }

                            case "from Capital Gain":
                                {
                                    sprTDS16A_Sheet1.Cells[rowTDS16A, 14].Value = "CG";
                                    break;
                                }

                            case "from Other Sources":
                                {
                                    sprTDS16A_Sheet1.Cells[rowTDS16A, 14].Value = "OS";
                                    break;
                                }

                            case "from Exempt Income":
                                {
                                    sprTDS16A_Sheet1.Cells[rowTDS16A, 14].Value = "EI";
                                    break;
                                }
                        }
                        sprTDS16A_Sheet1.Cells[rowTDS16A, 15].Text = rs.Rows[i]["AmountCarryfd"].ToString();
                    }
                    else
                    {
                        // For self records the tax deducted goes to column 6. Columns 7, 8 and 12
                        // are left to the spouse block or to earlier content.
                        sprTDS16A_Sheet1.Cells[rowTDS16A, 0].Text = "S - Self";
                        sprTDS16A_Sheet1.Cells[rowTDS16A, 6].Text = Conversions.ToString(Conversion.Val(rs.Rows[i]["TaxDeducted"].ToString()));
                        sprTDS16A_Sheet1.Cells[rowTDS16A, 9].Text = Conversions.ToString(Conversion.Val(rs.Rows[i]["AmountClaimed"].ToString()));
                        sprTDS16A_Sheet1.Cells[rowTDS16A, 13].Text = Conversions.ToString(Conversion.Val(rs.Rows[i]["AmountPaid"].ToString()));
                        switch (rs.Rows[i]["Description"].ToString() ?? "")
                        {
                            case "Rent Paid by Ind/HUF u/s 194IB":
                                {
                                    sprTDS16A_Sheet1.Cells[rowTDS16A, 14].Value = "HP";
                                    break;
                                }

                            case "Sales of Immovable Property u/s 194IA":
                                {
                                    sprTDS16A_Sheet1.Cells[rowTDS16A, 14].Value = "CG";
                                    break;
                                }

                            case "TDS Deducted u/s 194N":
                                {
                                    sprTDS16A_Sheet1.Cells[rowTDS16A, 14].Value = "NA";
                                    break;
                                }

                            case "from House Property":
                                {
                                    sprTDS16A_Sheet1.Cells[rowTDS16A, 14].Value = "HP";
                                    break;
                                }

                            case "from Business / Profession":
                                {
                                    sprTDS16A_Sheet1.Cells[rowTDS16A, 14].Value = "BP";
                                    break;
                                }

                            case "from Capital Gain":
                                {
                                    sprTDS16A_Sheet1.Cells[rowTDS16A, 14].Value = "CG";
                                    break;
                                }

                            case "from Other Sources":
                                {
                                    sprTDS16A_Sheet1.Cells[rowTDS16A, 14].Value = "OS";
                                    break;
                                }

                            case "from Exempt Income":
                                {
                                    sprTDS16A_Sheet1.Cells[rowTDS16A, 14].Value = "EI";
                                    break;
                                }
                        }
                        sprTDS16A_Sheet1.Cells[rowTDS16A, 15].Text = rs.Rows[i]["AmountCarryfd"].ToString();
                    }

                    // The spouse block runs after either TDSFor branch has written its values. Its
                    // column-12 write therefore replaces any OthPAN placed there.
                    if (Operators.CompareString(Strings.Trim(rs.Rows[i]["TDSSpouse"].ToString()), "Yes", false) == 0)
                    {
                        sprTDS16A_Sheet1.Cells[rowTDS16A, 10].Text = Conversions.ToString(Conversion.Val(rs.Rows[i]["SpouseInc"].ToString()));
                        sprTDS16A_Sheet1.Cells[rowTDS16A, 11].Text = Conversions.ToString(Conversion.Val(rs.Rows[i]["SpouseAmount"].ToString()));
                        sprTDS16A_Sheet1.Cells[rowTDS16A, 12].Text = rs.Rows[i]["SpousePAN"].ToString();
                    }

                    rowTDS16A = rowTDS16A + 1;
                }
            }
        }
        // Only the last DataTable (TDSDetails) is disposed here. It is disposed even when it
        // returned no rows.
        rs.Dispose();
        // The three change handlers run after every TDSDetails record has been placed. Each one is
        // given a view of its own sheet and cell 0,0, the same pattern used for the advance-tax
        // sheet.
        sprTDS26QB_Change(RuntimeHelpers.GetObjectValue(new object()), new ChangeEventArgs(new SpreadView(sprTDS26QB), 0, 0));
        sprTDS16A_Change(RuntimeHelpers.GetObjectValue(new object()), new ChangeEventArgs(new SpreadView(sprTDS16A), 0, 0));
        sprTCS_Change(RuntimeHelpers.GetObjectValue(new object()), new ChangeEventArgs(new SpreadView(sprTCS), 0, 0));
    }

    /// <summary>
    /// Escapes a value for use inside a single-quoted SQL literal by doubling each apostrophe. For
    /// example, a'b becomes a''b, and text with no apostrophe comes back unchanged.
    /// </summary>
    private static string SqlLiteral(string value)
    {
        // Null stays null. String concatenation then treats it as empty, so the query compares
        // against ''.
        return value == null ? null : value.Replace("'", "''");
    }

    /// <summary>
    /// Records this grid in the shared TPITRMod1.activeSpread field when a mouse button is pressed
    /// on it. The field is overwritten on every press, so it always names the grid pressed most
    /// recently through this handler.
    /// </summary>
    private void spr115TDPaymentDetails_MouseDown(object sender, MouseEventArgs e)
    {
        TPITRMod1.activeSpread = spr115TDPaymentDetails;
    }
}
