namespace ElveTra
{
	public partial class frmITR6_24 : System.Windows.Forms.Form
	{
		private void FillDeduction_80GGC_80IAC_80LA()
		{
			var dt = new System.Data.DataTable();
			TPITRMod1.strsql = "select * from Contribution80GGC where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
			dt = new System.Data.DataTable();
			dt = Connect.GetTable(TPITRMod1.strsql);
			int num = checked(dt.Rows.Count - 1);
			i = 0;
			while (i <= num)
			{
				if (i >= checked(spr80GGC_Sheet1.RowCount - 1))
				{
					spr80GGC_Sheet1.RowCount = checked(spr80GGC_Sheet1.RowCount + 1);
				}
				spr80GGC_Sheet1.Cells[i, 0].Text = dt.Rows[i]["ContributionDate"].ToString();
				spr80GGC_Sheet1.Cells[i, 1].Text = dt.Rows[i]["CashContribution"].ToString();
				spr80GGC_Sheet1.Cells[i, 2].Text = dt.Rows[i]["OthContribution"].ToString();
				spr80GGC_Sheet1.Cells[i, 3].Text = dt.Rows[i]["Totalcontribution"].ToString();
				spr80GGC_Sheet1.Cells[i, 4].Text = dt.Rows[i]["Eligiblecontribution"].ToString();
				spr80GGC_Sheet1.Cells[i, 5].Text = dt.Rows[i]["TransactionRefr"].ToString();
				spr80GGC_Sheet1.Cells[i, 6].Text = dt.Rows[i]["IFSCCode"].ToString();
				checked
		{ i++; }
			}
			spr80GGC_Change(null, null);
			TPITRMod1.strsql = "select * from Details80IAC where AssesseeNo='" + TPITRMod1.intAssesseeNo + "' and AY='" + TPITRMod1.strAY + "'";
			dt = Connect.GetTable(TPITRMod1.strsql);
			if (dt.Rows.Count > 0)
			{
				var loopTo = checked((short)(dt.Rows.Count - 1));
				for (short i = 0; i <= loopTo; i = checked((short)(i + 1)))
				{
					if (i >= checked(sprSch80IAC_Sheet1.RowCount - 1))
					{
						sprSch80IAC_Sheet1.RowCount = checked(sprSch80IAC_Sheet1.RowCount + 1);
					}
					sprSch80IAC_Sheet1.Cells[i, 0].Text = dt.Rows[i]["DateIncorporation"].ToString();
					sprSch80IAC_Sheet1.Cells[i, 1].Text = dt.Rows[i]["NatureofBuss"].ToString();
					sprSch80IAC_Sheet1.Cells[i, 2].Text = dt.Rows[i]["CertificateNo"].ToString();
					sprSch80IAC_Sheet1.Cells[i, 3].Text = dt.Rows[i]["FirstAY"].ToString();
					sprSch80IAC_Sheet1.Cells[i, 4].Text = dt.Rows[i]["DeductionAmt"].ToString();
				}
			}
			TPITRMod1.strsql = "select * from Details80LA where AssesseeNo='" + TPITRMod1.intAssesseeNo + "' and AY='" + TPITRMod1.strAY + "'";
			dt = Connect.GetTable(TPITRMod1.strsql);
			if (dt.Rows.Count > 0)
			{
				var loopTo1 = checked((short)(dt.Rows.Count - 1));
				for (short i = 0; i <= loopTo1; i = checked((short)(i + 1)))
				{
					if (i >= checked(sprsch80LA_Sheet1.RowCount - 1))
					{
						sprsch80LA_Sheet1.RowCount = checked(sprsch80LA_Sheet1.RowCount + 1);
					}
					sprsch80LA_Sheet1.Cells[i, 0].Text = dt.Rows[i]["SubSecDedClmd"].ToString();
					sprsch80LA_Sheet1.Cells[i, 1].Text = dt.Rows[i]["Typeofentity"].ToString();
					sprsch80LA_Sheet1.Cells[i, 2].Text = dt.Rows[i]["TypeofIncome"].ToString();
					sprsch80LA_Sheet1.Cells[i, 3].Text = dt.Rows[i]["AuthoReigistration"].ToString();
					sprsch80LA_Sheet1.Cells[i, 4].Text = dt.Rows[i]["DateofRegist"].ToString();
					sprsch80LA_Sheet1.Cells[i, 5].Text = dt.Rows[i]["RegistrationNo"].ToString();
					sprsch80LA_Sheet1.Cells[i, 6].Text = dt.Rows[i]["FirstAY"].ToString();
					sprsch80LA_Sheet1.Cells[i, 7].Text = dt.Rows[i]["DeductionAmt"].ToString();
				}
			}
			sprsch80LA_Change(null, null);
			dt.Dispose();
		}
	}
}
