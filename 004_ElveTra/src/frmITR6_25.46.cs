/*
 * Loads saved depreciation, section 35 deduction and capital-gain set-off figures for the current
 * assessee from the database into the form's spreadsheet grids. FillDepreciation first reads
 * depreciation rows and splits them by block of asset. It matches each row on rate and block name
 * to a grid column and adds its amounts cell by cell into the plant-and-machinery sheet and the
 * other-assets sheet. It then writes section-wise deduction totals into the section 35 sheet.
 * CGIntraSetoff copies each set-off row into the grid row picked by its label. Both methods read
 * the assessee number and year strings from TPITRMod1, reuse its shared strsql field, and build
 * SQL text by concatenation, passing string values through SqlQuote.
 */
using ElvaTec;
using FarPoint.Win;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Data;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR6_25 : Form
    {

        /// <summary>
        /// Prepares text for use inside a single-quoted SQL literal. Null becomes an empty string,
        /// and each backslash and each single quote is doubled, so a'b\c becomes a''b\\c.
        /// </summary>
        private static string SqlQuote(string value)
        {
            if (value == null)
            {
                return "";
            }
            return value.Replace("\\", "\\\\").Replace("'", "''");
        }

        /// <summary>
        /// Fills three grids from two queries. Each grid is reset or overwritten only under the
        /// conditions noted below, so cells can keep values from an earlier load.
        /// </summary>
        private void FillDepreciation()
        {
            // This query filters on the financial year string, strFY, while the section 35 query
            // below uses the assessment year, strAY. The numeric assessee number is placed in the
            // SQL without quotes.
            TPITRMod1.strsql = "select * from FinDepreciationSheet where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and FY='" + SqlQuote(TPITRMod1.strFY) + "'";
            DataRow[] plantRows;
            DataRow[] otherRows;
            int otherColumn;
            int plantColumn;

            DataTable dataTable = Connect.GetTable(TPITRMod1.strsql);
            // The ampersand is part of the block name inside the filter literal, so only rows
            // whose block is exactly this name are picked up here.
            plantRows = dataTable.Select("BlockOfAsset='Plant & Machinery'", "");
            // The grids are zeroed only when the query returned rows. An empty result leaves
            // whatever the plant sheet and the other-assets sheet already showed.
            if (dataTable.Rows.Count > 0)
            {
                int lastRow = sprDPM_Sheet1.RowCount - 1;
                for (int row = 0; row <= lastRow; row++)
                {
                    int lastCol = sprDPM_Sheet1.ColumnCount - 1;
                    // Starts at column 1, so column 0 keeps its contents while every other cell is
                    // reset to 0 before accumulation.
                    for (int col = 1; col <= lastCol; col++)
                    {
                        sprDPM_Sheet1.Cells[row, col].Value = 0;
                    }
                }
                // Rows are added, not assigned, so several rows with the same rate sum into one
                // column.
                foreach (DataRow dataRow in plantRows)
                {
                    if (Conversions.ToDouble(dataRow["DepRate"].ToString()) == 15.0)
                    {
                        plantColumn = 1;
                    }
                    else if (Conversions.ToDouble(dataRow["DepRate"].ToString()) == 30.0)
                    {
                        plantColumn = 2;
                    }
                    else if (Conversions.ToDouble(dataRow["DepRate"].ToString()) == 40.0)
                    {
                        plantColumn = 3;
                    }
                    else if (Conversions.ToDouble(dataRow["DepRate"].ToString()) == 45.0)
                    {
                        plantColumn = 4;
                    }
                    else
                    {
                        plantColumn = -1;
                    }
                    if (plantColumn == -1)
                    {
                        continue;
                    }
                    // The 45 percent column never receives an opening balance; it gets only the
                    // other amounts.
                    if (plantColumn != 4)
                    {
                        // Conversion.Val reads the current cell (0 after the reset) and adds the
                        // row's amount. For example, two 15 percent rows with opening balances
                        // 1000 and 500 leave 1500 in row 0, column 1. Non-numeric text counts as
                        // 0.
                        sprDPM_Sheet1.Cells[0, plantColumn].Value = Conversion.Val(sprDPM_Sheet1.Cells[0, plantColumn].Value) + Conversion.Val(dataRow["OpeningBal"].ToString());
                    }
                    // Rows 3, 6, 12 and 14 of this sheet are not written by this loop.
                    sprDPM_Sheet1.Cells[1, plantColumn].Value = Conversion.Val(sprDPM_Sheet1.Cells[1, plantColumn].Value) + Conversion.Val(dataRow["AddBef30Sep"].ToString());
                    sprDPM_Sheet1.Cells[2, plantColumn].Value = Conversion.Val(sprDPM_Sheet1.Cells[2, plantColumn].Value) + Conversion.Val(dataRow["SaleBef30Sep"].ToString());
                    sprDPM_Sheet1.Cells[4, plantColumn].Value = Conversion.Val(sprDPM_Sheet1.Cells[4, plantColumn].Value) + Conversion.Val(dataRow["AddAft30Sep"].ToString());
                    sprDPM_Sheet1.Cells[5, plantColumn].Value = Conversion.Val(sprDPM_Sheet1.Cells[5, plantColumn].Value) + Conversion.Val(dataRow["SaleAft30Sep"].ToString());
                    sprDPM_Sheet1.Cells[7, plantColumn].Value = Conversion.Val(sprDPM_Sheet1.Cells[7, plantColumn].Value) + Conversion.Val(dataRow["DeprOn30Sep"].ToString());
                    sprDPM_Sheet1.Cells[8, plantColumn].Value = Conversion.Val(sprDPM_Sheet1.Cells[8, plantColumn].Value) + Conversion.Val(dataRow["DeprOn31Mar"].ToString());
                    sprDPM_Sheet1.Cells[9, plantColumn].Value = Conversion.Val(sprDPM_Sheet1.Cells[9, plantColumn].Value) + Conversion.Val(dataRow["DeprOnBefore30Sep"].ToString());
                    sprDPM_Sheet1.Cells[10, plantColumn].Value = Conversion.Val(sprDPM_Sheet1.Cells[10, plantColumn].Value) + Conversion.Val(dataRow["DeprOnAfter30Sep"].ToString());
                    sprDPM_Sheet1.Cells[11, plantColumn].Value = Conversion.Val(sprDPM_Sheet1.Cells[11, plantColumn].Value) + Conversion.Val(dataRow["AdditionalDep180Days"].ToString());
                    sprDPM_Sheet1.Cells[13, plantColumn].Value = Conversion.Val(sprDPM_Sheet1.Cells[13, plantColumn].Value) + Conversion.Val(dataRow["DepDisallow"].ToString());
                    sprDPM_Sheet1.Cells[15, plantColumn].Value = Conversion.Val(sprDPM_Sheet1.Cells[15, plantColumn].Value) + Conversion.Val(dataRow["PropAggDep"].ToString());
                    sprDPM_Sheet1.Cells[16, plantColumn].Value = Conversion.Val(sprDPM_Sheet1.Cells[16, plantColumn].Value) + Conversion.Val(dataRow["Expenditure"].ToString());
                    sprDPM_Sheet1.Cells[17, plantColumn].Value = Conversion.Val(sprDPM_Sheet1.Cells[17, plantColumn].Value) + Conversion.Val(dataRow["CapitalGainOrLoss"].ToString());
                }
            }
            // Takes every row whose block is not plant and machinery. These rows are placed by
            // block name and rate together.
            otherRows = dataTable.Select("BlockOfAsset NOT IN('Plant & Machinery')", "");
            if (dataTable.Rows.Count > 0)
            {
                int lastRow = sprDOA_Sheet1.RowCount - 1;
                for (int row = 0; row <= lastRow; row++)
                {
                    int lastCol = sprDOA_Sheet1.ColumnCount - 1;
                    for (int col = 1; col <= lastCol; col++)
                    {
                        sprDOA_Sheet1.Cells[row, col].Value = 0;
                    }
                }
                foreach (DataRow dataRow2 in otherRows)
                {
                    // Both sides of the non-short-circuit & are evaluated, so the rate is always
                    // parsed. CompareString with TextCompare false is a case-sensitive match, so
                    // land does not match Land. Building goes to column 2, 3 or 4 by rate (5, 10
                    // or 40). A Building row at 15 matches no case and is ignored.
                    if (Conversions.ToDouble(dataRow2["DepRate"].ToString()) == 0.0 & Operators.CompareString(dataRow2["BlockOfAsset"].ToString(), "Land", TextCompare: false) == 0)
                    {
                        otherColumn = 1;
                    }
                    else if (Conversions.ToDouble(dataRow2["DepRate"].ToString()) == 5.0 & Operators.CompareString(dataRow2["BlockOfAsset"].ToString(), "Building", TextCompare: false) == 0)
                    {
                        otherColumn = 2;
                    }
                    else if (Conversions.ToDouble(dataRow2["DepRate"].ToString()) == 10.0 & Operators.CompareString(dataRow2["BlockOfAsset"].ToString(), "Building", TextCompare: false) == 0)
                    {
                        otherColumn = 3;
                    }
                    else if (Conversions.ToDouble(dataRow2["DepRate"].ToString()) == 40.0 & Operators.CompareString(dataRow2["BlockOfAsset"].ToString(), "Building", TextCompare: false) == 0)
                    {
                        otherColumn = 4;
                    }
                    else if (Conversions.ToDouble(dataRow2["DepRate"].ToString()) == 10.0 & Operators.CompareString(dataRow2["BlockOfAsset"].ToString(), "Furniture & Fittings", TextCompare: false) == 0)
                    {
                        otherColumn = 5;
                    }
                    else if (Conversions.ToDouble(dataRow2["DepRate"].ToString()) == 25.0 & Operators.CompareString(dataRow2["BlockOfAsset"].ToString(), "Intangible Assets", TextCompare: false) == 0)
                    {
                        otherColumn = 6;
                    }
                    else if (Conversions.ToDouble(dataRow2["DepRate"].ToString()) == 20.0 & Operators.CompareString(dataRow2["BlockOfAsset"].ToString(), "Ships", TextCompare: false) == 0)
                    {
                        otherColumn = 7;
                    }
                    else
                    {
                        otherColumn = -1;
                    }
                    // The Land column receives only rows 0 and 15. Additions, sales and
                    // depreciation amounts from Land rows are never written.
                    if (otherColumn == 1)
                    {
                        sprDOA_Sheet1.Cells[0, otherColumn].Value = Conversion.Val(sprDOA_Sheet1.Cells[0, otherColumn].Value) + Conversion.Val(dataRow2["OpeningBal"].ToString());
                        sprDOA_Sheet1.Cells[15, otherColumn].Value = Conversion.Val(sprDOA_Sheet1.Cells[0, otherColumn].Value) + Conversion.Val(dataRow2["OpeningBal"].ToString());
                    }
                    else if (otherColumn != -1)
                    {
                        // This sheet uses a shorter row layout than the plant sheet. DepDisallow
                        // goes to row 10, and PropAggDep, Expenditure and CapitalGainOrLoss go to
                        // rows 12 to 14 instead of 15 to 17. There are no rows here for the before
                        // and after 30 September depreciation split or the 180-day additional
                        // depreciation.
                        sprDOA_Sheet1.Cells[0, otherColumn].Value = Conversion.Val(sprDOA_Sheet1.Cells[0, otherColumn].Value) + Conversion.Val(dataRow2["OpeningBal"].ToString());
                        sprDOA_Sheet1.Cells[1, otherColumn].Value = Conversion.Val(sprDOA_Sheet1.Cells[1, otherColumn].Value) + Conversion.Val(dataRow2["AddBef30Sep"].ToString());
                        sprDOA_Sheet1.Cells[2, otherColumn].Value = Conversion.Val(sprDOA_Sheet1.Cells[2, otherColumn].Value) + Conversion.Val(dataRow2["SaleBef30Sep"].ToString());
                        sprDOA_Sheet1.Cells[4, otherColumn].Value = Conversion.Val(sprDOA_Sheet1.Cells[4, otherColumn].Value) + Conversion.Val(dataRow2["AddAft30Sep"].ToString());
                        sprDOA_Sheet1.Cells[5, otherColumn].Value = Conversion.Val(sprDOA_Sheet1.Cells[5, otherColumn].Value) + Conversion.Val(dataRow2["SaleAft30Sep"].ToString());
                        sprDOA_Sheet1.Cells[7, otherColumn].Value = Conversion.Val(sprDOA_Sheet1.Cells[7, otherColumn].Value) + Conversion.Val(dataRow2["DeprOn30Sep"].ToString());
                        sprDOA_Sheet1.Cells[8, otherColumn].Value = Conversion.Val(sprDOA_Sheet1.Cells[8, otherColumn].Value) + Conversion.Val(dataRow2["DeprOn31Mar"].ToString());
                        sprDOA_Sheet1.Cells[10, otherColumn].Value = Conversion.Val(sprDOA_Sheet1.Cells[10, otherColumn].Value) + Conversion.Val(dataRow2["DepDisallow"].ToString());
                        sprDOA_Sheet1.Cells[12, otherColumn].Value = Conversion.Val(sprDOA_Sheet1.Cells[12, otherColumn].Value) + Conversion.Val(dataRow2["PropAggDep"].ToString());
                        sprDOA_Sheet1.Cells[13, otherColumn].Value = Conversion.Val(sprDOA_Sheet1.Cells[13, otherColumn].Value) + Conversion.Val(dataRow2["Expenditure"].ToString());
                        sprDOA_Sheet1.Cells[14, otherColumn].Value = Conversion.Val(sprDOA_Sheet1.Cells[14, otherColumn].Value) + Conversion.Val(dataRow2["CapitalGainOrLoss"].ToString());
                    }
                }
            }
            // Declared outside the loop, so a row with an empty SectionName reuses the previous
            // row's section text and is written to the same grid row.
            string text = "";
            // Totals debited and allowable amounts per section name for the assessee and
            // assessment year.
            TPITRMod1.strsql = "SELECT SectionName,sum(AmtDebited) as AmtDebited,sum(AmtAllowable) as AmtAllowable FROM DeductionSec35 WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() + " AND AY = '" + SqlQuote(TPITRMod1.strAY) + "' group by SectionName ";
            dataTable = new DataTable();
            dataTable.Clear();
            dataTable = Connect.GetTable(TPITRMod1.strsql);
            // A short counter is used, so more than 32768 rows make the checked cast throw
            // OverflowException. An empty table gives -1 and the loop body never runs.
            short lastIndex = checked((short)(dataTable.Rows.Count - 1));
            for (short rowIndex = 0; rowIndex <= lastIndex; rowIndex = checked((short)unchecked(rowIndex + 1)))
            {
                if (Operators.CompareString(dataTable.Rows[rowIndex]["SectionName"].ToString(), "", TextCompare: false) != 0)
                {
                    // Keeps the part before the first hyphen, trailing space included. For
                    // example, "35(2AB) - research" gives "35(2AB) ", which matches case 6. A name
                    // without a hyphen is kept whole and matches only if it equals a case label
                    // exactly.
                    text = dataTable.Rows[rowIndex]["SectionName"].ToString().Split('-')[0];
                }
                int targetRow;
                switch (text)
                {
                    case "35(1)(i) ":
                        targetRow = 0;
                        break;
                    case "35(1)(ii) ":
                        targetRow = 1;
                        break;
                    case "35(1)(iia) ":
                        targetRow = 2;
                        break;
                    case "35(1)(iii) ":
                        targetRow = 3;
                        break;
                    case "35(1)(iv) ":
                        targetRow = 4;
                        break;
                    case "35(2AA) ":
                        targetRow = 5;
                        break;
                    case "35(2AB) ":
                        targetRow = 6;
                        break;
                    case "35CCC ":
                        targetRow = 7;
                        break;
                    case "35CCD ":
                        targetRow = 8;
                        break;
                    // Unrecognised sections skip the rest of the iteration, so no cell is touched
                    // for them.
                    default:
                        continue;
                }
                // Assigns rather than adds: column 1 gets the debited total and column 2 the
                // allowable total. This grid is never cleared here, so rows for sections absent
                // from the result keep their earlier values.
                sprDeduction35_Sheet1.Cells[targetRow, 1].Value = Conversion.Val(dataTable.Rows[rowIndex]["AmtDebited"].ToString());
                sprDeduction35_Sheet1.Cells[targetRow, 2].Value = Conversion.Val(dataTable.Rows[rowIndex]["AmtAllowable"].ToString());
            }
            // Only the second table is still referenced at this point; the first was replaced when
            // dataTable was reassigned.
            dataTable.Dispose();
            // The change handlers are invoked directly with null sender and arguments, after both
            // depreciation grids have been filled.
            sprDPM_Change(null, null);
            sprDOA_Change(null, null);
        }

        /// <summary>
        /// Copies saved capital-gain set-off rows for the assessee and assessment year into the
        /// set-off grid, one grid row per label.
        /// </summary>
        private void CGIntraSetoff()
        {
            // Unlike the depreciation query, the assessee number is placed inside quotes here.
            TPITRMod1.strsql = "select * from CGSetoff where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' and AY='" + SqlQuote(TPITRMod1.strAY) + "'";
            DataTable dataTable = new DataTable();
            dataTable = Connect.GetTable(TPITRMod1.strsql);
            string left = "";
            // Declared outside the loop, so its value carries from one row to the next. The first
            // row defaults to 0.
            short targetRow = 0;
            // With no rows the grid is left exactly as it was; nothing is cleared.
            if (dataTable.Rows.Count > 0)
            {
                short lastIndex = checked((short)(dataTable.Rows.Count - 1));
                for (short rowIndex = 0; rowIndex <= lastIndex; rowIndex = checked((short)unchecked(rowIndex + 1)))
                {
                    // The value is already a string when IsDBNull is checked. A null field reaches
                    // the switch as the empty string, matches no case, and reuses the previous
                    // targetRow.
                    left = Conversions.ToString(Interaction.IIf(Information.IsDBNull(dataTable.Rows[rowIndex]["TypeOfCapital"].ToString()), "", dataTable.Rows[rowIndex]["TypeOfCapital"].ToString()));
                    // Labels must match exactly and case-sensitively, including the trailing space
                    // on the last two and the missing space in "@10%" and "@20%". A label that
                    // matches no case keeps the previous row's target, so its values overwrite
                    // that row. Grid rows 5 and 9 are never targeted.
                    switch (left)
                    {
                        case "Loss to be set off":
                            targetRow = 0;
                            break;
                        case "Short Term Capital Gain @ 15 %":
                            targetRow = 1;
                            break;
                        case "Short Term Capital Gain @ 20 %":
                            targetRow = 2;
                            break;
                        case "Short Term Capital Gain @ 30 %":
                            targetRow = 3;
                            break;
                        case "Short Term Capital Gain @ App.":
                            targetRow = 4;
                            break;
                        case "Long Term Capital Gain @ 10%":
                            targetRow = 6;
                            break;
                        case "Long Term Capital Gain @ 12.5 %":
                            targetRow = 7;
                            break;
                        case "Long Term Capital Gain @20%":
                            targetRow = 8;
                            break;
                        case "Total Loss set off ":
                            targetRow = 10;
                            break;
                        case "Loss remaining after set off ":
                            targetRow = 11;
                            break;
                    }
                    // Writes columns 2 to 6, 8 to 10 and 12, and never columns 7 and 11. Cells are
                    // assigned, so a later row with the same label replaces an earlier one. Blank
                    // or non-numeric amounts become 0 through Conversion.Val.
                    sprCGSetOffLOsses_Sheet1.Cells[targetRow, 2].Value = Conversion.Val(dataTable.Rows[rowIndex]["Income"].ToString());
                    sprCGSetOffLOsses_Sheet1.Cells[targetRow, 3].Value = Conversion.Val(dataTable.Rows[rowIndex]["STCG15"].ToString());
                    sprCGSetOffLOsses_Sheet1.Cells[targetRow, 4].Value = Conversion.Val(dataTable.Rows[rowIndex]["STCG20"].ToString());
                    sprCGSetOffLOsses_Sheet1.Cells[targetRow, 5].Value = Conversion.Val(dataTable.Rows[rowIndex]["STCG30"].ToString());
                    sprCGSetOffLOsses_Sheet1.Cells[targetRow, 6].Value = Conversion.Val(dataTable.Rows[rowIndex]["STCGApp"].ToString());
                    sprCGSetOffLOsses_Sheet1.Cells[targetRow, 8].Value = Conversion.Val(dataTable.Rows[rowIndex]["LTCG10"].ToString());
                    sprCGSetOffLOsses_Sheet1.Cells[targetRow, 9].Value = Conversion.Val(dataTable.Rows[rowIndex]["LTCG125"].ToString());
                    sprCGSetOffLOsses_Sheet1.Cells[targetRow, 10].Value = Conversion.Val(dataTable.Rows[rowIndex]["LTCG20"].ToString());
                    sprCGSetOffLOsses_Sheet1.Cells[targetRow, 12].Value = Conversion.Val(dataTable.Rows[rowIndex]["CGafterSetOff"].ToString());
                }
            }
        }
    }
}
