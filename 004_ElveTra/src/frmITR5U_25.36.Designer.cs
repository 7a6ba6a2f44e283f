using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
namespace ElveTra
{
	public partial class frmITR5U_25 : System.Windows.Forms.Form
	{
		private static string SqlQuote(string value)
		{
			return value == null ? "" : value.Replace("'", "''");
		}

		private void FillITRU()
		{
			TPITRMod1.strsql = "Select * from ITRU where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + SqlQuote(TPITRMod1.strAY) + "'";
			System.Data.DataTable dt = Connect.GetTable(TPITRMod1.strsql);
			short paymentRow = 0;
			short otherPaymentRow = 0;
			if (dt.Rows.Count <= 0)
			{
				return;
			}

			System.Data.DataRow row = dt.Rows[0];
			lblFillFrom.Text = "Open Saved Data";
			cboITRUITRType.Text = row["Revretu"].ToString();
			mskITRUpan.Text = row["Pan"].ToString();
			txtITRUAssesseeName.Text = row["AssName"].ToString();
			txtITRUAdhaarNo.Text = row["AdhaarNo"].ToString();
			txtITRUAdhaarId.Text = row["AadharId"].ToString();
			cboITRUField139.Text = row["Wfield"].ToString();
			cboITRUAssyr.Text = row["PreFiledRet"].ToString();
			txtITRUAck.Text = row["Ackno"].ToString();
			mskITRUDate.Text = row["OriginalDate"].ToString();
			txtReceiptNo.Text = txtITRUAck.Text;
			mskRetDate.Text = mskITRUDate.Text;
			cboITRUfill139.Text = row["secthprov"].ToString();
			cboITRUpdatingInc.Text = row["Itr"].ToString();
			cboITRUTaxcredit.Text = row["Taxcre"].ToString();
			cboITRUTaxReturn.Text = row["Updretu"].ToString();
			txtITRUSal.Text = Conversions.ToString(Conversion.Val(row["Incsal"].ToString()));
			txtITRUHP.Text = Conversions.ToString(Conversion.Val(row["Inchp"].ToString()));
			txtITRUBP.Text = Conversions.ToString(Conversion.Val(row["IncBp"].ToString()));
			txtITRUCG.Text = Conversions.ToString(Conversion.Val(row["Inccg"].ToString()));
			txtITRUOS.Text = Conversions.ToString(Conversion.Val(row["Incothe"].ToString()));
			txtITRUTotHead.Text = Conversions.ToString(Conversion.Val(row["TotaddInc"].ToString()));
			txtITRUtotInconLastValidRet.Text = Conversions.ToString(Conversion.Val(row["Totinc"].ToString()));
			txtITRUTotIncPartBTI.Text = txtBalanceTotalIncome.Text;
			txtITRUAmtPayable.Text = Conversions.ToString(Conversion.Val(row["Amtpay"].ToString()));
			txtITRUAmtRefundable.Text = Conversions.ToString(Conversion.Val(row["Amtref"].ToString()));
			txtITRUAmtPayableonLastValidRet.Text = Conversions.ToString(Conversion.Val(row["Amtvalidret"].ToString()));
			txtITRURefundClaimed.Text = Conversions.ToString(Conversion.Val(row["Refuclaime"].ToString()));
			txtITRURefundIssue.Text = Conversions.ToString(Conversion.Val(row["Totrefissue"].ToString()));
			txtITRU234F.Text = Conversions.ToString(Conversion.Val(row["Retofinc"].ToString()));
			txtITRURegularSA.Text = Conversions.ToString(Conversion.Val(row["Regasstax"].ToString()));
			txtITRUAggTaxLiaRefundIssue.Text = Conversions.ToString(Conversion.Val(row["Refuissue"].ToString()));
			txtITRUAggTaxLiaRefundNotIssue.Text = Conversions.ToString(Conversion.Val(row["Refunotissue"].ToString()));
			txtITRUAddiTaxLia.Text = Conversions.ToString(Conversion.Val(row["Addinc"].ToString()));
			txtITRUNetAmtPayable.Text = Conversions.ToString(Conversion.Val(row["Netmt"].ToString()));
			txtITRUTax140B.Text = Conversions.ToString(Conversion.Val(row["Taxpaid"].ToString()));
			txtITRURelifamt.Text = Conversions.ToString(Conversion.Val(row["Relief89"].ToString()));

			sprITRUReasons_Sheet1.RowCount = 0;
			sprITRUReasons_Sheet1.RowCount = 5;
			i = 0;
			if (row["Retpreviously"].ToString() == "True")
			{
				sprITRUReasons_Sheet1.Cells[i, 0].Value = 1;
				i++;
			}
			if (row["IncnotRep"].ToString() == "True")
			{
				sprITRUReasons_Sheet1.Cells[i, 0].Value = 2;
				i++;
			}
			if (row["wrongHeadInc"].ToString() == "True")
			{
				sprITRUReasons_Sheet1.Cells[i, 0].Value = 3;
				i++;
			}
			if (row["Reducarfwd"].ToString() == "True")
			{
				sprITRUReasons_Sheet1.Cells[i, 0].Value = 4;
				i++;
			}
			if (row["ReduunabsDepr"].ToString() == "True")
			{
				sprITRUReasons_Sheet1.Cells[i, 0].Value = 5;
				i++;
			}
			if (row["RedTaxcredit"].ToString() == "True")
			{
				sprITRUReasons_Sheet1.Cells[i, 0].Value = 6;
				i++;
			}
			if (row["wrongRateTax"].ToString() == "True")
			{
				sprITRUReasons_Sheet1.Cells[i, 0].Value = 7;
				i++;
			}
			if (row["OtherRate"].ToString() == "True")
			{
				sprITRUReasons_Sheet1.Cells[i, 0].Value = "OTH";
				i++;
			}
			if (Conversion.Val(row["IntUS234B"].ToString()) > 0d)
			{
				txtInt234B.Text = Conversions.ToString(Conversion.Val(txtInt234B.Text) + Conversion.Val(row["IntUS234B"].ToString()));
			}

			TPITRMod1.strsql = "Select * from ITRUDep where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + SqlQuote(TPITRMod1.strAY) + "'";
			dt = Connect.GetTable(TPITRMod1.strsql);
			for (int n = 0; n < dt.Rows.Count; n++)
			{
				if (n >= sprITRUReturn_Sheet1.RowCount - 1)
				{
					sprITRUReturn_Sheet1.RowCount = sprITRUReturn_Sheet1.RowCount + 1;
				}
				sprITRUReturn_Sheet1.Cells[n, 0].Text = Conversions.ToString(dt.Rows[n]["DepYear"]);
				sprITRUReturn_Sheet1.Cells[n, 1].Text = Conversions.ToString(dt.Rows[n]["RevRet"]);
				sprITRUReturn_Sheet1.Cells[n, 2].Text = Conversions.ToString(dt.Rows[n]["UpdRet"]);
			}

			TPITRMod1.strsql = "Select * from ITRUTaxDetails where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + SqlQuote(TPITRMod1.strAY) + "'";
			dt = Connect.GetTable(TPITRMod1.strsql);
			for (int t = 0; t < dt.Rows.Count; t++)
			{
				if (Operators.ConditionalCompareObjectEqual(dt.Rows[t]["PaymentType"], "140B(1)", false))
				{
					if (paymentRow >= sprITRUTxPayment_Sheet1.RowCount - 1)
					{
						sprITRUTxPayment_Sheet1.RowCount = sprITRUTxPayment_Sheet1.RowCount + 1;
					}
					sprITRUTxPayment_Sheet1.Cells[paymentRow, 0].Text = Conversions.ToString(dt.Rows[t]["Bsrcode"]);
					sprITRUTxPayment_Sheet1.Cells[paymentRow, 1].Text = Conversions.ToString(dt.Rows[t]["Paymdate"]);
					sprITRUTxPayment_Sheet1.Cells[paymentRow, 2].Text = Conversions.ToString(dt.Rows[t]["Challanno"]);
					sprITRUTxPayment_Sheet1.Cells[paymentRow, 3].Text = Conversions.ToString(dt.Rows[t]["Amt"]);
					paymentRow++;
				}
				else
				{
					if (otherPaymentRow >= sprITRUTxPayment2_Sheet1.RowCount - 1)
					{
						sprITRUTxPayment2_Sheet1.RowCount = sprITRUTxPayment2_Sheet1.RowCount + 1;
					}
					sprITRUTxPayment2_Sheet1.Cells[otherPaymentRow, 0].Text = Conversions.ToString(dt.Rows[t]["Bsrcode"]);
					sprITRUTxPayment2_Sheet1.Cells[otherPaymentRow, 1].Text = Conversions.ToString(dt.Rows[t]["Paymdate"]);
					sprITRUTxPayment2_Sheet1.Cells[otherPaymentRow, 2].Text = Conversions.ToString(dt.Rows[t]["Challanno"]);
					sprITRUTxPayment2_Sheet1.Cells[otherPaymentRow, 3].Text = Conversions.ToString(dt.Rows[t]["Amt"]);
					otherPaymentRow++;
				}
			}
			sprITRUTxPayment_Change(null, null);
			sprITRUTxPayment2_Change(null, null);

			TPITRMod1.strsql = "Select * from ITRUDep where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + SqlQuote(TPITRMod1.strAY) + "'";
			dt = Connect.GetTable(TPITRMod1.strsql);
			for (int n = 0; n < dt.Rows.Count; n++)
			{
				if (n >= sprITRUReturn_Sheet1.RowCount - 1)
				{
					sprITRUReturn_Sheet1.RowCount = sprITRUReturn_Sheet1.RowCount + 1;
				}
				sprITRUReturn_Sheet1.Cells[n, 0].Text = dt.Rows[n]["DepYear"].ToString();
				sprITRUReturn_Sheet1.Cells[n, 1].Text = dt.Rows[n]["RevRet"].ToString();
				sprITRUReturn_Sheet1.Cells[n, 2].Text = dt.Rows[n]["UpdRet"].ToString();
			}
		}

		private void FillITRDueDate()
		{
			TPITRMod1.strsql = "Select * FROM InterestDetails WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() + " AND AY = '" + SqlQuote(TPITRMod1.strAY) + "' ;";
			System.Data.DataTable dt = Connect.GetTable(TPITRMod1.strsql);
			if (dt.Rows.Count >= 1 && Information.IsDate(dt.Rows[0]["DueDate"].ToString()))
			{
				System.DateTime dueDate = Conversions.ToDate(dt.Rows[0]["DueDate"].ToString());
				if (System.DateTime.Compare(dueDate, Conversions.ToDate("16/09/2025")) == 0)
				{
					cboITRDueDate.Text = "31/07/2025";
					return;
				}
				if (System.DateTime.Compare(dueDate, Conversions.ToDate("10/12/2025")) == 0)
				{
					cboITRDueDate.Text = "31/10/2025";
					return;
				}
				cboITRDueDate.Text = dt.Rows[0]["DueDate"].ToString();
			}
		}

		private string PANStatus(string strPANStatus)
		{
			string strStatus;
			switch (strPANStatus)
			{
				case "Individual":
					strStatus = "INDIVIDUAL";
					break;
				case "Individual Working Partner(as per expl.4 to sec.40(b))":
					strStatus = "IND_WORKING";
					break;
				case "Individual_Retired":
					strStatus = "IND_RETIRED";
					break;
				case "HUF":
					strStatus = "HUF";
					break;
				case "Firm":
					strStatus = "FIRM";
					break;
				case "Limited Liability Firm":
					strStatus = "LLP";
					break;
				case "AOP_BOI":
					strStatus = "AOP_BOI";
					break;
				case "Trust":
					strStatus = "TRUST";
					break;
				case "Artificial Juridical Person":
					strStatus = "ANY_OTHER_AJP";
					break;
				case "Domestic_Company":
					strStatus = "DOMESTIC_COMPANY";
					break;
				case "Foreign_Company":
					strStatus = "FOREIGN_COMPANY";
					break;
				case "Co-operative Society":
					strStatus = "CO_OPERATIVE_SOCIETY";
					break;
				case "Local_Authority":
					strStatus = "LOCAL_AUTHORITY";
					break;
				default:
					strStatus = Strings.UCase(strPANStatus);
					break;
			}
			return strStatus;
		}

		private void FillInterestDetails()
		{
			TPITRMod1.strsql = "Select * FROM InterestDetails WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() + " AND AY = '" + SqlQuote(TPITRMod1.strAY) + "' ;";
			System.Data.DataTable dt = Connect.GetTable(TPITRMod1.strsql);
			if (dt.Rows.Count > 0)
			{
				System.Data.DataRow row = dt.Rows[0];
				if (Conversion.Val(row["Int234ATic"].ToString()) >= 1d)
				{
					txtInt234A.Text = row["Int234AUser"].ToString();
				}
				else
				{
					txtInt234A.Text = row["Int234ASystem"].ToString();
				}
				if (Conversion.Val(row["Int234BTic"].ToString()) >= 1d)
				{
					txtInt234B.Text = row["Int234BUser"].ToString();
				}
				else
				{
					txtInt234B.Text = row["Int234BSystem"].ToString();
				}
				if (Conversion.Val(row["Int234CTic"].ToString()) >= 1d)
				{
					txtInt234C.Text = row["Int234CUser"].ToString();
				}
				else
				{
					txtInt234C.Text = row["Int234CSystem"].ToString();
				}
				if (Conversion.Val(row["Int234FTic"].ToString()) >= 1d)
				{
					txtInt234F.Text = row["Int234FUser"].ToString();
				}
				else
				{
					txtInt234F.Text = row["Int234FSystem"].ToString();
				}
			}
			cboReturnCode.SelectedIndex = 10;
			if (cboReturnType.Text == "Revised")
			{
				cboReturnCode.Text = "17-Revised Return-139(5)";
			}
			if (cboReturnType.Text == "Defective Return u/s139(9)")
			{
				cboReturnCode.Text = "18-Response to Notice-u/s 139(9";
			}
		}
	}
}
