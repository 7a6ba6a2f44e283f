using System;
using System.Data;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR4U_25 : System.Windows.Forms.Form
	{
		private void FillDonations()
		{
			
		short r4 = 0;
		short r5 = 0;
		short r6 = 0;
		short r7 = 0;
			TPITRMod1.strsql = "select * from Donation where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + (TPITRMod1.strAY ?? "").Replace("'", "''") + "'";
			
			string strDonationType = "";
		DataTable RxD2 = Connect.GetTable(TPITRMod1.strsql);
		short i = 0;
		for (i=0; i <= RxD2.Rows.Count - 1; ++i)
		{
			strDonationType = RxD2.Rows[i]["strDonation"] == DBNull.Value ? "" : RxD2.Rows[i]["strDonation"].ToString();
			switch(strDonationType)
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
					if (r4 >= spr80GA_Sheet1.RowCount)
					{
						spr80GA_Sheet1.RowCount = spr80GA_Sheet1.RowCount + 1;
					}
					spr80GA_Sheet1.Cells[r4, 0].Text = RxD2.Rows[i]["DonationFor"].ToString();
					spr80GA_Sheet1.Cells[r4, 1].Text = RxD2.Rows[i]["Address1"].ToString();
					spr80GA_Sheet1.Cells[r4, 2].Text = RxD2.Rows[i]["City"].ToString();
					spr80GA_Sheet1.Cells[r4, 3].Text = RxD2.Rows[i]["State"].ToString();
					spr80GA_Sheet1.Cells[r4, 4].Text = RxD2.Rows[i]["PinCode"].ToString();
					spr80GA_Sheet1.Cells[r4, 5].Text = RxD2.Rows[i]["PAN"].ToString();
					spr80GA_Sheet1.Cells[r4, 6].Text = RxD2.Rows[i]["ArnNbr"].ToString();
					spr80GA_Sheet1.Cells[r4, 7].Value = Conversion.Val(RxD2.Rows[i]["CashDonation"].ToString());
					spr80GA_Sheet1.Cells[r4, 8].Value = Conversion.Val(RxD2.Rows[i]["DonationAmt"].ToString()) - Conversion.Val(RxD2.Rows[i]["CashDonation"].ToString());
					spr80GA_Sheet1.Cells[r4, 9].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GA_Sheet1.Cells[r4, 7].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GA_Sheet1.Cells[r4, 8].Value));
					spr80GA_Sheet1.Cells[r4, 10].Value = Conversion.Val(RxD2.Rows[i]["DonationDeductibleAmt"].ToString());
					r4 = System.Convert.ToInt16(r4 + 1);
					break;
				case "Prime Minister's Drought Relief Fund":
				case "Jawaharlal Nehru Memorial Fund":
				case "Indira Gandhi Memorial Trust":
				case "Rajiv Gandhi Foundation":
				case "Donations deductible 50% of without Qualifying amount":
					if (r5 >= spr80GB_Sheet1.RowCount)
					{
						spr80GB_Sheet1.RowCount = spr80GB_Sheet1.RowCount + 1;
					}
					spr80GB_Sheet1.Cells[r5, 0].Text = RxD2.Rows[i]["DonationFor"] == DBNull.Value ? "" : RxD2.Rows[i]["DonationFor"].ToString();
					spr80GB_Sheet1.Cells[r5, 1].Text = RxD2.Rows[i]["Address1"] == DBNull.Value ? "" : RxD2.Rows[i]["Address1"].ToString();
					spr80GB_Sheet1.Cells[r5, 2].Text = RxD2.Rows[i]["City"] == DBNull.Value ? "" : RxD2.Rows[i]["City"].ToString();
					spr80GB_Sheet1.Cells[r5, 3].Text = RxD2.Rows[i]["State"] == DBNull.Value ? "" : RxD2.Rows[i]["State"].ToString();
					spr80GB_Sheet1.Cells[r5, 4].Text = RxD2.Rows[i]["PinCode"] == DBNull.Value ? "" : RxD2.Rows[i]["PinCode"].ToString();
					spr80GB_Sheet1.Cells[r5, 5].Text = RxD2.Rows[i]["PAN"] == DBNull.Value ? "" : RxD2.Rows[i]["PAN"].ToString();
					spr80GB_Sheet1.Cells[r5, 6].Text = RxD2.Rows[i]["ArnNbr"] == DBNull.Value ? "" : RxD2.Rows[i]["ArnNbr"].ToString();
					spr80GB_Sheet1.Cells[r5, 7].Value = Conversion.Val(RxD2.Rows[i]["CashDonation"].ToString());
					spr80GB_Sheet1.Cells[r5, 8].Value = Conversion.Val(RxD2.Rows[i]["DonationAmt"].ToString()) - Conversion.Val(RxD2.Rows[i]["CashDonation"].ToString());
					spr80GB_Sheet1.Cells[r5, 9].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GB_Sheet1.Cells[r5, 7].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GB_Sheet1.Cells[r5, 8].Value));
					spr80GB_Sheet1.Cells[r5, 10].Value = Conversion.Val(RxD2.Rows[i]["DonationDeductibleAmt"].ToString());
					r5 = System.Convert.ToInt16(r5 + 1);
					break;
				case "Donations deductible 100% of Qualifying amount":
					if (r6 >= spr80GC_Sheet1.RowCount)
					{
						spr80GC_Sheet1.RowCount = spr80GC_Sheet1.RowCount + 1;
					}
					spr80GC_Sheet1.Cells[r6, 0].Text = RxD2.Rows[i]["DonationFor"] == DBNull.Value ? "" : RxD2.Rows[i]["DonationFor"].ToString();
					spr80GC_Sheet1.Cells[r6, 1].Text = RxD2.Rows[i]["Address1"] == DBNull.Value ? "" : RxD2.Rows[i]["Address1"].ToString();
					spr80GC_Sheet1.Cells[r6, 2].Text = RxD2.Rows[i]["City"] == DBNull.Value ? "" : RxD2.Rows[i]["City"].ToString();
					spr80GC_Sheet1.Cells[r6, 3].Text = RxD2.Rows[i]["State"] == DBNull.Value ? "" : RxD2.Rows[i]["State"].ToString();
					spr80GC_Sheet1.Cells[r6, 4].Text = RxD2.Rows[i]["PinCode"] == DBNull.Value ? "" : RxD2.Rows[i]["PinCode"].ToString();
					spr80GC_Sheet1.Cells[r6, 5].Text = RxD2.Rows[i]["PAN"] == DBNull.Value ? "" : RxD2.Rows[i]["PAN"].ToString();
					spr80GC_Sheet1.Cells[r6, 6].Text = RxD2.Rows[i]["ArnNbr"] == DBNull.Value ? "" : RxD2.Rows[i]["ArnNbr"].ToString();
					spr80GC_Sheet1.Cells[r6, 7].Value = Conversion.Val(RxD2.Rows[i]["CashDonation"].ToString());
					spr80GC_Sheet1.Cells[r6, 8].Value = Conversion.Val(RxD2.Rows[i]["DonationAmt"].ToString()) - Conversion.Val(RxD2.Rows[i]["CashDonation"].ToString());
					spr80GC_Sheet1.Cells[r6, 9].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[r6, 7].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[r6, 8].Value));
					spr80GC_Sheet1.Cells[r6, 10].Value = Conversion.Val(RxD2.Rows[i]["DonationDeductibleAmt"].ToString());
					r6 = System.Convert.ToInt16(r6 + 1);
					break;
				case "Donations deductible 50% of Qualifying amount":
					if (r7 >= spr80GD_Sheet1.RowCount)
					{
						spr80GD_Sheet1.RowCount = spr80GD_Sheet1.RowCount + 1;
					}
					spr80GD_Sheet1.Cells[r7, 0].Text = RxD2.Rows[i]["DonationFor"].ToString();
					spr80GD_Sheet1.Cells[r7, 1].Text = RxD2.Rows[i]["Address1"].ToString();
					spr80GD_Sheet1.Cells[r7, 2].Text = RxD2.Rows[i]["City"].ToString();
					spr80GD_Sheet1.Cells[r7, 3].Text = RxD2.Rows[i]["State"].ToString();
					spr80GD_Sheet1.Cells[r7, 4].Text = RxD2.Rows[i]["PinCode"].ToString();
					spr80GD_Sheet1.Cells[r7, 5].Text = RxD2.Rows[i]["PAN"].ToString();
					spr80GD_Sheet1.Cells[r7, 6].Text = RxD2.Rows[i]["ArnNbr"].ToString();
					spr80GD_Sheet1.Cells[r7, 7].Value = Conversion.Val(RxD2.Rows[i]["CashDonation"].ToString());
					spr80GD_Sheet1.Cells[r7, 8].Value = Conversion.Val(RxD2.Rows[i]["DonationAmt"].ToString()) - Conversion.Val(RxD2.Rows[i]["CashDonation"].ToString());
					spr80GD_Sheet1.Cells[r7, 9].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[r7, 7].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[r7, 8].Value));
					spr80GD_Sheet1.Cells[r7, 10].Value = Conversion.Val(RxD2.Rows[i]["DonationDeductibleAmt"].ToString());
					r7 = System.Convert.ToInt16(r7 + 1);
					break;
			}
		}
		
			spr80GB_Change(null, null);
			spr80GA_Change(null, null);
			spr80GC_Change(null, null);
			spr80GD_Change(null, null);
		}
		public void FillDeduction80GGC_80DD_80U()
		{
			DataTable RxD = new DataTable();
			
			TPITRMod1.strsql = "select * from Contribution80GGC where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + (TPITRMod1.strAY ?? "").Replace("'", "''") + "'";
			RxD = new DataTable();
			RxD = Connect.GetTable(TPITRMod1.strsql);
			for (i = 0; i <= RxD.Rows.Count - 1; ++i)
			{
				
				if (i >= spr80GGC_Sheet1.RowCount - 1)
					spr80GGC_Sheet1.RowCount = spr80GGC_Sheet1.RowCount + 1;
				
				spr80GGC_Sheet1.Cells[i, 0].Text = RxD.Rows[i]["ContributionDate"].ToString();
				
				spr80GGC_Sheet1.Cells[i, 1].Text = RxD.Rows[i]["CashContribution"].ToString();
				spr80GGC_Sheet1.Cells[i, 2].Text = RxD.Rows[i]["OthContribution"].ToString();
				spr80GGC_Sheet1.Cells[i, 3].Text = RxD.Rows[i]["Totalcontribution"].ToString();
				spr80GGC_Sheet1.Cells[i, 4].Text = RxD.Rows[i]["Eligiblecontribution"].ToString();
				spr80GGC_Sheet1.Cells[i, 5].Text = RxD.Rows[i]["TransactionRefr"].ToString();
				spr80GGC_Sheet1.Cells[i, 6].Text = RxD.Rows[i]["IFSCCode"].ToString();
			}
			
			spr80GGC_Change(null, null);
			TPITRMod1.strsql = "select * from Details80DD where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + (TPITRMod1.strAY ?? "").Replace("'", "''") + "'";
			RxD = new DataTable();
			RxD = Connect.GetTable(TPITRMod1.strsql);
			for (i = 0; i <= RxD.Rows.Count - 1; ++i)
			{
				
				if (i >= spr80DD_Sheet1.RowCount - 1)
					spr80DD_Sheet1.RowCount = spr80DD_Sheet1.RowCount + 1;
				
				spr80DD_Sheet1.Cells[i, 0].Text = RxD.Rows[i]["DisableNature"].ToString();
				
				spr80DD_Sheet1.Cells[i, 1].Text = RxD.Rows[i]["DeductionAmount"].ToString();
				spr80DD_Sheet1.Cells[i, 2].Text = RxD.Rows[i]["DependType"].ToString();
				spr80DD_Sheet1.Cells[i, 3].Text = RxD.Rows[i]["DependPAN"].ToString();
				spr80DD_Sheet1.Cells[i, 4].Text = TPITRMod1.TrimSpaces(RxD.Rows[i]["DependAadhaar"].ToString());
				spr80DD_Sheet1.Cells[i, 5].Text = RxD.Rows[i]["TypeOfDisability"].ToString();
				spr80DD_Sheet1.Cells[i, 6].Text = TPITRMod1.TrimSpaces(RxD.Rows[i]["frmAckNo"].ToString());
				spr80DD_Sheet1.Cells[i, 7].Text = RxD.Rows[i]["UDIDNo"].ToString();
			}
			
			TPITRMod1.strsql = "select * from Details80U where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + (TPITRMod1.strAY ?? "").Replace("'", "''") + "'";
			RxD = new DataTable();
			RxD = Connect.GetTable(TPITRMod1.strsql);
			for (i = 0; i <= RxD.Rows.Count - 1; ++i)
			{
				
				if (i >= spr80U_Sheet1.RowCount - 1)
					spr80U_Sheet1.RowCount = spr80U_Sheet1.RowCount + 1;
				
				spr80U_Sheet1.Cells[i, 0].Text = RxD.Rows[i]["DisableNature"].ToString();
				
				spr80U_Sheet1.Cells[i, 1].Text = RxD.Rows[i]["TypeOfDisability"].ToString();
				spr80U_Sheet1.Cells[i, 2].Text = RxD.Rows[i]["DeductionAmount"].ToString();
				spr80U_Sheet1.Cells[i, 3].Text = RxD.Rows[i]["frmAckNo"].ToString();
				spr80U_Sheet1.Cells[i, 4].Text = RxD.Rows[i]["UDIDNo"].ToString();
			}
		}
	}
}
