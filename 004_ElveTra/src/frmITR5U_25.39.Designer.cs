using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Data;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using FarPoint.Win.Spread;

namespace ElveTra
{
    public partial class frmITR5U_25 : Form
    {

        private short intM;

        private double FillExemptIncome()
        {
            double PropertyContributionCompany = default;
            double PropertyContributionAny = default;
            double LongTermReceived = default;
            double InterestIncome = default;
            string strsrc = default;
            TPITRMod1.strsql = "select strOthIncomeSource,OthIncome,OthIncOthInfo from OthIncome where AssesseeNo='" + Conversions.ToString(TPITRMod1.intAssesseeNo) + "'  and AY='" + TPITRMod1.strAY + "' and MinorNo='0'";
            dt1 = new DataTable();
            dt1 = Connect.GetTable(TPITRMod1.strsql);
            short i = default;
            short t = default;
            frmITR5U_25 withEventsField_bd = this;
            t = 0;
            var loopTo = (short)(dt1.Rows.Count - 1);
            for (withEventsField_bd.intM = t; withEventsField_bd.intM <= loopTo; withEventsField_bd.intM += 1)
            {
                if (i >= sprOtherExemptDetails_Sheet1.RowCount)
                {
                    sprOtherExemptDetails_Sheet1.RowCount = sprOtherExemptDetails_Sheet1.RowCount + 1;
                }

                if (TPITRMod1.DicExemptItemList.ContainsKey(dt1.Rows[(int)intM]["strOthIncomeSource"].ToString()))
                {
                    switch (Conversions.ToString(TPITRMod1.DicExemptItemList[dt1.Rows[(int)intM]["strOthIncomeSource"].ToString()]))
                    {
                        case "10(34)":
                            {
                                PropertyContributionAny += Conversion.Val(dt1.Rows[(int)intM]["OthIncome"].ToString());
                                break;
                            }

                        case "115BBDA":
                            {
                                PropertyContributionAny += Conversion.Val(dt1.Rows[(int)intM]["OthIncome"].ToString()) > 1000001.0 ? 1000000.0 : Conversion.Val(dt1.Rows[(int)intM]["OthIncome"].ToString());
                                break;
                            }

                        case "Int":
                        case "10(11)":
                            {
                                InterestIncome += Conversion.Val(dt1.Rows[(int)intM]["OthIncome"].ToString());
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
                                sprOtherExemptDetails_Sheet1.Cells[(int)i, 0].Value = TPITRMod1.DicExemptItemList[dt1.Rows[(int)intM]["strOthIncomeSource"].ToString()].ToString();
                                if (Operators.ConditionalCompareObjectEqual(sprOtherExemptDetails_Sheet1.Cells[(int)i, 0].Value, "10(23FF)", false))
                                    sprOtherExemptDetails_Sheet1.Cells[(int)i, 1].Text = dt1.Rows[(int)intM]["OthIncOthInfo"].ToString();
                                sprOtherExemptDetails_Sheet1.Cells[(int)i, 2].Text = Conversions.ToString(Conversion.Val(dt1.Rows[(int)intM]["OthIncome"].ToString()));
                                i = checked((short)(i + 1));
                                break;
                            }

                        default:
                            {
                                sprOtherExemptDetails_Sheet1.Cells[(int)i, 0].Value = "OTH";
                                sprOtherExemptDetails_Sheet1.Cells[(int)i, 1].Text = dt1.Rows[(int)intM]["strOthIncomeSource"].ToString();
                                sprOtherExemptDetails_Sheet1.Cells[(int)i, 2].Text = Conversions.ToString(Conversion.Val(dt1.Rows[(int)intM]["OthIncome"].ToString()));
                                i = checked((short)(i + 1));
                                break;
                            }
                    }
                }
                else
                {
                    strsrc = dt1.Rows[(int)intM]["OthIncOthInfo"].ToString();
                    if (Strings.UCase(strsrc).Contains("EXEMPT") & Strings.UCase(dt1.Rows[(int)intM]["strOthIncomeSource"].ToString()).Contains("INTEREST"))
                    {
                        InterestIncome = InterestIncome + Conversion.Val(dt1.Rows[(int)intM]["OthIncome"].ToString());
                    }
                    else if (Strings.UCase(strsrc).Contains("EXEMPT") & Strings.UCase(dt1.Rows[(int)intM]["strOthIncomeSource"].ToString()).Contains("PASS THROUGH INCOME IN THE NATURE OF OTHER SOURCES"))
                    {
                        txtExemptPass.Text = Conversions.ToString(Conversion.Val(txtExemptPass.Text) + Conversion.Val(dt1.Rows[(int)intM]["OthIncome"].ToString()));
                    }
                    else if (Strings.UCase(strsrc).Contains("EXEMPT") & Strings.UCase(dt1.Rows[(int)intM]["strOthIncomeSource"].ToString()).Contains("DIVIDEND"))
                    {
                        sprOtherExemptDetails_Sheet1.Cells[(int)i, 0].Value = "Dividend";
                        sprOtherExemptDetails_Sheet1.Cells[(int)i, 2].Value = Conversion.Val(dt1.Rows[(int)intM]["OthIncome"].ToString());
                        i = checked((short)(i + 1));
                    }
                    else if (Strings.UCase(strsrc).Contains("EXEMPT"))
                    {
                        sprOtherExemptDetails_Sheet1.Cells[(int)i, 0].Value = "OTH";
                        sprOtherExemptDetails_Sheet1.Cells[(int)i, 1].Text = dt1.Rows[(int)intM]["strOthIncomeSource"].ToString();
                        sprOtherExemptDetails_Sheet1.Cells[(int)i, 2].Value = Conversion.Val(dt1.Rows[(int)intM]["OthIncome"].ToString());
                        i = checked((short)(i + 1));
                    }
                }
            }

            // ExemptUS10 income goes into the Other exempt income sheet
            TPITRMod1.strsql = "select * from OS_ExemptUS10 where AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " and AY='" + TPITRMod1.strAY + "'";
            dt1 = Connect.GetTable(TPITRMod1.strsql);
            short k;
            if (dt1.Rows.Count > 0)
            {
                k = checked((short)(dt1.Rows.Count - 1));
                i = 0;
                var loopTo1 = k;
                for (i = 0; i <= loopTo1; i = checked((short)(i + 1)))
                {
                    if (i >= checked(sprOtherExemptDetails_Sheet1.RowCount - 1))
                    {
                        sprOtherExemptDetails_Sheet1.RowCount = sprOtherExemptDetails_Sheet1.RowCount + 1;
                    }

                    sprOtherExemptDetails_Sheet1.Cells[(int)i, 0].Text = dt1.Rows[(int)i]["OS_ExmptUS10Nature"].ToString();
                    sprOtherExemptDetails_Sheet1.Cells[(int)i, 1].Text = dt1.Rows[(int)i]["OS_ExmptUS10Oth"].ToString();
                    sprOtherExemptDetails_Sheet1.Cells[(int)i, 2].Text = Conversions.ToString(Conversion.Val(dt1.Rows[(int)i]["OS_ExmptUS10Income"].ToString()));
                    sprOtherExemptDetails_Sheet1.Cells[(int)i, 3].Text = dt1.Rows[(int)i]["OS_ExmptUS10AckNo"].ToString();
                    sprOtherExemptDetails_Sheet1.Cells[(int)i, 4].Text = dt1.Rows[(int)i]["OS_ExmptUS10FormFiled"].ToString();
                    sprOtherExemptDetails_Sheet1.Cells[(int)i, 5].Text = dt1.Rows[(int)i]["OS_ExmptUS10FormFiledDate"].ToString();
                }
            }

            sprExempt_Change(null, null);
            TPITRMod1.strsql = "Select us947111A,us947Not111A,LTCG10,ExemptAgriculture,LandAcquired From CGOther Where  AssesseeNo = '" + Conversions.ToString(TPITRMod1.intAssesseeNo) + "' and AY = '" + TPITRMod1.strAY + "'";
            dt1 = new DataTable();
            dt1 = Connect.GetTable(TPITRMod1.strsql);
            if (dt1.Rows.Count > 0)
            {
                LongTermReceived = LongTermReceived + Conversion.Val(dt1.Rows[0]["LTCG10"].ToString());
                if (Conversion.Val(dt1.Rows[0]["ExemptAgriculture"].ToString()) > 0.0)
                {
                    sprOtherExemptDetails_Sheet1.RowCount = sprOtherExemptDetails_Sheet1.RowCount + 1;
                    sprOtherExemptDetails_Sheet1.Cells[(int)i, 0].Value = "OTH";
                    sprOtherExemptDetails_Sheet1.Cells[(int)i, 1].Text = "Agriculture";
                    sprOtherExemptDetails_Sheet1.Cells[(int)i, 2].Value = Conversion.Val(dt1.Rows[0]["ExemptAgriculture"].ToString());
                    i = checked((short)(i + 1));
                }

                if (Conversion.Val(dt1.Rows[0]["LandAcquired"].ToString()) > 0.0)
                {
                    sprOtherExemptDetails_Sheet1.RowCount = sprOtherExemptDetails_Sheet1.RowCount + 1;
                    sprOtherExemptDetails_Sheet1.Cells[(int)i, 0].Value = "OTH";
                    sprOtherExemptDetails_Sheet1.Cells[(int)i, 1].Text = "Land Acquired";
                    sprOtherExemptDetails_Sheet1.Cells[(int)i, 2].Value = Conversion.Val(dt1.Rows[0]["LandAcquired"].ToString());
                    i = checked((short)(i + 1));
                }

                sprSTCG_Sheet1.Cells[13, 4].Value = Conversion.Val(dt1.Rows[0]["us947111A"].ToString());
                sprSTCG_Sheet1.Cells[47, 4].Value = Conversion.Val(dt1.Rows[0]["us947Not111A"].ToString());
            }

            strsrc = "";
            strsrc = "(AssetType='Listed Securities/Units' or AssetType='Listed Shares and Securities' or AssetType='Units of UTI or Equity Oriented Mutual Fund' or AssetType='Units of Debts Oriented Mutual Fund' or AssetType='Listed Securities/Units') and CGType='LTCG' and TaxRate=0";
            TPITRMod1.strsql = "Select sum(CapitalGain) as CGTotal from capitalGain where AssesseeNo='" + Conversions.ToString(TPITRMod1.intAssesseeNo) + "' and AY='" + TPITRMod1.strAY + "' and " + Conversions.ToString(strsrc) ?? "";
            LongTermReceived = LongTermReceived + Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString());
            txtInterestExmptIncome.Text = Conversions.ToString(InterestIncome);
            LongTermReceived = 0.0;
            TPITRMod1.strsql = "SELECT * FROM BussIncomeFromFirm WHERE AssesseeNo = " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " And AY = '" + TPITRMod1.strAY + "'";
            DataTable dts = Connect.GetTable(TPITRMod1.strsql);
            checked
            {
                sprSchIFPartenerDetail_Sheet1.ClearRange(0, 0, sprSchIFPartenerDetail_Sheet1.RowCount - 1, sprSchIFPartenerDetail_Sheet1.ColumnCount - 1, true);
                if (dts.Rows.Count > 0)
                {
                    var loopTo2 = dts.Rows.Count - 1;
                    for (int r = 0; r <= loopTo2; r++)
                    {
                        if (r >= sprSchIFPartenerDetail_Sheet1.RowCount)
                        {
                            sprSchIFPartenerDetail_Sheet1.RowCount = sprSchIFPartenerDetail_Sheet1.RowCount + 1;
                        }
                        // Build grid with data
                        sprSchIFPartenerDetail_Sheet1.Cells[r, 0].Text = dts.Rows[r]["FirmName"].ToString();
                        sprSchIFPartenerDetail_Sheet1.Cells[r, 1].Text = dts.Rows[r]["FirmPAN"].ToString();
                        if (Operators.CompareString(dts.Rows[r]["FirmAudited"].ToString(), "", false) != 0)
                        {
                            sprSchIFPartenerDetail_Sheet1.Cells[r, 2].Text = dts.Rows[r]["FirmAudited"].ToString().Substring(0, 1);
                        }
                        if (Operators.CompareString(dts.Rows[r]["Sec92EFlag"].ToString(), "", false) != 0)
                        {
                            sprSchIFPartenerDetail_Sheet1.Cells[r, 3].Text = dts.Rows[r]["Sec92EFlag"].ToString().Substring(0, 1);
                        }
                        sprSchIFPartenerDetail_Sheet1.Cells[r, 4].Value = Conversion.Val(dts.Rows[r]["ProfitPercent"].ToString()) / 100.0;
                        sprSchIFPartenerDetail_Sheet1.Cells[r, 5].Value = dts.Rows[r]["ProfitShare"].ToString();
                        LongTermReceived = LongTermReceived + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchIFPartenerDetail_Sheet1.Cells[r, 5].Value));
                        sprSchIFPartenerDetail_Sheet1.Cells[r, 6].Value = dts.Rows[r]["CapitalBalanceOn31stMarch"].ToString();
                        if (r >= sprPartnerInFirm_Sheet1.RowCount)
                        {
                            sprPartnerInFirm_Sheet1.RowCount = sprPartnerInFirm_Sheet1.RowCount + 1;
                        }
                        sprPartnerInFirm_Sheet1.Cells[r, 0].Text = dts.Rows[r]["FirmName"].ToString();
                        sprPartnerInFirm_Sheet1.Cells[r, 1].Text = dts.Rows[r]["FirmPAN"].ToString();
                    }
                    txtNumberOfFirms.Text = Conversions.ToString(Conversion.Val(dts.Rows.Count));
                }
                if (sprPartnerInFirm_Sheet1.NonEmptyRowCount > 0)
                {
                    cboPartnerinFirm.Text = "Yes";
                }
                else
                {
                    cboPartnerinFirm.Text = "No";
                }

                sprSchIFPartenerDetail_Change(null, null);
                if (LongTermReceived > 0.0)
                {
                    sprOtherExemptDetails_Sheet1.RowCount = sprOtherExemptDetails_Sheet1.RowCount + 1;
                    sprOtherExemptDetails_Sheet1.Cells[(int)i, 0].Value = "OTH";
                    sprOtherExemptDetails_Sheet1.Cells[(int)i, 1].Text = "Profit Share";
                    sprOtherExemptDetails_Sheet1.Cells[(int)i, 2].Value = LongTermReceived;
                    i = checked((short)(i + 1));
                }

                LongTermReceived = 0.0;
                TPITRMod1.strsql = "SELECT sum(AOPProfitShare) FROM BookAccountDetails WHERE AssesseeNo = " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " And AY = '" + TPITRMod1.strAY + "'";
                LongTermReceived = Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString());
                if (LongTermReceived > 0.0)
                {
                    sprOtherExemptDetails_Sheet1.RowCount = sprOtherExemptDetails_Sheet1.RowCount + 1;
                    sprOtherExemptDetails_Sheet1.Cells[(int)i, 0].Text = "OTH";
                    sprOtherExemptDetails_Sheet1.Cells[(int)i, 1].Text = "Profit Share";
                    sprOtherExemptDetails_Sheet1.Cells[(int)i, 2].Value = LongTermReceived;
                }

                sprExempt_Change(null, null);
                TPITRMod1.strsql = "select * from AgriIncDtls where AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " and AY='" + TPITRMod1.strAY + "' order by RowNo";
                dts = new DataTable();
                dts = Connect.GetTable(TPITRMod1.strsql);
                k = checked((short)(dts.Rows.Count - 1));
                i = 0;
                var loopTo3 = k;
                for (i = 0; i <= loopTo3; i = checked((short)(i + 1)))
                {
                    if (i >= checked(sprEIagri_Sheet1.RowCount - 1))
                    {
                        sprEIagri_Sheet1.RowCount = sprEIagri_Sheet1.RowCount + 1;
                    }

                    sprEIagri_Sheet1.Cells[(int)i, 0].Text = dts.Rows[(int)i]["NameOfDistrict"].ToString();
                    sprEIagri_Sheet1.Cells[(int)i, 1].Text = dts.Rows[(int)i]["PinCode"].ToString();
                    sprEIagri_Sheet1.Cells[(int)i, 2].Text = dts.Rows[(int)i]["MeasurementOfLand"].ToString();
                    sprEIagri_Sheet1.Cells[(int)i, 3].Text = dts.Rows[(int)i]["AgriLandOwnedFlag"].ToString();
                    sprEIagri_Sheet1.Cells[(int)i, 4].Text = dts.Rows[(int)i]["AgriLandIrrigatedFlag"].ToString();
                }

                dts.Dispose();
                sprPTI_Change(null, null);
                TPITRMod1.strsql = "select * from OS_ExemptDTAA where AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " and AY='" + TPITRMod1.strAY + "'";
                dt1 = Connect.GetTable(TPITRMod1.strsql);
                if (dt1.Rows.Count > 0)
                {
                    i = 0;
                    var loopTo4 = (short)(dt1.Rows.Count - 1);
                    for (i = 0; i <= loopTo4; i = checked((short)(i + 1)))
                    {
                        if (i >= checked(sprEmtDTAA_Sheet1.RowCount - 1))
                        {
                            sprEmtDTAA_Sheet1.RowCount = sprEmtDTAA_Sheet1.RowCount + 1;
                        }

                        sprEmtDTAA_Sheet1.Cells[(int)i, 0].Text = dt1.Rows[(int)i]["OSExmptIncomeDTAA"].ToString();
                        sprEmtDTAA_Sheet1.Cells[(int)i, 1].Text = dt1.Rows[(int)i]["ExmptDTAAIncType"].ToString();
                        sprEmtDTAA_Sheet1.Cells[(int)i, 2].Text = dt1.Rows[(int)i]["OS_ExmptDTAACountryName"].ToString();
                        sprEmtDTAA_Sheet1.Cells[(int)i, 3].Text = dt1.Rows[(int)i]["OS_ExmptDTAACountryCode"].ToString();
                        sprEmtDTAA_Sheet1.Cells[(int)i, 4].Text = dt1.Rows[(int)i]["OS_ExmptDTAAArticle"].ToString();
                        sprEmtDTAA_Sheet1.Cells[(int)i, 5].Text = dt1.Rows[(int)i]["ExmptDTAAIncomeHead"].ToString();
                        sprEmtDTAA_Sheet1.Cells[(int)i, 6].Text = dt1.Rows[(int)i]["ExmptDTAATRCobtained"].ToString();
                    }
                }

                sprEmtDTAA_Change(null, null);
                return PropertyContributionCompany;
            }
        }
    }
}
