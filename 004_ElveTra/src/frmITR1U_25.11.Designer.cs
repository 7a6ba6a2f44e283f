using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;

namespace ElveTra
{
    public partial class frmITR1U_25 : System.Windows.Forms.Form
    {

        void WriteErrorFile(int IntRowNum, string strText)
        {

            if (sprValidation_Sheet1.RowCount >= 50)
            {
                sprValidation_Sheet1.RowCount = sprValidation_Sheet1.RowCount + 1;
            }


            sprValidation_Sheet1.Cells[IntRowNum, 0].Text = strText;

        }



        private void sprDeduction_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            string argsCol0 = sprDeduction_Sheet1.Cells[e.Row, 0].Text;
            switch (argsCol0)
            {
                case "80CCG":
                    {
                        sprDeduction_Sheet1.Cells[e.Row, 1].Note = "80CCG Deduction. Enter Deduction Amount, do not enter Investment Amount";
                        break;
                    }
                case "80D":
                    {
                        break;
                    }
                case "80DD":
                    {
                        sprDeduction_Sheet1.Cells[e.Row, 1].Note = "Maximum eligible amount is 75000. for Severe Desability, it is 125000";
                        FarPoint.Win.Spread.SheetView sheet = sprDeduction_Sheet1;
                        TPITRMod1.Set80ComboCellTypeText("80DD", Conversions.ToShort(e.Row), ref sheet);
                        sprDeduction_Sheet1 = sheet;
                        break;
                    }
                case "80DDB":
                    {
                        sprDeduction_Sheet1.Cells[e.Row, 1].Note = "Maximum eligible amount is 40000. for Severe Desability, it is 100000";
                        FarPoint.Win.Spread.SheetView sheet = sprDeduction_Sheet1;
                        TPITRMod1.Set80ComboCellTypeText("80DDB", Conversions.ToShort(e.Row), ref sheet);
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
                case "80U":
                    {
                        sprDeduction_Sheet1.Cells[e.Row, 1].Note = "Maximum eligible amount is 75000. for Severe Desability, it is 125000";
                        FarPoint.Win.Spread.SheetView sheet = sprDeduction_Sheet1;
                        TPITRMod1.Set80ComboCellTypeText("80U", Conversions.ToShort(e.Row), ref sheet);
                        sprDeduction_Sheet1 = sheet;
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
            short j = 0;
            short k = 0;
            short l = 0;
            short m = 0;
            short n = 0;

            TPITRMod1.strsql = "select * from Donation where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + (TPITRMod1.strAY ?? "").Replace("'", "''") + "'";

            var Set1 = Connect.GetTable(TPITRMod1.strsql);
            short k_MaxCol = Conversions.ToShort(Set1.Rows.Count - 1);

            for (j = 0; j <= k_MaxCol; j++)
            {
                string SelectedItemText = Set1.Rows[j]["strDonation"].ToString();
                switch (SelectedItemText)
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
                            if (k >= spr80GA_Sheet1.RowCount)
                            {
                                spr80GA_Sheet1.RowCount = spr80GA_Sheet1.RowCount + 1;
                            }
                            spr80GA_Sheet1.Cells[k, 0].Text = Set1.Rows[j]["DonationFor"].ToString();
                            spr80GA_Sheet1.Cells[k, 1].Text = Set1.Rows[j]["Address1"].ToString();
                            spr80GA_Sheet1.Cells[k, 2].Text = Set1.Rows[j]["City"].ToString();
                            spr80GA_Sheet1.Cells[k, 3].Text = Set1.Rows[j]["State"].ToString();
                            spr80GA_Sheet1.Cells[k, 4].Text = Set1.Rows[j]["PinCode"].ToString();
                            spr80GA_Sheet1.Cells[k, 5].Text = Set1.Rows[j]["PAN"].ToString();
                            spr80GA_Sheet1.Cells[k, 6].Text = Set1.Rows[j]["ArnNbr"].ToString();
                            spr80GA_Sheet1.Cells[k, 7].Value = Conversion.Val(Set1.Rows[j]["CashDonation"].ToString());
                            spr80GA_Sheet1.Cells[k, 8].Value = Conversion.Val(Set1.Rows[j]["DonationAmt"].ToString()) - Conversion.Val(Set1.Rows[j]["CashDonation"].ToString());
                            spr80GA_Sheet1.Cells[k, 9].Value = Conversion.Val(Conversions.ToString(spr80GA_Sheet1.Cells[k, 7].Value)) + Conversion.Val(Conversions.ToString(spr80GA_Sheet1.Cells[k, 8].Value));
                            spr80GA_Sheet1.Cells[k, 10].Value = Conversion.Val(Set1.Rows[j]["DonationDeductibleAmt"].ToString());
                            k = Convert.ToInt16(k + 1);

                            break;
                        }
                    case "Prime Minister's Drought Relief Fund":
                    case "Jawaharlal Nehru Memorial Fund":
                    case "Indira Gandhi Memorial Trust":
                    case "Rajiv Gandhi Foundation":
                    case "Donations deductible 50% of without Qualifying amount":
                        {
                            if (l >= spr80GB_Sheet1.RowCount)
                            {
                                spr80GB_Sheet1.RowCount = spr80GB_Sheet1.RowCount + 1;
                            }
                            spr80GB_Sheet1.Cells[l, 0].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(Set1.Rows[j]["DonationFor"]), "", Set1.Rows[j]["DonationFor"]));
                            spr80GB_Sheet1.Cells[l, 1].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(Set1.Rows[j]["Address1"]), "", Set1.Rows[j]["Address1"]));
                            spr80GB_Sheet1.Cells[l, 2].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(Set1.Rows[j]["City"]), "", Set1.Rows[j]["City"]));
                            spr80GB_Sheet1.Cells[l, 3].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(Set1.Rows[j]["State"]), "", Set1.Rows[j]["State"]));
                            spr80GB_Sheet1.Cells[l, 4].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(Set1.Rows[j]["PinCode"]), "", Set1.Rows[j]["PinCode"]));
                            spr80GB_Sheet1.Cells[l, 5].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(Set1.Rows[j]["PAN"]), "", Set1.Rows[j]["PAN"]));
                            spr80GB_Sheet1.Cells[l, 6].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(Set1.Rows[j]["ArnNbr"]), "", Set1.Rows[j]["ArnNbr"]));
                            spr80GB_Sheet1.Cells[l, 7].Value = Conversion.Val(Set1.Rows[j]["CashDonation"].ToString());
                            spr80GB_Sheet1.Cells[l, 8].Value = Conversion.Val(Set1.Rows[j]["DonationAmt"].ToString()) - Conversion.Val(Set1.Rows[j]["CashDonation"].ToString());
                            spr80GB_Sheet1.Cells[l, 9].Value = Conversion.Val(Conversions.ToString(spr80GB_Sheet1.Cells[l, 7].Value)) + Conversion.Val(Conversions.ToString(spr80GB_Sheet1.Cells[l, 8].Value));
                            spr80GB_Sheet1.Cells[l, 10].Value = Conversion.Val(Set1.Rows[j]["DonationDeductibleAmt"].ToString());
                            l = Convert.ToInt16(l + 1);

                            break;
                        }
                    case "Donations deductible 100% of Qualifying amount":
                        {
                            if (m >= spr80GC_Sheet1.RowCount)
                            {
                                spr80GC_Sheet1.RowCount = spr80GC_Sheet1.RowCount + 1;
                            }
                            spr80GC_Sheet1.Cells[m, 0].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(Set1.Rows[j]["DonationFor"]), "", Set1.Rows[j]["DonationFor"]));
                            spr80GC_Sheet1.Cells[m, 1].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(Set1.Rows[j]["Address1"]), "", Set1.Rows[j]["Address1"]));
                            spr80GC_Sheet1.Cells[m, 2].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(Set1.Rows[j]["City"]), "", Set1.Rows[j]["City"]));
                            spr80GC_Sheet1.Cells[m, 3].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(Set1.Rows[j]["State"]), "", Set1.Rows[j]["State"]));
                            spr80GC_Sheet1.Cells[m, 4].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(Set1.Rows[j]["PinCode"]), "", Set1.Rows[j]["PinCode"]));
                            spr80GC_Sheet1.Cells[m, 5].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(Set1.Rows[j]["PAN"]), "", Set1.Rows[j]["PAN"]));
                            spr80GC_Sheet1.Cells[m, 6].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(Set1.Rows[j]["ArnNbr"]), "", Set1.Rows[j]["ArnNbr"]));
                            spr80GC_Sheet1.Cells[m, 7].Value = Conversion.Val(Set1.Rows[j]["CashDonation"].ToString());
                            spr80GC_Sheet1.Cells[m, 8].Value = Conversion.Val(Set1.Rows[j]["DonationAmt"].ToString()) - Conversion.Val(Set1.Rows[j]["CashDonation"].ToString());
                            spr80GC_Sheet1.Cells[m, 9].Value = Conversion.Val(Conversions.ToString(spr80GC_Sheet1.Cells[m, 7].Value)) + Conversion.Val(Conversions.ToString(spr80GC_Sheet1.Cells[m, 8].Value));
                            spr80GC_Sheet1.Cells[m, 10].Value = Conversion.Val(Set1.Rows[j]["DonationDeductibleAmt"].ToString());
                            m = Convert.ToInt16(m + 1);

                            break;
                        }
                    case "Donations deductible 50% of Qualifying amount":
                        {
                            if (n >= spr80GD_Sheet1.RowCount)
                            {
                                spr80GD_Sheet1.RowCount = spr80GD_Sheet1.RowCount + 1;
                            }
                            spr80GD_Sheet1.Cells[n, 0].Text = Set1.Rows[j]["DonationFor"].ToString();
                            spr80GD_Sheet1.Cells[n, 1].Text = Set1.Rows[j]["Address1"].ToString();
                            spr80GD_Sheet1.Cells[n, 2].Text = Set1.Rows[j]["City"].ToString();
                            spr80GD_Sheet1.Cells[n, 3].Text = Set1.Rows[j]["State"].ToString();
                            spr80GD_Sheet1.Cells[n, 4].Text = Set1.Rows[j]["PinCode"].ToString();
                            spr80GD_Sheet1.Cells[n, 5].Text = Set1.Rows[j]["PAN"].ToString();
                            spr80GD_Sheet1.Cells[n, 6].Text = Set1.Rows[j]["ArnNbr"].ToString();
                            spr80GD_Sheet1.Cells[n, 7].Value = Conversion.Val(Set1.Rows[j]["CashDonation"].ToString());
                            spr80GD_Sheet1.Cells[n, 8].Value = Conversion.Val(Set1.Rows[j]["DonationAmt"].ToString()) - Conversion.Val(Set1.Rows[j]["CashDonation"].ToString());
                            spr80GD_Sheet1.Cells[n, 9].Value = Conversion.Val(Conversions.ToString(spr80GD_Sheet1.Cells[n, 7].Value)) + Conversion.Val(Conversions.ToString(spr80GD_Sheet1.Cells[n, 8].Value));
                            spr80GD_Sheet1.Cells[n, 10].Value = Conversion.Val(Set1.Rows[j]["DonationDeductibleAmt"].ToString());
                            n = Convert.ToInt16(n + 1);

                            break;
                        }
                }
            }
            spr80GB_Change(null, null);
            spr80GA_Change(null, null);
            spr80GC_Change(null, null);
            spr80GD_Change(null, null);
            
            TPITRMod1.strsql = "select * from Donation80GGA where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + (TPITRMod1.strAY ?? "").Replace("'", "''") + "'";

            Set1 = new System.Data.DataTable();
            Set1 = Connect.GetTable(TPITRMod1.strsql);
            k_MaxCol = Conversions.ToShort(Set1.Rows.Count - 1);
            for (j = 0; j <= k_MaxCol; j++)
            {
                if (j >= (spr80GGA_Sheet1.RowCount - 1))
                {
                    spr80GGA_Sheet1.RowCount = spr80GGA_Sheet1.RowCount + 1;
                }
                spr80GGA_Sheet1.Cells[j, 0].Text = Set1.Rows[j]["strDonation"].ToString();
                spr80GGA_Sheet1.Cells[j, 1].Text = Set1.Rows[j]["DonationFor"].ToString();
                spr80GGA_Sheet1.Cells[j, 2].Text = Set1.Rows[j]["Address1"].ToString();
                spr80GGA_Sheet1.Cells[j, 3].Text = Set1.Rows[j]["City"].ToString();
                spr80GGA_Sheet1.Cells[j, 4].Text = Set1.Rows[j]["State"].ToString();
                spr80GGA_Sheet1.Cells[j, 5].Text = Set1.Rows[j]["PinCode"].ToString();
                spr80GGA_Sheet1.Cells[j, 6].Text = Set1.Rows[j]["PAN"].ToString();
                spr80GGA_Sheet1.Cells[j, 7].Text = Set1.Rows[j]["CashDonation"].ToString();
                spr80GGA_Sheet1.Cells[j, 8].Text = Set1.Rows[j]["DonationAmt"].ToString();
                spr80GGA_Sheet1.Cells[j, 9].Text = Set1.Rows[j]["DonationTotal"].ToString();
                spr80GGA_Sheet1.Cells[j, 10].Text = Set1.Rows[j]["DonationEligible"].ToString();

            }
            spr80GGA_Change(null, null);

          
        }
    }
}
