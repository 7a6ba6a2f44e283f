using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.CodeDom.Compiler;
using System.Data;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using MySql.Data.MySqlClient;

namespace ElveTra
{
    public partial class frmITR1_24 : Form
    {
        private void WriteErrorFile(int IntRowNum, string strText)
        {
            if (sprValidation_Sheet1.RowCount >= 50)
                sprValidation_Sheet1.RowCount += 1;
            sprValidation_Sheet1.Cells[IntRowNum, 0].Text = strText;
        }

        private void sprDeduction_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            string strfy =sprDeduction_Sheet1.Cells[e.Row, 0].Text;
            SheetView sheet;
            switch (strfy ?? "")
            {
                case "80D":
                    {
                        break;
                    }

                case "80DD":
                    {
                        sprDeduction_Sheet1.Cells[e.Row, 1].Note = "Maximum eligible amount is 75000. for Severe Desability, it is 125000";
                        sheet = sprDeduction_Sheet1;
                        TPITRMod1.Set80ComboCellTypeText("80DD", Conversions.ToShort(e.Row), ref sheet);
                        sprDeduction_Sheet1 = sheet;
                        break;
                    }

                case "80DDB":
                    {
                        sprDeduction_Sheet1.Cells[e.Row, 1].Note = "Maximum eligible amount is 40000. for Severe Desability, it is 100000";
                        sheet = sprDeduction_Sheet1;
                        TPITRMod1.Set80ComboCellTypeText("80DDB", Conversions.ToShort(e.Row), ref sheet);
                        sprDeduction_Sheet1 = sheet;
                        break;
                    }

                case "80U":
                    {
                        sprDeduction_Sheet1.Cells[e.Row, 1].Note = "Maximum eligible amount is 75000. for Severe Desability, it is 125000";
                        sheet = sprDeduction_Sheet1;
                        TPITRMod1.Set80ComboCellTypeText("80U", Conversions.ToShort(e.Row), ref sheet);
                        sprDeduction_Sheet1 = sheet;
                        break;
                    }

                case "80CCDEmployeeOrSE":
                    {
                        sprDeduction_Sheet1.Cells[e.Row, 1].Note = "Employees/Self Employed Contribution";
                        break;
                    }

                case "80CCDEmployer":
                    {
                        sprDeduction_Sheet1.Cells[e.Row, 1].Note = "Employers Contribution";
                        break;
                    }

                case "80CCG":
                    {
                        sprDeduction_Sheet1.Cells[e.Row, 1].Note = "80CCG Deduction. Enter Deduction Amount, do not enter Investment Amount";
                        break;
                    }

                default:
                    {
                        sprDeduction_Sheet1.Cells[e.Row, 1].Note = "";
                        break;
                    }
            }
        }

        private void FillDonations()
        {
            short i;
            short intGA = 0;
            short intGB = 0;
            short intGC = 0;
            short intGD = 0;
            TPITRMod1.strsql = "select * from Donation where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + MySqlHelper.EscapeString(TPITRMod1.strAY ?? "") + "'";
            DataTable dtDonation = Connect.GetTable(TPITRMod1.strsql);
            var loopTo = (short)(dtDonation.Rows.Count - 1);
            for (i = 0; i <= loopTo; i++)
            {
                switch (dtDonation.Rows[i]["strDonation"].ToString() ?? "")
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
                            if (intGA >= spr80GA_Sheet1.RowCount)
                                spr80GA_Sheet1.RowCount += 1;
                            spr80GA_Sheet1.Cells[intGA, 0].Text = dtDonation.Rows[i]["DonationFor"].ToString();
                            spr80GA_Sheet1.Cells[intGA, 1].Text = dtDonation.Rows[i]["Address1"].ToString();
                            spr80GA_Sheet1.Cells[intGA, 2].Text = dtDonation.Rows[i]["City"].ToString();
                            spr80GA_Sheet1.Cells[intGA, 3].Text = dtDonation.Rows[i]["State"].ToString();
                            spr80GA_Sheet1.Cells[intGA, 4].Text = dtDonation.Rows[i]["PinCode"].ToString();
                            spr80GA_Sheet1.Cells[intGA, 5].Text = dtDonation.Rows[i]["PAN"].ToString();
                            spr80GA_Sheet1.Cells[intGA, 6].Text = dtDonation.Rows[i]["ArnNbr"].ToString();
                            spr80GA_Sheet1.Cells[intGA, 7].Value = Conversion.Val(dtDonation.Rows[i]["CashDonation"].ToString());
                            spr80GA_Sheet1.Cells[intGA, 8].Value = Conversion.Val(dtDonation.Rows[i]["DonationAmt"].ToString()) - Conversion.Val(dtDonation.Rows[i]["CashDonation"].ToString());
                            spr80GA_Sheet1.Cells[intGA, 9].Value = Conversion.Val(spr80GA_Sheet1.Cells[intGA, 7].Value) + Conversion.Val(spr80GA_Sheet1.Cells[intGA, 8].Value);
                            spr80GA_Sheet1.Cells[intGA, 10].Value = Conversion.Val(dtDonation.Rows[i]["DonationDeductibleAmt"].ToString());
                            intGA += 1;
                            break;
                        }

                    case "Prime Minister's Drought Relief Fund":
                    case "Jawaharlal Nehru Memorial Fund":
                    case "Indira Gandhi Memorial Trust":
                    case "Rajiv Gandhi Foundation":
                    case "Donations deductible 50% of without Qualifying amount":
                        {
                            if (intGB >= spr80GB_Sheet1.RowCount)
                                spr80GB_Sheet1.RowCount += 1;
                            spr80GB_Sheet1.Cells[intGB, 0].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(dtDonation.Rows[i]["DonationFor"]), "", dtDonation.Rows[i]["DonationFor"]));
                            spr80GB_Sheet1.Cells[intGB, 1].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(dtDonation.Rows[i]["Address1"]), "", dtDonation.Rows[i]["Address1"]));
                            spr80GB_Sheet1.Cells[intGB, 2].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(dtDonation.Rows[i]["City"]), "", dtDonation.Rows[i]["City"]));
                            spr80GB_Sheet1.Cells[intGB, 3].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(dtDonation.Rows[i]["State"]), "", dtDonation.Rows[i]["State"]));
                            spr80GB_Sheet1.Cells[intGB, 4].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(dtDonation.Rows[i]["PinCode"]), "", dtDonation.Rows[i]["PinCode"]));
                            spr80GB_Sheet1.Cells[intGB, 5].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(dtDonation.Rows[i]["PAN"]), "", dtDonation.Rows[i]["PAN"]));
                            spr80GB_Sheet1.Cells[intGB, 6].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(dtDonation.Rows[i]["ArnNbr"]), "", dtDonation.Rows[i]["ArnNbr"]));
                            spr80GB_Sheet1.Cells[intGB, 7].Value = Conversion.Val(dtDonation.Rows[i]["CashDonation"].ToString());
                            spr80GB_Sheet1.Cells[intGB, 8].Value = Conversion.Val(dtDonation.Rows[i]["DonationAmt"].ToString()) - Conversion.Val(dtDonation.Rows[i]["CashDonation"].ToString());
                            spr80GB_Sheet1.Cells[intGB, 9].Value = Conversion.Val(spr80GB_Sheet1.Cells[intGB, 7].Value) + Conversion.Val(spr80GB_Sheet1.Cells[intGB, 8].Value);
                            spr80GB_Sheet1.Cells[intGB, 10].Value = Conversion.Val(dtDonation.Rows[i]["DonationDeductibleAmt"].ToString());
                            intGB += 1;
                            break;
                        }

                    case "Donations deductible 100% of Qualifying amount":
                        {
                            if (intGC >= spr80GC_Sheet1.RowCount)
                                spr80GC_Sheet1.RowCount += 1;
                            spr80GC_Sheet1.Cells[intGC, 0].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(dtDonation.Rows[i]["DonationFor"]), "", dtDonation.Rows[i]["DonationFor"]));
                            spr80GC_Sheet1.Cells[intGC, 1].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(dtDonation.Rows[i]["Address1"]), "", dtDonation.Rows[i]["Address1"]));
                            spr80GC_Sheet1.Cells[intGC, 2].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(dtDonation.Rows[i]["City"]), "", dtDonation.Rows[i]["City"]));
                            spr80GC_Sheet1.Cells[intGC, 3].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(dtDonation.Rows[i]["State"]), "", dtDonation.Rows[i]["State"]));
                            spr80GC_Sheet1.Cells[intGC, 4].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(dtDonation.Rows[i]["PinCode"]), "", dtDonation.Rows[i]["PinCode"]));
                            spr80GC_Sheet1.Cells[intGC, 5].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(dtDonation.Rows[i]["PAN"]), "", dtDonation.Rows[i]["PAN"]));
                            spr80GC_Sheet1.Cells[intGC, 6].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(dtDonation.Rows[i]["ArnNbr"]), "", dtDonation.Rows[i]["ArnNbr"]));
                            spr80GC_Sheet1.Cells[intGC, 7].Value = Conversion.Val(dtDonation.Rows[i]["CashDonation"].ToString());
                            spr80GC_Sheet1.Cells[intGC, 8].Value = Conversion.Val(dtDonation.Rows[i]["DonationAmt"].ToString()) - Conversion.Val(dtDonation.Rows[i]["CashDonation"].ToString());
                            spr80GC_Sheet1.Cells[intGC, 9].Value = Conversion.Val(spr80GC_Sheet1.Cells[intGC, 7].Value) + Conversion.Val(spr80GC_Sheet1.Cells[intGC, 8].Value);
                            spr80GC_Sheet1.Cells[intGC, 10].Value = Conversion.Val(dtDonation.Rows[i]["DonationDeductibleAmt"].ToString());
                            intGC += 1;
                            break;
                        }

                    case "Donations deductible 50% of Qualifying amount":
                        {
                            if (intGD >= spr80GD_Sheet1.RowCount)
                                spr80GD_Sheet1.RowCount += 1;
                            spr80GD_Sheet1.Cells[intGD, 0].Text = dtDonation.Rows[i]["DonationFor"].ToString();
                            spr80GD_Sheet1.Cells[intGD, 1].Text = dtDonation.Rows[i]["Address1"].ToString();
                            spr80GD_Sheet1.Cells[intGD, 2].Text = dtDonation.Rows[i]["City"].ToString();
                            spr80GD_Sheet1.Cells[intGD, 3].Text = dtDonation.Rows[i]["State"].ToString();
                            spr80GD_Sheet1.Cells[intGD, 4].Text = dtDonation.Rows[i]["PinCode"].ToString();
                            spr80GD_Sheet1.Cells[intGD, 5].Text = dtDonation.Rows[i]["PAN"].ToString();
                            spr80GD_Sheet1.Cells[intGD, 6].Text = dtDonation.Rows[i]["ArnNbr"].ToString();
                            spr80GD_Sheet1.Cells[intGD, 7].Value = Conversion.Val(dtDonation.Rows[i]["CashDonation"].ToString());
                            spr80GD_Sheet1.Cells[intGD, 8].Value = Conversion.Val(dtDonation.Rows[i]["DonationAmt"].ToString()) - Conversion.Val(dtDonation.Rows[i]["CashDonation"].ToString());
                            spr80GD_Sheet1.Cells[intGD, 9].Value = Conversion.Val(spr80GD_Sheet1.Cells[intGD, 7].Value) + Conversion.Val(spr80GD_Sheet1.Cells[intGD, 8].Value);
                            spr80GD_Sheet1.Cells[intGD, 10].Value = Conversion.Val(dtDonation.Rows[i]["DonationDeductibleAmt"].ToString());
                            intGD += 1;
                            break;
                        }
                }
            }

            spr80GB_Change(null, null);
            spr80GA_Change(null, null);
            spr80GC_Change(null, null);
            spr80GD_Change(null, null);
            TPITRMod1.strsql = "select * from Donation80GGA where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + MySqlHelper.EscapeString(TPITRMod1.strAY ?? "") + "'";
            dtDonation = Connect.GetTable(TPITRMod1.strsql);
            var loopTo1 = (short)(dtDonation.Rows.Count - 1);
            for (i = 0; i <= loopTo1; i++)
            {
                if (i >= spr80GGA_Sheet1.RowCount - 1)
                    spr80GGA_Sheet1.RowCount += 1;
                spr80GGA_Sheet1.Cells[i, 0].Text = dtDonation.Rows[i]["strDonation"].ToString();
                spr80GGA_Sheet1.Cells[i, 1].Text = dtDonation.Rows[i]["DonationFor"].ToString();
                spr80GGA_Sheet1.Cells[i, 2].Text = dtDonation.Rows[i]["Address1"].ToString();
                spr80GGA_Sheet1.Cells[i, 3].Text = dtDonation.Rows[i]["City"].ToString();
                spr80GGA_Sheet1.Cells[i, 4].Text = dtDonation.Rows[i]["State"].ToString();
                spr80GGA_Sheet1.Cells[i, 5].Text = dtDonation.Rows[i]["PinCode"].ToString();
                spr80GGA_Sheet1.Cells[i, 6].Text = dtDonation.Rows[i]["PAN"].ToString();
                spr80GGA_Sheet1.Cells[i, 7].Text = dtDonation.Rows[i]["CashDonation"].ToString();
                spr80GGA_Sheet1.Cells[i, 8].Text = dtDonation.Rows[i]["DonationAmt"].ToString();
                spr80GGA_Sheet1.Cells[i, 9].Text = dtDonation.Rows[i]["DonationTotal"].ToString();
                spr80GGA_Sheet1.Cells[i, 10].Text = dtDonation.Rows[i]["DonationEligible"].ToString();
            }

            spr80GGA_Change(null, null);
        }
    }
}
