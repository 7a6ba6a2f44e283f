using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Data;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Runtime.Versioning;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR3_26 : Form
	{
		private void FillDonations()
		{
			DataTable dataTable = new DataTable();
			int rowGA = 0;
			int rowGB = 0;
			int rowGC = 0;
			int rowGD = 0;
			string commandText = "select * from Donation where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + Convert.ToString(TPITRMod1.strAY).Replace("'", "''") + "'";
			TPITRMod1.strsql = commandText;
			dataTable = Connect.GetTable(TPITRMod1.strsql);
			if (dataTable.Rows.Count > 0)
			{
				int lastRow = checked(dataTable.Rows.Count - 1);
				for (int i = 0; i <= lastRow; i = checked(i + 1))
				{
					string text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["strDonation"])), "", RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["strDonation"])));
					switch (text)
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
							if (rowGA >= spr80GA_Sheet1.RowCount)
							{
								spr80GA_Sheet1.RowCount = checked(spr80GA_Sheet1.RowCount + 1);
							}
							spr80GA_Sheet1.Cells[rowGA, 0].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["DonationFor"])), "", RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["DonationFor"])));
							spr80GA_Sheet1.Cells[rowGA, 1].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["Address1"])), "", RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["Address1"])));
							spr80GA_Sheet1.Cells[rowGA, 2].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["City"])), "", RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["City"])));
							spr80GA_Sheet1.Cells[rowGA, 3].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["State"])), "", RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["State"])));
							spr80GA_Sheet1.Cells[rowGA, 4].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["PinCode"])), "", RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["PinCode"])));
							spr80GA_Sheet1.Cells[rowGA, 5].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["PAN"])), "", RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["PAN"])));
							spr80GA_Sheet1.Cells[rowGA, 6].Value = Conversion.Val(dataTable.Rows[i]["CashDonation"].ToString());
							spr80GA_Sheet1.Cells[rowGA, 7].Value = Conversion.Val(dataTable.Rows[i]["DonationAmt"].ToString()) - Conversion.Val(dataTable.Rows[i]["CashDonation"].ToString());
							spr80GA_Sheet1.Cells[rowGA, 8].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GA_Sheet1.Cells[rowGA, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GA_Sheet1.Cells[rowGA, 7].Value));
							spr80GA_Sheet1.Cells[rowGA, 9].Value = Conversion.Val(dataTable.Rows[i]["DonationDeductibleAmt"].ToString());
							spr80GA_Sheet1.Cells[rowGA, 10].Text = dataTable.Rows[i]["TransactionRefr"].ToString();
							spr80GA_Sheet1.Cells[rowGA, 11].Text = dataTable.Rows[i]["IFSCCode"].ToString();
							rowGA = checked(rowGA + 1);
							break;
						case "Prime Minister's Drought Relief Fund":
						case "Jawaharlal Nehru Memorial Fund":
						case "Indira Gandhi Memorial Trust":
						case "Rajiv Gandhi Foundation":
						case "Donations deductible 50% of without Qualifying amount":
							if (rowGB >= spr80GB_Sheet1.RowCount)
							{
								spr80GB_Sheet1.RowCount = checked(spr80GB_Sheet1.RowCount + 1);
							}
							spr80GB_Sheet1.Cells[rowGB, 0].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["DonationFor"])), "", RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["DonationFor"])));
							spr80GB_Sheet1.Cells[rowGB, 1].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["Address1"])), "", RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["Address1"])));
							spr80GB_Sheet1.Cells[rowGB, 2].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["City"])), "", RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["City"])));
							spr80GB_Sheet1.Cells[rowGB, 3].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["State"])), "", RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["State"])));
							spr80GB_Sheet1.Cells[rowGB, 4].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["PinCode"])), "", RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["PinCode"])));
							spr80GB_Sheet1.Cells[rowGB, 5].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["PAN"])), "", RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["PAN"])));
							spr80GB_Sheet1.Cells[rowGB, 6].Value = Conversion.Val(dataTable.Rows[i]["CashDonation"].ToString());
							spr80GB_Sheet1.Cells[rowGB, 7].Value = Conversion.Val(dataTable.Rows[i]["DonationAmt"].ToString()) - Conversion.Val(dataTable.Rows[i]["CashDonation"].ToString());
							spr80GB_Sheet1.Cells[rowGB, 8].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GB_Sheet1.Cells[rowGB, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GB_Sheet1.Cells[rowGB, 7].Value));
							spr80GB_Sheet1.Cells[rowGB, 9].Value = Conversion.Val(dataTable.Rows[i]["DonationDeductibleAmt"].ToString());
							spr80GB_Sheet1.Cells[rowGB, 10].Text = dataTable.Rows[i]["TransactionRefr"].ToString();
							spr80GB_Sheet1.Cells[rowGB, 11].Text = dataTable.Rows[i]["IFSCCode"].ToString();
							rowGB = checked(rowGB + 1);
							break;
						case "Donations deductible 100% of Qualifying amount":
							if (rowGC >= spr80GC_Sheet1.RowCount)
							{
								spr80GC_Sheet1.RowCount = checked(spr80GC_Sheet1.RowCount + 1);
							}
							spr80GC_Sheet1.Cells[rowGC, 0].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["DonationFor"])), "", RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["DonationFor"])));
							spr80GC_Sheet1.Cells[rowGC, 1].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["Address1"])), "", RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["Address1"])));
							spr80GC_Sheet1.Cells[rowGC, 2].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["City"])), "", RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["City"])));
							spr80GC_Sheet1.Cells[rowGC, 3].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["State"])), "", RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["State"])));
							spr80GC_Sheet1.Cells[rowGC, 4].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["PinCode"])), "", RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["PinCode"])));
							spr80GC_Sheet1.Cells[rowGC, 5].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["PAN"])), "", RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["PAN"])));
							spr80GC_Sheet1.Cells[rowGC, 6].Value = Conversion.Val(dataTable.Rows[i]["CashDonation"].ToString());
							spr80GC_Sheet1.Cells[rowGC, 7].Value = Conversion.Val(dataTable.Rows[i]["DonationAmt"].ToString()) - Conversion.Val(dataTable.Rows[i]["CashDonation"].ToString());
							spr80GC_Sheet1.Cells[rowGC, 8].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[rowGC, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[rowGC, 7].Value));
							spr80GC_Sheet1.Cells[rowGC, 9].Value = Conversion.Val(dataTable.Rows[i]["DonationDeductibleAmt"].ToString());
							spr80GC_Sheet1.Cells[rowGC, 10].Text = dataTable.Rows[i]["TransactionRefr"].ToString();
							spr80GC_Sheet1.Cells[rowGC, 11].Text = dataTable.Rows[i]["IFSCCode"].ToString();
							rowGC = checked(rowGC + 1);
							break;
						case "Donations deductible 50% of Qualifying amount":
							if (rowGD >= spr80GD_Sheet1.RowCount)
							{
								spr80GD_Sheet1.RowCount = checked(spr80GD_Sheet1.RowCount + 1);
							}
							spr80GD_Sheet1.Cells[rowGD, 0].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["DonationFor"])), "", RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["DonationFor"])));
							spr80GD_Sheet1.Cells[rowGD, 1].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["Address1"])), "", RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["Address1"])));
							spr80GD_Sheet1.Cells[rowGD, 2].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["City"])), "", RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["City"])));
							spr80GD_Sheet1.Cells[rowGD, 3].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["State"])), "", RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["State"])));
							spr80GD_Sheet1.Cells[rowGD, 4].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["PinCode"])), "", RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["PinCode"])));
							spr80GD_Sheet1.Cells[rowGD, 5].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["PAN"])), "", RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["PAN"])));
							spr80GD_Sheet1.Cells[rowGD, 6].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["ArnNbr"])), "", RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["ArnNbr"])));
							spr80GD_Sheet1.Cells[rowGD, 7].Value = Conversion.Val(dataTable.Rows[i]["CashDonation"].ToString());
							spr80GD_Sheet1.Cells[rowGD, 8].Value = Conversion.Val(dataTable.Rows[i]["DonationAmt"].ToString()) - Conversion.Val(dataTable.Rows[i]["CashDonation"].ToString());
							spr80GD_Sheet1.Cells[rowGD, 9].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[rowGD, 7].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[rowGD, 8].Value));
							spr80GD_Sheet1.Cells[rowGD, 10].Value = Conversion.Val(dataTable.Rows[i]["DonationDeductibleAmt"].ToString());
							spr80GD_Sheet1.Cells[rowGD, 11].Text = dataTable.Rows[i]["TransactionRefr"].ToString();
							spr80GD_Sheet1.Cells[rowGD, 12].Text = dataTable.Rows[i]["IFSCCode"].ToString();
							rowGD = checked(rowGD + 1);
							break;
					}
				}
			}
			spr80GB_Change(null, null);
			spr80GA_Change(null, null);
			spr80GC_Change(null, null);
			spr80GD_Change(null, null);
			string commandText2 = "select * from Donation80GGA where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + Convert.ToString(TPITRMod1.strAY).Replace("'", "''") + "'";
			dataTable = new DataTable();
			TPITRMod1.strsql = commandText2;
			dataTable = Connect.GetTable(TPITRMod1.strsql);
			int lastRow80GGA = checked(dataTable.Rows.Count - 1);
			for (int i = 0; i <= lastRow80GGA; i = checked(i + 1))
			{
				if (i >= checked(spr80GGA_Sheet1.RowCount - 1))
				{
					spr80GGA_Sheet1.RowCount = checked(spr80GGA_Sheet1.RowCount + 1);
				}
				spr80GGA_Sheet1.Cells[i, 0].Text = dataTable.Rows[i]["strDonation"].ToString();
				spr80GGA_Sheet1.Cells[i, 1].Text = dataTable.Rows[i]["DonationFor"].ToString();
				spr80GGA_Sheet1.Cells[i, 2].Text = dataTable.Rows[i]["Address1"].ToString();
				spr80GGA_Sheet1.Cells[i, 3].Text = dataTable.Rows[i]["City"].ToString();
				spr80GGA_Sheet1.Cells[i, 4].Text = dataTable.Rows[i]["State"].ToString();
				spr80GGA_Sheet1.Cells[i, 5].Text = dataTable.Rows[i]["PinCode"].ToString();
				spr80GGA_Sheet1.Cells[i, 6].Text = dataTable.Rows[i]["PAN"].ToString();
				spr80GGA_Sheet1.Cells[i, 7].Text = dataTable.Rows[i]["CashDonation"].ToString();
				spr80GGA_Sheet1.Cells[i, 8].Text = dataTable.Rows[i]["DonationAmt"].ToString();
				spr80GGA_Sheet1.Cells[i, 9].Text = dataTable.Rows[i]["DonationTotal"].ToString();
				spr80GGA_Sheet1.Cells[i, 10].Text = dataTable.Rows[i]["DonationEligible"].ToString();
			}
			spr80GGA_Change(null, null);
			string commandText3 = "select * from Donation80GGA where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + Convert.ToString(TPITRMod1.strAY).Replace("'", "''") + "'";
			dataTable = new DataTable();
			TPITRMod1.strsql = commandText3;
			dataTable = Connect.GetTable(TPITRMod1.strsql);
			int lastRow80RA = checked(dataTable.Rows.Count - 1);
			for (int i = 0; i <= lastRow80RA; i = checked(i + 1))
			{
				if (i >= checked(spr80RA_Sheet1.RowCount - 1))
				{
					spr80RA_Sheet1.RowCount = checked(spr80RA_Sheet1.RowCount + 1);
				}
				spr80RA_Sheet1.Cells[i, 0].Text = dataTable.Rows[i]["DonationFor"].ToString();
				spr80RA_Sheet1.Cells[i, 1].Text = dataTable.Rows[i]["Address1"].ToString();
				spr80RA_Sheet1.Cells[i, 2].Text = dataTable.Rows[i]["City"].ToString();
				spr80RA_Sheet1.Cells[i, 3].Text = dataTable.Rows[i]["State"].ToString();
				spr80RA_Sheet1.Cells[i, 4].Text = dataTable.Rows[i]["PinCode"].ToString();
				spr80RA_Sheet1.Cells[i, 5].Text = dataTable.Rows[i]["PAN"].ToString();
				spr80RA_Sheet1.Cells[i, 6].Text = dataTable.Rows[i]["CashDonation"].ToString();
				spr80RA_Sheet1.Cells[i, 7].Text = dataTable.Rows[i]["DonationAmt"].ToString();
				spr80RA_Sheet1.Cells[i, 8].Text = dataTable.Rows[i]["DonationTotal"].ToString();
				spr80RA_Sheet1.Cells[i, 9].Text = dataTable.Rows[i]["DonationEligible"].ToString();
			}
			dataTable.Dispose();
			spr80RA_Change(null, null);
		}
	}
}
