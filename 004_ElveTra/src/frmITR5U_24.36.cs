/*
 * Fills the exempt-income part of the form for the assessee number and assessment year held in
 * TPITRMod1. It queries several tables through Connect and writes the rows into FarPoint spread
 * sheets and text boxes. Other-income records are sorted by the code DicExemptItemList maps them
 * to: interest builds a total shown in txtInterestExmptIncome, some codes add to a local total,
 * and the rest become rows of sprOtherExemptDetails. Exempt US10 entries, agriculture and
 * land-acquired amounts, partnership firm shares, AOP profit share, agricultural land details and
 * DTAA exempt items follow in that order. After each group the matching sheet's change handler is
 * called with null arguments once its cells are filled.
 */
using System;
using System.Data;
using System.Linq;
using FarPoint.Win.Spread;
using Microsoft.Office.Interop.Word;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
using OpenQA.Selenium;
using OpenQA.Selenium.Chrome;
using OpenQA.Selenium.Support.UI;
using Syncfusion.DocIO;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf;
using static ElveTra.TPITRMod1;
// End of VB project level imports

namespace ElveTra
{
    public partial class frmITR5U_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Reads intAssesseeNo and strAY from TPITRMod1 and writes into the form's sheets. Those
        /// values must be set and the sheets created before it runs.
        /// </summary>
        private double FillExemptIncome()
        {
            double functionReturnValue = 0;
            double OthIncomeTot;
            double InterestTot;
            double PassIncomeExempt;
            var ExemptItem = new string[] { "Exempt Us10(23FB)", "Exempt Us10(23FBA)", "Exempt Us10(23FC)", "Exempt Us10(23FCA)", "Exempt Us10(23FE)", "Exempt Us10(23FF)", "Exempt Us10(4D)" };
            // Only records whose MinorNo is 0 are read. dt1 is declared outside this method, so
            // this query replaces whatever table it held.
            TPITRMod1.strsql = "select strOthIncomeSource,OthIncome,OthIncOthInfo from OthIncome where AssesseeNo='" + Conversions.ToString(intAssesseeNo) + "'  and AY='" + strAY + "' and MinorNo='0'";
            dt1 = new DataTable();
            dt1 = Connect.GetTable(strsql);

            short i;
            InterestTot = 0;
            OthIncomeTot = 0;
            PassIncomeExempt = 0;

            // intR is the next free row of sprOtherExemptDetails. It advances only when a row is
            // actually written, so interest records and summed codes leave no gaps.
            short intR = 0;
            FarPoint.Win.Spread.SheetView View10 = null;

            // The record count is cast to short, and so is the loop counter intM, which is
            // declared outside this method.
            var loopTo = (short)(dt1.Rows.Count - 1);
            for (intM = 0; intM <= loopTo; intM = (short)(intM + 1))
            {
                // The sheet grows by at most one row per record, before the record is examined, so
                // a row exists at intR for the writes below.
                if (intR >= sprOtherExemptDetails_Sheet1.RowCount)
                {
                    View10 = sprOtherExemptDetails_Sheet1;
                    View10.RowCount = View10.RowCount + 1;
                }

                // Sources known to DicExemptItemList are sorted by their mapped code. Any other
                // source is used only if its description mentions EXEMPT.
                if (TPITRMod1.DicExemptItemList.ContainsKey(dt1.Rows[intM]["strOthIncomeSource"].ToString()))
                {
                    // The ?? turns a null code into an empty string, which falls to the default
                    // branch.
                    switch (((string)TPITRMod1.DicExemptItemList[dt1.Rows[intM]["strOthIncomeSource"].ToString()].ToString()) ?? "")
                    {
                        case "10(11)":
                        // Interest under 10(11) and code Int is only summed, not listed; the total
                        // reaches txtInterestExmptIncome after the loop.
                        case "Int":
                            {
                                InterestTot = InterestTot + Conversion.Val(dt1.Rows[intM]["OthIncome"].ToString());
                                break;
                            }

                        // 10(34) amounts are summed into OthIncomeTot and get no row of their own.
                        case "10(34)":
                            {
                                OthIncomeTot = OthIncomeTot + Conversion.Val(dt1.Rows[intM]["OthIncome"].ToString());
                                break;
                            }

                        case "115BBDA":
                            {
                                // Amounts above 1000001 are counted as 1000000: 1500000 adds
                                // 1000000, while 800000 adds 800000.
                                OthIncomeTot = OthIncomeTot + (Conversion.Val(dt1.Rows[intM]["OthIncome"].ToString()) > 1000001d ? 1000000d : Conversion.Val(dt1.Rows[intM]["OthIncome"].ToString()));
                                break;
                            }

                        // Each of these sections gets its own row, with the code in column 0 and
                        // the amount in column 2.
                        case "10(23FB)":
                        case "10(23FBA)":
                        case "10(23FC)":
                        case "10(23FCA)":
                        case "10(23FE)":
                        case "10(23FF)":
                        case "10(4D)":
                            {
                                sprOtherExemptDetails_Sheet1.Cells[intR, 0].Value = TPITRMod1.DicExemptItemList[dt1.Rows[intM]["strOthIncomeSource"].ToString()].ToString();
                                // Only 10(23FF) rows also carry the OthIncOthInfo text in column
                                // 1. The test is a case-sensitive compare of the cell value just
                                // written.
                                if (Operators.ConditionalCompareObjectEqual(sprOtherExemptDetails_Sheet1.Cells[intR, 0].Value, "10(23FF)", false))
                                {
                                    sprOtherExemptDetails_Sheet1.Cells[intR, 1].Text = dt1.Rows[intM]["OthIncOthInfo"].ToString();
                                }

                                // Conversion.Val takes the leading number of the text and gives 0
                                // when there is none, so a blank amount is written as 0.
                                sprOtherExemptDetails_Sheet1.Cells[intR, 2].Text = Conversions.ToString(Conversion.Val(dt1.Rows[intM]["OthIncome"].ToString()));
                                intR = (short)(intR + 1);
                                break;
                            }

                        default:
                            {
                                // Any other mapped code is listed as OTH, with the source name as
                                // its description.
                                sprOtherExemptDetails_Sheet1.Cells[intR, 0].Value = "OTH";
                                sprOtherExemptDetails_Sheet1.Cells[intR, 1].Text = dt1.Rows[intM]["strOthIncomeSource"].ToString();
                                sprOtherExemptDetails_Sheet1.Cells[intR, 2].Text = Conversions.ToString(Conversion.Val(dt1.Rows[intM]["OthIncome"].ToString()));
                                intR = (short)(intR + 1);
                                break;
                            }
                    }
                }
                else
                {
                    string Desc = dt1.Rows[intM]["OthIncOthInfo"].ToString();
                    // The tests run in this order and use &, so both sides are always evaluated.
                    // Matching is upper-cased, so case does not matter, and a source naming both
                    // interest and dividend counts as interest. Records whose description lacks
                    // EXEMPT are skipped.
                    if (Strings.UCase(Desc).Contains("EXEMPT") & Strings.UCase(dt1.Rows[intM]["strOthIncomeSource"].ToString()).Contains("INTEREST"))
                    {
                        InterestTot = InterestTot + Conversion.Val(dt1.Rows[intM]["OthIncome"].ToString());
                    }
                    else if (Strings.UCase(Desc).Contains("EXEMPT") & Strings.UCase(dt1.Rows[intM]["strOthIncomeSource"].ToString()).Contains("PASS THROUGH INCOME IN THE NATURE OF OTHER SOURCES"))
                    {
                        // Adds onto the number already shown in txtExemptPass; this method does
                        // not reset the box.
                        txtExemptPass.Text = Conversions.ToString(Conversion.Val(txtExemptPass.Text) + Conversion.Val(dt1.Rows[intM]["OthIncome"].ToString()));
                    }
                    else if (Strings.UCase(Desc).Contains("EXEMPT") & Strings.UCase(dt1.Rows[intM]["strOthIncomeSource"].ToString()).Contains("DIVIDEND"))
                    {
                        // Dividend and generic rows set column 2 through Value as a number, while
                        // mapped rows set it through Text.
                        sprOtherExemptDetails_Sheet1.Cells[intR, 0].Value = "Dividend";
                        sprOtherExemptDetails_Sheet1.Cells[intR, 2].Value = Conversion.Val(dt1.Rows[intM]["OthIncome"].ToString());
                        intR = (short)(intR + 1);
                    }
                    else if (Strings.UCase(Desc).Contains("EXEMPT"))
                    {
                        sprOtherExemptDetails_Sheet1.Cells[intR, 0].Value = "OTH";
                        sprOtherExemptDetails_Sheet1.Cells[intR, 1].Text = dt1.Rows[intM]["strOthIncomeSource"].ToString();
                        sprOtherExemptDetails_Sheet1.Cells[intR, 2].Value = Conversion.Val(dt1.Rows[intM]["OthIncome"].ToString());
                        intR = (short)(intR + 1);
                    }
                }
            }

            // These rows are written from row 0 onward, with intR reused as the index into both
            // the table and the sheet.
            TPITRMod1.strsql = "select * from OS_ExemptUS10 where AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " and AY='" + TPITRMod1.strAY + "'";
            dt1 = Connect.GetTable(TPITRMod1.strsql);
            if (dt1.Rows.Count > 0)
            {
                var loopTo1 = (short)(dt1.Rows.Count - 1);
                intR = 0;
                for (intR = 0; intR <= loopTo1; intR = (short)(intR + 1))
                {
                    // Growth here keeps one spare row: a sheet of 3 rows gains a fourth when intR
                    // reaches 2.
                    if (intR >= (int)(sprOtherExemptDetails_Sheet1.RowCount - 1))
                    {
                        View10 = sprOtherExemptDetails_Sheet1;
                        View10.RowCount = View10.RowCount + 1;
                    }

                    // Columns 3 to 5 hold the acknowledgement number, form-filed value and filing
                    // date as stored text.
                    sprOtherExemptDetails_Sheet1.Cells[intR, 0].Text = dt1.Rows[intR]["OS_ExmptUS10Nature"].ToString();
                    sprOtherExemptDetails_Sheet1.Cells[intR, 1].Text = dt1.Rows[intR]["OS_ExmptUS10Oth"].ToString();
                    sprOtherExemptDetails_Sheet1.Cells[intR, 2].Text = Conversions.ToString(Conversion.Val(dt1.Rows[intR]["OS_ExmptUS10Income"].ToString()));
                    sprOtherExemptDetails_Sheet1.Cells[intR, 3].Text = dt1.Rows[intR]["OS_ExmptUS10AckNo"].ToString();
                    sprOtherExemptDetails_Sheet1.Cells[intR, 4].Text = dt1.Rows[intR]["OS_ExmptUS10FormFiled"].ToString();
                    sprOtherExemptDetails_Sheet1.Cells[intR, 5].Text = dt1.Rows[intR]["OS_ExmptUS10FormFiledDate"].ToString();
                }
            }

            // Called after the exempt detail rows from both sources are in place.
            sprExempt_Change(null, null);
            TPITRMod1.strsql = "Select us947111A,us947Not111A,LTCG10,ExemptAgriculture,LandAcquired From CGOther Where  AssesseeNo = '" + Conversions.ToString(TPITRMod1.intAssesseeNo) + "' and AY = '" + TPITRMod1.strAY + "'";
            dt1 = new DataTable();
            dt1 = Connect.GetTable(TPITRMod1.strsql);
            double LTGSec10 = 0;
            // Only the first CGOther row is read.
            if (dt1.Rows.Count > 0)
            {
                LTGSec10 = LTGSec10 + Conversion.Val(dt1.Rows[0]["LTCG10"].ToString());
                if (Conversion.Val(dt1.Rows[0]["ExemptAgriculture"].ToString()) > 0d)
                {
                    // The sheet gains a row before each extra entry. intR is where the previous
                    // step left it, which is just past the OS_ExemptUS10 rows when that table had
                    // any.
                    View10 = sprOtherExemptDetails_Sheet1;
                    View10.RowCount = View10.RowCount + 1;
                    sprOtherExemptDetails_Sheet1.Cells[intR, 0].Value = "OTH";
                    sprOtherExemptDetails_Sheet1.Cells[intR, 1].Text = "Agriculture";
                    sprOtherExemptDetails_Sheet1.Cells[intR, 2].Value = Conversion.Val(dt1.Rows[0]["ExemptAgriculture"].ToString());
                    intR = (short)(intR + 1);
                }

                if (Conversion.Val(dt1.Rows[0]["LandAcquired"].ToString()) > 0d)
                {
                    View10 = sprOtherExemptDetails_Sheet1;
                    View10.RowCount = View10.RowCount + 1;
                    sprOtherExemptDetails_Sheet1.Cells[intR, 0].Value = "OTH";
                    sprOtherExemptDetails_Sheet1.Cells[intR, 1].Text = "Land Acquired";
                    sprOtherExemptDetails_Sheet1.Cells[intR, 2].Value = Conversion.Val(dt1.Rows[0]["LandAcquired"].ToString());
                    intR = (short)(intR + 1);
                }

                // The us947111A and us947Not111A amounts go to fixed cells in column 4 of sprSTCG,
                // rows 13 and 47.
                sprSTCG_Sheet1.Cells[13, 4].Value = Conversion.Val(dt1.Rows[0]["us947111A"].ToString());
                sprSTCG_Sheet1.Cells[47, 4].Value = Conversion.Val(dt1.Rows[0]["us947Not111A"].ToString());
            }

            // The filter selects LTCG rows with TaxRate 0 for the listed security and fund asset
            // types. Their summed gain is added to LTGSec10, and Val turns an empty sum into 0.
            string wherecgasset = "(AssetType='Listed Securities/Units' or AssetType='Listed Shares and Securities' or AssetType='Units of UTI or Equity Oriented Mutual Fund' or AssetType='Units of Debts Oriented Mutual Fund' or AssetType='Listed Securities/Units') and CGType='LTCG' and TaxRate=0";
            TPITRMod1.strsql = "Select sum(CapitalGain) as CGTotal from capitalGain where AssesseeNo='" + Conversions.ToString(TPITRMod1.intAssesseeNo) + "' and AY='" + TPITRMod1.strAY + "' and " + wherecgasset;
            LTGSec10 = LTGSec10 + Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString());
            txtInterestExmptIncome.Text = Conversions.ToString(InterestTot);
            PassIncomeExempt = 0;
            TPITRMod1.strsql = "SELECT * FROM BussIncomeFromFirm WHERE AssesseeNo = " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " And AY = '" + TPITRMod1.strAY + "'";
            var dt = Connect.GetTable(TPITRMod1.strsql);
            // The partner detail sheet is cleared of data before refilling, so no rows from an
            // earlier run remain. sprPartnerInFirm is not cleared here.
            sprSchIFPartenerDetail_Sheet1.ClearRange(0, 0, sprSchIFPartenerDetail_Sheet1.RowCount - 1, sprSchIFPartenerDetail_Sheet1.ColumnCount - 1, true);
            // Inside this checked block, integer overflow throws OverflowException instead of
            // wrapping. That includes incrementing the short counters past 32767.
            checked
            {
                int loopTo2;
                if (dt.Rows.Count > 0)
                {
                    loopTo2 = dt.Rows.Count - 1;
                    for (i = 0; i <= loopTo2; i++)
                    {
                        if (i >= sprSchIFPartenerDetail_Sheet1.RowCount)
                        {
                            View10 = sprSchIFPartenerDetail_Sheet1;
                            View10.RowCount = View10.RowCount + 1;
                        }

                        sprSchIFPartenerDetail_Sheet1.Cells[i, 0].Text = dt.Rows[i]["FirmName"].ToString();
                        sprSchIFPartenerDetail_Sheet1.Cells[i, 1].Text = dt.Rows[i]["FirmPAN"].ToString();
                        // Only the first character of the audited and Sec92EFlag values is kept,
                        // and only when the field is non-empty, since Substring(0, 1) throws on an
                        // empty string.
                        if (Operators.CompareString(dt.Rows[i]["FirmAudited"].ToString(), "", false) != 0)
                        {
                            sprSchIFPartenerDetail_Sheet1.Cells[i, 2].Text = dt.Rows[i]["FirmAudited"].ToString().Substring(0, 1);
                        }

                        if (Operators.CompareString(dt.Rows[i]["Sec92EFlag"].ToString(), "", false) != 0)
                        {
                            sprSchIFPartenerDetail_Sheet1.Cells[i, 3].Text = dt.Rows[i]["Sec92EFlag"].ToString().Substring(0, 1);
                        }

                        // ProfitPercent is stored as a fraction: 25 becomes 0.25.
                        sprSchIFPartenerDetail_Sheet1.Cells[i, 4].Value = Conversion.Val(dt.Rows[i]["ProfitPercent"].ToString()) / 100d;
                        sprSchIFPartenerDetail_Sheet1.Cells[i, 5].Value = dt.Rows[i]["ProfitShare"].ToString();
                        // The profit share is summed by reading back the cell just set, so a
                        // non-numeric share counts as 0.
                        PassIncomeExempt = PassIncomeExempt + Conversion.Val(sprSchIFPartenerDetail_Sheet1.Cells[i, 5].Value);
                        sprSchIFPartenerDetail_Sheet1.Cells[i, 6].Value = dt.Rows[i]["CapitalBalanceOn31stMarch"].ToString();
                        // Each firm is also listed by name and PAN in sprPartnerInFirm, which
                        // grows separately from the detail sheet.
                        if (i >= sprPartnerInFirm_Sheet1.RowCount)
                        {
                            View10 = sprPartnerInFirm_Sheet1;
                            View10.RowCount = View10.RowCount + 1;
                        }

                        sprPartnerInFirm_Sheet1.Cells[i, 0].Text = dt.Rows[i]["FirmName"].ToString();
                        sprPartnerInFirm_Sheet1.Cells[i, 1].Text = dt.Rows[i]["FirmPAN"].ToString();
                    }

                    txtNumberOfFirms.Text = Conversions.ToString(Conversion.Val(dt.Rows.Count));
                }

                // Yes or No follows whether sprPartnerInFirm has any non-empty row, including rows
                // already there, since that sheet is not cleared.
                if (sprPartnerInFirm_Sheet1.NonEmptyRowCount > 0)
                {
                    cboPartnerinFirm.Text = "Yes";
                }
                else
                {
                    cboPartnerinFirm.Text = "No";
                }

                sprSchIFPartenerDetail_Change(null, null);
                // A positive total of firm profit shares becomes one OTH row labelled Profit
                // Share.
                if (PassIncomeExempt > 0d)
                {
                    View10 = sprOtherExemptDetails_Sheet1;
                    View10.RowCount = View10.RowCount + 1;
                    sprOtherExemptDetails_Sheet1.Cells[intR, 0].Value = "OTH";
                    sprOtherExemptDetails_Sheet1.Cells[intR, 1].Text = "Profit Share";
                    sprOtherExemptDetails_Sheet1.Cells[intR, 2].Value = PassIncomeExempt;
                    intR = (short)(intR + 1);
                }

                TPITRMod1.strsql = "SELECT sum(AOPProfitShare) FROM BookAccountDetails WHERE AssesseeNo = " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " And AY = '" + TPITRMod1.strAY + "'";
                // The AOP profit share sum replaces the firm total in PassIncomeExempt. When
                // positive, it gets its own Profit Share row at intR.
                PassIncomeExempt = Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString());
                if (PassIncomeExempt > 0d)
                {
                    View10 = sprOtherExemptDetails_Sheet1;
                    View10.RowCount = View10.RowCount + 1;
                    sprOtherExemptDetails_Sheet1.Cells[intR, 0].Text = "OTH";
                    sprOtherExemptDetails_Sheet1.Cells[intR, 1].Text = "Profit Share";
                    sprOtherExemptDetails_Sheet1.Cells[intR, 2].Value = PassIncomeExempt;
                }

                sprExempt_Change(null, null);
                // Land details are read in RowNo order and written from row 0, keeping one spare
                // row as in the earlier loops.
                TPITRMod1.strsql = "select * from AgriIncDtls where AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " and AY='" + TPITRMod1.strAY + "' order by RowNo";
                dt = new DataTable();
                dt = Connect.GetTable(TPITRMod1.strsql);
                var loopTo3 = (short)(dt.Rows.Count - 1);
                intR = 0;
                for (intR = 0; intR <= loopTo3; intR = (short)(intR + 1))
                {
                    if (intR >= (int)(sprEIagri_Sheet1.RowCount - 1))
                    {
                        View10 = sprEIagri_Sheet1;
                        View10.RowCount = View10.RowCount + 1;
                    }

                    sprEIagri_Sheet1.Cells[intR, 0].Text = dt.Rows[intR]["NameOfDistrict"].ToString();
                    sprEIagri_Sheet1.Cells[intR, 1].Text = dt.Rows[intR]["PinCode"].ToString();
                    sprEIagri_Sheet1.Cells[intR, 2].Text = dt.Rows[intR]["MeasurementOfLand"].ToString();
                    sprEIagri_Sheet1.Cells[intR, 3].Text = dt.Rows[intR]["AgriLandOwnedFlag"].ToString();
                    sprEIagri_Sheet1.Cells[intR, 4].Text = dt.Rows[intR]["AgriLandIrrigatedFlag"].ToString();
                }

                dt.Dispose();
                // Called once the agricultural land rows are written, before the DTAA items are
                // loaded.
                sprPTI_Change(null, null);
                TPITRMod1.strsql = "select * from OS_ExemptDTAA where AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " and AY='" + TPITRMod1.strAY + "'";
                dt1 = Connect.GetTable(TPITRMod1.strsql);
                // DTAA rows fill sprEmtDTAA from row 0, keeping one spare row; with no rows the
                // sheet is left as it was.
                if (dt1.Rows.Count > 0)
                {
                    intR = 0;
                    var loopTo4 = (short)(dt1.Rows.Count - 1);
                    intR = 0;
                    for (intR = 0; intR <= loopTo4; intR = (short)(intR + 1))
                    {
                        if (intR >= (int)(sprEmtDTAA_Sheet1.RowCount - 1))
                        {
                            View10 = sprEmtDTAA_Sheet1;
                            View10.RowCount = View10.RowCount + 1;
                        }

                        sprEmtDTAA_Sheet1.Cells[intR, 0].Text = dt1.Rows[intR]["OSExmptIncomeDTAA"].ToString();
                        sprEmtDTAA_Sheet1.Cells[intR, 1].Text = dt1.Rows[intR]["ExmptDTAAIncType"].ToString();
                        sprEmtDTAA_Sheet1.Cells[intR, 2].Text = dt1.Rows[intR]["OS_ExmptDTAACountryName"].ToString();
                        sprEmtDTAA_Sheet1.Cells[intR, 3].Text = dt1.Rows[intR]["OS_ExmptDTAACountryCode"].ToString();
                        sprEmtDTAA_Sheet1.Cells[intR, 4].Text = dt1.Rows[intR]["OS_ExmptDTAAArticle"].ToString();
                        sprEmtDTAA_Sheet1.Cells[intR, 5].Text = dt1.Rows[intR]["ExmptDTAAIncomeHead"].ToString();
                        sprEmtDTAA_Sheet1.Cells[intR, 6].Text = dt1.Rows[intR]["ExmptDTAATRCobtained"].ToString();
                    }
                }

                // Called whether or not any DTAA rows were found.
                sprEmtDTAA_Change(null, null);
            }

            return functionReturnValue;
        }
    }
}
