/*
 * Loads one assessee's exempt-income data for the year in TPITRMod1.strAY from several database
 * tables into this form's grids and text boxes. Other-income records are sorted into rows of the
 * exempt-details grid or into an interest total. They are sorted either through
 * TPITRMod1.DicExemptItemList or by their free-text info. Saved section-10 details, agricultural
 * and land amounts, and firm and AOP profit shares follow. A short cursor i carries the next free
 * exempt-grid row between these sections. Agricultural land details and treaty-exempt income then
 * fill their own grids, each followed by its change handler.
 */
#pragma warning disable 1591, CS0108

namespace ElveTra
{
    using System;
    using System.Windows.Forms;
    using ElvaTec;
    using FarPoint.Win;
    using FarPoint.Win.Spread;
    using Microsoft.VisualBasic;
    using Microsoft.VisualBasic.CompilerServices;
    using System.Data;
    using FarPoint.Win.Spread.CellType;
    using Syncfusion.Pdf.Parsing;
    using Syncfusion.DocIO.DLS;
    using Syncfusion.DocIO;

    #region **************************FORM MAIN ********************************************

    public partial class frmITR5_24 : System.Windows.Forms.Form
    {
        // Exempt Income
        private double FillExemptIncome()
        {
            // ExemptUS10Int ends up in txtInterestExmptIncome. LTCG10 is later reset and reused as
            // the running total for the two profit-share rows.
            double ExemptUs10 = 0d;
            double ExemptUS10Int = 0d;
            double LTCG10 = 0d;
            // The assessee number and year are concatenated into the SQL text, so
            // TPITRMod1.intAssesseeNo and TPITRMod1.strAY must be set before this method runs;
            // only records with MinorNo '0' are read.
            TPITRMod1.strsql = "select strOthIncomeSource,OthIncome,OthIncOthInfo from OthIncome where " + "AssesseeNo='" + Conversions.ToString(TPITRMod1.intAssesseeNo) + "'  and AY='" + TPITRMod1.strAY + "' and " + "MinorNo='0'";
            dt1 = new System.Data.DataTable();
            dt1 = Connect.GetTable(TPITRMod1.strsql);
            // i is the next free row of the exempt-details grid and is carried into the later
            // sections, which append at this position; the class field intM serves as the record
            // index.
            short i = 0;
            for (intM = 0; intM <= (short)(dt1.Rows.Count - 1); intM++)
            {
                // Grows the grid one row at a time so that row i exists before any branch below
                // writes into it.
                if (i >= sprOtherExemptDetails_Sheet1.RowCount)
                {
                    sprOtherExemptDetails_Sheet1.RowCount += 1;
                }
                // Sources found in DicExemptItemList are routed by the code they map to; any other
                // source is judged by its free-text OthIncOthInfo column in the else branch.
                if (TPITRMod1.DicExemptItemList.ContainsKey(dt1.Rows[(int)intM]["strOthIncomeSource"].ToString()))
                {
                    switch (TPITRMod1.DicExemptItemList[dt1.Rows[(int)intM]["strOthIncomeSource"].ToString()].ToString())
                    {
                        case "10(34)":
                            {
                                ExemptUs10 += Conversion.Val(dt1.Rows[(int)intM]["OthIncome"].ToString());
                                break;
                            }

                        // Adds the amount, but an amount above 1000001 counts as 1000000; for
                        // example 1500000 adds 1000000 while 800000 adds 800000.
                        case "115BBDA":
                            {
                                ExemptUs10 += (Conversion.Val(dt1.Rows[(int)intM]["OthIncome"].ToString()) > 1000001d) ? 1000000 : Conversion.Val(dt1.Rows[(int)intM]["OthIncome"].ToString());
                                break;
                            }

                        // Interest under these codes is only totalled and gets no grid row; the
                        // total is shown in txtInterestExmptIncome after the capital-gain query.
                        case "Int":
                        case "10(11)":
                            {
                                ExemptUS10Int += Conversion.Val(dt1.Rows[(int)intM]["OthIncome"].ToString());
                                break;
                            }

                        // Each of these sections gets its own grid row keyed by the mapped code,
                        // and only 10(23FF) also copies the OthIncOthInfo text into column 1.
                        case "10(23FB)":
                        case "10(23FBA)":
                        case "10(23FC)":
                        case "10(23FCA)":
                        case "10(23FE)":
                        case "10(23FF)":
                        case "10(4D)":
                            {
                                sprOtherExemptDetails_Sheet1.Cells[i, 0].Value = TPITRMod1.DicExemptItemList[dt1.Rows[(int)intM]["strOthIncomeSource"].ToString()].ToString();
                                if (Conversions.ToBoolean(Operators.ConditionalCompareObjectEqual(sprOtherExemptDetails_Sheet1.Cells[i, 0].Value, "10(23FF)", false)))
                                {
                                    sprOtherExemptDetails_Sheet1.Cells[i, 1].Text = dt1.Rows[(int)intM]["OthIncOthInfo"].ToString();
                                }
                                sprOtherExemptDetails_Sheet1.Cells[i, 2].Text = Conversions.ToString(Conversion.Val(dt1.Rows[(int)intM]["OthIncome"].ToString()));
                                i = (short)(i + 1);
                                break;
                            }

                        // Any other mapped code is listed as OTH with the source name as its
                        // description.
                        default:
                            {
                                sprOtherExemptDetails_Sheet1.Cells[i, 0].Value = "OTH";
                                sprOtherExemptDetails_Sheet1.Cells[i, 1].Text = dt1.Rows[(int)intM]["strOthIncomeSource"].ToString();
                                sprOtherExemptDetails_Sheet1.Cells[i, 2].Text = Conversions.ToString(Conversion.Val(dt1.Rows[(int)intM]["OthIncome"].ToString()));
                                i = (short)(i + 1);
                                break;
                            }
                    }
                }
                else
                {
                    // An unmapped record counts only when its info text contains EXEMPT in any
                    // letter case. The source name then picks interest, pass-through, dividend or
                    // a generic OTH row, tested in that order. Records without EXEMPT are not
                    // written at all.
                    string othinfo = Convert.ToString(dt1.Rows[(int)intM]["OthIncOthInfo"]);
                    if (Strings.UCase(othinfo).Contains("EXEMPT") & Strings.UCase(dt1.Rows[(int)intM]["strOthIncomeSource"].ToString()).Contains("INTEREST"))
                    {
                        ExemptUS10Int += Conversion.Val(dt1.Rows[(int)intM]["OthIncome"].ToString());
                    }

                    // Pass Through Income Non Taxable
                    else if (Strings.UCase(othinfo).Contains("EXEMPT") & (Strings.UCase(dt1.Rows[(int)intM]["strOthIncomeSource"].ToString())).Contains("PASS THROUGH INCOME IN THE NATURE OF OTHER SOURCES"))
                    {
                        // Pass-through amounts are added onto whatever txtExemptPass already
                        // shows, so several matching records sum up; Val reads a blank box as 0.
                        txtExemptPass.Text = Conversions.ToString(Conversion.Val(txtExemptPass.Text) + Conversion.Val(dt1.Rows[(int)intM]["OthIncome"].ToString()));
                    }

                    // 'Dividend
                    else if (Strings.UCase(othinfo).Contains("EXEMPT") & (Strings.UCase(dt1.Rows[(int)intM]["strOthIncomeSource"].ToString())).Contains("DIVIDEND"))
                    {
                        sprOtherExemptDetails_Sheet1.Cells[i, 0].Value = "Dividend";
                        sprOtherExemptDetails_Sheet1.Cells[i, 2].Value = Conversion.Val(dt1.Rows[(int)intM]["OthIncome"].ToString());
                        i = (short)(i + 1);
                    }

                    else if (Strings.UCase(othinfo).Contains("EXEMPT"))
                    {
                        sprOtherExemptDetails_Sheet1.Cells[i, 0].Value = "OTH";
                        sprOtherExemptDetails_Sheet1.Cells[i, 1].Text = dt1.Rows[(int)intM]["strOthIncomeSource"].ToString();
                        sprOtherExemptDetails_Sheet1.Cells[i, 2].Value = Conversion.Val(dt1.Rows[(int)intM]["OthIncome"].ToString());
                        i = (short)(i + 1);
                    }
                }
            }

            // Saved exempt-income details also carry acknowledgement number, form filed and filing
            // date, placed in columns 3 to 5.
            TPITRMod1.strsql = "select * from OS_ExemptUS10 where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
            dt1 = Connect.GetTable(TPITRMod1.strsql);
            if (dt1.Rows.Count > 0)
            {
                // This loop starts i again at 0 and writes from the top of the grid. When the
                // table has rows, i leaves the loop equal to their count; otherwise it keeps the
                // value from the first loop. The appends below start at that position.
                for (i = 0; i <= (short)(dt1.Rows.Count - 1); i++)
                {
                    // Growing when i reaches RowCount - 1 keeps one spare row below the data; with
                    // 3 rows and i = 2 the grid becomes 4 rows.
                    if (i >= (short)(sprOtherExemptDetails_Sheet1.RowCount - 1))
                    {
                        sprOtherExemptDetails_Sheet1.RowCount += 1;
                    }
                    sprOtherExemptDetails_Sheet1.Cells[i, 0].Text = dt1.Rows[i]["OS_ExmptUS10Nature"].ToString();
                    sprOtherExemptDetails_Sheet1.Cells[i, 1].Text = dt1.Rows[i]["OS_ExmptUS10Oth"].ToString();
                    sprOtherExemptDetails_Sheet1.Cells[i, 2].Text = Conversions.ToString(Conversion.Val(dt1.Rows[i]["OS_ExmptUS10Income"].ToString()));
                    sprOtherExemptDetails_Sheet1.Cells[i, 3].Text = dt1.Rows[i]["OS_ExmptUS10AckNo"].ToString();
                    sprOtherExemptDetails_Sheet1.Cells[i, 4].Text = dt1.Rows[i]["OS_ExmptUS10FormFiled"].ToString();
                    sprOtherExemptDetails_Sheet1.Cells[i, 5].Text = dt1.Rows[i]["OS_ExmptUS10FormFiledDate"].ToString();
                }
            }

            // 'Other Exempt Income End

            sprExempt_Change(null, null);

            // Agriculture
            TPITRMod1.strsql = "Select us947111A,us947Not111A,LTCG10,ExemptAgriculture,LandAcquired From CGOther Where " + " AssesseeNo = '" + TPITRMod1.intAssesseeNo + "' and AY = '" + TPITRMod1.strAY + "'";
            // Only the first row of the capital-gain summary is used. Positive agricultural and
            // land-acquired amounts each append an OTH row at i, and the two us947 amounts go into
            // fixed cells of the short-term gains grid.
            dt1 = new System.Data.DataTable();
            dt1 = Connect.GetTable(TPITRMod1.strsql);
            if (dt1.Rows.Count > 0)
            {
                LTCG10 += Conversion.Val(dt1.Rows[0]["LTCG10"].ToString());
                if (Conversion.Val(dt1.Rows[0]["ExemptAgriculture"].ToString()) > 0.0d)
                {
                    // The grid is extended before writing at i, so each appended row has room
                    // whatever spare rows the loops above left.
                    sprOtherExemptDetails_Sheet1.RowCount += 1;
                    sprOtherExemptDetails_Sheet1.Cells[i, 0].Value = "OTH";
                    sprOtherExemptDetails_Sheet1.Cells[i, 1].Text = "Agriculture";
                    sprOtherExemptDetails_Sheet1.Cells[i, 2].Value = Conversion.Val(dt1.Rows[0]["ExemptAgriculture"].ToString());
                    i = (short)(i + 1);
                }
                if (Conversion.Val(dt1.Rows[0]["LandAcquired"].ToString()) > 0.0d)
                {
                    sprOtherExemptDetails_Sheet1.RowCount += 1;
                    sprOtherExemptDetails_Sheet1.Cells[i, 0].Value = "OTH";
                    sprOtherExemptDetails_Sheet1.Cells[i, 1].Text = "Land Acquired";
                    sprOtherExemptDetails_Sheet1.Cells[i, 2].Value = Conversion.Val(dt1.Rows[0]["LandAcquired"].ToString());
                    i = (short)(i + 1);
                }
                sprSTCG_Sheet1.Cells[13, 4].Value = Conversion.Val(dt1.Rows[0]["us947111A"].ToString());
                sprSTCG_Sheet1.Cells[47, 4].Value = Conversion.Val(dt1.Rows[0]["us947Not111A"].ToString());
            }

            // Add Equity Oriented Fund 
            string strCGRange2;
            strCGRange2 = "";
            // The filter selects long-term gains taxed at rate 0 on listed securities and
            // mutual-fund units, and is appended as the last condition of the sum query below.
            strCGRange2 = "(AssetType='Listed Securities/Units' or " + "AssetType='Listed Shares and Securities' or " + "AssetType='Units of UTI or Equity Oriented Mutual Fund' or " + "AssetType='Units of Debts Oriented Mutual Fund' or " + "AssetType='Listed Securities/Units') and " + "CGType='LTCG' and TaxRate=0";
            //'ExemptIncome
            //' Exempt Income On LTCG Total
            TPITRMod1.strsql = "Select sum(CapitalGain) as CGTotal from capitalGain where AssesseeNo='" + TPITRMod1.intAssesseeNo + "' and AY='" + TPITRMod1.strAY + "' and " + strCGRange2;
            LTCG10 += Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString());
            // Publishes the interest total gathered from both the mapped interest codes and the
            // unmapped EXEMPT interest records.
            txtInterestExmptIncome.Text = Conversions.ToString(ExemptUS10Int);

            // Profit share computation
            LTCG10 = 0;
            // Each partnership firm fills one row of the firm-detail grid and one row of the
            // partner grid. The firms' profit shares are summed into LTCG10, which was reset to 0
            // just before.
            TPITRMod1.strsql = "SELECT * FROM BussIncomeFromFirm WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + @" And AY = '" + TPITRMod1.strAY + "'";
            System.Data.DataTable dt = Connect.GetTable(TPITRMod1.strsql);
            // Clearing the firm-detail grid first stops rows from an earlier load surviving when
            // fewer firms are found now.
            sprSchIFPartenerDetail_Sheet1.ClearRange(0, 0, sprSchIFPartenerDetail_Sheet1.RowCount - 1, sprSchIFPartenerDetail_Sheet1.ColumnCount - 1, true);
            if (dt.Rows.Count > 0)
            {
                for (int k = 0, loopTo3 = (int)(dt.Rows.Count - 1); k <= loopTo3; k++)
                {
                    if (k >= sprSchIFPartenerDetail_Sheet1.RowCount)
                    {
                        sprSchIFPartenerDetail_Sheet1.RowCount += 1;
                    }
                    sprSchIFPartenerDetail_Sheet1.Cells[k, 0].Text = dt.Rows[k]["FirmName"].ToString();
                    sprSchIFPartenerDetail_Sheet1.Cells[k, 1].Text = dt.Rows[k]["FirmPAN"].ToString();

                    // The audit and section 92E flags are cut to their first character only when
                    // the stored text is non-empty, because Substring(0, 1) throws on an empty
                    // string.
                    if (Operators.CompareString(dt.Rows[k]["FirmAudited"].ToString(), "", false) != 0)
                    {
                        sprSchIFPartenerDetail_Sheet1.Cells[k, 2].Text = dt.Rows[k]["FirmAudited"].ToString().Substring(0, 1);
                    }

                    if (Operators.CompareString(dt.Rows[k]["Sec92EFlag"].ToString(), "", false) != 0)
                    {
                        sprSchIFPartenerDetail_Sheet1.Cells[k, 3].Text = dt.Rows[k]["Sec92EFlag"].ToString().Substring(0, 1);
                    }

                    // The stored percentage is written as a fraction, for example 25 becomes 0.25.
                    sprSchIFPartenerDetail_Sheet1.Cells[k, 4].Value = Conversion.Val(dt.Rows[k]["ProfitPercent"].ToString()) / 100;
                    sprSchIFPartenerDetail_Sheet1.Cells[k, 5].Value = dt.Rows[k]["ProfitShare"].ToString();
                    // The share was written as text and is read back through Val, so non-numeric
                    // text adds 0; firms with shares of 40000 and 60000 give LTCG10 = 100000.
                    LTCG10 = LTCG10 + Conversion.Val(sprSchIFPartenerDetail_Sheet1.Cells[k, 5].Value);
                    sprSchIFPartenerDetail_Sheet1.Cells[k, 6].Value = dt.Rows[k]["CapitalBalanceOn31stMarch"].ToString();

                    if (k >= sprPartnerInFirm_Sheet1.RowCount)
                    {
                        sprPartnerInFirm_Sheet1.RowCount += 1;
                    }
                    sprPartnerInFirm_Sheet1.Cells[k, 0].Text = dt.Rows[k]["FirmName"].ToString();
                    sprPartnerInFirm_Sheet1.Cells[k, 1].Text = dt.Rows[k]["FirmPAN"].ToString();
                }
                // The firm count is set only when firms exist; otherwise the box keeps its
                // previous text.
                txtNumberOfFirms.Text = dt.Rows.Count.ToString();
            }
            // The yes/no answer follows whether the partner grid holds any non-empty row after the
            // load.
            if (sprPartnerInFirm_Sheet1.NonEmptyRowCount > 0)
            {
                cboPartnerinFirm.Text = "Yes";
            }
            else
            {
                cboPartnerinFirm.Text = "No";
            }

            sprSchIFPartenerDetail_Change(null, null);
            // A positive firm profit-share total becomes one OTH row named Profit Share at
            // position i.
            if (LTCG10 > 0.0d)
            {
                sprOtherExemptDetails_Sheet1.RowCount += 1;
                sprOtherExemptDetails_Sheet1.Cells[i, 0].Value = "OTH";
                sprOtherExemptDetails_Sheet1.Cells[i, 1].Text = "Profit Share";
                sprOtherExemptDetails_Sheet1.Cells[i, 2].Value = LTCG10;
                i = (short)(i + 1);
            }

            LTCG10 = 0;
            TPITRMod1.strsql = "SELECT sum(AOPProfitShare) FROM BookAccountDetails WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + @" And AY = '" + TPITRMod1.strAY + "'";
            // An empty or non-numeric result of the AOP profit-share sum is read by Val as 0, so
            // in that case no row is added.
            LTCG10 = Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString());
            if (LTCG10 > 0.0d)
            {
                sprOtherExemptDetails_Sheet1.RowCount += 1;
                sprOtherExemptDetails_Sheet1.Cells[i, 0].Text = "OTH";
                sprOtherExemptDetails_Sheet1.Cells[i, 1].Text = "Profit Share";
                sprOtherExemptDetails_Sheet1.Cells[i, 2].Value = LTCG10;
            }
            // Runs the exempt-grid handler again so it also sees the profit-share rows appended
            // after its earlier call.
            sprExempt_Change(null, null);

            // Exempt Agricultural Income Land  Details begins

            TPITRMod1.strsql = "select * from AgriIncDtls where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "' order by RowNo";
            // Agricultural land details are read in RowNo order, one grid row per record, with the
            // same spare-row growth as the section-10 loop.
            dt = new System.Data.DataTable();
            dt = Connect.GetTable(TPITRMod1.strsql);

            for (i = 0; i <= (short)(dt.Rows.Count - 1); i++)
            {
                if (i >= (short)(sprEIagri_Sheet1.RowCount - 1))
                {
                    sprEIagri_Sheet1.RowCount += 1;
                }
                sprEIagri_Sheet1.Cells[i, 0].Text = dt.Rows[(int)i]["NameOfDistrict"].ToString();
                sprEIagri_Sheet1.Cells[i, 1].Text = dt.Rows[(int)i]["PinCode"].ToString();
                sprEIagri_Sheet1.Cells[i, 2].Text = dt.Rows[(int)i]["MeasurementOfLand"].ToString();
                sprEIagri_Sheet1.Cells[i, 3].Text = dt.Rows[(int)i]["AgriLandOwnedFlag"].ToString();
                sprEIagri_Sheet1.Cells[i, 4].Text = dt.Rows[(int)i]["AgriLandIrrigatedFlag"].ToString();
            }

            // dt is not used again in this method after this point.
            dt.Dispose();
            sprPTI_Change(null, null);

            // Treaty-exempt income fills sprEmtDTAA from its top row, with income, type, country
            // name and code, article, head and the TRC flag per record.
            TPITRMod1.strsql = "select * from OS_ExemptDTAA where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
            dt1 = Connect.GetTable(TPITRMod1.strsql);
            if (dt1.Rows.Count > 0)
            {
                i = 0;
                for (i = 0; i <= (short)(dt1.Rows.Count - 1); i++)
                {
                    if (i >= (short)(sprEmtDTAA_Sheet1.RowCount - 1))
                    {
                        sprEmtDTAA_Sheet1.RowCount += 1;
                    }
                    sprEmtDTAA_Sheet1.Cells[i, 0].Text = dt1.Rows[i]["OSExmptIncomeDTAA"].ToString();
                    sprEmtDTAA_Sheet1.Cells[i, 1].Text = dt1.Rows[i]["ExmptDTAAIncType"].ToString();
                    sprEmtDTAA_Sheet1.Cells[i, 2].Text = dt1.Rows[i]["OS_ExmptDTAACountryName"].ToString();
                    sprEmtDTAA_Sheet1.Cells[i, 3].Text = dt1.Rows[i]["OS_ExmptDTAACountryCode"].ToString();
                    sprEmtDTAA_Sheet1.Cells[i, 4].Text = dt1.Rows[i]["OS_ExmptDTAAArticle"].ToString();
                    sprEmtDTAA_Sheet1.Cells[i, 5].Text = dt1.Rows[i]["ExmptDTAAIncomeHead"].ToString();
                    sprEmtDTAA_Sheet1.Cells[i, 6].Text = dt1.Rows[i]["ExmptDTAATRCobtained"].ToString();
                }
            }
            // The handler runs even when no treaty rows were found, so the grid's dependent values
            // are refreshed on every load.
            sprEmtDTAA_Change(null, null);
            // Always returns 0; every result of this method is left in the form's grids and text
            // boxes rather than in the return value.
            return default;
        }
    }

    #endregion **************************FORM MAIN ********************************************

}
