using System;
using System.Data;
using System.Windows.Forms;
using Microsoft.VisualBasic.CompilerServices;
namespace ElveTra
{
	public partial class frmITR6U_25 : Form
	{
		private static string EscapeSqlLiteral(string value)
		{
			return value == null ? null : value.Replace("'", "''");
		}

		private void FillDeduction_80GGC_80IAC_80LA()
		{
			var TPITRDs = new DataTable();
			TPITRMod1.strsql = "select * from Contribution80GGC where AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " and AY='" + EscapeSqlLiteral(TPITRMod1.strAY) + "'";
			TPITRDs = Connect.GetTable(TPITRMod1.strsql);
			var loopTo = checked(TPITRDs.Rows.Count - 1);
			i = 0;
			while (i <= loopTo)
			{
				if (i >= checked(spr80GGC_Sheet1.RowCount - 1))
				{
					spr80GGC_Sheet1.RowCount = checked(spr80GGC_Sheet1.RowCount + 1);
				}

				spr80GGC_Sheet1.Cells[i, 0].Text = TPITRDs.Rows[i]["ContributionDate"].ToString();
				spr80GGC_Sheet1.Cells[i, 1].Text = TPITRDs.Rows[i]["CashContribution"].ToString();
				spr80GGC_Sheet1.Cells[i, 2].Text = TPITRDs.Rows[i]["OthContribution"].ToString();
				spr80GGC_Sheet1.Cells[i, 3].Text = TPITRDs.Rows[i]["Totalcontribution"].ToString();
				spr80GGC_Sheet1.Cells[i, 4].Text = TPITRDs.Rows[i]["Eligiblecontribution"].ToString();
				spr80GGC_Sheet1.Cells[i, 5].Text = TPITRDs.Rows[i]["TransactionRefr"].ToString();
				spr80GGC_Sheet1.Cells[i, 6].Text = TPITRDs.Rows[i]["IFSCCode"].ToString();
				i = checked(i + 1);
			}
			spr80GGC_Change(null, null);

			TPITRMod1.strsql = "select * from Details80IAC where AssesseeNo='" + Conversions.ToString(TPITRMod1.intAssesseeNo) + "' and AY='" + EscapeSqlLiteral(TPITRMod1.strAY) + "'";
			TPITRDs = Connect.GetTable(TPITRMod1.strsql);
			if (TPITRDs.Rows.Count > 0)
			{
				short loopTo1 = checked((short)(TPITRDs.Rows.Count - 1));
				for (short j = 0; j <= loopTo1; j = checked((short)unchecked(j + 1)))
				{
					if (j >= checked(sprSch80IAC_Sheet1.RowCount - 1))
					{
						sprSch80IAC_Sheet1.RowCount = checked(sprSch80IAC_Sheet1.RowCount + 1);
					}

					sprSch80IAC_Sheet1.Cells[j, 0].Text = TPITRDs.Rows[j]["DateIncorporation"].ToString();
					sprSch80IAC_Sheet1.Cells[j, 1].Text = TPITRDs.Rows[j]["NatureofBuss"].ToString();
					sprSch80IAC_Sheet1.Cells[j, 2].Text = TPITRDs.Rows[j]["CertificateNo"].ToString();
					sprSch80IAC_Sheet1.Cells[j, 3].Text = TPITRDs.Rows[j]["FirstAY"].ToString();
					sprSch80IAC_Sheet1.Cells[j, 4].Text = TPITRDs.Rows[j]["DeductionAmt"].ToString();
				}
			}

			TPITRMod1.strsql = "select * from Details80LA where AssesseeNo='" + Conversions.ToString(TPITRMod1.intAssesseeNo) + "' and AY='" + EscapeSqlLiteral(TPITRMod1.strAY) + "'";
			TPITRDs = Connect.GetTable(TPITRMod1.strsql);
			if (TPITRDs.Rows.Count > 0)
			{
				short loopTo2 = checked((short)(TPITRDs.Rows.Count - 1));
				for (short j = 0; j <= loopTo2; j = checked((short)unchecked(j + 1)))
				{
					if (j >= checked(sprsch80LA_Sheet1.RowCount - 1))
					{
						sprsch80LA_Sheet1.RowCount = checked(sprsch80LA_Sheet1.RowCount + 1);
					}

					sprsch80LA_Sheet1.Cells[j, 0].Text = TPITRDs.Rows[j]["SubSecDedClmd"].ToString();
					sprsch80LA_Sheet1.Cells[j, 1].Text = TPITRDs.Rows[j]["Typeofentity"].ToString();
					sprsch80LA_Sheet1.Cells[j, 2].Text = TPITRDs.Rows[j]["TypeofIncome"].ToString();
					sprsch80LA_Sheet1.Cells[j, 3].Text = TPITRDs.Rows[j]["AuthoReigistration"].ToString();
					sprsch80LA_Sheet1.Cells[j, 4].Text = TPITRDs.Rows[j]["DateofRegist"].ToString();
					sprsch80LA_Sheet1.Cells[j, 5].Text = TPITRDs.Rows[j]["RegistrationNo"].ToString();
					sprsch80LA_Sheet1.Cells[j, 6].Text = TPITRDs.Rows[j]["FirstAY"].ToString();
					sprsch80LA_Sheet1.Cells[j, 7].Text = TPITRDs.Rows[j]["DeductionAmt"].ToString();
				}
			}

			sprsch80LA_Change(null, null);
			TPITRDs.Dispose();
		}
	}
}
