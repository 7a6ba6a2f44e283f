/*
 * Loads one assessee's exempt-income data for the current assessment year from several database
 * tables into the form's Spread sheets and text boxes. FillExemptIncome filters every query by
 * TPITRMod1.intAssesseeNo and TPITRMod1.strAY. It stores each query text in the shared
 * TPITRMod1.strsql and reuses the form field dt1 for most result tables. Other-income records are
 * sorted by the code that TPITRMod1.DicExemptItemList gives them: some are added to a running
 * interest total, others become rows of sprOtherExemptDetails. US10, capital-gain, partner-firm,
 * agricultural and DTAA records then fill their own sheets, and the matching change handlers are
 * called directly with null arguments once each group of cells is written.
 */
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Data;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR5_25 : Form
    {
        /// <summary>
        /// Fills the exempt-income grids and boxes in a fixed order of queries. The partner and AOP
        /// profit-share rows are appended at the index left by the earlier steps, so the sections
        /// depend on running in this sequence.
        /// </summary>
        private double FillExemptIncome()
        {
            // Nothing below assigns totalExempt again, so the value handed back is this initial
            // 0.0, and the loaded figures reach the user only through the controls.
            double totalExempt = 0.0;
            // Running sum of exempt interest: records whose code is "10(11)" or "Int", plus
            // unmapped records whose info mentions EXEMPT and whose source mentions INTEREST.
            double result = 0.0;
            double exmptIncome1010 = 0.0;
            // Only other-income records with MinorNo '0' are read. The assessee number and year
            // are concatenated into the SQL text.
            TPITRMod1.strsql = "select strOthIncomeSource,OthIncome,OthIncOthInfo from OthIncome where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "'  and AY='" + TPITRMod1.strAY.ToString() + "' and MinorNo='0'";
            dt1 = new DataTable();
            dt1 = Connect.GetTable(TPITRMod1.strsql);
            // row counts the grid rows actually written, separate from the record index intM.
            // Records that only feed a total take no grid row. For example, records coded 10(11),
            // 10(4D) and OTH fill grid rows 0 and 1, and row ends at 2.
            short row = 0;
            // With zero records lastRow is -1 and the loop body never runs. The checked cast
            // throws OverflowException if the record count exceeds what a short can hold.
            short lastRow = checked((short)(dt1.Rows.Count - 1));
            // intM is a form-level field rather than a local, so it keeps its last value after
            // this method returns.
            for (intM = 0; intM <= lastRow; intM = checked((short)(intM + 1)))
            {
                // Grows the sheet by one row whenever the next write index has reached RowCount,
                // so every cell write below stays in range.
                if (row >= sprOtherExemptDetails_Sheet1.RowCount)
                {
                    sprOtherExemptDetails_Sheet1.RowCount++;
                }
                // The source description is the dictionary key, and the mapped code decides which
                // case handles the record. Unmapped sources go to the keyword tests in the else
                // branch.
                if (TPITRMod1.DicExemptItemList.ContainsKey(dt1.Rows[(int)intM]["strOthIncomeSource"].ToString()))
                {
                    string IncType = TPITRMod1.DicExemptItemList[dt1.Rows[(int)intM]["strOthIncomeSource"].ToString()].ToString();
                    string text = IncType;
                    switch (text)
                    {
                        case "10(11)":
                        case "Int":
                            {
                                result += Conversion.Val(dt1.Rows[(int)intM]["OthIncome"].ToString());
                                break;
                            }
                        case "10(23FB)":
                        case "10(23FBA)":
                        case "10(23FC)":
                        case "10(23FCA)":
                        case "10(23FE)":
                        case "10(23FF)":
                        case "10(4D)":
                            {
                                sprOtherExemptDetails_Sheet1.Cells[(int)row, 0].Value = TPITRMod1.DicExemptItemList[dt1.Rows[(int)intM]["strOthIncomeSource"].ToString()].ToString();
                                // Text comparison is off (false), so the match with "10(23FF)" is
                                // exact and case-sensitive. Only that code gets the extra info
                                // text in column 1.
                                if (Operators.ConditionalCompareObjectEqual(sprOtherExemptDetails_Sheet1.Cells[(int)row, 0].Value, "10(23FF)", false))
                                {
                                    sprOtherExemptDetails_Sheet1.Cells[(int)row, 1].Text = dt1.Rows[(int)intM]["OthIncOthInfo"].ToString();
                                }
                                // Conversion.Val reads the leading numeric part of the stored
                                // text, with empty text giving 0, so the cell always receives a
                                // number rendered as a string.
                                sprOtherExemptDetails_Sheet1.Cells[(int)row, 2].Text = Conversions.ToString(Conversion.Val(dt1.Rows[(int)intM]["OthIncome"].ToString()));
                                row = checked((short)(row + 1));
                                break;
                            }
                        case "10(34)":
                            {
                                exmptIncome1010 += Conversion.Val(dt1.Rows[(int)intM]["OthIncome"].ToString());
                                break;
                            }
                        case "115BBDA":
                            {
                                // Amounts above 1000001 are replaced by 1000000, while anything up
                                // to 1000001 is taken as is. For example, 1500000 adds 1000000,
                                // but 1000001 adds 1000001.
                                exmptIncome1010 += (Conversion.Val(dt1.Rows[(int)intM]["OthIncome"].ToString()) > 1000001.0) ? 1000000.0 : Conversion.Val(dt1.Rows[(int)intM]["OthIncome"].ToString());
                                break;
                            }
                        default:
                            {
                                // Any mapped code not listed above is written as an "OTH" row,
                                // with the source description as its text.
                                sprOtherExemptDetails_Sheet1.Cells[(int)row, 0].Value = "OTH";
                                sprOtherExemptDetails_Sheet1.Cells[(int)row, 1].Text = dt1.Rows[(int)intM]["strOthIncomeSource"].ToString();
                                sprOtherExemptDetails_Sheet1.Cells[(int)row, 2].Text = Conversions.ToString(Conversion.Val(dt1.Rows[(int)intM]["OthIncome"].ToString()));
                                row = checked((short)(row + 1));
                                break;
                            }
                    }
                }
                else
                {
                    string strOthInsSource = dt1.Rows[(int)intM]["OthIncOthInfo"].ToString();
                    // The non-short-circuit & evaluates both UCase calls. The branch order
                    // matters: a record whose info says EXEMPT and whose source mentions INTEREST
                    // goes into the interest total, never into the generic OTH row in the last
                    // branch.
                    if (Strings.UCase(strOthInsSource).Contains("EXEMPT") & Strings.UCase(dt1.Rows[(int)intM]["strOthIncomeSource"].ToString()).Contains("INTEREST"))
                    {
                        result += Conversion.Val(dt1.Rows[(int)intM]["OthIncome"].ToString());
                    }
                    else if (Strings.UCase(strOthInsSource).Contains("EXEMPT") & Strings.UCase(dt1.Rows[(int)intM]["strOthIncomeSource"].ToString()).Contains("PASS THROUGH INCOME IN THE NATURE OF OTHER SOURCES"))
                    {
                        // Adds onto whatever the pass-through box already shows, treating empty
                        // text as 0. For example, "500" followed by a record of 200 becomes "700".
                        txtExemptPass.Text = Conversions.ToString(Conversion.Val(txtExemptPass.Text) + Conversion.Val(dt1.Rows[(int)intM]["OthIncome"].ToString()));
                    }
                    else if (Strings.UCase(strOthInsSource).Contains("EXEMPT") & Strings.UCase(dt1.Rows[(int)intM]["strOthIncomeSource"].ToString()).Contains("DIVIDEND"))
                    {
                        // Exempt dividends get a "Dividend" label and store the amount as a
                        // numeric Value rather than Text.
                        sprOtherExemptDetails_Sheet1.Cells[(int)row, 0].Value = "Dividend";
                        sprOtherExemptDetails_Sheet1.Cells[(int)row, 2].Value = Conversion.Val(dt1.Rows[(int)intM]["OthIncome"].ToString());
                        row = checked((short)(row + 1));
                    }
                    else if (Strings.UCase(strOthInsSource).Contains("EXEMPT"))
                    {
                        sprOtherExemptDetails_Sheet1.Cells[(int)row, 0].Value = "OTH";
                        sprOtherExemptDetails_Sheet1.Cells[(int)row, 1].Text = dt1.Rows[(int)intM]["strOthIncomeSource"].ToString();
                        sprOtherExemptDetails_Sheet1.Cells[(int)row, 2].Value = Conversion.Val(dt1.Rows[(int)intM]["OthIncome"].ToString());
                        row = checked((short)(row + 1));
                    }
                }
            }
            // Section-10 detail records are written into the same sheet, starting again from row
            // 0.
            TPITRMod1.strsql = "select * from OS_ExemptUS10 where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
            dt1 = Connect.GetTable(TPITRMod1.strsql);
            if (dt1.Rows.Count > 0)
            {
                short lastUs10Row = checked((short)(dt1.Rows.Count - 1));
                for (row = 0; row <= lastUs10Row; row = checked((short)(row + 1)))
                {
                    // This test keeps one spare row beyond the last written index. With RowCount
                    // 3, writing row 2 first grows the sheet to 4.
                    if (row >= sprOtherExemptDetails_Sheet1.RowCount - 1)
                    {
                        sprOtherExemptDetails_Sheet1.RowCount++;
                    }
                    sprOtherExemptDetails_Sheet1.Cells[(int)row, 0].Text = dt1.Rows[(int)row]["OS_ExmptUS10Nature"].ToString();
                    sprOtherExemptDetails_Sheet1.Cells[(int)row, 1].Text = dt1.Rows[(int)row]["OS_ExmptUS10Oth"].ToString();
                    sprOtherExemptDetails_Sheet1.Cells[(int)row, 2].Text = Conversions.ToString(Conversion.Val(dt1.Rows[(int)row]["OS_ExmptUS10Income"].ToString()));
                    sprOtherExemptDetails_Sheet1.Cells[(int)row, 3].Text = dt1.Rows[(int)row]["OS_ExmptUS10AckNo"].ToString();
                    sprOtherExemptDetails_Sheet1.Cells[(int)row, 4].Text = dt1.Rows[(int)row]["OS_ExmptUS10FormFiled"].ToString();
                    sprOtherExemptDetails_Sheet1.Cells[(int)row, 5].Text = dt1.Rows[(int)row]["OS_ExmptUS10FormFiledDate"].ToString();
                }
            }
            // Fires the exempt-sheet handler once the cells from both sources are in place. It is
            // fired again after the profit-share rows are added.
            sprExempt_Change(null, null);
            // CGOther is read as a single row, and only its first row is used.
            TPITRMod1.strsql = "Select us947111A,us947Not111A,LTCG10,ExemptAgriculture,LandAcquired From CGOther Where  AssesseeNo = '" + TPITRMod1.intAssesseeNo.ToString() + "' and AY = '" + TPITRMod1.strAY + "'";
            dt1 = new DataTable();
            dt1 = Connect.GetTable(TPITRMod1.strsql);
            if (dt1.Rows.Count > 0)
            {
                // The LTCG10 column and the zero-rate capital-gain sum below are added to
                // exmptIncome1010, which is then set back to 0 before the partner section.
                exmptIncome1010 += Conversion.Val(dt1.Rows[0]["LTCG10"].ToString());
                if (Conversion.Val(dt1.Rows[0]["ExemptAgriculture"].ToString()) > 0.0)
                {
                    // The sheet is grown first so that writing at index row stays in range. Each
                    // positive amount becomes its own "OTH" row.
                    sprOtherExemptDetails_Sheet1.RowCount++;
                    sprOtherExemptDetails_Sheet1.Cells[(int)row, 0].Value = "OTH";
                    sprOtherExemptDetails_Sheet1.Cells[(int)row, 1].Text = "Agriculture";
                    sprOtherExemptDetails_Sheet1.Cells[(int)row, 2].Value = Conversion.Val(dt1.Rows[0]["ExemptAgriculture"].ToString());
                    row = checked((short)(row + 1));
                }
                if (Conversion.Val(dt1.Rows[0]["LandAcquired"].ToString()) > 0.0)
                {
                    sprOtherExemptDetails_Sheet1.RowCount++;
                    sprOtherExemptDetails_Sheet1.Cells[(int)row, 0].Value = "OTH";
                    sprOtherExemptDetails_Sheet1.Cells[(int)row, 1].Text = "Land Acquired";
                    sprOtherExemptDetails_Sheet1.Cells[(int)row, 2].Value = Conversion.Val(dt1.Rows[0]["LandAcquired"].ToString());
                    row = checked((short)(row + 1));
                }
                // Copies the two columns straight into fixed cells of the short-term capital gain
                // sheet: row 13 and row 47, both in column 4.
                sprSTCG_Sheet1.Cells[13, 4].Value = Conversion.Val(dt1.Rows[0]["us947111A"].ToString());
                sprSTCG_Sheet1.Cells[47, 4].Value = Conversion.Val(dt1.Rows[0]["us947Not111A"].ToString());
            }
            // Matches long-term gains on the listed asset types whose TaxRate is 0. The conditions
            // are ANDed to the assessee and year filter by the query below.
            string filter = "(AssetType='Listed Securities/Units' or AssetType='Listed Shares and Securities' or AssetType='Units of UTI or Equity Oriented Mutual Fund' or AssetType='Units of Debts Oriented Mutual Fund' or AssetType='Listed Securities/Units') and CGType='LTCG' and TaxRate=0";
            TPITRMod1.strsql = "Select sum(CapitalGain) as CGTotal from capitalGain where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' and AY='" + TPITRMod1.strAY + "' and " + filter;
            // The scalar result is turned into text and parsed by Val, so a non-numeric or empty
            // value adds 0.
            exmptIncome1010 += Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql, null).ToString());
            txtInterestExmptIncome.Text = Conversions.ToString(result);
            exmptIncome1010 = 0.0;
            // Partner-firm records feed two sheets: the full detail sheet and the name/PAN sheet.
            TPITRMod1.strsql = "SELECT * FROM BussIncomeFromFirm WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() + " And AY = '" + TPITRMod1.strAY + "'";
            DataTable dtPartner = Connect.GetTable(TPITRMod1.strsql);
            // Clears the detail sheet before refilling, so a shorter result does not leave earlier
            // firms' rows below the new ones.
            sprSchIFPartenerDetail_Sheet1.ClearRange(0, 0, sprSchIFPartenerDetail_Sheet1.RowCount - 1, sprSchIFPartenerDetail_Sheet1.ColumnCount - 1, true);
            if (dtPartner.Rows.Count > 0)
            {
                int lastFirm = dtPartner.Rows.Count - 1;
                for (int i = 0; i <= lastFirm; i++)
                {
                    if (i >= sprSchIFPartenerDetail_Sheet1.RowCount)
                    {
                        sprSchIFPartenerDetail_Sheet1.RowCount++;
                    }
                    sprSchIFPartenerDetail_Sheet1.Cells[i, 0].Text = dtPartner.Rows[i]["FirmName"].ToString();
                    sprSchIFPartenerDetail_Sheet1.Cells[i, 1].Text = dtPartner.Rows[i]["FirmPAN"].ToString();
                    if (Operators.CompareString(dtPartner.Rows[i]["FirmAudited"].ToString(), "", false) != 0)
                    {
                        // Keeps only the first character, so "Yes" becomes "Y". The empty-string
                        // check above keeps Substring from throwing on an empty value.
                        sprSchIFPartenerDetail_Sheet1.Cells[i, 2].Text = dtPartner.Rows[i]["FirmAudited"].ToString().Substring(0, 1);
                    }
                    if (Operators.CompareString(dtPartner.Rows[i]["Sec92EFlag"].ToString(), "", false) != 0)
                    {
                        sprSchIFPartenerDetail_Sheet1.Cells[i, 3].Text = dtPartner.Rows[i]["Sec92EFlag"].ToString().Substring(0, 1);
                    }
                    // Stored percentages are divided by 100, so 25 becomes 0.25 in the cell.
                    sprSchIFPartenerDetail_Sheet1.Cells[i, 4].Value = Conversion.Val(dtPartner.Rows[i]["ProfitPercent"].ToString()) / 100.0;
                    sprSchIFPartenerDetail_Sheet1.Cells[i, 5].Value = dtPartner.Rows[i]["ProfitShare"].ToString();
                    // The share is read back from the cell just set and parsed by Val, so
                    // non-numeric text counts as 0 in the sum.
                    exmptIncome1010 += Conversion.Val(sprSchIFPartenerDetail_Sheet1.Cells[i, 5].Value);
                    sprSchIFPartenerDetail_Sheet1.Cells[i, 6].Value = dtPartner.Rows[i]["CapitalBalanceOn31stMarch"].ToString();
                    if (i >= sprPartnerInFirm_Sheet1.RowCount)
                    {
                        sprPartnerInFirm_Sheet1.RowCount++;
                    }
                    sprPartnerInFirm_Sheet1.Cells[i, 0].Text = dtPartner.Rows[i]["FirmName"].ToString();
                    sprPartnerInFirm_Sheet1.Cells[i, 1].Text = dtPartner.Rows[i]["FirmPAN"].ToString();
                }
                // The count is only written when records exist. With no firms the box keeps its
                // previous text.
                txtNumberOfFirms.Text = Conversions.ToString((double)dtPartner.Rows.Count);
            }
            // The Yes/No choice follows whether the name/PAN sheet holds any non-empty row.
            if (sprPartnerInFirm_Sheet1.NonEmptyRowCount > 0)
            {
                cboPartnerinFirm.Text = "Yes";
            }
            else
            {
                cboPartnerinFirm.Text = "No";
            }
            sprSchIFPartenerDetail_Change(null, null);
            // A positive total of partner profit shares becomes one "OTH" "Profit Share" row.
            if (exmptIncome1010 > 0.0)
            {
                sprOtherExemptDetails_Sheet1.RowCount++;
                sprOtherExemptDetails_Sheet1.Cells[(int)row, 0].Value = "OTH";
                sprOtherExemptDetails_Sheet1.Cells[(int)row, 1].Text = "Profit Share";
                sprOtherExemptDetails_Sheet1.Cells[(int)row, 2].Value = exmptIncome1010;
                row = checked((short)(row + 1));
            }
            // The AOP share sum is queried separately and, if positive, adds a second "Profit
            // Share" row. row is not advanced after it.
            exmptIncome1010 = 0.0;
            TPITRMod1.strsql = "SELECT sum(AOPProfitShare) FROM BookAccountDetails WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() + " And AY = '" + TPITRMod1.strAY + "'";
            exmptIncome1010 = Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql, null).ToString());
            if (exmptIncome1010 > 0.0)
            {
                sprOtherExemptDetails_Sheet1.RowCount++;
                sprOtherExemptDetails_Sheet1.Cells[(int)row, 0].Text = "OTH";
                sprOtherExemptDetails_Sheet1.Cells[(int)row, 1].Text = "Profit Share";
                sprOtherExemptDetails_Sheet1.Cells[(int)row, 2].Value = exmptIncome1010;
            }
            sprExempt_Change(null, null);
            // Sorting by RowNo keeps the grid rows in their stored order.
            TPITRMod1.strsql = "select * from AgriIncDtls where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "' order by RowNo";
            DataTable dtEI = new DataTable();
            dtEI = Connect.GetTable(TPITRMod1.strsql);
            short lastAgriRow = checked((short)(dtEI.Rows.Count - 1));
            for (row = 0; row <= lastAgriRow; row = checked((short)(row + 1)))
            {
                // Uses the same spare-row rule as the section-10 grid, growing while row is at or
                // beyond RowCount - 1.
                if (row >= sprEIagri_Sheet1.RowCount - 1)
                {
                    sprEIagri_Sheet1.RowCount++;
                }
                sprEIagri_Sheet1.Cells[(int)row, 0].Text = dtEI.Rows[(int)row]["NameOfDistrict"].ToString();
                sprEIagri_Sheet1.Cells[(int)row, 1].Text = dtEI.Rows[(int)row]["PinCode"].ToString();
                sprEIagri_Sheet1.Cells[(int)row, 2].Text = dtEI.Rows[(int)row]["MeasurementOfLand"].ToString();
                sprEIagri_Sheet1.Cells[(int)row, 3].Text = dtEI.Rows[(int)row]["AgriLandOwnedFlag"].ToString();
                sprEIagri_Sheet1.Cells[(int)row, 4].Text = dtEI.Rows[(int)row]["AgriLandIrrigatedFlag"].ToString();
            }
            // dtEI is a local table and is released here. dt1 is reused for the DTAA query.
            dtEI.Dispose();
            sprPTI_Change(null, null);
            // Treaty-exempt income records fill seven columns of the DTAA sheet, one grid row per
            // record.
            TPITRMod1.strsql = "select * from OS_ExemptDTAA where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
            dt1 = Connect.GetTable(TPITRMod1.strsql);
            if (dt1.Rows.Count > 0)
            {
                short lastDtaaRow = checked((short)(dt1.Rows.Count - 1));
                for (row = 0; row <= lastDtaaRow; row = checked((short)(row + 1)))
                {
                    if (row >= sprEmtDTAA_Sheet1.RowCount - 1)
                    {
                        sprEmtDTAA_Sheet1.RowCount++;
                    }
                    sprEmtDTAA_Sheet1.Cells[(int)row, 0].Text = dt1.Rows[(int)row]["OSExmptIncomeDTAA"].ToString();
                    sprEmtDTAA_Sheet1.Cells[(int)row, 1].Text = dt1.Rows[(int)row]["ExmptDTAAIncType"].ToString();
                    sprEmtDTAA_Sheet1.Cells[(int)row, 2].Text = dt1.Rows[(int)row]["OS_ExmptDTAACountryName"].ToString();
                    sprEmtDTAA_Sheet1.Cells[(int)row, 3].Text = dt1.Rows[(int)row]["OS_ExmptDTAACountryCode"].ToString();
                    sprEmtDTAA_Sheet1.Cells[(int)row, 4].Text = dt1.Rows[(int)row]["OS_ExmptDTAAArticle"].ToString();
                    sprEmtDTAA_Sheet1.Cells[(int)row, 5].Text = dt1.Rows[(int)row]["ExmptDTAAIncomeHead"].ToString();
                    sprEmtDTAA_Sheet1.Cells[(int)row, 6].Text = dt1.Rows[(int)row]["ExmptDTAATRCobtained"].ToString();
                }
            }
            // Fires the DTAA sheet's handler once all rows are written, as the last step before
            // returning.
            sprEmtDTAA_Change(null, null);
            return totalExempt;
        }
    }
}
