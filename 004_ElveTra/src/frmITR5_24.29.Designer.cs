using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Data;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR5_24 : Form
	{
		private void FillITRDueDate()
		{
			TPITRMod1.strsql = "Select * FROM InterestDetails WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " AND AY = '" + (TPITRMod1.strAY ?? "").Replace("'", "''") + "' ;";
			DataTable dt = Connect.GetTable(TPITRMod1.strsql);
			if (dt.Rows.Count >= 1 && Information.IsDate(dt.Rows[0]["DueDate"].ToString()))
			{
				if (DateTime.Compare(Conversions.ToDate(dt.Rows[0]["DueDate"].ToString()), Conversions.ToDate("15/11/2024")) == 0)
				{
					cboITRDueDate.Text = "31/10/2024";
				}
				else
				{
					cboITRDueDate.Text = dt.Rows[0]["DueDate"].ToString();
				}
			}
		}

		private string PANStatus(string strPANStatus)
		{
			string PANStatus = default;

			switch (strPANStatus ?? "")
			{
				case "Individual":
					{
						PANStatus = "INDIVIDUAL";
						break;
					}

				case "Individual Working Partner(as per expl.4 to sec.40(b))":
					{
						PANStatus = "IND_WORKING";
						break;
					}

				case "Individual_Retired":
					{
						PANStatus = "IND_RETIRED";
						break;
					}

				case "HUF":
					{
						PANStatus = "HUF";
						break;
					}

				case "Firm":
					{
						PANStatus = "FIRM";
						break;
					}

				case "Limited Liability Firm":
					{
						PANStatus = "LLP";
						break;
					}

				case "AOP_BOI":
					{
						PANStatus = "AOP_BOI";
						break;
					}

				case "Trust":
					{
						PANStatus = "TRUST";
						break;
					}

				case "Artificial Juridical Person":
					{
						PANStatus = "ANY_OTHER_AJP";
						break;
					}

				case "Domestic_Company":
					{
						PANStatus = "DOMESTIC_COMPANY";
						break;
					}

				case "Foreign_Company":
					{
						PANStatus = "FOREIGN_COMPANY";
						break;
					}

				case "Co-operative Society":
					{
						PANStatus = "CO_OPERATIVE_SOCIETY";
						break;
					}

				case "Local_Authority":
					{
						PANStatus = "LOCAL_AUTHORITY";
						break;
					}

				default:
					{
						PANStatus = Strings.UCase(strPANStatus);
						break;
					}
			}

			return PANStatus;
		}

		private void FillInterestDetails()
		{
			DataTable myDataTable = new DataTable();

			TPITRMod1.strsql = "Select * FROM InterestDetails WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " AND AY = '" + (TPITRMod1.strAY ?? "").Replace("'", "''") + "' ;";
			myDataTable = Connect.GetTable(TPITRMod1.strsql);

			if (myDataTable.Rows.Count > 0)
			{
				if (Conversion.Val(myDataTable.Rows[0]["Int234ATic"].ToString()) >= 1)
				{
					txtInt234A.Text = myDataTable.Rows[0]["Int234AUser"].ToString();
				}
				else
				{
					txtInt234A.Text = myDataTable.Rows[0]["Int234ASystem"].ToString();
				}

				if (Conversion.Val(myDataTable.Rows[0]["Int234BTic"].ToString()) >= 1)
				{
					txtInt234B.Text = myDataTable.Rows[0]["Int234BUser"].ToString();
				}
				else
				{
					txtInt234B.Text = myDataTable.Rows[0]["Int234BSystem"].ToString();
				}

				if (Conversion.Val(myDataTable.Rows[0]["Int234CTic"].ToString()) >= 1)
				{
					txtInt234C.Text = myDataTable.Rows[0]["Int234CUser"].ToString();
				}
				else
				{
					txtInt234C.Text = myDataTable.Rows[0]["Int234CSystem"].ToString();
				}

				if (Conversion.Val(myDataTable.Rows[0]["Int234FTic"].ToString()) >= 1)
				{
					txtInt234F.Text = myDataTable.Rows[0]["Int234FUser"].ToString();
				}
				else
				{
					txtInt234F.Text = myDataTable.Rows[0]["Int234FSystem"].ToString();
				}

				string dueDate = myDataTable.Rows[0]["DueDate"].ToString();
				string returnFileONDate = myDataTable.Rows[0]["ReturnFileOn"].ToString();
				if (cboReturnType.Text == "Original" & Information.IsDate(dueDate) & Information.IsDate(returnFileONDate))
				{
					if (DateTime.Compare(Conversions.ToDate(dueDate), Conversions.ToDate(returnFileONDate)) >= 0)
					{
						cboReturnCode.SelectedIndex = 0;
					}
					else
					{
						cboReturnCode.SelectedIndex = 1;
					}
				}
			}
		}
	}
}
