using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR2_25 : Form
    {

        private static string SqlText(string value)
        {
            return value == null ? "" : value.Replace("'", "''");
        }

        private void RecalculateBFLALoss()
        {
            short i;
            for (i = (short)(1); i <= (short)(13); i++)
            {
                if ((Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetoffBfLosses_Sheet1.Cells[i,2].Value)) > Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetoffBfLosses_Sheet1.Cells[i,1].Value))))
                {
                    sprSetoffBfLosses_Sheet1.Cells[i,2].Value = RuntimeHelpers.GetObjectValue(sprSetoffBfLosses_Sheet1.Cells[i,1].Value);
                }
            }
        }

        private void FillCGQuartlyBreakUp(short intBFLARow, short intCGRow)
        {
            double dblQuarterlyAmt = 0.0;

            dblQuarterlyAmt = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetoffBfLosses_Sheet1.Cells[intBFLARow,3].Value));
            if ((dblQuarterlyAmt > Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetOffCY_Sheet1.Cells[intCGRow,5].Value))))
            {
                dblQuarterlyAmt = dblQuarterlyAmt - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetOffCY_Sheet1.Cells[intCGRow,5].Value));
            }
            else
            {
                sprSetOffCY_Sheet1.Cells[intCGRow,5].Value = dblQuarterlyAmt;
                dblQuarterlyAmt = 0.0;
            }

            if (dblQuarterlyAmt > 0.0)
            {
                if ((dblQuarterlyAmt > Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetOffCY_Sheet1.Cells[intCGRow,4].Value))))
                {
                    dblQuarterlyAmt = dblQuarterlyAmt - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetOffCY_Sheet1.Cells[intCGRow,4].Value));
                }
                else
                {
                    sprSetOffCY_Sheet1.Cells[intCGRow,4].Value = dblQuarterlyAmt;
                    dblQuarterlyAmt = 0.0;
                }
            }
            else
            {
                sprSetOffCY_Sheet1.Cells[intCGRow,1].Value = 0;
                sprSetOffCY_Sheet1.Cells[intCGRow,2].Value = 0;
                sprSetOffCY_Sheet1.Cells[intCGRow,3].Value = 0;
                sprSetOffCY_Sheet1.Cells[intCGRow,4].Value = 0;
            }

            if (dblQuarterlyAmt > 0.0)
            {
                if ((dblQuarterlyAmt > Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetOffCY_Sheet1.Cells[intCGRow,3].Value))))
                {
                    dblQuarterlyAmt = dblQuarterlyAmt - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetOffCY_Sheet1.Cells[intCGRow,3].Value));
                }
                else
                {
                    sprSetOffCY_Sheet1.Cells[intCGRow,3].Value = dblQuarterlyAmt;
                    dblQuarterlyAmt = 0.0;
                }
            }
            else
            {
                sprSetOffCY_Sheet1.Cells[intCGRow,3].Value = 0;
                sprSetOffCY_Sheet1.Cells[intCGRow,1].Value = 0;
                sprSetOffCY_Sheet1.Cells[intCGRow,2].Value = 0;
            }

            if (dblQuarterlyAmt > 0.0)
            {
                if ((dblQuarterlyAmt > Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetOffCY_Sheet1.Cells[intCGRow,2].Value))))
                {
                    dblQuarterlyAmt = dblQuarterlyAmt - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetOffCY_Sheet1.Cells[intCGRow,2].Value));
                }
                else
                {
                    sprSetOffCY_Sheet1.Cells[intCGRow,2].Value = dblQuarterlyAmt;
                    dblQuarterlyAmt = 0.0;
                }
            }
            else
            {
                sprSetOffCY_Sheet1.Cells[intCGRow,1].Value = 0;
                sprSetOffCY_Sheet1.Cells[intCGRow,2].Value = 0;
            }

            if (dblQuarterlyAmt > 0.0)
            {
                sprSetOffCY_Sheet1.Cells[intCGRow,1].Value = dblQuarterlyAmt;
                dblQuarterlyAmt = 0.0;
            }
            else
            {
                sprSetOffCY_Sheet1.Cells[intCGRow,1].Value = 0;
            }
        }

        private void FillDonations()
        {
            System.Data.DataTable dt = new System.Data.DataTable();
            int i;
            var var80GACount = 0;
            var var80GBCount = 0;
            var var80GCCount = 0;
            var var80GDCount = 0;

            string strDonationTxt;
            TPITRMod1.strsql = "select * " + "from Donation " + "where AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + "and AY='" + SqlText(TPITRMod1.strAY) + "'";
            dt = Connect.GetTable(TPITRMod1.strsql);
            if (dt.Rows.Count > 0)
            {
                for (i = 0; i <= dt.Rows.Count - 1; i++)
                {
                    strDonationTxt = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dt.Rows[i]["strDonation"])), "", RuntimeHelpers.GetObjectValue(dt.Rows[i]["strDonation"])));
                    switch (strDonationTxt)
                    {
                        case "National Defence Fund":
                        case "Maharashtra Chief Minister's Relief Fund":
                        case "Prime Minister's National Relief Fund":
                        case "Prime Minister's Armenia Earthquake Relief Fund":
                        case "National Foundation for Communal Harmony":
                        case "Approved University or Educational Institution of National Eminence":
                        case "Africa (Public Contribution-India) Fund":
                        case "Donations having no monitory ceiling":
                        case "Chief Minister Relief Fund":
                        case "Clean Ganga Fund":
                        case "":
                        case "National Children's Fund":
                        case "Zila Saksharta Samiti":
                        case "National Blood Transfusion Council and State Council for Blood Transfusion":
                        case "State Govt for the Medical Relief to the poor":
                        case "Central Welfare Fund of the Air Force":
                        case "Central Welfare Fund of the Indian Naval Benevolent":
                        case "Central Welfare Fund of the Army":
                        case "Andhra Pradesh Chief Minister Cyclone Relief Fund":
                        case "National Illness Assistance Fund":
                        case "Lieutenant Govt Relief Fund":
                        case "National Sport Fund":
                        case "National Cultural Fund":
                        case "Technology Development and Application Fund":
                        case "Swachh Bharat Kosh":
                        case "National fund for control of Drug Abuse":
                        case "PM Cares Fund":
                        case "Donations deductible 100% of without Qualifying amount":
                        {
                            if (var80GACount >= spr80GA_Sheet1.RowCount)
                            {
                                spr80GA_Sheet1.RowCount = spr80GA_Sheet1.RowCount + 1;
                            }
                            spr80GA_Sheet1.Cells[var80GACount, 0].Text = dt.Rows[i]["DonationFor"].ToString();
                            spr80GA_Sheet1.Cells[var80GACount, 1].Text = dt.Rows[i]["Address1"].ToString();
                            spr80GA_Sheet1.Cells[var80GACount, 2].Text = dt.Rows[i]["City"].ToString();
                            spr80GA_Sheet1.Cells[var80GACount, 3].Text = dt.Rows[i]["State"].ToString();
                            spr80GA_Sheet1.Cells[var80GACount, 4].Text = dt.Rows[i]["PinCode"].ToString();
                            spr80GA_Sheet1.Cells[var80GACount, 5].Text = dt.Rows[i]["PAN"].ToString();
                            spr80GA_Sheet1.Cells[var80GACount, 6].Text = dt.Rows[i]["ArnNbr"].ToString();
                            spr80GA_Sheet1.Cells[var80GACount, 7].Value = Conversion.Val(dt.Rows[i]["CashDonation"].ToString());
                            spr80GA_Sheet1.Cells[var80GACount, 8].Value = Conversion.Val(dt.Rows[i]["DonationAmt"].ToString()) - Conversion.Val(dt.Rows[i]["CashDonation"].ToString());
                            spr80GA_Sheet1.Cells[var80GACount, 9].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GA_Sheet1.Cells[var80GACount,7].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GA_Sheet1.Cells[var80GACount,8].Value));
                            spr80GA_Sheet1.Cells[var80GACount, 10].Value = Conversion.Val(dt.Rows[i]["DonationDeductibleAmt"].ToString());
                            var80GACount = var80GACount + 1;
                            break;
                        }

                        case "Prime Minister's Drought Relief Fund":
                        case "Jawaharlal Nehru Memorial Fund":
                        case "Indira Gandhi Memorial Trust":
                        case "Rajiv Gandhi Foundation":
                        case "Donations deductible 50% of without Qualifying amount":
                        {
                            if (var80GBCount >= spr80GB_Sheet1.RowCount)
                            {
                                spr80GB_Sheet1.RowCount = spr80GB_Sheet1.RowCount + 1;
                            }
                            spr80GB_Sheet1.Cells[var80GBCount, 0].Text = dt.Rows[i]["DonationFor"].ToString();
                            spr80GB_Sheet1.Cells[var80GBCount, 1].Text = dt.Rows[i]["Address1"].ToString();
                            spr80GB_Sheet1.Cells[var80GBCount, 2].Text = dt.Rows[i]["City"].ToString();
                            spr80GB_Sheet1.Cells[var80GBCount, 3].Text = dt.Rows[i]["State"].ToString();
                            spr80GB_Sheet1.Cells[var80GBCount, 4].Text = dt.Rows[i]["PinCode"].ToString();
                            spr80GB_Sheet1.Cells[var80GBCount, 5].Text = dt.Rows[i]["PAN"].ToString();
                            spr80GB_Sheet1.Cells[var80GBCount, 6].Text = dt.Rows[i]["ArnNbr"].ToString();
                            spr80GB_Sheet1.Cells[var80GBCount, 7].Value = Conversion.Val(dt.Rows[i]["CashDonation"].ToString());
                            spr80GB_Sheet1.Cells[var80GBCount, 8].Value = Conversion.Val(dt.Rows[i]["DonationAmt"].ToString()) - Conversion.Val(dt.Rows[i]["CashDonation"].ToString());
                            spr80GB_Sheet1.Cells[var80GBCount, 9].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GB_Sheet1.Cells[var80GBCount,7].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GB_Sheet1.Cells[var80GBCount,8].Value));
                            spr80GB_Sheet1.Cells[var80GBCount, 10].Value = Conversion.Val(dt.Rows[i]["DonationDeductibleAmt"].ToString());
                            var80GBCount = var80GBCount + 1;
                            break;
                        }

                        case "Donations deductible 100% of Qualifying amount":
                        {
                            if (var80GCCount >= spr80GC_Sheet1.RowCount)
                            {
                                spr80GC_Sheet1.RowCount = spr80GC_Sheet1.RowCount + 1;
                            }
                            spr80GC_Sheet1.Cells[var80GCCount, 0].Text = dt.Rows[i]["DonationFor"].ToString();
                            spr80GC_Sheet1.Cells[var80GCCount, 1].Text = dt.Rows[i]["Address1"].ToString();
                            spr80GC_Sheet1.Cells[var80GCCount, 2].Text = dt.Rows[i]["City"].ToString();
                            spr80GC_Sheet1.Cells[var80GCCount, 3].Text = dt.Rows[i]["State"].ToString();
                            spr80GC_Sheet1.Cells[var80GCCount, 4].Text = dt.Rows[i]["PinCode"].ToString();
                            spr80GC_Sheet1.Cells[var80GCCount, 5].Text = dt.Rows[i]["PAN"].ToString();
                            spr80GC_Sheet1.Cells[var80GCCount, 6].Text = dt.Rows[i]["ArnNbr"].ToString();
                            spr80GC_Sheet1.Cells[var80GCCount, 7].Value = Conversion.Val(dt.Rows[i]["CashDonation"].ToString());
                            spr80GC_Sheet1.Cells[var80GCCount, 8].Value = Conversion.Val(dt.Rows[i]["DonationAmt"].ToString()) - Conversion.Val(dt.Rows[i]["CashDonation"].ToString());
                            spr80GC_Sheet1.Cells[var80GCCount, 9].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[var80GCCount,7].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[var80GCCount,8].Value));
                            spr80GC_Sheet1.Cells[var80GCCount, 10].Value = Conversion.Val(dt.Rows[i]["DonationDeductibleAmt"].ToString());
                            var80GCCount = var80GCCount + 1;
                            break;
                        }

                        case "Donations deductible 50% of Qualifying amount":
                        {
                            if (var80GDCount >= spr80GD_Sheet1.RowCount)
                            {
                                spr80GD_Sheet1.RowCount = spr80GD_Sheet1.RowCount + 1;
                            }
                            spr80GD_Sheet1.Cells[var80GDCount, 0].Text = dt.Rows[i]["DonationFor"].ToString();
                            spr80GD_Sheet1.Cells[var80GDCount, 1].Text = dt.Rows[i]["Address1"].ToString();
                            spr80GD_Sheet1.Cells[var80GDCount, 2].Text = dt.Rows[i]["City"].ToString();
                            spr80GD_Sheet1.Cells[var80GDCount, 3].Text = dt.Rows[i]["State"].ToString();
                            spr80GD_Sheet1.Cells[var80GDCount, 4].Text = dt.Rows[i]["PinCode"].ToString();
                            spr80GD_Sheet1.Cells[var80GDCount, 5].Text = dt.Rows[i]["PAN"].ToString();
                            spr80GD_Sheet1.Cells[var80GDCount, 6].Text = dt.Rows[i]["ArnNbr"].ToString();
                            spr80GD_Sheet1.Cells[var80GDCount, 7].Value = Conversion.Val(dt.Rows[i]["CashDonation"].ToString());
                            spr80GD_Sheet1.Cells[var80GDCount, 8].Value = Conversion.Val(dt.Rows[i]["DonationAmt"].ToString()) - Conversion.Val(dt.Rows[i]["CashDonation"].ToString());
                            spr80GD_Sheet1.Cells[var80GDCount, 9].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[var80GDCount,7].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[var80GDCount,8].Value));
                            spr80GD_Sheet1.Cells[var80GDCount, 10].Value = Conversion.Val(dt.Rows[i]["DonationDeductibleAmt"].ToString());
                            var80GDCount = var80GDCount + 1;
                            break;
                        }
                    }
                }
            }

            spr80GB_Change(null, null);
            spr80GA_Change(null, null);
            spr80GC_Change(null, null);
            spr80GD_Change(null, null);
            TPITRMod1.strsql = "select * " + "from Donation80GGA " + "where AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + "and AY='" + SqlText(TPITRMod1.strAY) + "'";
            dt = new System.Data.DataTable();
            dt = Connect.GetTable(TPITRMod1.strsql);
            for (i = 0; i <= (dt.Rows.Count - 1); i++)
            {
                if ((i >= spr80GGA_Sheet1.RowCount - 1))
                {
                    spr80GGA_Sheet1.RowCount = spr80GGA_Sheet1.RowCount + 1;
                }
                spr80GGA_Sheet1.Cells[i, 0].Text = dt.Rows[i]["strDonation"].ToString();
                spr80GGA_Sheet1.Cells[i, 1].Text = dt.Rows[i]["DonationFor"].ToString();
                spr80GGA_Sheet1.Cells[i, 2].Text = dt.Rows[i]["Address1"].ToString();
                spr80GGA_Sheet1.Cells[i, 3].Text = dt.Rows[i]["City"].ToString();
                spr80GGA_Sheet1.Cells[i, 4].Text = dt.Rows[i]["State"].ToString();
                spr80GGA_Sheet1.Cells[i, 5].Text = dt.Rows[i]["PinCode"].ToString();
                spr80GGA_Sheet1.Cells[i, 6].Text = dt.Rows[i]["PAN"].ToString();
                spr80GGA_Sheet1.Cells[i, 7].Text = dt.Rows[i]["CashDonation"].ToString();
                spr80GGA_Sheet1.Cells[i, 8].Text = dt.Rows[i]["DonationAmt"].ToString();
                spr80GGA_Sheet1.Cells[i, 9].Text = dt.Rows[i]["DonationTotal"].ToString();
                spr80GGA_Sheet1.Cells[i, 10].Text = dt.Rows[i]["DonationEligible"].ToString();
            }

            spr80GGA_Change(null, null);
        }

        public void FillDeduction80GGC_80DD_80U()
        {
            System.Data.DataTable dt = new System.Data.DataTable();
            int i;
            string dtFormFilingDt;
            TPITRMod1.strsql = "select * " + "from Contribution80GGC " + "where AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + "and AY='" + SqlText(TPITRMod1.strAY) + "'";
            dt = new System.Data.DataTable();
            dt = Connect.GetTable(TPITRMod1.strsql);
            for (i = 0; i <= (dt.Rows.Count - 1); i++)
            {
                if ((i >= spr80GGC_Sheet1.RowCount - 1))
                {
                    spr80GGC_Sheet1.RowCount = spr80GGC_Sheet1.RowCount + 1;
                }
                spr80GGC_Sheet1.Cells[i, 0].Text = dt.Rows[i]["ContributionDate"].ToString();
                spr80GGC_Sheet1.Cells[i, 1].Text = dt.Rows[i]["CashContribution"].ToString();
                spr80GGC_Sheet1.Cells[i, 2].Text = dt.Rows[i]["OthContribution"].ToString();
                spr80GGC_Sheet1.Cells[i, 3].Text = dt.Rows[i]["Totalcontribution"].ToString();
                spr80GGC_Sheet1.Cells[i, 4].Text = dt.Rows[i]["Eligiblecontribution"].ToString();
                spr80GGC_Sheet1.Cells[i, 5].Text = dt.Rows[i]["TransactionRefr"].ToString();
                spr80GGC_Sheet1.Cells[i, 6].Text = dt.Rows[i]["IFSCCode"].ToString();
            }

            spr80GGC_Change(null, null);
            TPITRMod1.strsql = "select * " + "from Details80DD " + "where AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + "and AY='" + SqlText(TPITRMod1.strAY) + "'";
            dt = new System.Data.DataTable();
            dt = Connect.GetTable(TPITRMod1.strsql);
            for (i = 0; i <= (dt.Rows.Count - 1); i++)
            {
                if ((i >= spr80DD_Sheet1.RowCount - 1))
                {
                    spr80DD_Sheet1.RowCount = spr80DD_Sheet1.RowCount + 1;
                }
                spr80DD_Sheet1.Cells[i, 0].Text = dt.Rows[i]["DisableNature"].ToString();
                spr80DD_Sheet1.Cells[i, 1].Text = dt.Rows[i]["DeductionAmount"].ToString();
                spr80DD_Sheet1.Cells[i, 2].Text = dt.Rows[i]["DependType"].ToString();
                spr80DD_Sheet1.Cells[i, 3].Text = dt.Rows[i]["DependPAN"].ToString();
                spr80DD_Sheet1.Cells[i, 4].Text = dt.Rows[i]["DependAadhaar"].ToString();
                if (Information.IsDate(dt.Rows[i]["FrmFilingDate"].ToString()))
                {
                    spr80DD_Sheet1.Cells[i, 5].Text = dt.Rows[i]["FrmFilingDate"].ToString();
                }
                spr80DD_Sheet1.Cells[i, 6].Text = dt.Rows[i]["frmAckNo"].ToString();
                spr80DD_Sheet1.Cells[i, 7].Text = dt.Rows[i]["UDIDNo"].ToString();
                spr80DD_Sheet1.Cells[i, 8].Text = dt.Rows[i]["TypeOfDisability"].ToString();
            }

            TPITRMod1.strsql = "select * " + "from Details80U " + "where AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + "and AY='" + SqlText(TPITRMod1.strAY) + "'";
            dt = new System.Data.DataTable();
            dt = Connect.GetTable(TPITRMod1.strsql);
            dtFormFilingDt = "";
            for (i = 0; i <= (dt.Rows.Count - 1); i++)
            {
                if ((i >= spr80U_Sheet1.RowCount - 1))
                {
                    spr80U_Sheet1.RowCount = spr80U_Sheet1.RowCount + 1;
                }
                spr80U_Sheet1.Cells[i, 0].Text = dt.Rows[i]["DisableNature"].ToString();
                spr80U_Sheet1.Cells[i, 1].Text = dt.Rows[i]["DeductionAmount"].ToString();
                if (Information.IsDate(dt.Rows[i]["FrmFilingDate"].ToString()))
                {
                    dtFormFilingDt = dt.Rows[i]["FrmFilingDate"].ToString();
                }
                spr80U_Sheet1.Cells[i, 2].Text = dtFormFilingDt;
                spr80U_Sheet1.Cells[i, 3].Text = dt.Rows[i]["frmAckNo"].ToString();
                spr80U_Sheet1.Cells[i, 4].Text = dt.Rows[i]["UDIDNo"].ToString();
                spr80U_Sheet1.Cells[i, 5].Text = dt.Rows[i]["TypeOfDisability"].ToString();
            }
        }
    }
}
