using System;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR5_24 : System.Windows.Forms.Form
	{
		private void FillOtherSchedule()
		{
			int i;

			// ================= FSI =================
			DataTable dt = new DataTable();
			TPITRMod1.strsql = "select * from ScheduleFSI where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
			dt = Connect.GetTable(TPITRMod1.strsql);

			int lastRow = dt.Rows.Count - 1;
			for (i = 0; i <= lastRow; i++)
			{
				if (sprITR2SchdFSI_Sheet1.RowCount < dt.Rows.Count)
				{
					sprITR2SchdFSI_Sheet1.RowCount = sprITR2SchdFSI_Sheet1.RowCount + 1;
				}

				sprITR2SchdFSI_Sheet1.Cells[i, 0].Text = dt.Rows[i]["CountryName"].ToString();
				sprITR2SchdFSI_Sheet1.Cells[i, 1].Text = dt.Rows[i]["CountryCode"].ToString();
				sprITR2SchdFSI_Sheet1.Cells[i, 2].Text = dt.Rows[i]["TIN"].ToString();
				sprITR2SchdFSI_Sheet1.Cells[i, 3].Text = dt.Rows[i]["IncomeHead"].ToString();
				sprITR2SchdFSI_Sheet1.Cells[i, 4].Text = dt.Rows[i]["IncomeOutsideIndia"].ToString();
				sprITR2SchdFSI_Sheet1.Cells[i, 5].Text = dt.Rows[i]["TaxPaid"].ToString();
				sprITR2SchdFSI_Sheet1.Cells[i, 6].Text = dt.Rows[i]["TaxPayable"].ToString();
				sprITR2SchdFSI_Sheet1.Cells[i, 7].Text = dt.Rows[i]["TaxRelief"].ToString();
				sprITR2SchdFSI_Sheet1.Cells[i, 8].Text = dt.Rows[i]["RelevantArticle"].ToString();
			}

			// ================= TR =================
			TPITRMod1.strsql = "select * from ScheduleTR where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
			dt = Connect.GetTable(TPITRMod1.strsql);

			lastRow = dt.Rows.Count - 1;
			for (i = 0; i <= lastRow; i++)
			{
				if (sprITR2SchdTR_Sheet1.RowCount <= i)
				{
					sprITR2SchdTR_Sheet1.RowCount = sprITR2SchdTR_Sheet1.RowCount + 1;
				}

				sprITR2SchdTR_Sheet1.Cells[i, 0].Text = dt.Rows[i]["CountryName"].ToString();
				sprITR2SchdTR_Sheet1.Cells[i, 1].Text = dt.Rows[i]["CountryCode"].ToString();
				sprITR2SchdTR_Sheet1.Cells[i, 2].Text = dt.Rows[i]["TIN"].ToString();
				sprITR2SchdTR_Sheet1.Cells[i, 3].Text = dt.Rows[i]["TotalTaxPaid"].ToString();
				sprITR2SchdTR_Sheet1.Cells[i, 4].Text = Conversions.ToString(
					Conversion.Val(dt.Rows[i]["TaxReliefClaimed90"].ToString()) +
					Conversion.Val(dt.Rows[i]["TaxReliefClaimed91"].ToString()));
				sprITR2SchdTR_Sheet1.Cells[i, 5].Text = dt.Rows[i]["TaxRelevantArticle"].ToString();
			}

			sprITR2SchdTR_Change(null, null);

			// ================= FAA =================
			TPITRMod1.strsql = "select * from ScheduleFAA where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
			dt = new DataTable();
			dt = Connect.GetTable(TPITRMod1.strsql);

			lastRow = dt.Rows.Count - 1;
			for (i = 0; i <= lastRow; i++)
			{
				string strACountryName;

				if (sprSchITR2FAA_Sheet1.RowCount <= i)
				{
					sprSchITR2FAA_Sheet1.RowCount = sprSchITR2FAA_Sheet1.RowCount + 1;
				}

				strACountryName = "";
				if (Operators.CompareString(dt.Rows[i]["CountryName"].ToString(), "", false) != 0)
				{
					strACountryName = Strings.Split(dt.Rows[i]["CountryName"].ToString(), "-")[0];
				}

				sprSchITR2FAA_Sheet1.Cells[i, 0].Text = strACountryName;
				sprSchITR2FAA_Sheet1.Cells[i, 1].Text = dt.Rows[i]["CountryCode"].ToString();
				sprSchITR2FAA_Sheet1.Cells[i, 2].Text = dt.Rows[i]["NameOfBank"].ToString();
				sprSchITR2FAA_Sheet1.Cells[i, 3].Text = dt.Rows[i]["AddressOfBank"].ToString();
				sprSchITR2FAA_Sheet1.Cells[i, 4].Value = dt.Rows[i]["ZipCode"].ToString();
				sprSchITR2FAA_Sheet1.Cells[i, 5].Text = dt.Rows[i]["AccountNo"].ToString();
				sprSchITR2FAA_Sheet1.Cells[i, 6].Text = dt.Rows[i]["OwnerStatus"].ToString();
				sprSchITR2FAA_Sheet1.Cells[i, 7].Text = dt.Rows[i]["AccountDate"].ToString();
				sprSchITR2FAA_Sheet1.Cells[i, 8].Value = dt.Rows[i]["PeakBalance"].ToString();
				sprSchITR2FAA_Sheet1.Cells[i, 9].Value = dt.Rows[i]["InterestAccrued"].ToString();
				sprSchITR2FAA_Sheet1.Cells[i, 10].Value = dt.Rows[i]["SwiftCode"].ToString();
			}

			// ================= FAB =================
			TPITRMod1.strsql = "select * from ScheduleFAB where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
			dt = new DataTable();
			dt = Connect.GetTable(TPITRMod1.strsql);

			lastRow = dt.Rows.Count - 1;
			for (i = 0; i <= lastRow; i++)
			{
				string strBCountryName;

				if (sprITR2SchFAB_Sheet1.RowCount <= i)
				{
					sprITR2SchFAB_Sheet1.RowCount = sprITR2SchFAB_Sheet1.RowCount + 1;
				}

				strBCountryName = "";
				if (Operators.CompareString(dt.Rows[i]["CountryName"].ToString(), "", false) != 0)
				{
					strBCountryName = Strings.Split(dt.Rows[i]["CountryName"].ToString(), "-")[0];
				}

				sprITR2SchFAB_Sheet1.Cells[i, 0].Text = strBCountryName;
				sprITR2SchFAB_Sheet1.Cells[i, 1].Text = dt.Rows[i]["CountryCode"].ToString();
				sprITR2SchFAB_Sheet1.Cells[i, 2].Text = dt.Rows[i]["NatureOfEntity"].ToString();
				sprITR2SchFAB_Sheet1.Cells[i, 3].Text = dt.Rows[i]["NameOfEntity"].ToString();
				sprITR2SchFAB_Sheet1.Cells[i, 4].Text = dt.Rows[i]["AddressOfEntity"].ToString();
				sprITR2SchFAB_Sheet1.Cells[i, 5].Text = dt.Rows[i]["NatureInterest"].ToString();
				sprITR2SchFAB_Sheet1.Cells[i, 6].Text = dt.Rows[i]["DateSince"].ToString();
				sprITR2SchFAB_Sheet1.Cells[i, 7].Value = dt.Rows[i]["TotalInvestment"].ToString();
				sprITR2SchFAB_Sheet1.Cells[i, 8].Value = dt.Rows[i]["IncomeAccrued"].ToString();
				sprITR2SchFAB_Sheet1.Cells[i, 9].Value = dt.Rows[i]["NatureOfIncome"].ToString();
				sprITR2SchFAB_Sheet1.Cells[i, 10].Value = dt.Rows[i]["InterestAmount"].ToString();
				sprITR2SchFAB_Sheet1.Cells[i, 11].Text = dt.Rows[i]["Schedule"].ToString();
				sprITR2SchFAB_Sheet1.Cells[i, 12].Value = dt.Rows[i]["ItemNumber"].ToString();
				sprITR2SchFAB_Sheet1.Cells[i, 13].Value = dt.Rows[i]["ZipCode"].ToString();
			}

			// ================= FAC =================
			TPITRMod1.strsql = "select * from ScheduleFAC where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
			dt = new DataTable();
			dt = Connect.GetTable(TPITRMod1.strsql);

			lastRow = dt.Rows.Count - 1;
			for (i = 0; i <= lastRow; i++)
			{
				string strCCountryName;

				if (sprITR2SchFAC_Sheet1.RowCount <= i)
				{
					sprITR2SchFAC_Sheet1.RowCount = sprITR2SchFAC_Sheet1.RowCount + 1;
				}

				strCCountryName = "";
				if (Operators.CompareString(dt.Rows[i]["CountryName"].ToString(), "", false) != 0)
				{
					strCCountryName = Strings.Split(dt.Rows[i]["CountryName"].ToString(), "-")[0];
				}

				sprITR2SchFAC_Sheet1.Cells[i, 0].Text = strCCountryName;
				sprITR2SchFAC_Sheet1.Cells[i, 1].Text = dt.Rows[i]["CountryCode"].ToString();
				sprITR2SchFAC_Sheet1.Cells[i, 2].Text = dt.Rows[i]["ProAddress"].ToString();
				sprITR2SchFAC_Sheet1.Cells[i, 3].Text = Strings.UCase(dt.Rows[i]["Ownership"].ToString());
				sprITR2SchFAC_Sheet1.Cells[i, 4].Text = dt.Rows[i]["DateAquisition"].ToString();
				sprITR2SchFAC_Sheet1.Cells[i, 5].Text = dt.Rows[i]["TotalInvestment"].ToString();
				sprITR2SchFAC_Sheet1.Cells[i, 6].Text = dt.Rows[i]["IncomeDerivedFrom"].ToString();
				sprITR2SchFAC_Sheet1.Cells[i, 7].Text = dt.Rows[i]["NatureOfIncome"].ToString();
				sprITR2SchFAC_Sheet1.Cells[i, 8].Text = dt.Rows[i]["InterestAmount"].ToString();
				sprITR2SchFAC_Sheet1.Cells[i, 9].Text = dt.Rows[i]["Schedule"].ToString();
				sprITR2SchFAC_Sheet1.Cells[i, 10].Text = dt.Rows[i]["ItemNumber"].ToString();
				sprITR2SchFAC_Sheet1.Cells[i, 11].Text = dt.Rows[i]["ZipCode"].ToString();
			}

			// ================= FAD =================
			TPITRMod1.strsql = "select * from ScheduleFAD where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
			dt = new DataTable();
			dt = Connect.GetTable(TPITRMod1.strsql);

			lastRow = dt.Rows.Count - 1;
			for (i = 0; i <= lastRow; i++)
			{
				string strDCountryName;

				if (sprITR2SchFAD_Sheet1.RowCount <= i)
				{
					sprITR2SchFAD_Sheet1.RowCount = sprITR2SchFAD_Sheet1.RowCount + 1;
				}

				strDCountryName = "";
				if (Operators.CompareString(dt.Rows[i]["CountryName"].ToString(), "", false) != 0)
				{
					strDCountryName = Strings.Split(dt.Rows[i]["CountryName"].ToString(), "-")[0];
				}

				sprITR2SchFAD_Sheet1.Cells[i, 0].Text = strDCountryName;
				sprITR2SchFAD_Sheet1.Cells[i, 1].Text = dt.Rows[i]["CountryCode"].ToString();
				sprITR2SchFAD_Sheet1.Cells[i, 2].Text = dt.Rows[i]["NatureOfAsset"].ToString();
				sprITR2SchFAD_Sheet1.Cells[i, 3].Text = dt.Rows[i]["Ownership"].ToString();
				sprITR2SchFAD_Sheet1.Cells[i, 4].Text = dt.Rows[i]["DateAquisition"].ToString();
				sprITR2SchFAD_Sheet1.Cells[i, 5].Text = dt.Rows[i]["TotalInvestment"].ToString();
				sprITR2SchFAD_Sheet1.Cells[i, 6].Text = dt.Rows[i]["IncomeDerivedFrom"].ToString();
				sprITR2SchFAD_Sheet1.Cells[i, 7].Text = dt.Rows[i]["NatureOfIncome"].ToString();
				sprITR2SchFAD_Sheet1.Cells[i, 8].Text = dt.Rows[i]["InterestAmount"].ToString();
				sprITR2SchFAD_Sheet1.Cells[i, 9].Text = dt.Rows[i]["Schedule"].ToString();
				sprITR2SchFAD_Sheet1.Cells[i, 10].Text = dt.Rows[i]["ItemNumber"].ToString();
				sprITR2SchFAD_Sheet1.Cells[i, 11].Text = dt.Rows[i]["ZipCode"].ToString();
			}

			// ================= FAE =================
			TPITRMod1.strsql = "select * from ScheduleFAE where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
			dt = new DataTable();
			dt = Connect.GetTable(TPITRMod1.strsql);

			lastRow = dt.Rows.Count - 1;
			for (i = 0; i <= lastRow; i++)
			{
				if (sprITR2SchFAE_Sheet1.RowCount <= i)
				{
					sprITR2SchFAE_Sheet1.RowCount = sprITR2SchFAE_Sheet1.RowCount + 1;
				}

				sprITR2SchFAE_Sheet1.Cells[i, 0].Text = dt.Rows[i]["IntitutionName"].ToString();
				sprITR2SchFAE_Sheet1.Cells[i, 1].Text = dt.Rows[i]["IntitutionAdd"].ToString();
				sprITR2SchFAE_Sheet1.Cells[i, 2].Text = dt.Rows[i]["AccountHolderName"].ToString();
				sprITR2SchFAE_Sheet1.Cells[i, 3].Text = dt.Rows[i]["AccountNo"].ToString();
				sprITR2SchFAE_Sheet1.Cells[i, 4].Text = dt.Rows[i]["PeakBanlance"].ToString();
				sprITR2SchFAE_Sheet1.Cells[i, 5].Text = dt.Rows[i]["IncomeAccrued"].ToString();
				sprITR2SchFAE_Sheet1.Cells[i, 6].Text = dt.Rows[i]["IncomeAccruedAmt"].ToString();
				sprITR2SchFAE_Sheet1.Cells[i, 7].Text = dt.Rows[i]["InterestAmount"].ToString();
				sprITR2SchFAE_Sheet1.Cells[i, 8].Text = dt.Rows[i]["Schedule"].ToString();
				sprITR2SchFAE_Sheet1.Cells[i, 9].Text = dt.Rows[i]["ItemNumber"].ToString();
				sprITR2SchFAE_Sheet1.Cells[i, 10].Text = dt.Rows[i]["CountryName"].ToString();
				sprITR2SchFAE_Sheet1.Cells[i, 11].Text = dt.Rows[i]["CountryCode"].ToString();
				sprITR2SchFAE_Sheet1.Cells[i, 12].Text = dt.Rows[i]["ZipCode"].ToString();
			}

			// ================= FAT2 =================
			TPITRMod1.strsql = "select * from ScheduleFADtlsForeignCustodialAcc where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
			dt.Clear();
			dt = new DataTable();
			dt = Connect.GetTable(TPITRMod1.strsql);

			lastRow = dt.Rows.Count - 1;
			for (i = 0; i <= lastRow; i++)
			{
				if (sprSchITR2FA2_Sheet1.RowCount <= i)
				{
					sprSchITR2FA2_Sheet1.RowCount = sprSchITR2FA2_Sheet1.RowCount + 1;
				}

				sprSchITR2FA2_Sheet1.Cells[i, 0].Text = dt.Rows[i]["CountryName"].ToString();
				sprSchITR2FA2_Sheet1.Cells[i, 1].Text = dt.Rows[i]["CountryCode"].ToString();
				sprSchITR2FA2_Sheet1.Cells[i, 2].Text = dt.Rows[i]["FinancialInstName"].ToString();
				sprSchITR2FA2_Sheet1.Cells[i, 3].Text = dt.Rows[i]["FinancialInstAddress"].ToString();
				sprSchITR2FA2_Sheet1.Cells[i, 4].Text = dt.Rows[i]["ZipCode"].ToString();
				sprSchITR2FA2_Sheet1.Cells[i, 5].Text = dt.Rows[i]["AccountNumber"].ToString();
				sprSchITR2FA2_Sheet1.Cells[i, 6].Text = dt.Rows[i]["FinStatus"].ToString();
				sprSchITR2FA2_Sheet1.Cells[i, 7].Text = dt.Rows[i]["AccOpenDate"].ToString();
				sprSchITR2FA2_Sheet1.Cells[i, 8].Text = dt.Rows[i]["PeakBalanceDuringPeriod"].ToString();
				sprSchITR2FA2_Sheet1.Cells[i, 9].Text = dt.Rows[i]["ClosingBalance"].ToString();
				sprSchITR2FA2_Sheet1.Cells[i, 10].Text = dt.Rows[i]["GrossAmtPaidCredited"].ToString();
				sprSchITR2FA2_Sheet1.Cells[i, 11].Text = dt.Rows[i]["NatureOfAmount"].ToString();
			}

			// ================= FAT3 =================
			TPITRMod1.strsql = "select * from ScheduleFADtlsForeignEquityDebtInterest where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
			dt.Clear();
			dt = new DataTable();
			dt = Connect.GetTable(TPITRMod1.strsql);

			lastRow = dt.Rows.Count - 1;
			for (i = 0; i <= lastRow; i++)
			{
				if (sprSchITR2FA3_Sheet1.RowCount <= i)
				{
					sprSchITR2FA3_Sheet1.RowCount = sprSchITR2FA3_Sheet1.RowCount + 1;
				}

				sprSchITR2FA3_Sheet1.Cells[i, 0].Text = dt.Rows[i]["CountryName"].ToString();
				sprSchITR2FA3_Sheet1.Cells[i, 1].Text = dt.Rows[i]["CountryCode"].ToString();
				sprSchITR2FA3_Sheet1.Cells[i, 2].Text = dt.Rows[i]["NameOfEntity"].ToString();
				sprSchITR2FA3_Sheet1.Cells[i, 3].Text = dt.Rows[i]["AddressOfEntity"].ToString();
				sprSchITR2FA3_Sheet1.Cells[i, 4].Text = dt.Rows[i]["ZipCode"].ToString();
				sprSchITR2FA3_Sheet1.Cells[i, 5].Text = dt.Rows[i]["NatureOfEntity"].ToString();
				sprSchITR2FA3_Sheet1.Cells[i, 6].Text = dt.Rows[i]["InterestAcquiringDate"].ToString();
				sprSchITR2FA3_Sheet1.Cells[i, 7].Text = dt.Rows[i]["InitialValOfInvstmnt"].ToString();
				sprSchITR2FA3_Sheet1.Cells[i, 8].Text = dt.Rows[i]["PeakBalanceDuringPeriod"].ToString();
				sprSchITR2FA3_Sheet1.Cells[i, 9].Text = dt.Rows[i]["ClosingBalance"].ToString();
				sprSchITR2FA3_Sheet1.Cells[i, 10].Text = dt.Rows[i]["TotGrossAmtPaidCredited"].ToString();
				sprSchITR2FA3_Sheet1.Cells[i, 11].Text = dt.Rows[i]["TotGrossProceeds"].ToString();
			}

			// ================= FAT4 =================
			TPITRMod1.strsql = "select * from ScheduleFADtlsForeignCashValueInsurance where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
			dt.Clear();
			dt = new DataTable();
			dt = Connect.GetTable(TPITRMod1.strsql);

			lastRow = dt.Rows.Count - 1;
			for (i = 0; i <= lastRow; i++)
			{
				if (sprSchITR2FA4_Sheet1.RowCount <= i)
				{
					sprSchITR2FA4_Sheet1.RowCount = sprSchITR2FA4_Sheet1.RowCount + 1;
				}

				sprSchITR2FA4_Sheet1.Cells[i, 0].Text = dt.Rows[i]["CountryName"].ToString();
				sprSchITR2FA4_Sheet1.Cells[i, 1].Text = dt.Rows[i]["CountryCode"].ToString();
				sprSchITR2FA4_Sheet1.Cells[i, 2].Text = dt.Rows[i]["FinancialInstName"].ToString();
				sprSchITR2FA4_Sheet1.Cells[i, 3].Text = dt.Rows[i]["FinancialInstAddress"].ToString();
				sprSchITR2FA4_Sheet1.Cells[i, 4].Text = dt.Rows[i]["ZipCode"].ToString();
				sprSchITR2FA4_Sheet1.Cells[i, 5].Text = dt.Rows[i]["ContractDate"].ToString();
				sprSchITR2FA4_Sheet1.Cells[i, 6].Text = dt.Rows[i]["CashValOrSurrenderVal"].ToString();
				sprSchITR2FA4_Sheet1.Cells[i, 7].Text = dt.Rows[i]["TotGrossAmtPaidCredited"].ToString();
			}

			// ================= FAF =================
			string strCountry;
			strCountry = "";
			TPITRMod1.strsql = "select * from ScheduleFAF where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
			dt = new DataTable();
			dt = Connect.GetTable(TPITRMod1.strsql);

			lastRow = dt.Rows.Count - 1;
			for (i = 0; i <= lastRow; i++)
			{
				if (sprITR2SchFAF_Sheet1.RowCount <= i)
				{
					sprITR2SchFAF_Sheet1.RowCount = sprITR2SchFAF_Sheet1.RowCount + 1;
				}

				if (Operators.CompareString(dt.Rows[i]["CountryName"].ToString(), "", false) != 0)
				{
					strCountry = Strings.Split(dt.Rows[i]["CountryName"].ToString(), "-")[0];
				}

				sprITR2SchFAF_Sheet1.Cells[i, 0].Text = strCountry;
				sprITR2SchFAF_Sheet1.Cells[i, 1].Text = dt.Rows[i]["CountryCode"].ToString();
				sprITR2SchFAF_Sheet1.Cells[i, 2].Text = dt.Rows[i]["TrustName"].ToString();
				sprITR2SchFAF_Sheet1.Cells[i, 3].Text = dt.Rows[i]["TrustAddress"].ToString();
				sprITR2SchFAF_Sheet1.Cells[i, 4].Text = dt.Rows[i]["TrusteeName"].ToString();
				sprITR2SchFAF_Sheet1.Cells[i, 5].Text = dt.Rows[i]["TrusteeAddress"].ToString();
				sprITR2SchFAF_Sheet1.Cells[i, 6].Text = dt.Rows[i]["SettlorName"].ToString();
				sprITR2SchFAF_Sheet1.Cells[i, 7].Text = dt.Rows[i]["SettlorAddress"].ToString();
				sprITR2SchFAF_Sheet1.Cells[i, 8].Text = dt.Rows[i]["BeneficiaryName"].ToString();
				sprITR2SchFAF_Sheet1.Cells[i, 9].Text = dt.Rows[i]["BeneficiaryAdd"].ToString();
				sprITR2SchFAF_Sheet1.Cells[i, 10].Text = dt.Rows[i]["DateSince"].ToString();
				sprITR2SchFAF_Sheet1.Cells[i, 11].Text = dt.Rows[i]["IncomeDerived"].ToString();
				sprITR2SchFAF_Sheet1.Cells[i, 12].Text = dt.Rows[i]["IncomeDerivedAmt"].ToString();
				sprITR2SchFAF_Sheet1.Cells[i, 13].Text = dt.Rows[i]["InterestAmount"].ToString();
				sprITR2SchFAF_Sheet1.Cells[i, 14].Text = dt.Rows[i]["Schedule"].ToString();
				sprITR2SchFAF_Sheet1.Cells[i, 15].Text = dt.Rows[i]["ItemNumber"].ToString();
				sprITR2SchFAF_Sheet1.Cells[i, 16].Text = dt.Rows[i]["ZipCode"].ToString();
			}

			// ================= FAG =================
			TPITRMod1.strsql = "select * from ScheduleFAG where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
			dt = new DataTable();
			dt = Connect.GetTable(TPITRMod1.strsql);

			lastRow = dt.Rows.Count - 1;
			for (i = 0; i <= lastRow; i++)
			{
				string Countryname;

				if (sprITR2SchFAG_Sheet1.RowCount <= i)
				{
					sprITR2SchFAG_Sheet1.RowCount = sprITR2SchFAG_Sheet1.RowCount + 1;
				}

				Countryname = "";
				if (Operators.CompareString(dt.Rows[i]["CountryName"].ToString(), "", false) != 0)
				{
					Countryname = Strings.Split(dt.Rows[i]["CountryName"].ToString(), "-")[0];
				}

				sprITR2SchFAG_Sheet1.Cells[i, 0].Text = Countryname;
				sprITR2SchFAG_Sheet1.Cells[i, 1].Text = dt.Rows[i]["CountryCode"].ToString();
				sprITR2SchFAG_Sheet1.Cells[i, 2].Text = dt.Rows[i]["PersonName"].ToString();
				sprITR2SchFAG_Sheet1.Cells[i, 3].Text = dt.Rows[i]["PersonAddress"].ToString();
				sprITR2SchFAG_Sheet1.Cells[i, 4].Text = dt.Rows[i]["IncomeDerived"].ToString();
				sprITR2SchFAG_Sheet1.Cells[i, 5].Text = dt.Rows[i]["NatureOfIncome"].ToString();
				sprITR2SchFAG_Sheet1.Cells[i, 6].Text = dt.Rows[i]["WhetherTaxable"].ToString();
				sprITR2SchFAG_Sheet1.Cells[i, 7].Text = dt.Rows[i]["InterestAmount"].ToString();
				sprITR2SchFAG_Sheet1.Cells[i, 8].Text = dt.Rows[i]["Schedule"].ToString();
				sprITR2SchFAG_Sheet1.Cells[i, 9].Text = dt.Rows[i]["ItemNumber"].ToString();
				sprITR2SchFAG_Sheet1.Cells[i, 10].Text = dt.Rows[i]["ZipCode"].ToString();
			}

			// ================= PTI =================
			TPITRMod1.strsql = "select * from SchedulePTI where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
			dt = new DataTable();
			dt = Connect.GetTable(TPITRMod1.strsql);

			lastRow = dt.Rows.Count - 1;
			for (i = 0; i <= lastRow; i++)
			{
				if (i >= sprPTI_Sheet1.RowCount - 1)
				{
					sprPTI_Sheet1.RowCount = sprPTI_Sheet1.RowCount + 1;
				}

				sprPTI_Sheet1.Cells[i, 0].Text = dt.Rows[i]["InvstmntCvrdUs115UA115UB"].ToString();
				sprPTI_Sheet1.Cells[i, 1].Text = dt.Rows[i]["BusinessName"].ToString();
				sprPTI_Sheet1.Cells[i, 2].Text = dt.Rows[i]["BusinessPAN"].ToString();
				sprPTI_Sheet1.Cells[i, 3].Text = dt.Rows[i]["IncomeHead"].ToString();
				sprPTI_Sheet1.Cells[i, 4].Text = dt.Rows[i]["SecCode"].ToString();
				sprPTI_Sheet1.Cells[i, 5].Text = dt.Rows[i]["IncomeAmt"].ToString();
				sprPTI_Sheet1.Cells[i, 6].Text = dt.Rows[i]["IncInvestFnd"].ToString();
				sprPTI_Sheet1.Cells[i, 7].Text = dt.Rows[i]["NetIncomeLoss"].ToString();
				sprPTI_Sheet1.Cells[i, 8].Text = dt.Rows[i]["TDSAmt"].ToString();
			}

			sprPTI_Change(null, null);

			// ================= TSPADtls =================
			TPITRMod1.strsql = "Select * from ScheduleTSPADtls where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "' ";
			dt = new DataTable();
			dt = Connect.GetTable(TPITRMod1.strsql);

			if (dt.Rows.Count > 0)
			{
				txtAmtPrimaryAdjUs92CE_2A.Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["AmtPrimaryAdjUs92CE_2A"].ToString()));
				txtAdditionalIncTax18PercAbove.Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["AdditionalIncTax18PercAbove"].ToString()));
				txtSurcharge12Perc.Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["Surcharge12Perc"].ToString()));
				txtHealthEducationCess.Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["HealthEducationCess"].ToString()));
				txtTotalAdditionalTax.Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["TotalAdditionalTax"].ToString()));
				txtTaxesPaid.Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["TaxesPaid"].ToString()));
				txtNetTaxPayable.Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["NetTaxPayable"].ToString()));
			}

			TPITRMod1.strsql = "select * from ScheduleTSPA where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "' ";
			dt = new DataTable();
			dt = Connect.GetTable(TPITRMod1.strsql);

			lastRow = dt.Rows.Count - 1;
			for (i = 0; i <= lastRow; i++)
			{
				if (i >= sprTPSAPaymentDetails_Sheet1.RowCount - 1)
				{
					sprTPSAPaymentDetails_Sheet1.RowCount = sprTPSAPaymentDetails_Sheet1.RowCount + 1;
				}

				sprTPSAPaymentDetails_Sheet1.Cells[i, 0].Text = dt.Rows[i]["BSRCode"].ToString();
				sprTPSAPaymentDetails_Sheet1.Cells[i, 1].Text = Strings.Trim(dt.Rows[i]["BankName"].ToString() + dt.Rows[i]["BranchName"].ToString());
				sprTPSAPaymentDetails_Sheet1.Cells[i, 2].Text = dt.Rows[i]["DepositDate"].ToString();
				sprTPSAPaymentDetails_Sheet1.Cells[i, 3].Text = dt.Rows[i]["ChallanSrNo"].ToString();
				sprTPSAPaymentDetails_Sheet1.Cells[i, 4].Value = dt.Rows[i]["Amount"].ToString();
			}
            dt.Dispose();

			// ================= Schedule 115TD =================
			DataTable dt115TD = new DataTable();
			TPITRMod1.strsql = "select * from Schedule115TD where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
			dt115TD = Connect.GetTable(TPITRMod1.strsql);

			if (dt115TD.Rows.Count > 0)
			{
				txt115TD_1.Text = Conversions.ToString(Conversion.Val(dt115TD.Rows[0]["AggregateFMV"].ToString()));
				txt115TD_2.Text = Conversions.ToString(Conversion.Val(dt115TD.Rows[0]["LessTotLiable"].ToString()));
				txt115TD_3.Text = Conversions.ToString(Conversion.Val(dt115TD.Rows[0]["AssetsNetValue"].ToString()));

				txt115TD_4i.Text = Conversions.ToString(Conversion.Val(dt115TD.Rows[0]["FMVSec10"].ToString()));
				txt115TD_4ii.Text = Conversions.ToString(Conversion.Val(dt115TD.Rows[0]["FMV12AB"].ToString()));
				txt115TD_4iii.Text = Conversions.ToString(Conversion.Val(dt115TD.Rows[0]["FMV115TD"].ToString()));
				txt115TD_4iv.Text = Conversions.ToString(Conversion.Val(dt115TD.Rows[0]["FMVTot"].ToString()));

				txt115TD_5.Text = Conversions.ToString(Conversion.Val(dt115TD.Rows[0]["AssestLiable"].ToString()));
				txt115TD_6.Text = Conversions.ToString(Conversion.Val(dt115TD.Rows[0]["AccretedIncome"].ToString()));
				txt115TD_7.Text = Conversions.ToString(Conversion.Val(dt115TD.Rows[0]["AdditionalIncome"].ToString()));
				txt115TD_8.Text = Conversions.ToString(Conversion.Val(dt115TD.Rows[0]["Interest115TE"].ToString()));

				txt115TD_9.Text = dt115TD.Rows[0]["SpecifyDate115TD"].ToString();
				txt115TD_10.Text = Conversions.ToString(Conversion.Val(dt115TD.Rows[0]["AdditionalTAXandINT"].ToString()));
				txt115TD_11.Text = Conversions.ToString(Conversion.Val(dt115TD.Rows[0]["PaidTAXandINT"].ToString()));
				txt115TD_12.Text = Conversions.ToString(Conversion.Val(dt115TD.Rows[0]["NetPayable"].ToString()));
			}
            dt115TD.Dispose();

			// ================= Schedule 115TD Payment Details =================
			DataTable dt115P = new DataTable();
			TPITRMod1.strsql = "select * from Schedule115TDPaymentDetails where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
			dt115P = Connect.GetTable(TPITRMod1.strsql);

			lastRow = dt115P.Rows.Count - 1;
			for (i = 0; i <= lastRow; i++)
			{
				if (i >= spr115TDPaymentDetails_Sheet1.RowCount - 1)
				{
					spr115TDPaymentDetails_Sheet1.RowCount = spr115TDPaymentDetails_Sheet1.RowCount + 1;
				}

				spr115TDPaymentDetails_Sheet1.Cells[i, 0].Text = dt115P.Rows[i]["BSRCode"].ToString();
				spr115TDPaymentDetails_Sheet1.Cells[i, 1].Text = dt115P.Rows[i]["BankName"].ToString();
				spr115TDPaymentDetails_Sheet1.Cells[i, 2].Text = dt115P.Rows[i]["DateofDeposit"].ToString();
				spr115TDPaymentDetails_Sheet1.Cells[i, 3].Text = dt115P.Rows[i]["ChallanSrNo"].ToString();
				spr115TDPaymentDetails_Sheet1.Cells[i, 4].Value = Conversion.Val(dt115P.Rows[i]["paidAmount"].ToString());
			}

			spr115TDPaymentDetails_Change(null, null);
            dt115P.Dispose();
        }

    }
}
