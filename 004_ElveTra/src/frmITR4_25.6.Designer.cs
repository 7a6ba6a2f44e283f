using System;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR4_25 : System.Windows.Forms.Form
    {
        private void FillDonations()
        {
            short i;
            short countGA = 0;
            short countGB = 0;
            short countGC = 0;
            short countGD = 0;
            TPITRMod1.strsql = "select * from Donation where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY.Replace("'", "''") + "'";
            short lastRow;
            System.Data.DataTable dtDonation = Connect.GetTable(TPITRMod1.strsql);
            lastRow = checked((short)(dtDonation.Rows.Count - 1));
            i = 0;
            while (i <= lastRow)
            {
                string strDonation = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtDonation.Rows[(int)i]["strDonation"])), "", RuntimeHelpers.GetObjectValue(dtDonation.Rows[(int)i]["strDonation"])));
                switch (strDonation)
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
                            if (countGA >= spr80GA_Sheet1.RowCount)
                            {
                                var argTarget = spr80GA_Sheet1.RowCount + 1;
                                spr80GA_Sheet1.RowCount = argTarget;
                            }

                            spr80GA_Sheet1.Cells[countGA, 0].Text = dtDonation.Rows[i]["DonationFor"].ToString();
                            spr80GA_Sheet1.Cells[countGA, 1].Text = dtDonation.Rows[i]["Address1"].ToString();
                            spr80GA_Sheet1.Cells[countGA, 2].Text = dtDonation.Rows[i]["City"].ToString();
                            spr80GA_Sheet1.Cells[countGA, 3].Text = dtDonation.Rows[i]["State"].ToString();
                            spr80GA_Sheet1.Cells[countGA, 4].Text = dtDonation.Rows[i]["PinCode"].ToString();
                            spr80GA_Sheet1.Cells[countGA, 5].Text = dtDonation.Rows[i]["PAN"].ToString();
                            spr80GA_Sheet1.Cells[countGA, 6].Text = dtDonation.Rows[i]["ArnNbr"].ToString();
                            spr80GA_Sheet1.Cells[countGA, 7].Value = Conversion.Val(dtDonation.Rows[i]["CashDonation"].ToString());
                            spr80GA_Sheet1.Cells[countGA, 8].Value = Conversion.Val(dtDonation.Rows[i]["DonationAmt"].ToString()) - Conversion.Val(dtDonation.Rows[i]["CashDonation"].ToString());
                            spr80GA_Sheet1.Cells[countGA, 9].Value = Conversion.Val(spr80GA_Sheet1.Cells[countGA, 7].Value) + Conversion.Val(spr80GA_Sheet1.Cells[countGA, 8].Value);
                            spr80GA_Sheet1.Cells[countGA, 10].Value = Conversion.Val(dtDonation.Rows[i]["DonationDeductibleAmt"].ToString());
                            countGA = checked((short)(countGA + 1));
                            break;
                        }

                    case "Prime Minister's Drought Relief Fund":
                    case "Jawaharlal Nehru Memorial Fund":
                    case "Indira Gandhi Memorial Trust":
                    case "Rajiv Gandhi Foundation":
                    case "Donations deductible 50% of without Qualifying amount":
                        {
                            if (countGB >= spr80GB_Sheet1.RowCount)
                            {
                                var argTarget1 = spr80GB_Sheet1.RowCount + 1;
                                spr80GB_Sheet1.RowCount = argTarget1;
                            }

                            spr80GB_Sheet1.Cells[countGB, 0].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtDonation.Rows[i]["DonationFor"])), "", RuntimeHelpers.GetObjectValue(dtDonation.Rows[i]["DonationFor"])));
                            spr80GB_Sheet1.Cells[countGB, 1].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtDonation.Rows[i]["Address1"])), "", RuntimeHelpers.GetObjectValue(dtDonation.Rows[i]["Address1"])));
                            spr80GB_Sheet1.Cells[countGB, 2].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtDonation.Rows[i]["City"])), "", RuntimeHelpers.GetObjectValue(dtDonation.Rows[i]["City"])));
                            spr80GB_Sheet1.Cells[countGB, 3].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtDonation.Rows[i]["State"])), "", RuntimeHelpers.GetObjectValue(dtDonation.Rows[i]["State"])));
                            spr80GB_Sheet1.Cells[countGB, 4].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtDonation.Rows[i]["PinCode"])), "", RuntimeHelpers.GetObjectValue(dtDonation.Rows[i]["PinCode"])));
                            spr80GB_Sheet1.Cells[countGB, 5].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtDonation.Rows[i]["PAN"])), "", RuntimeHelpers.GetObjectValue(dtDonation.Rows[i]["PAN"])));
                            spr80GB_Sheet1.Cells[countGB, 6].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtDonation.Rows[i]["ArnNbr"])), "", RuntimeHelpers.GetObjectValue(dtDonation.Rows[i]["ArnNbr"])));
                            spr80GB_Sheet1.Cells[countGB, 7].Value = Conversion.Val(dtDonation.Rows[i]["CashDonation"].ToString());
                            spr80GB_Sheet1.Cells[countGB, 8].Value = Conversion.Val(dtDonation.Rows[i]["DonationAmt"].ToString()) - Conversion.Val(dtDonation.Rows[i]["CashDonation"].ToString());
                            spr80GB_Sheet1.Cells[countGB, 9].Value = Conversion.Val(spr80GB_Sheet1.Cells[countGB, 7].Value) + Conversion.Val(spr80GB_Sheet1.Cells[countGB, 8].Value);
                            spr80GB_Sheet1.Cells[countGB, 10].Value = Conversion.Val(dtDonation.Rows[i]["DonationDeductibleAmt"].ToString());
                            countGB = checked((short)(countGB + 1));
                            break;
                        }

                    case "Donations deductible 100% of Qualifying amount":
                        {
                            if (countGC >= spr80GC_Sheet1.RowCount)
                            {
                                var argTarget2 = spr80GC_Sheet1.RowCount + 1;
                                spr80GC_Sheet1.RowCount = argTarget2;
                            }

                            spr80GC_Sheet1.Cells[countGC, 0].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtDonation.Rows[i]["DonationFor"])), "", RuntimeHelpers.GetObjectValue(dtDonation.Rows[i]["DonationFor"])));
                            spr80GC_Sheet1.Cells[countGC, 1].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtDonation.Rows[i]["Address1"])), "", RuntimeHelpers.GetObjectValue(dtDonation.Rows[i]["Address1"])));
                            spr80GC_Sheet1.Cells[countGC, 2].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtDonation.Rows[i]["City"])), "", RuntimeHelpers.GetObjectValue(dtDonation.Rows[i]["City"])));
                            spr80GC_Sheet1.Cells[countGC, 3].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtDonation.Rows[i]["State"])), "", RuntimeHelpers.GetObjectValue(dtDonation.Rows[i]["State"])));
                            spr80GC_Sheet1.Cells[countGC, 4].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtDonation.Rows[i]["PinCode"])), "", RuntimeHelpers.GetObjectValue(dtDonation.Rows[i]["PinCode"])));
                            spr80GC_Sheet1.Cells[countGC, 5].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtDonation.Rows[i]["PAN"])), "", RuntimeHelpers.GetObjectValue(dtDonation.Rows[i]["PAN"])));
                            spr80GC_Sheet1.Cells[countGC, 6].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtDonation.Rows[i]["ArnNbr"])), "", RuntimeHelpers.GetObjectValue(dtDonation.Rows[i]["ArnNbr"])));
                            spr80GC_Sheet1.Cells[countGC, 7].Value = Conversion.Val(dtDonation.Rows[i]["CashDonation"].ToString());
                            spr80GC_Sheet1.Cells[countGC, 8].Value = Conversion.Val(dtDonation.Rows[i]["DonationAmt"].ToString()) - Conversion.Val(dtDonation.Rows[i]["CashDonation"].ToString());
                            spr80GC_Sheet1.Cells[countGC, 9].Value = Conversion.Val(spr80GC_Sheet1.Cells[countGC, 7].Value) + Conversion.Val(spr80GC_Sheet1.Cells[countGC, 8].Value);
                            spr80GC_Sheet1.Cells[countGC, 10].Value = Conversion.Val(dtDonation.Rows[i]["DonationDeductibleAmt"].ToString());
                            countGC = checked((short)(countGC + 1));
                            break;
                        }

                    case "Donations deductible 50% of Qualifying amount":
                        {
                            if (countGD >= spr80GD_Sheet1.RowCount)
                            {
                                var argTarget3 = spr80GD_Sheet1.RowCount + 1;
                                spr80GD_Sheet1.RowCount = argTarget3;
                            }

                            spr80GD_Sheet1.Cells[countGD, 0].Text = dtDonation.Rows[i]["DonationFor"].ToString();
                            spr80GD_Sheet1.Cells[countGD, 1].Text = dtDonation.Rows[i]["Address1"].ToString();
                            spr80GD_Sheet1.Cells[countGD, 2].Text = dtDonation.Rows[i]["City"].ToString();
                            spr80GD_Sheet1.Cells[countGD, 3].Text = dtDonation.Rows[i]["State"].ToString();
                            spr80GD_Sheet1.Cells[countGD, 4].Text = dtDonation.Rows[i]["PinCode"].ToString();
                            spr80GD_Sheet1.Cells[countGD, 5].Text = dtDonation.Rows[i]["PAN"].ToString();
                            spr80GD_Sheet1.Cells[countGD, 6].Text = dtDonation.Rows[i]["ArnNbr"].ToString();
                            spr80GD_Sheet1.Cells[countGD, 7].Value = Conversion.Val(dtDonation.Rows[i]["CashDonation"].ToString());
                            spr80GD_Sheet1.Cells[countGD, 8].Value = Conversion.Val(dtDonation.Rows[i]["DonationAmt"].ToString()) - Conversion.Val(dtDonation.Rows[i]["CashDonation"].ToString());
                            spr80GD_Sheet1.Cells[countGD, 9].Value = Conversion.Val(spr80GD_Sheet1.Cells[countGD, 7].Value) + Conversion.Val(spr80GD_Sheet1.Cells[countGD, 8].Value);
                            spr80GD_Sheet1.Cells[countGD, 10].Value = Conversion.Val(dtDonation.Rows[i]["DonationDeductibleAmt"].ToString());
                            countGD = checked((short)(countGD + 1));
                            break;
                        }
                }

                i = checked((short)(i + 1));
            }

            spr80GB_Change(null, null);
            spr80GA_Change(null, null);
            spr80GC_Change(null, null);
            spr80GD_Change(null, null);
        }

        public void FillDeduction80GGC_80DD_80U()
        {
            System.Data.DataTable dtDetails = new System.Data.DataTable();
            TPITRMod1.strsql = "select * from Contribution80GGC where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY.Replace("'", "''") + "'";
            dtDetails = new System.Data.DataTable();
            dtDetails = Connect.GetTable(TPITRMod1.strsql);
            int lastRow = checked(dtDetails.Rows.Count - 1);
            int row = 0;
            while (row <= lastRow)
            {
                if (row >= checked(spr80GGC_Sheet1.RowCount - 1))
                {
                    spr80GGC_Sheet1.RowCount = checked(spr80GGC_Sheet1.RowCount + 1);
                }

                spr80GGC_Sheet1.Cells[row, 0].Text = dtDetails.Rows[row]["ContributionDate"].ToString();
                spr80GGC_Sheet1.Cells[row, 1].Text = dtDetails.Rows[row]["CashContribution"].ToString();
                spr80GGC_Sheet1.Cells[row, 2].Text = dtDetails.Rows[row]["OthContribution"].ToString();
                spr80GGC_Sheet1.Cells[row, 3].Text = dtDetails.Rows[row]["Totalcontribution"].ToString();
                spr80GGC_Sheet1.Cells[row, 4].Text = dtDetails.Rows[row]["Eligiblecontribution"].ToString();
                spr80GGC_Sheet1.Cells[row, 5].Text = dtDetails.Rows[row]["TransactionRefr"].ToString();
                spr80GGC_Sheet1.Cells[row, 6].Text = dtDetails.Rows[row]["IFSCCode"].ToString();
                row = checked(row + 1);
            }

            spr80GGC_Change(null, null);
            TPITRMod1.strsql = "select * from Details80DD where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY.Replace("'", "''") + "'";
            dtDetails = new System.Data.DataTable();
            dtDetails = Connect.GetTable(TPITRMod1.strsql);
            int lastRow1 = checked(dtDetails.Rows.Count - 1);
            int row1 = 0;
            while (row1 <= lastRow1)
            {
                if (row1 >= checked(spr80DD_Sheet1.RowCount - 1))
                {
                    spr80DD_Sheet1.RowCount = checked(spr80DD_Sheet1.RowCount + 1);
                }

                spr80DD_Sheet1.Cells[row1, 0].Text = dtDetails.Rows[row1]["DisableNature"].ToString();
                spr80DD_Sheet1.Cells[row1, 1].Text = dtDetails.Rows[row1]["DeductionAmount"].ToString();
                spr80DD_Sheet1.Cells[row1, 2].Text = dtDetails.Rows[row1]["DependType"].ToString();
                spr80DD_Sheet1.Cells[row1, 3].Text = dtDetails.Rows[row1]["DependPAN"].ToString();
                spr80DD_Sheet1.Cells[row1, 4].Text = TPITRMod1.TrimSpaces(dtDetails.Rows[row1]["DependAadhaar"].ToString());
                spr80DD_Sheet1.Cells[row1, 5].Text = dtDetails.Rows[row1]["TypeOfDisability"].ToString();
                spr80DD_Sheet1.Cells[row1, 6].Text = TPITRMod1.TrimSpaces(dtDetails.Rows[row1]["frmAckNo"].ToString());
                spr80DD_Sheet1.Cells[row1, 7].Text = dtDetails.Rows[row1]["UDIDNo"].ToString();
                row1 = checked(row1 + 1);
            }

            TPITRMod1.strsql = "select * from Details80U where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY.Replace("'", "''") + "'";
            dtDetails = new System.Data.DataTable();
            dtDetails = Connect.GetTable(TPITRMod1.strsql);
            int lastRow2 = checked(dtDetails.Rows.Count - 1);
            var row2 = 0;
            while (row2 <= lastRow2)
            {
                if (row2 >= checked(spr80U_Sheet1.RowCount - 1))
                {
                    spr80U_Sheet1.RowCount = checked(spr80U_Sheet1.RowCount + 1);
                }

                spr80U_Sheet1.Cells[row2, 0].Text = dtDetails.Rows[row2]["DisableNature"].ToString();
                spr80U_Sheet1.Cells[row2, 1].Text = dtDetails.Rows[row2]["TypeOfDisability"].ToString();
                spr80U_Sheet1.Cells[row2, 2].Text = dtDetails.Rows[row2]["DeductionAmount"].ToString();
                spr80U_Sheet1.Cells[row2, 3].Text = dtDetails.Rows[row2]["frmAckNo"].ToString();
                spr80U_Sheet1.Cells[row2, 4].Text = dtDetails.Rows[row2]["UDIDNo"].ToString();
                row2 = checked(row2 + 1);
            }
        }

        private void TabControl1_DrawItem1(object sender, System.Windows.Forms.DrawItemEventArgs e)
        {
            System.Windows.Forms.TabControl _tabControl = (System.Windows.Forms.TabControl)sender;
            System.Drawing.Graphics g = e.Graphics;
            string tabName = _tabControl.TabPages[e.Index].Text;
            var sizeOfText = g.MeasureString(tabName, _tabControl.Font);
            int top = checked((int)Math.Round((double)(e.Bounds.Top + (e.Bounds.Height - sizeOfText.Height) / 2f)));
            int left = checked((int)e.Bounds.Left + 6);
            if ((_tabControl.SelectedIndex == e.Index))
            {
                System.Drawing.StringFormat stringFlags = new System.Drawing.StringFormat();
                stringFlags.Alignment = System.Drawing.StringAlignment.Near;
                stringFlags.LineAlignment = System.Drawing.StringAlignment.Center;
                System.Drawing.Font boldFont = new System.Drawing.Font(TabControl1.Font, System.Drawing.FontStyle.Bold);
                e.Graphics.DrawString(TabControl1.TabPages[e.Index].Text, boldFont, System.Drawing.Brushes.Navy, (System.Drawing.RectangleF)e.Bounds, new System.Drawing.StringFormat(stringFlags));
            }
            else
            {
                g.DrawString(tabName, Font, System.Drawing.Brushes.Black, left, top);
            }
        }

        private void btnNext_Click(object sender, System.EventArgs e)
        {
            if (TabControl1.SelectedIndex < checked(TabControl1.TabCount - 1))
                TabControl1.SelectTab(checked((int)Math.Round(Conversion.Val(Conversions.ToString(1 + TabControl1.SelectedIndex)))));
        }
    }
}
