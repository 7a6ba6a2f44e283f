/*
 * Loads an assessee's saved depreciation, Section 35 deduction and capital-gain set-off figures
 * from the database into the form's FarPoint spread sheets. Each query is built into the shared
 * TPITRMod1.strsql from TPITRMod1.intAssesseeNo and either strFY (depreciation) or strAY
 * (deductions and set-off), then read through Connect.GetTable into a DataTable. FillDepreciation
 * sums depreciation rows into the plant-and-machinery and other-asset sheets by rate and block,
 * copies grouped Section 35 totals, and only then runs the two sheets' change handlers.
 * CGIntraSetoff places each set-off row on a sheet row chosen by its TypeOfCapital label.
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
    public partial class frmITR6U_25 : Form
    {
        /// <summary>
        /// Fills three sheets in order: sprDPM for Plant &amp; Machinery, sprDOA for every other
        /// block, and sprDeduction35 for Section 35 sums. It then calls the DPM and DOA change
        /// handlers, so anything they derive from the cells sees the totals just written.
        /// Depreciation comes from one FY and deductions from one AY.
        /// </summary>
        private void FillDepreciation()
        {
            // Single quotes in the year are doubled so the SQL literal stays closed; the assessee
            // number is numeric and goes in unquoted.
            TPITRMod1.strsql = "select * from FinDepreciationSheet where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and FY='" + (TPITRMod1.strFY ?? "").Replace("'", "''") + "'";
            int depColumn;
            DataTable dataTable = Connect.GetTable(TPITRMod1.strsql);
            // The two filters split the table between the sheets: this one picks Plant & Machinery
            // for sprDPM, and the inverse filter below picks the rest for sprDOA.
            DataRow[] plantRows = dataTable.Select("BlockOfAsset='Plant & Machinery'", "");
            DataRow[] otherRows;
            string strSectionName;
            int assetColumn;
            // The sheet is reset only when the query returned rows. If no rows are saved for this
            // year, the previous values on sprDPM stay as they are.
            if (dataTable.Rows.Count > 0)
            {
                int lastRow = sprDPM_Sheet1.RowCount - 1;
                for (int row = 0; row <= lastRow; row++)
                {
                    int lastColumn = sprDPM_Sheet1.ColumnCount - 1;
                    // Column 0 is left untouched. Every other cell becomes 0, so the additions
                    // below start from an empty total rather than from a previous load.
                    for (int column = 1; column <= lastColumn; column++)
                    {
                        sprDPM_Sheet1.Cells[row, column].Value = 0;
                    }
                }
                for (int rowIndex = 0; rowIndex < plantRows.Length; rowIndex++)
                {
                    DataRow dataRow = plantRows[rowIndex];
                    if (Conversions.ToDouble(dataRow["DepRate"].ToString()) == 15.0)
                    {
                        depColumn = 1;
                    }
                    else if (Conversions.ToDouble(dataRow["DepRate"].ToString()) == 30.0)
                    {
                        depColumn = 2;
                    }
                    else if (Conversions.ToDouble(dataRow["DepRate"].ToString()) == 40.0)
                    {
                        depColumn = 3;
                    }
                    else if (Conversions.ToDouble(dataRow["DepRate"].ToString()) == 45.0)
                    {
                        depColumn = 4;
                    }
                    else
                    {
                        depColumn = -1;
                    }
                    if (depColumn != -1)
                    {
                        // The 45% column takes no opening balance, so row 0 of column 4 stays at
                        // the 0 set by the reset.
                        if (depColumn != 4)
                        {
                            // Cells accumulate rather than being assigned, so several rows at the
                            // same rate add up. For example, two 15% rows with OpeningBal 100000
                            // and 50000 leave 150000 in cell [0,1]. Conversion.Val reads the
                            // leading number of the text and yields 0 for text that does not start
                            // with one.
                            sprDPM_Sheet1.Cells[0, depColumn].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[0, depColumn].Value)) + Conversion.Val(dataRow["OpeningBal"].ToString());
                        }
                        // Field-to-row layout of sprDPM: additions and sales before and after 30
                        // September go to rows 1, 2, 4 and 5, and the depreciation figures go to
                        // rows 7 through 11. The disallowed, aggregate, expenditure and
                        // gain-or-loss fields go to rows 13, 15, 16 and 17. Rows 3, 6, 12 and 14
                        // are not written here and keep the 0 from the reset.
                        sprDPM_Sheet1.Cells[1, depColumn].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[1, depColumn].Value)) + Conversion.Val(dataRow["AddBef30Sep"].ToString());
                        sprDPM_Sheet1.Cells[2, depColumn].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[2, depColumn].Value)) + Conversion.Val(dataRow["SaleBef30Sep"].ToString());
                        sprDPM_Sheet1.Cells[4, depColumn].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[4, depColumn].Value)) + Conversion.Val(dataRow["AddAft30Sep"].ToString());
                        sprDPM_Sheet1.Cells[5, depColumn].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[5, depColumn].Value)) + Conversion.Val(dataRow["SaleAft30Sep"].ToString());
                        sprDPM_Sheet1.Cells[7, depColumn].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[7, depColumn].Value)) + Conversion.Val(dataRow["DeprOn30Sep"].ToString());
                        sprDPM_Sheet1.Cells[8, depColumn].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[8, depColumn].Value)) + Conversion.Val(dataRow["DeprOn31Mar"].ToString());
                        sprDPM_Sheet1.Cells[9, depColumn].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[9, depColumn].Value)) + Conversion.Val(dataRow["DeprOnBefore30Sep"].ToString());
                        sprDPM_Sheet1.Cells[10, depColumn].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[10, depColumn].Value)) + Conversion.Val(dataRow["DeprOnAfter30Sep"].ToString());
                        sprDPM_Sheet1.Cells[11, depColumn].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[11, depColumn].Value)) + Conversion.Val(dataRow["AdditionalDep180Days"].ToString());
                        sprDPM_Sheet1.Cells[13, depColumn].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[13, depColumn].Value)) + Conversion.Val(dataRow["DepDisallow"].ToString());
                        sprDPM_Sheet1.Cells[15, depColumn].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[15, depColumn].Value)) + Conversion.Val(dataRow["PropAggDep"].ToString());
                        sprDPM_Sheet1.Cells[16, depColumn].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[16, depColumn].Value)) + Conversion.Val(dataRow["Expenditure"].ToString());
                        sprDPM_Sheet1.Cells[17, depColumn].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[17, depColumn].Value)) + Conversion.Val(dataRow["CapitalGainOrLoss"].ToString());
                    }
                }
            }
            // Everything outside Plant & Machinery goes to sprDOA, which is reset under the same
            // non-empty-table rule as sprDPM.
            otherRows = dataTable.Select("BlockOfAsset NOT IN('Plant & Machinery')", "");
            if (dataTable.Rows.Count > 0)
            {
                int lastRow2 = sprDOA_Sheet1.RowCount - 1;
                for (int row2 = 0; row2 <= lastRow2; row2++)
                {
                    int lastColumn2 = sprDOA_Sheet1.ColumnCount - 1;
                    for (int column2 = 1; column2 <= lastColumn2; column2++)
                    {
                        sprDOA_Sheet1.Cells[row2, column2].Value = 0;
                    }
                }
                for (int rowIndex2 = 0; rowIndex2 < otherRows.Length; rowIndex2++)
                {
                    DataRow dataRow2 = otherRows[rowIndex2];
                    // A column is chosen by both rate and block name. The name comparison is
                    // binary and so case-sensitive, and & evaluates both sides, so DepRate is
                    // parsed even when the name already fails. Land at 0 -> 1; Building at 5, 10,
                    // 40 -> 2, 3, 4; Furniture & Fittings at 10 -> 5; Intangible Assets at 25 ->
                    // 6; Ships at 20 -> 7. Other pairs give -1 and are skipped.
                    if (Conversions.ToDouble(dataRow2["DepRate"].ToString()) == 0.0 & Operators.CompareString(dataRow2["BlockOfAsset"].ToString(), "Land", false) == 0)
                    {
                        assetColumn = 1;
                    }
                    else if (Conversions.ToDouble(dataRow2["DepRate"].ToString()) == 5.0 & Operators.CompareString(dataRow2["BlockOfAsset"].ToString(), "Building", false) == 0)
                    {
                        assetColumn = 2;
                    }
                    else if (Conversions.ToDouble(dataRow2["DepRate"].ToString()) == 10.0 & Operators.CompareString(dataRow2["BlockOfAsset"].ToString(), "Building", false) == 0)
                    {
                        assetColumn = 3;
                    }
                    else if (Conversions.ToDouble(dataRow2["DepRate"].ToString()) == 40.0 & Operators.CompareString(dataRow2["BlockOfAsset"].ToString(), "Building", false) == 0)
                    {
                        assetColumn = 4;
                    }
                    else if (Conversions.ToDouble(dataRow2["DepRate"].ToString()) == 10.0 & Operators.CompareString(dataRow2["BlockOfAsset"].ToString(), "Furniture & Fittings", false) == 0)
                    {
                        assetColumn = 5;
                    }
                    else if (Conversions.ToDouble(dataRow2["DepRate"].ToString()) == 25.0 & Operators.CompareString(dataRow2["BlockOfAsset"].ToString(), "Intangible Assets", false) == 0)
                    {
                        assetColumn = 6;
                    }
                    else if (Conversions.ToDouble(dataRow2["DepRate"].ToString()) == 20.0 & Operators.CompareString(dataRow2["BlockOfAsset"].ToString(), "Ships", false) == 0)
                    {
                        assetColumn = 7;
                    }
                    else
                    {
                        assetColumn = -1;
                    }
                    // Land rows fill only rows 0 and 15 of column 1; their addition, sale and
                    // depreciation fields are not read.
                    if (assetColumn == 1)
                    {
                        sprDOA_Sheet1.Cells[0, assetColumn].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[0, assetColumn].Value)) + Conversion.Val(dataRow2["OpeningBal"].ToString());
                        sprDOA_Sheet1.Cells[15, assetColumn].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[0, assetColumn].Value)) + Conversion.Val(dataRow2["OpeningBal"].ToString());
                    }
                    else if (assetColumn != -1)
                    {
                        // sprDOA uses a shorter layout than sprDPM. Rows 0-2, 4-5 and 7-8 mirror
                        // it, while disallowed depreciation, aggregate depreciation, expenditure
                        // and gain-or-loss sit at rows 10, 12, 13 and 14. DeprOnBefore30Sep,
                        // DeprOnAfter30Sep and AdditionalDep180Days are not read for these blocks.
                        sprDOA_Sheet1.Cells[0, assetColumn].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[0, assetColumn].Value)) + Conversion.Val(dataRow2["OpeningBal"].ToString());
                        sprDOA_Sheet1.Cells[1, assetColumn].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[1, assetColumn].Value)) + Conversion.Val(dataRow2["AddBef30Sep"].ToString());
                        sprDOA_Sheet1.Cells[2, assetColumn].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[2, assetColumn].Value)) + Conversion.Val(dataRow2["SaleBef30Sep"].ToString());
                        sprDOA_Sheet1.Cells[4, assetColumn].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[4, assetColumn].Value)) + Conversion.Val(dataRow2["AddAft30Sep"].ToString());
                        sprDOA_Sheet1.Cells[5, assetColumn].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[5, assetColumn].Value)) + Conversion.Val(dataRow2["SaleAft30Sep"].ToString());
                        sprDOA_Sheet1.Cells[7, assetColumn].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[7, assetColumn].Value)) + Conversion.Val(dataRow2["DeprOn30Sep"].ToString());
                        sprDOA_Sheet1.Cells[8, assetColumn].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[8, assetColumn].Value)) + Conversion.Val(dataRow2["DeprOn31Mar"].ToString());
                        sprDOA_Sheet1.Cells[10, assetColumn].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[10, assetColumn].Value)) + Conversion.Val(dataRow2["DepDisallow"].ToString());
                        sprDOA_Sheet1.Cells[12, assetColumn].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[12, assetColumn].Value)) + Conversion.Val(dataRow2["PropAggDep"].ToString());
                        sprDOA_Sheet1.Cells[13, assetColumn].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[13, assetColumn].Value)) + Conversion.Val(dataRow2["Expenditure"].ToString());
                        sprDOA_Sheet1.Cells[14, assetColumn].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[14, assetColumn].Value)) + Conversion.Val(dataRow2["CapitalGainOrLoss"].ToString());
                    }
                }
            }
            strSectionName = "";
            // Section 35 rows are keyed by AY rather than FY and are summed per SectionName in the
            // query, so each section arrives as at most one row.
            TPITRMod1.strsql = "SELECT SectionName,sum(AmtDebited) as AmtDebited,sum(AmtAllowable) as AmtAllowable FROM DeductionSec35 WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() + " AND AY = '" + (TPITRMod1.strAY ?? "").Replace("'", "''") + "' group by SectionName ";
            dataTable = new DataTable();
            dataTable.Clear();
            dataTable = Connect.GetTable(TPITRMod1.strsql);
            // The row count minus one is narrowed to short under checked arithmetic, so a result
            // of more than 32768 rows throws OverflowException. An empty result gives -1, and the
            // loop body never runs.
            short lastIndex = checked((short)(dataTable.Rows.Count - 1));
            for (short j = 0; j <= lastIndex; j = checked((short)(j + 1)))
            {
                if (Operators.CompareString(dataTable.Rows[(int)j]["SectionName"].ToString(), "", false) != 0)
                {
                    // Only the text before the first hyphen is kept, and every case label ends in
                    // a space. A SectionName such as "35CCC - text" therefore yields "35CCC " and
                    // matches, while "35CCC-text" yields "35CCC" and matches nothing.
                    strSectionName = dataTable.Rows[(int)j]["SectionName"].ToString().Split('-')[0];
                }
                // Each matched section writes AmtDebited to column 1 and AmtAllowable to column 2
                // of its own row, 0 through 8 in case order. Values are assigned, and the sheet is
                // not reset first, so sections absent from the result keep whatever their cells
                // held. Unmatched prefixes write nothing.
                switch (strSectionName)
                {
                    case "35(1)(i) ":
                        sprDeduction35_Sheet1.Cells[0, 1].Value = Conversion.Val(dataTable.Rows[(int)j]["AmtDebited"].ToString());
                        sprDeduction35_Sheet1.Cells[0, 2].Value = Conversion.Val(dataTable.Rows[(int)j]["AmtAllowable"].ToString());
                        break;
                    case "35(1)(ii) ":
                        sprDeduction35_Sheet1.Cells[1, 1].Value = Conversion.Val(dataTable.Rows[(int)j]["AmtDebited"].ToString());
                        sprDeduction35_Sheet1.Cells[1, 2].Value = Conversion.Val(dataTable.Rows[(int)j]["AmtAllowable"].ToString());
                        break;
                    case "35(1)(iia) ":
                        sprDeduction35_Sheet1.Cells[2, 1].Value = Conversion.Val(dataTable.Rows[(int)j]["AmtDebited"].ToString());
                        sprDeduction35_Sheet1.Cells[2, 2].Value = Conversion.Val(dataTable.Rows[(int)j]["AmtAllowable"].ToString());
                        break;
                    case "35(1)(iii) ":
                        sprDeduction35_Sheet1.Cells[3, 1].Value = Conversion.Val(dataTable.Rows[(int)j]["AmtDebited"].ToString());
                        sprDeduction35_Sheet1.Cells[3, 2].Value = Conversion.Val(dataTable.Rows[(int)j]["AmtAllowable"].ToString());
                        break;
                    case "35(1)(iv) ":
                        sprDeduction35_Sheet1.Cells[4, 1].Value = Conversion.Val(dataTable.Rows[(int)j]["AmtDebited"].ToString());
                        sprDeduction35_Sheet1.Cells[4, 2].Value = Conversion.Val(dataTable.Rows[(int)j]["AmtAllowable"].ToString());
                        break;
                    case "35(2AA) ":
                        sprDeduction35_Sheet1.Cells[5, 1].Value = Conversion.Val(dataTable.Rows[(int)j]["AmtDebited"].ToString());
                        sprDeduction35_Sheet1.Cells[5, 2].Value = Conversion.Val(dataTable.Rows[(int)j]["AmtAllowable"].ToString());
                        break;
                    case "35(2AB) ":
                        sprDeduction35_Sheet1.Cells[6, 1].Value = Conversion.Val(dataTable.Rows[(int)j]["AmtDebited"].ToString());
                        sprDeduction35_Sheet1.Cells[6, 2].Value = Conversion.Val(dataTable.Rows[(int)j]["AmtAllowable"].ToString());
                        break;
                    case "35CCC ":
                        sprDeduction35_Sheet1.Cells[7, 1].Value = Conversion.Val(dataTable.Rows[(int)j]["AmtDebited"].ToString());
                        sprDeduction35_Sheet1.Cells[7, 2].Value = Conversion.Val(dataTable.Rows[(int)j]["AmtAllowable"].ToString());
                        break;
                    case "35CCD ":
                        sprDeduction35_Sheet1.Cells[8, 1].Value = Conversion.Val(dataTable.Rows[(int)j]["AmtDebited"].ToString());
                        sprDeduction35_Sheet1.Cells[8, 2].Value = Conversion.Val(dataTable.Rows[(int)j]["AmtAllowable"].ToString());
                        break;
                }
            }
            dataTable.Dispose();
            // The handlers are invoked directly with a null sender and null event args, after all
            // three sheets are written, so they work from the final totals.
            sprDPM_Change(null, null);
            sprDOA_Change(null, null);
        }

        /// <summary>
        /// Copies the saved capital-gain set-off rows for the current AY into sprCGSetOffLOsses,
        /// one sheet row per TypeOfCapital label. Cells are assigned rather than added, and the
        /// sheet is not cleared first. With no rows the sheet is left unchanged, and a repeated
        /// label overwrites the earlier row's figures.
        /// </summary>
        private void CGIntraSetoff()
        {
            // Unlike the depreciation query, this one quotes the assessee number as a string
            // literal; the AY value has its single quotes doubled.
            TPITRMod1.strsql = "select * from CGSetoff where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' and AY='" + (TPITRMod1.strAY ?? "").Replace("'", "''") + "'";
            DataTable dataTable = new DataTable();
            dataTable = Connect.GetTable(TPITRMod1.strsql);
            string text = "";
            short sheetRow = 0;
            if (dataTable.Rows.Count > 0)
            {
                short lastIndex = checked((short)(dataTable.Rows.Count - 1));
                for (short sheetRow2 = 0; sheetRow2 <= lastIndex; sheetRow2 = checked((short)(sheetRow2 + 1)))
                {
                    text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(dataTable.Rows[sheetRow2]["TypeOfCapital"].ToString()), "", dataTable.Rows[sheetRow2]["TypeOfCapital"].ToString()));
                    // Labels must match exactly, including the trailing space on the last two.
                    // Rows 0-4 take the loss and short-term rates, rows 6-8 the long-term rates,
                    // and rows 10 and 11 the totals; rows 5 and 9 are never targeted.
                    switch (text)
                    {
                        case "Loss to be set off":
                            sheetRow = 0;
                            break;
                        case "Short Term Capital Gain @ 15 %":
                            sheetRow = 1;
                            break;
                        case "Short Term Capital Gain @ 20 %":
                            sheetRow = 2;
                            break;
                        case "Short Term Capital Gain @ 30 %":
                            sheetRow = 3;
                            break;
                        case "Short Term Capital Gain @ App.":
                            sheetRow = 4;
                            break;
                        case "Long Term Capital Gain @ 10%":
                            sheetRow = 6;
                            break;
                        case "Long Term Capital Gain @ 12.5 %":
                            sheetRow = 7;
                            break;
                        case "Long Term Capital Gain @20%":
                            sheetRow = 8;
                            break;
                        case "Total Loss set off ":
                            sheetRow = 10;
                            break;
                        case "Loss remaining after set off ":
                            sheetRow = 11;
                            break;
                    }
                    // Each row's amounts go to fixed columns: Income to column 2, the short-term
                    // fields to 3-6, the long-term fields to 8-10 and CGafterSetOff to 12. Columns
                    // 7 and 11 are not written.
                    this.sprCGSetOffLOsses_Sheet1.Cells[(int)sheetRow, 2].Value = Conversion.Val(dataTable.Rows[sheetRow2]["Income"].ToString());
                    this.sprCGSetOffLOsses_Sheet1.Cells[(int)sheetRow, 3].Value = Conversion.Val(dataTable.Rows[sheetRow2]["STCG15"].ToString());
                    this.sprCGSetOffLOsses_Sheet1.Cells[(int)sheetRow, 4].Value = Conversion.Val(dataTable.Rows[sheetRow2]["STCG20"].ToString());
                    this.sprCGSetOffLOsses_Sheet1.Cells[(int)sheetRow, 5].Value = Conversion.Val(dataTable.Rows[sheetRow2]["STCG30"].ToString());
                    this.sprCGSetOffLOsses_Sheet1.Cells[(int)sheetRow, 6].Value = Conversion.Val(dataTable.Rows[sheetRow2]["STCGApp"].ToString());
                    this.sprCGSetOffLOsses_Sheet1.Cells[(int)sheetRow, 8].Value = Conversion.Val(dataTable.Rows[sheetRow2]["LTCG10"].ToString());
                    this.sprCGSetOffLOsses_Sheet1.Cells[(int)sheetRow, 9].Value = Conversion.Val(dataTable.Rows[sheetRow2]["LTCG125"].ToString());
                    this.sprCGSetOffLOsses_Sheet1.Cells[(int)sheetRow, 10].Value = Conversion.Val(dataTable.Rows[sheetRow2]["LTCG20"].ToString());
                    this.sprCGSetOffLOsses_Sheet1.Cells[(int)sheetRow, 12].Value = Conversion.Val(dataTable.Rows[sheetRow2]["CGafterSetOff"].ToString());
                }
            }
        }
    }
}
