using Microsoft.VisualBasic;

namespace ElveTra
{
    public partial class frmITR1_26 : System.Windows.Forms.Form
    {
        private void FillDonations()
        {
            short n = 0, i80GA = 0, i80GB = 0, i80GC = 0, i80GD = 0;
            TPITRMod1.strsql = "select * from Donation where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + (TPITRMod1.strAY ?? "").Replace("'", "''") + "'";
            var tbl = Connect.GetTable(TPITRMod1.strsql);
            for (n = 0; (n <= (tbl.Rows.Count - 1)); n += 1)
            {
                switch (tbl.Rows[n]["strDonation"].ToString() ?? "")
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
                        if (i80GA >= spr80GA_Sheet1.RowCount)
                            spr80GA_Sheet1.RowCount += 1;
                        spr80GA_Sheet1.Cells[i80GA, 0].Text = tbl.Rows[n]["DonationFor"].ToString();
                        spr80GA_Sheet1.Cells[i80GA, 1].Text = tbl.Rows[n]["Address1"].ToString();
                        spr80GA_Sheet1.Cells[i80GA, 2].Text = tbl.Rows[n]["City"].ToString();
                        spr80GA_Sheet1.Cells[i80GA, 3].Text = tbl.Rows[n]["State"].ToString();
                        spr80GA_Sheet1.Cells[i80GA, 4].Text = tbl.Rows[n]["PinCode"].ToString();
                        spr80GA_Sheet1.Cells[i80GA, 5].Text = tbl.Rows[n]["PAN"].ToString();
                        spr80GA_Sheet1.Cells[i80GA, 6].Text = tbl.Rows[n]["ArnNbr"].ToString();
                        spr80GA_Sheet1.Cells[i80GA, 7].Value = Conversion.Val(tbl.Rows[n]["CashDonation"].ToString());
                        spr80GA_Sheet1.Cells[i80GA, 8].Value = (Conversion.Val(tbl.Rows[n]["DonationAmt"].ToString()) - Conversion.Val(tbl.Rows[n]["CashDonation"].ToString()));
                        spr80GA_Sheet1.Cells[i80GA, 9].Value = (Conversion.Val(spr80GA_Sheet1.Cells[i80GA, 7].Value) + Conversion.Val(spr80GA_Sheet1.Cells[i80GA, 8].Value));
                        spr80GA_Sheet1.Cells[i80GA, 10].Value = Conversion.Val(tbl.Rows[n]["DonationDeductibleAmt"].ToString());
                        spr80GA_Sheet1.Cells[i80GA, 11].Text = tbl.Rows[n]["TransactionRefr"].ToString();
                        spr80GA_Sheet1.Cells[i80GA, 12].Text = tbl.Rows[n]["IFSCCode"].ToString();
                        i80GA = (short)(i80GA + 1);
                        break;
                    case "Prime Minister's Drought Relief Fund":
                    case "Jawaharlal Nehru Memorial Fund":
                    case "Indira Gandhi Memorial Trust":
                    case "Rajiv Gandhi Foundation":
                    case "Donations deductible 50% of without Qualifying amount":
                        if (i80GB >= spr80GB_Sheet1.RowCount)
                            spr80GB_Sheet1.RowCount += 1;
                        spr80GB_Sheet1.Cells[i80GB, 0].Text = Information.IsDBNull(tbl.Rows[n]["DonationFor"]) ? "" : tbl.Rows[n]["DonationFor"].ToString();
                        spr80GB_Sheet1.Cells[i80GB, 1].Text = Information.IsDBNull(tbl.Rows[n]["Address1"]) ? "" : tbl.Rows[n]["Address1"].ToString();
                        spr80GB_Sheet1.Cells[i80GB, 2].Text = Information.IsDBNull(tbl.Rows[n]["City"]) ? "" : tbl.Rows[n]["City"].ToString();
                        spr80GB_Sheet1.Cells[i80GB, 3].Text = Information.IsDBNull(tbl.Rows[n]["State"]) ? "" : tbl.Rows[n]["State"].ToString();
                        spr80GB_Sheet1.Cells[i80GB, 4].Text = Information.IsDBNull(tbl.Rows[n]["PinCode"]) ? "" : tbl.Rows[n]["PinCode"].ToString();
                        spr80GB_Sheet1.Cells[i80GB, 5].Text = Information.IsDBNull(tbl.Rows[n]["PAN"]) ? "" : tbl.Rows[n]["PAN"].ToString();
                        spr80GB_Sheet1.Cells[i80GB, 6].Text = Information.IsDBNull(tbl.Rows[n]["ArnNbr"]) ? "" : tbl.Rows[n]["ArnNbr"].ToString();
                        spr80GB_Sheet1.Cells[i80GB, 7].Value = Conversion.Val(tbl.Rows[n]["CashDonation"].ToString());
                        spr80GB_Sheet1.Cells[i80GB, 8].Value = (Conversion.Val(tbl.Rows[n]["DonationAmt"].ToString()) - Conversion.Val(tbl.Rows[n]["CashDonation"].ToString()));
                        spr80GB_Sheet1.Cells[i80GB, 9].Value = (Conversion.Val(spr80GB_Sheet1.Cells[i80GB, 7].Value) + Conversion.Val(spr80GB_Sheet1.Cells[i80GB, 8].Value));
                        spr80GB_Sheet1.Cells[i80GB, 10].Value = Conversion.Val(tbl.Rows[n]["DonationDeductibleAmt"].ToString());
                        spr80GB_Sheet1.Cells[i80GB, 11].Text = tbl.Rows[n]["TransactionRefr"].ToString();
                        spr80GB_Sheet1.Cells[i80GB, 12].Text = tbl.Rows[n]["IFSCCode"].ToString();
                        i80GB = (short)(i80GB + 1);

                        break;
                    case "Donations deductible 100% of Qualifying amount":
                        if (i80GC >= spr80GC_Sheet1.RowCount)
                            spr80GC_Sheet1.RowCount += 1;
                        spr80GC_Sheet1.Cells[i80GC, 0].Text = Information.IsDBNull(tbl.Rows[n]["DonationFor"]) ? "" : tbl.Rows[n]["DonationFor"].ToString();
                        spr80GC_Sheet1.Cells[i80GC, 1].Text = Information.IsDBNull(tbl.Rows[n]["Address1"]) ? "" : tbl.Rows[n]["Address1"].ToString();
                        spr80GC_Sheet1.Cells[i80GC, 2].Text = Information.IsDBNull(tbl.Rows[n]["City"]) ? "" : tbl.Rows[n]["City"].ToString();
                        spr80GC_Sheet1.Cells[i80GC, 3].Text = Information.IsDBNull(tbl.Rows[n]["State"]) ? "" : tbl.Rows[n]["State"].ToString();
                        spr80GC_Sheet1.Cells[i80GC, 4].Text = Information.IsDBNull(tbl.Rows[n]["PinCode"]) ? "" : tbl.Rows[n]["PinCode"].ToString();
                        spr80GC_Sheet1.Cells[i80GC, 5].Text = Information.IsDBNull(tbl.Rows[n]["PAN"]) ? "" : tbl.Rows[n]["PAN"].ToString();
                        spr80GC_Sheet1.Cells[i80GC, 6].Text = Information.IsDBNull(tbl.Rows[n]["ArnNbr"]) ? "" : tbl.Rows[n]["ArnNbr"].ToString();
                        spr80GC_Sheet1.Cells[i80GC, 7].Value = Conversion.Val(tbl.Rows[n]["CashDonation"].ToString());
                        spr80GC_Sheet1.Cells[i80GC, 8].Value = (Conversion.Val(tbl.Rows[n]["DonationAmt"].ToString()) - Conversion.Val(tbl.Rows[n]["CashDonation"].ToString()));
                        spr80GC_Sheet1.Cells[i80GC, 9].Value = (Conversion.Val(spr80GC_Sheet1.Cells[i80GC, 7].Value) + Conversion.Val(spr80GC_Sheet1.Cells[i80GC, 8].Value));
                        spr80GC_Sheet1.Cells[i80GC, 10].Value = Conversion.Val(tbl.Rows[n]["DonationDeductibleAmt"].ToString());
                        spr80GC_Sheet1.Cells[i80GC, 11].Text = tbl.Rows[n]["TransactionRefr"].ToString();
                        spr80GC_Sheet1.Cells[i80GC, 12].Text = tbl.Rows[n]["IFSCCode"].ToString();
                        i80GC = (short)(i80GC + 1);

                        break;
                    case "Donations deductible 50% of Qualifying amount":
                        if (i80GD >= spr80GD_Sheet1.RowCount)
                            spr80GD_Sheet1.RowCount += 1;
                        spr80GD_Sheet1.Cells[i80GD, 0].Text = tbl.Rows[n]["DonationFor"].ToString();
                        spr80GD_Sheet1.Cells[i80GD, 1].Text = tbl.Rows[n]["Address1"].ToString();
                        spr80GD_Sheet1.Cells[i80GD, 2].Text = tbl.Rows[n]["City"].ToString();
                        spr80GD_Sheet1.Cells[i80GD, 3].Text = tbl.Rows[n]["State"].ToString();
                        spr80GD_Sheet1.Cells[i80GD, 4].Text = tbl.Rows[n]["PinCode"].ToString();
                        spr80GD_Sheet1.Cells[i80GD, 5].Text = tbl.Rows[n]["PAN"].ToString();
                        spr80GD_Sheet1.Cells[i80GD, 6].Text = tbl.Rows[n]["ArnNbr"].ToString();
                        spr80GD_Sheet1.Cells[i80GD, 7].Value = Conversion.Val(tbl.Rows[n]["CashDonation"].ToString());
                        spr80GD_Sheet1.Cells[i80GD, 8].Value = (Conversion.Val(tbl.Rows[n]["DonationAmt"].ToString()) - Conversion.Val(tbl.Rows[n]["CashDonation"].ToString()));
                        spr80GD_Sheet1.Cells[i80GD, 9].Value = (Conversion.Val(spr80GD_Sheet1.Cells[i80GD, 7].Value) + Conversion.Val(spr80GD_Sheet1.Cells[i80GD, 8].Value));
                        spr80GD_Sheet1.Cells[i80GD, 10].Value = Conversion.Val(tbl.Rows[n]["DonationDeductibleAmt"].ToString());
                        spr80GD_Sheet1.Cells[i80GD, 11].Text = tbl.Rows[n]["TransactionRefr"].ToString();
                        spr80GD_Sheet1.Cells[i80GD, 12].Text = tbl.Rows[n]["IFSCCode"].ToString();
                        i80GD = (short)(i80GD + 1);

                        break;
                }
            }

            spr80GB_Change(null, null);
            spr80GA_Change(null, null);
            spr80GC_Change(null, null);
            spr80GD_Change(null, null);

            TPITRMod1.strsql = "select * from Donation80GGA where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + (TPITRMod1.strAY ?? "").Replace("'", "''") + "'";
            tbl = new System.Data.DataTable();
            tbl = Connect.GetTable(TPITRMod1.strsql);
            for (n = 0; (n <= (tbl.Rows.Count - 1)); n += 1)
            {
                if (n >= (spr80GGA_Sheet1.RowCount - 1))
                    spr80GGA_Sheet1.RowCount = (short)(spr80GGA_Sheet1.RowCount + 1);
                spr80GGA_Sheet1.Cells[n, 0].Text = tbl.Rows[n]["strDonation"].ToString();
                spr80GGA_Sheet1.Cells[n, 1].Text = tbl.Rows[n]["DonationFor"].ToString();
                spr80GGA_Sheet1.Cells[n, 2].Text = tbl.Rows[n]["Address1"].ToString();
                spr80GGA_Sheet1.Cells[n, 3].Text = tbl.Rows[n]["City"].ToString();
                spr80GGA_Sheet1.Cells[n, 4].Text = tbl.Rows[n]["State"].ToString();
                spr80GGA_Sheet1.Cells[n, 5].Text = tbl.Rows[n]["PinCode"].ToString();
                spr80GGA_Sheet1.Cells[n, 6].Text = tbl.Rows[n]["PAN"].ToString();
                spr80GGA_Sheet1.Cells[n, 7].Text = tbl.Rows[n]["CashDonation"].ToString();
                spr80GGA_Sheet1.Cells[n, 8].Text = tbl.Rows[n]["DonationAmt"].ToString();
                spr80GGA_Sheet1.Cells[n, 9].Text = tbl.Rows[n]["DonationTotal"].ToString();
                spr80GGA_Sheet1.Cells[n, 10].Text = tbl.Rows[n]["DonationEligible"].ToString();
            }

            spr80GGA_Change(null, null);
        }
    }
}
