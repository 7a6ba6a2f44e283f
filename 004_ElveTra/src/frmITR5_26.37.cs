/*
 * Copies data for the current assessee and assessment year into this form's grids and text boxes.
 * Every query string is built from TPITRMod1.intAssesseeNo and TPITRMod1.strAY and stored in the
 * shared TPITRMod1.strsql, which each step overwrites before running it through Connect.GetTable
 * or Connect.Getsqlvalue. FillScheduleQD loads three stock tables into three grids, one row per
 * record. FillExemptIncome reads several income tables into the exempt-details grid and related
 * controls, using the fields dt1 and intM. It calls the grids' change handlers directly after some
 * sections, so those handlers run with whatever has been filled so far.
 */
using System;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR5_26 : Form
    {
        /// <summary>
        /// Fills the goods-traded, raw-material and finished-product grids in that order, one query
        /// per grid, writing record j into grid row j. Rows are only added, never removed, so rows
        /// beyond the new record count keep their earlier contents.
        /// </summary>
        private void FillScheduleQD()
        {
            DataTable dt = new DataTable();
            TPITRMod1.strsql = "Select * From Form3CDGoodsTraded Where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " And AY='" + TPITRMod1.strAY + "'";
            dt = Connect.GetTable(TPITRMod1.strsql);
            string Ustr;
            // When the query returns no rows, loopTo is -1 and the loop body never runs.
            var loopTo = dt.Rows.Count - 1;
            for (int j = 0; j <= loopTo; j++)
            {
                // Adds a row only when index j is past the last existing row, so the grid always
                // has a row at j before its cells are written.
                if (j > sprGoodsTraded_Sheet1.RowCount - 1)
                {
                    sprGoodsTraded_Sheet1.RowCount += 1;
                }

                Ustr = "";
                // The unit text is kept only from the part after the first hyphen. For example
                // "A-B" gives "B" and "A-B-C" also gives "B". A value with no hyphen leaves the
                // cell blank.
                if (dt.Rows[j]["UnitOfMeasure"].ToString() != "" & dt.Rows[j]["UnitOfMeasure"].ToString().Contains("-"))
                {
                    Ustr = dt.Rows[j]["UnitOfMeasure"].ToString().Split('-')[1];
                }

                // Database nulls are shown as empty text rather than the text of DBNull. The same
                // pattern is used for every numeric column in this grid and the raw-material grid.
                sprGoodsTraded_Sheet1.Cells[j, 0].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(dt.Rows[j]["ItemName"]), "", dt.Rows[j]["ItemName"]));
                sprGoodsTraded_Sheet1.Cells[j, 1].Text = Ustr;
                sprGoodsTraded_Sheet1.Cells[j, 2].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(dt.Rows[j]["OpeningStock"]), "", dt.Rows[j]["OpeningStock"]));
                sprGoodsTraded_Sheet1.Cells[j, 3].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(dt.Rows[j]["PurchasePreviousYr"]), "", dt.Rows[j]["PurchasePreviousYr"]));
                sprGoodsTraded_Sheet1.Cells[j, 4].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(dt.Rows[j]["SalesPreviousYr"]), "", dt.Rows[j]["SalesPreviousYr"]));
                sprGoodsTraded_Sheet1.Cells[j, 5].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(dt.Rows[j]["ClosingStock"]), "", dt.Rows[j]["ClosingStock"]));
                sprGoodsTraded_Sheet1.Cells[j, 6].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(dt.Rows[j]["ShortageOrExcess"]), "", dt.Rows[j]["ShortageOrExcess"]));
            }

            TPITRMod1.strsql = "Select * From Form3CDRawMaterials Where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " And AY='" + TPITRMod1.strAY + "'";
            // The table is cleared and then replaced by the next query's result, so nothing from
            // the goods-traded query carries over.
            dt.Clear();
            dt = Connect.GetTable(TPITRMod1.strsql);
            var loopTo1 = dt.Rows.Count - 1;
            for (int j = 0; j <= loopTo1; j++)
            {
                if (j > sprRawmaterial_Sheet1.RowCount - 1)
                {
                    sprRawmaterial_Sheet1.RowCount += 1;
                }

                Ustr = "";
                if (dt.Rows[j]["UnitOfMeasure"].ToString() != "" & dt.Rows[j]["UnitOfMeasure"].ToString().Contains("-"))
                {
                    Ustr = dt.Rows[j]["UnitOfMeasure"].ToString().Split('-')[1];
                }

                sprRawmaterial_Sheet1.Cells[j, 0].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(dt.Rows[j]["ItemName"]), "", dt.Rows[j]["ItemName"]));
                sprRawmaterial_Sheet1.Cells[j, 1].Text = Ustr;
                sprRawmaterial_Sheet1.Cells[j, 2].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(dt.Rows[j]["OpeningStock"]), "", dt.Rows[j]["OpeningStock"]));
                sprRawmaterial_Sheet1.Cells[j, 3].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(dt.Rows[j]["PurchasePreviousYr"]), "", dt.Rows[j]["PurchasePreviousYr"]));
                sprRawmaterial_Sheet1.Cells[j, 4].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(dt.Rows[j]["ConsumptionPreviousYr"]), "", dt.Rows[j]["ConsumptionPreviousYr"]));
                sprRawmaterial_Sheet1.Cells[j, 5].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(dt.Rows[j]["SalesPreviousYr"]), "", dt.Rows[j]["SalesPreviousYr"]));
                sprRawmaterial_Sheet1.Cells[j, 6].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(dt.Rows[j]["ClosingStock"]), "", dt.Rows[j]["ClosingStock"]));
                sprRawmaterial_Sheet1.Cells[j, 7].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(dt.Rows[j]["FinishedProdYield"]), "", dt.Rows[j]["FinishedProdYield"]));
                sprRawmaterial_Sheet1.Cells[j, 8].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(dt.Rows[j]["PercentYield"]), "", dt.Rows[j]["PercentYield"]));
                // The yield percentage is stored as a fraction when positive: 85 becomes 0.85.
                // Zero, negative or non-numeric values are left as read.
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprRawmaterial_Sheet1.Cells[j, 8].Value)) > 0d)
                {
                    sprRawmaterial_Sheet1.Cells[j, 8].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprRawmaterial_Sheet1.Cells[j, 8].Value)) / 100d);
                }

                sprRawmaterial_Sheet1.Cells[j, 9].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(dt.Rows[j]["ShortageOrExcess"]), "", dt.Rows[j]["ShortageOrExcess"]));
            }

            TPITRMod1.strsql = "Select * From Form3CDFinishedProducts Where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " And AY='" + TPITRMod1.strAY + "'";
            dt.Clear();
            dt = Connect.GetTable(TPITRMod1.strsql);
            var loopTo2 = dt.Rows.Count - 1;
            for (int j = 0; j <= loopTo2; j++)
            {
                if (j > sprFinishedProduct_Sheet1.RowCount - 1)
                {
                    sprFinishedProduct_Sheet1.RowCount += 1;
                }

                Ustr = "";
                if (dt.Rows[j]["UnitOfMeasure"].ToString() != "" & dt.Rows[j]["UnitOfMeasure"].ToString().Contains("-"))
                {
                    Ustr = dt.Rows[j]["UnitOfMeasure"].ToString().Split('-')[1];
                }

                // Unlike the two grids above, this grid passes each numeric column through
                // Conversion.Val. A null or blank value therefore shows as "0" instead of empty
                // text.
                sprFinishedProduct_Sheet1.Cells[j, 0].Text = dt.Rows[j]["ItemName"].ToString();
                sprFinishedProduct_Sheet1.Cells[j, 1].Text = Ustr;
                sprFinishedProduct_Sheet1.Cells[j, 2].Text = Conversions.ToString(Conversion.Val(dt.Rows[j]["OpeningStock"].ToString()));
                sprFinishedProduct_Sheet1.Cells[j, 3].Text = Conversions.ToString(Conversion.Val(dt.Rows[j]["PurchasePreviousYr"].ToString()));
                sprFinishedProduct_Sheet1.Cells[j, 4].Text = Conversions.ToString(Conversion.Val(dt.Rows[j]["QuanMfgPreviousYr"].ToString()));
                sprFinishedProduct_Sheet1.Cells[j, 5].Text = Conversions.ToString(Conversion.Val(dt.Rows[j]["SalesPreviousYr"].ToString()));
                sprFinishedProduct_Sheet1.Cells[j, 6].Text = Conversions.ToString(Conversion.Val(dt.Rows[j]["ClosingStock"].ToString()));
                sprFinishedProduct_Sheet1.Cells[j, 7].Text = Conversions.ToString(Conversion.Val(dt.Rows[j]["ShortageOrExcess"].ToString()));
            }
        }

        /// <summary>
        /// Gathers exempt income from other-income, capital-gain, firm, book-account, agricultural
        /// and treaty tables. Exempt-detail rows are appended to sprOtherExemptDetails_Sheet1 using
        /// the counter I, which every section shares, so later sections write after the rows added
        /// by earlier ones.
        /// </summary>
        private double FillExemptIncome()
        {
            // Only records with MinorNo '0' are read. Here the assessee number is quoted as text,
            // while some later queries compare it without quotes.
            TPITRMod1.strsql = "select strOthIncomeSource,OthIncome,OthIncOthInfo,OthIncExpensesDesc from OthIncome where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "'  and AY='" + TPITRMod1.strAY.ToString() + "' and MinorNo='0'";
            dt1 = new DataTable();
            dt1 = Connect.GetTable(TPITRMod1.strsql);
            double TotalSTCG, TotalInterest, TotalLTCG;
            TotalSTCG = 0d;
            TotalInterest = 0d;
            TotalLTCG = 0d;
            short I = 0; // counter for sheet
            intM = 0;
            string inText;
            // intM is a field, so its value after this loop remains visible to other members of
            // the form.
            while (intM <= dt1.Rows.Count - 1)
            {
                if (I >= sprOtherExemptDetails_Sheet1.RowCount)
                {
                    sprOtherExemptDetails_Sheet1.RowCount += 1;
                }

                inText = dt1.Rows[intM]["OthIncOthInfo"].ToString();
                // The branches are tested in order, and a record matches at most one. Any record
                // whose info mentions EXEMPT and whose source mentions INTEREST is summed here,
                // even if both fields also start with "EXEMPT-".
                if (Conversions.ToBoolean(Operators.AndObject(Strings.UCase(inText).Contains("EXEMPT"), Strings.UCase(dt1.Rows[intM]["strOthIncomeSource"].ToString()).Contains("INTEREST"))))
                {
                    TotalInterest = TotalInterest + Conversion.Val(dt1.Rows[intM]["OthIncome"].ToString());
                }
                else if (Conversions.ToBoolean(Operators.AndObject(Strings.UCase(inText).Contains("EXEMPT"), Strings.UCase(dt1.Rows[intM]["strOthIncomeSource"].ToString()).Contains("PASS THROUGH INCOME IN THE NATURE OF OTHER SOURCES"))))
                {
                    // Adds to the number already in the text box rather than replacing it, so the
                    // box sums its prior value with every matching record.
                    txtExemptPass.Text = Conversions.ToString(Conversion.Val(txtExemptPass.Text) + Conversion.Val(dt1.Rows[intM]["OthIncome"].ToString()));
                }
                else if (Conversions.ToBoolean(Operators.AndObject(Strings.UCase(inText).StartsWith("EXEMPT-"), Strings.UCase(dt1.Rows[intM]["strOthIncomeSource"].ToString()).StartsWith("EXEMPT-"))))
                {
                    sprOtherExemptDetails_Sheet1.Cells[I, 0].Text = dt1.Rows[intM]["strOthIncomeSource"].ToString().Replace("Exempt-", "");
                    sprOtherExemptDetails_Sheet1.Cells[I, 1].Text = inText.Replace("Exempt-", "");
                    sprOtherExemptDetails_Sheet1.Cells[I, 2].Text = Conversions.ToString(Conversion.Val(dt1.Rows[intM]["OthIncome"].ToString()));
                    sprOtherExemptDetails_Sheet1.Cells[I, 3].Text = dt1.Rows[intM]["OthIncExpensesDesc"].ToString();
                    I = (short)(I + 1);
                }

                intM = (short)unchecked(intM + 1);
            }

            // The change handler is invoked with null sender and arguments, so anything it reads
            // from them must allow null.
            sprExempt_Change(null, null);
            TPITRMod1.strsql = "Select us947111A,us947Not111A,LTCG10,ExemptAgriculture,LandAcquired From CGOther Where  AssesseeNo = '" + TPITRMod1.intAssesseeNo.ToString() + "' and AY = '" + TPITRMod1.strAY + "'";
            dt1 = new DataTable();
            dt1 = Connect.GetTable(TPITRMod1.strsql);
            // Only the first capital-gain summary row is used, even if the query returns more.
            if (dt1.Rows.Count > 0)
            {
                TotalLTCG = TotalLTCG + Conversion.Val(dt1.Rows[0]["LTCG10"].ToString());
                if (Conversion.Val(dt1.Rows[0]["ExemptAgriculture"].ToString()) > 0d)
                {
                    sprOtherExemptDetails_Sheet1.RowCount += 1;
                    sprOtherExemptDetails_Sheet1.Cells[I, 0].Value = "OTH";
                    sprOtherExemptDetails_Sheet1.Cells[I, 1].Value = "Receiptnotincme";
                    sprOtherExemptDetails_Sheet1.Cells[I, 2].Value = Conversion.Val(dt1.Rows[0]["ExemptAgriculture"].ToString());
                    sprOtherExemptDetails_Sheet1.Cells[I, 3].Text = "Transfer of agriculture land us 2(14)";
                    I = (short)(I + 1);
                }

                if (Conversion.Val(dt1.Rows[0]["LandAcquired"].ToString()) > 0d)
                {
                    sprOtherExemptDetails_Sheet1.RowCount += 1;
                    sprOtherExemptDetails_Sheet1.Cells[I, 0].Value = "OTH";
                    sprOtherExemptDetails_Sheet1.Cells[I, 1].Value = "Receiptnotincme";
                    sprOtherExemptDetails_Sheet1.Cells[I, 2].Value = Conversion.Val(dt1.Rows[0]["LandAcquired"].ToString());
                    sprOtherExemptDetails_Sheet1.Cells[I, 3].Value = "Land Acquired us 10(37)";
                    I = (short)(I + 1);
                }

                // These write to fixed cells of the short-term capital gains grid, so the row and
                // column numbers depend on that grid's layout.
                sprSTCG_Sheet1.Cells[13, 4].Value = Conversion.Val(dt1.Rows[0]["us947111A"].ToString());
                sprSTCG_Sheet1.Cells[47, 4].Value = Conversion.Val(dt1.Rows[0]["us947Not111A"].ToString());
            }

            string strCritLtcg;
            strCritLtcg = "";
            // Selects long-term gains taxed at rate 0 for the listed asset types named here. The
            // query sums them and adds the total to TotalLTCG.
            strCritLtcg = "(AssetType='Listed Securities/Units' or AssetType='Listed Shares and Securities' or AssetType='Units of UTI or Equity Oriented Mutual Fund' or AssetType='Units of Debts Oriented Mutual Fund' or AssetType='Listed Securities/Units') and CGType='LTCG' and TaxRate=0";
            TPITRMod1.strsql = "Select sum(CapitalGain) as CGTotal from capitalGain where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' and AY='" + TPITRMod1.strAY + "' and " + strCritLtcg;
            // Conversion.Val turns the text of the scalar result into a number, giving 0 for text
            // that does not start with a digit.
            TotalLTCG = TotalLTCG + Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString());
            txtInterestExmptIncome.Text = Conversions.ToString(TotalInterest);
            // TotalInterest is reset and reused from here on to total the partners' profit shares.
            TotalInterest = 0d;
            TPITRMod1.strsql = "SELECT * FROM BussIncomeFromFirm WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() + " And AY = '" + TPITRMod1.strAY + "'";
            DataTable dt = Connect.GetTable(TPITRMod1.strsql);
            // Clears the partner-detail grid's existing cells before refilling, so rows from an
            // earlier load do not mix with these.
            sprSchIFPartenerDetail_Sheet1.ClearRange(0, 0, sprSchIFPartenerDetail_Sheet1.RowCount - 1, sprSchIFPartenerDetail_Sheet1.ColumnCount - 1, true);
            if (dt.Rows.Count > 0)
            {
                var loopTo = dt.Rows.Count - 1;
                for (int G = 0; G <= loopTo; G++)
                {
                    if (G >= sprSchIFPartenerDetail_Sheet1.RowCount)
                    {
                        sprSchIFPartenerDetail_Sheet1.RowCount += 1;
                    }

                    sprSchIFPartenerDetail_Sheet1.Cells[G, 0].Text = dt.Rows[G]["FirmName"].ToString();
                    sprSchIFPartenerDetail_Sheet1.Cells[G, 1].Text = dt.Rows[G]["FirmPAN"].ToString();
                    if (dt.Rows[G]["FirmAudited"].ToString() != "")
                    {
                        // Only the first character of the flag is kept, for example "Yes" becomes
                        // "Y". An empty value leaves the cell untouched.
                        sprSchIFPartenerDetail_Sheet1.Cells[G, 2].Text = dt.Rows[G]["FirmAudited"].ToString().Substring(0, 1);
                    }

                    if (dt.Rows[G]["Sec92EFlag"].ToString() != "")
                    {
                        sprSchIFPartenerDetail_Sheet1.Cells[G, 3].Text = dt.Rows[G]["Sec92EFlag"].ToString().Substring(0, 1);
                    }

                    // The profit percentage is stored as a fraction: 25 becomes 0.25.
                    sprSchIFPartenerDetail_Sheet1.Cells[G, 4].Value = Conversion.Val(dt.Rows[G]["ProfitPercent"].ToString()) / 100d;
                    sprSchIFPartenerDetail_Sheet1.Cells[G, 5].Value = dt.Rows[G]["ProfitShare"].ToString();
                    // The share is read back from the cell just written and converted with Val, so
                    // non-numeric text adds 0 to the total.
                    TotalInterest = TotalInterest + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchIFPartenerDetail_Sheet1.Cells[G, 5].Value));
                    sprSchIFPartenerDetail_Sheet1.Cells[G, 6].Value = dt.Rows[G]["CapitalBalanceOn31stMarch"].ToString();
                    // The second partner grid gets only name and PAN. It is not cleared first, so
                    // it can keep rows from an earlier fill.
                    if (G >= sprPartnerInFirm_Sheet1.RowCount)
                    {
                        sprPartnerInFirm_Sheet1.RowCount += 1;
                    }

                    sprPartnerInFirm_Sheet1.Cells[G, 0].Text = dt.Rows[G]["FirmName"].ToString();
                    sprPartnerInFirm_Sheet1.Cells[G, 1].Text = dt.Rows[G]["FirmPAN"].ToString();
                }

                txtNumberOfFirms.Text = Conversions.ToString(Conversion.Val(dt.Rows.Count));
            }

            // Any non-empty row, including one left from an earlier fill, sets the answer to
            // "Yes".
            if (sprPartnerInFirm_Sheet1.NonEmptyRowCount > 0)
            {
                cboPartnerinFirm.Text = "Yes";
            }
            else
            {
                cboPartnerinFirm.Text = "No";
            }

            sprSchIFPartenerDetail_Change(null, null);
            // The summed firm profit shares become one exempt row coded "10(2A)", appended after
            // all earlier rows.
            if (TotalInterest > 0d)
            {
                sprOtherExemptDetails_Sheet1.RowCount += 1;
                sprOtherExemptDetails_Sheet1.Cells[I, 0].Value = "OTH";
                sprOtherExemptDetails_Sheet1.Cells[I, 1].Value = "10(2A)";
                sprOtherExemptDetails_Sheet1.Cells[I, 2].Value = TotalInterest;
                I = (short)(I + 1);
            }

            TotalInterest = 0d;
            // Totals the AOP profit shares for the assessee and year. A positive total is added as
            // a further exempt row at index I.
            TPITRMod1.strsql = "SELECT sum(AOPProfitShare) FROM BookAccountDetails WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() + " And AY = '" + TPITRMod1.strAY + "'";
            TotalInterest = Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString());
            if (TotalInterest > 0d)
            {
                sprOtherExemptDetails_Sheet1.RowCount += 1;
                sprOtherExemptDetails_Sheet1.Cells[I, 0].Value = "OTH";
                sprOtherExemptDetails_Sheet1.Cells[I, 1].Value = "Receiptnotincme";
                sprOtherExemptDetails_Sheet1.Cells[I, 2].Value = TotalInterest;
                sprOtherExemptDetails_Sheet1.Cells[I, 3].Text = "Profit Share";
            }

            sprExempt_Change(null, null);
            // Rows are ordered by RowNo so that grid row K matches the stored row order.
            TPITRMod1.strsql = "select * from AgriIncDtls where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "' order by RowNo";
            dt = new DataTable();
            dt = Connect.GetTable(TPITRMod1.strsql);
            short K;
            var loopTo1 = dt.Rows.Count - 1;
            for (K = 0; K <= loopTo1; K = (short)unchecked(K + 1))
            {
                // The grid grows once K reaches its last row, so an empty row is left after the
                // filled ones. For example, with RowCount 1, K=0 grows it to 2.
                if (K >= sprEIagri_Sheet1.RowCount - 1)
                {
                    sprEIagri_Sheet1.RowCount += 1;
                }

                sprEIagri_Sheet1.Cells[K, 0].Text = dt.Rows[K]["NameOfDistrict"].ToString();
                sprEIagri_Sheet1.Cells[K, 1].Text = dt.Rows[K]["PinCode"].ToString();
                sprEIagri_Sheet1.Cells[K, 2].Text = dt.Rows[K]["MeasurementOfLand"].ToString();
                sprEIagri_Sheet1.Cells[K, 3].Text = dt.Rows[K]["AgriLandOwnedFlag"].ToString();
                sprEIagri_Sheet1.Cells[K, 4].Text = dt.Rows[K]["AgriLandIrrigatedFlag"].ToString();
            }

            // Disposes the local table after use. dt1 is a field and is reassigned below.
            dt.Dispose();
            sprPTI_Change(null, null);
            TPITRMod1.strsql = "select * from OS_ExemptDTAA where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
            dt1 = Connect.GetTable(TPITRMod1.strsql);
            if (dt1.Rows.Count > 0)
            {
                K = 0;
                // The upper bound is cast to short to match the short counter K.
                var loopTo2 = (short)(dt1.Rows.Count - 1);
                for (K = 0; K <= loopTo2; K = (short)unchecked(K + 1))
                {
                    // Uses the same rule as the agricultural grid: it grows once K reaches the
                    // last row, leaving one trailing empty row.
                    if (K >= sprEmtDTAA_Sheet1.RowCount - 1)
                    {
                        sprEmtDTAA_Sheet1.RowCount += 1;
                    }

                    sprEmtDTAA_Sheet1.Cells[K, 0].Text = dt1.Rows[K]["OSExmptIncomeDTAA"].ToString();
                    sprEmtDTAA_Sheet1.Cells[K, 1].Text = dt1.Rows[K]["ExmptDTAAIncType"].ToString();
                    sprEmtDTAA_Sheet1.Cells[K, 2].Text = dt1.Rows[K]["OS_ExmptDTAACountryName"].ToString();
                    sprEmtDTAA_Sheet1.Cells[K, 3].Text = dt1.Rows[K]["OS_ExmptDTAACountryCode"].ToString();
                    sprEmtDTAA_Sheet1.Cells[K, 4].Text = dt1.Rows[K]["OS_ExmptDTAAArticle"].ToString();
                    sprEmtDTAA_Sheet1.Cells[K, 5].Text = dt1.Rows[K]["ExmptDTAAIncomeHead"].ToString();
                    sprEmtDTAA_Sheet1.Cells[K, 6].Text = dt1.Rows[K]["ExmptDTAATRCobtained"].ToString();
                }
            }

            sprEmtDTAA_Change(null, null);
            // Returns TotalSTCG, which is set to 0 above and not changed anywhere in this method.
            return TotalSTCG;
        }
    }
}
