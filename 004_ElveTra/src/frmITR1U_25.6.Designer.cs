using System;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR1U_25 : Form
	{
		private void FillITRU()
		{
			TPITRMod1.strsql = "Select * from ITRU where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
			DataTable table = Connect.GetTable(TPITRMod1.strsql);
			short row140B = 0;
			short rowOther = 0;
			if (table.Rows.Count > 0)
			{
				this.lblFillFrom.Text = "Open Saved Data";
				this.cboITRUITRType.Text = table.Rows[0]["Revretu"].ToString();
				this.mskITRUpan.Text = table.Rows[0]["Pan"].ToString();
				this.txtITRUAssesseeName.Text = table.Rows[0]["AssName"].ToString();
				this.txtITRUAdhaarNo.Text = table.Rows[0]["AdhaarNo"].ToString();
				this.txtITRUAdhaarId.Text = table.Rows[0]["AadharId"].ToString();
				this.cboITRUField139.Text = table.Rows[0]["Wfield"].ToString();
				this.cboITRUAssyr.Text = table.Rows[0]["PreFiledRet"].ToString();
				this.txtITRUAck.Text = table.Rows[0]["Ackno"].ToString();
				this.mskITRUDate.Text = table.Rows[0]["OriginalDate"].ToString();
				this.txtAcknowNo.Text = this.txtITRUAck.Text;
				this.txtRetDate.Text = this.mskITRUDate.Text;
				this.cboITRUfill139.Text = table.Rows[0]["secthprov"].ToString();
				this.cboITRUpdatingInc.Text = table.Rows[0]["Itr"].ToString();
				this.cboITRUTaxcredit.Text = table.Rows[0]["Taxcre"].ToString();
				this.cboITRUTaxReturn.Text = table.Rows[0]["Updretu"].ToString();
				this.txtITRUSal.Text = Conversions.ToString(Conversion.Val(table.Rows[0]["Incsal"].ToString()));
				this.txtITRUHP.Text = Conversions.ToString(Conversion.Val(table.Rows[0]["Inchp"].ToString()));
				this.txtITRUBP.Text = Conversions.ToString(Conversion.Val(table.Rows[0]["IncBp"].ToString()));
				this.txtITRUCG.Text = Conversions.ToString(Conversion.Val(table.Rows[0]["Inccg"].ToString()));
				this.txtITRUOS.Text = Conversions.ToString(Conversion.Val(table.Rows[0]["Incothe"].ToString()));
				this.txtITRUTotHead.Text = Conversions.ToString(Conversion.Val(table.Rows[0]["TotaddInc"].ToString()));
				this.txtITRUtotInconLastValidRet.Text = Conversions.ToString(Conversion.Val(table.Rows[0]["Totinc"].ToString()));
				this.txtITRUTotIncPartBTI.Text = this.txtTotalIncome.Text;
				this.txtITRUAmtPayable.Text = Conversions.ToString(Conversion.Val(table.Rows[0]["Amtpay"].ToString()));
				this.txtITRUAmtRefundable.Text = Conversions.ToString(Conversion.Val(table.Rows[0]["Amtref"].ToString()));
				this.txtITRUAmtPayableonLastValidRet.Text = Conversions.ToString(Conversion.Val(table.Rows[0]["Amtvalidret"].ToString()));
				this.txtITRURefundClaimed.Text = Conversions.ToString(Conversion.Val(table.Rows[0]["Refuclaime"].ToString()));
				this.txtITRURefundIssue.Text = Conversions.ToString(Conversion.Val(table.Rows[0]["Totrefissue"].ToString()));
				this.txtITRU234F.Text = Conversions.ToString(Conversion.Val(table.Rows[0]["Retofinc"].ToString()));
				this.txtITRURegularSA.Text = Conversions.ToString(Conversion.Val(table.Rows[0]["Regasstax"].ToString()));
				this.txtITRUAggTaxLiaRefundIssue.Text = Conversions.ToString(Conversion.Val(table.Rows[0]["Refuissue"].ToString()));
				this.txtITRUAggTaxLiaRefundNotIssue.Text = Conversions.ToString(Conversion.Val(table.Rows[0]["Refunotissue"].ToString()));
				this.txtITRUAddiTaxLia.Text = Conversions.ToString(Conversion.Val(table.Rows[0]["Addinc"].ToString()));
				this.txtITRUNetAmtPayable.Text = Conversions.ToString(Conversion.Val(table.Rows[0]["Netmt"].ToString()));
				this.txtITRUTax140B.Text = Conversions.ToString(Conversion.Val(table.Rows[0]["Taxpaid"].ToString()));
				this.txtITRURelifamt.Text = Conversions.ToString(Conversion.Val(table.Rows[0]["Relief89"].ToString()));
				this.sprITRUReasons_Sheet1.RowCount = 0;
				this.sprITRUReasons_Sheet1.RowCount = 5;
				this.i = 0;
				if (Operators.CompareString(table.Rows[0]["Retpreviously"].ToString(), "True", false) == 0)
				{
					this.sprITRUReasons_Sheet1.Cells[this.i, 0].Value = 1;
					this.i++;
				}
				if (Operators.CompareString(table.Rows[0]["IncnotRep"].ToString(), "True", false) == 0)
				{
					this.sprITRUReasons_Sheet1.Cells[this.i, 0].Value = 2;
					this.i++;
				}
				if (Operators.CompareString(table.Rows[0]["wrongHeadInc"].ToString(), "True", false) == 0)
				{
					this.sprITRUReasons_Sheet1.Cells[this.i, 0].Value = 3;
					this.i++;
				}
				if (Operators.CompareString(table.Rows[0]["Reducarfwd"].ToString(), "True", false) == 0)
				{
					this.sprITRUReasons_Sheet1.Cells[this.i, 0].Value = 4;
					this.i++;
				}
				if (Operators.CompareString(table.Rows[0]["ReduunabsDepr"].ToString(), "True", false) == 0)
				{
					this.sprITRUReasons_Sheet1.Cells[this.i, 0].Value = 5;
					this.i++;
				}
				if (Operators.CompareString(table.Rows[0]["RedTaxcredit"].ToString(), "True", false) == 0)
				{
					this.sprITRUReasons_Sheet1.Cells[this.i, 0].Value = 6;
					this.i++;
				}
				if (Operators.CompareString(table.Rows[0]["wrongRateTax"].ToString(), "True", false) == 0)
				{
					this.sprITRUReasons_Sheet1.Cells[this.i, 0].Value = 7;
					this.i++;
				}
				if (Operators.CompareString(table.Rows[0]["OtherRate"].ToString(), "True", false) == 0)
				{
					this.sprITRUReasons_Sheet1.Cells[this.i, 0].Value = "OTH";
					this.i++;
				}
				if (Conversion.Val(table.Rows[0]["IntUS234B"].ToString()) > 0.0)
				{
					this.txtInterest234B.Text = Conversions.ToString(Conversion.Val(this.txtInterest234B.Text) + Conversion.Val(table.Rows[0]["IntUS234B"].ToString()));
				}
				TPITRMod1.strsql = "Select * from ITRUDep where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
				table = new DataTable();
				table = Connect.GetTable(TPITRMod1.strsql);
				int depLastRow = checked(table.Rows.Count - 1);
				int depRow = 0;
				while (depRow <= depLastRow)
				{
					if (depRow >= checked(this.sprITRUReturn_Sheet1.RowCount - 1))
					{
						SheetView sprITRUReturn_Sheet = this.sprITRUReturn_Sheet1;
						SheetView sprITRUReturn_Sheet2 = sprITRUReturn_Sheet;
						sprITRUReturn_Sheet.RowCount = checked(sprITRUReturn_Sheet2.RowCount + 1);
					}
					this.sprITRUReturn_Sheet1.Cells[depRow, 0].Text = Conversions.ToString(table.Rows[depRow]["DepYear"]);
					this.sprITRUReturn_Sheet1.Cells[depRow, 1].Text = Conversions.ToString(table.Rows[depRow]["RevRet"]);
					this.sprITRUReturn_Sheet1.Cells[depRow, 2].Text = Conversions.ToString(table.Rows[depRow]["UpdRet"]);
					depRow = checked(depRow + 1);
				}
				TPITRMod1.strsql = "Select * from ITRUTaxDetails where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
				table = new DataTable();
				table = Connect.GetTable(TPITRMod1.strsql);
				int taxLastRow = checked(table.Rows.Count - 1);
				int taxRow = 0;
				while (taxRow <= taxLastRow)
				{
					if (Operators.ConditionalCompareObjectEqual(table.Rows[taxRow]["PaymentType"], "140B(1)", false))
					{
						if (row140B >= checked(this.sprITRUTxPayment_Sheet1.RowCount - 1))
						{
							SheetView sprITRUTxPayment_Sheet = this.sprITRUTxPayment_Sheet1;
							SheetView sprITRUTxPayment_Sheet2 = sprITRUTxPayment_Sheet;
							sprITRUTxPayment_Sheet.RowCount = checked(sprITRUTxPayment_Sheet2.RowCount + 1);
						}
						this.sprITRUTxPayment_Sheet1.Cells[(int)row140B, 0].Text = Conversions.ToString(table.Rows[taxRow]["Bsrcode"]);
						this.sprITRUTxPayment_Sheet1.Cells[(int)row140B, 1].Text = Conversions.ToString(table.Rows[taxRow]["Paymdate"]);
						this.sprITRUTxPayment_Sheet1.Cells[(int)row140B, 2].Text = Conversions.ToString(table.Rows[taxRow]["Challanno"]);
						this.sprITRUTxPayment_Sheet1.Cells[(int)row140B, 3].Text = Conversions.ToString(table.Rows[taxRow]["Amt"]);
						row140B = checked((short)(row140B + 1));
					}
					else
					{
						if (rowOther >= checked(this.sprITRUTxPayment2_Sheet1.RowCount - 1))
						{
							SheetView sprITRUTxPayment2_Sheet = this.sprITRUTxPayment2_Sheet1;
							SheetView sprITRUTxPayment2_Sheet2 = sprITRUTxPayment2_Sheet;
							sprITRUTxPayment2_Sheet.RowCount = checked(sprITRUTxPayment2_Sheet2.RowCount + 1);
						}
						this.sprITRUTxPayment2_Sheet1.Cells[(int)rowOther, 0].Text = Conversions.ToString(table.Rows[taxRow]["Bsrcode"]);
						this.sprITRUTxPayment2_Sheet1.Cells[(int)rowOther, 1].Text = Conversions.ToString(table.Rows[taxRow]["Paymdate"]);
						this.sprITRUTxPayment2_Sheet1.Cells[(int)rowOther, 2].Text = Conversions.ToString(table.Rows[taxRow]["Challanno"]);
						this.sprITRUTxPayment2_Sheet1.Cells[(int)rowOther, 3].Text = Conversions.ToString(table.Rows[taxRow]["Amt"]);
						rowOther = checked((short)(rowOther + 1));
					}
					taxRow = checked(taxRow + 1);
				}
				this.sprITRUTxPayment_Change(null, null);
				this.sprITRUTxPayment2_Change(null, null);
				TPITRMod1.strsql = "Select * from ITRUDep where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
				table = new DataTable();
				table = Connect.GetTable(TPITRMod1.strsql);
				int retLastRow = checked(table.Rows.Count - 1);
				int retRow = 0;
				while (retRow <= retLastRow)
				{
					if (retRow >= checked(this.sprITRUReturn_Sheet1.RowCount - 1))
					{
						SheetView sprITRUReturn_Sheet = this.sprITRUReturn_Sheet1;
						SheetView sprITRUReturn_Sheet2 = sprITRUReturn_Sheet;
						sprITRUReturn_Sheet.RowCount = checked(sprITRUReturn_Sheet2.RowCount + 1);
					}
					this.sprITRUReturn_Sheet1.Cells[retRow, 0].Text = table.Rows[retRow]["DepYear"].ToString();
					this.sprITRUReturn_Sheet1.Cells[retRow, 1].Text = table.Rows[retRow]["RevRet"].ToString();
					this.sprITRUReturn_Sheet1.Cells[retRow, 2].Text = table.Rows[retRow]["UpdRet"].ToString();
					retRow = checked(retRow + 1);
				}
			}
		}

		private void Fill80CCEDetails()
		{
			try
			{
				ProjectData.ClearProjectError();
				DataTable table = new DataTable();
				string investmentDesc = "";
				this.spr80CDetails_Sheet1.ClearRange(0, 0, this.spr80CDetails_Sheet1.RowCount, this.spr80CDetails_Sheet1.ColumnCount, true);
				TPITRMod1.strsql = "select * from Investment80CCE where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "'  and AY='" + TPITRMod1.strAY.ToString() + "'";
				table = Connect.GetTable(TPITRMod1.strsql);
				short sheetRow = 0;
				short lastRow = checked((short)(table.Rows.Count - 1));
				short rowCount = 0;
				for (;;)
				{
					int currentRow = (int)rowCount;
					if (currentRow > (int)lastRow)
					{
						break;
					}
					investmentDesc = table.Rows[(int)rowCount]["InvestmentDesc"].ToString();
					if (!(Operators.CompareString(investmentDesc, "80CCD(1)", false) == 0 || Operators.CompareString(investmentDesc, "80CCC", false) == 0))
					{
						if ((int)sheetRow >= checked(this.spr80CDetails_Sheet1.RowCount - 1))
						{
							SheetView spr80CDetails_Sheet = this.spr80CDetails_Sheet1;
							SheetView spr80CDetails_Sheet2 = spr80CDetails_Sheet;
							spr80CDetails_Sheet.RowCount = checked(spr80CDetails_Sheet2.RowCount + 1);
						}
						this.spr80CDetails_Sheet1.Cells[(int)sheetRow, 0].Value = table.Rows[(int)rowCount]["InvestmentAmt"].ToString();
						this.spr80CDetails_Sheet1.Cells[(int)sheetRow, 1].Text = table.Rows[(int)rowCount]["InvestmentOthInfo"].ToString();
						sheetRow = checked((short)(sheetRow + 1));
					}
					rowCount = checked((short)(rowCount + 1));
				}
				this.spr80CDetails_Change(null, null);
			}
			catch (Exception ex)
			{
				ProjectData.SetProjectError(ex);
				string errorSource = "frmITR-1_25 - Fill80CCEDetails()";
				ClsError.LogError(ref errorSource);
				ClsError.ReportErrors();
				ProjectData.ClearProjectError();
			}
		}

		private void FillHPInterestonBorrowedcapital()
		{
			TPITRMod1.strsql = "Select InterestFrom,BankName,LoanACNo,LoanSanctionDate,LoanTotAmt,LoanOutStandingAmt,IntAmt From HPIntBorrowCap WHERE  AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
			DataTable table = Connect.GetTable(TPITRMod1.strsql);
			if (Conversion.Val(this.txtHpInterest.Text) > 0.0 && table.Rows.Count > 0)
			{
				short lastRow = checked((short)(table.Rows.Count - 1));
				short row = 0;
				while (row <= lastRow)
				{
					if (row >= this.sprHPInterest_Sheet1.RowCount)
					{
						SheetView sprHPInterest_Sheet = this.sprHPInterest_Sheet1;
						SheetView sprHPInterest_Sheet2 = sprHPInterest_Sheet;
						sprHPInterest_Sheet.RowCount = checked(sprHPInterest_Sheet2.RowCount + 1);
					}
					this.sprHPInterest_Sheet1.Cells[(int)row, 0].Text = table.Rows[(int)row]["InterestFrom"].ToString();
					this.sprHPInterest_Sheet1.Cells[(int)row, 1].Text = table.Rows[(int)row]["BankName"].ToString();
					this.sprHPInterest_Sheet1.Cells[(int)row, 2].Text = table.Rows[(int)row]["LoanACNo"].ToString();
					if (Information.IsDate(table.Rows[(int)row]["LoanSanctionDate"].ToString()))
					{
						this.sprHPInterest_Sheet1.Cells[(int)row, 3].Text = table.Rows[(int)row]["LoanSanctionDate"].ToString();
					}
					this.sprHPInterest_Sheet1.Cells[(int)row, 4].Text = Conversions.ToString(Conversion.Val(table.Rows[(int)row]["LoanTotAmt"].ToString()));
					this.sprHPInterest_Sheet1.Cells[(int)row, 5].Text = Conversions.ToString(Conversion.Val(table.Rows[(int)row]["LoanOutStandingAmt"].ToString()));
					this.sprHPInterest_Sheet1.Cells[(int)row, 6].Text = Conversions.ToString(Conversion.Val(table.Rows[(int)row]["IntAmt"].ToString()));
					row += 1;
				}
			}
			this.sprHPInterest_Change(null, null);
		}

		private void FillDeduction80E_80EE_80EEA_80EEB_Details()
		{
			TPITRMod1.strsql = "select * from Deduction80EDetails where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "'  and AY='" + TPITRMod1.strAY.ToString() + "' and Section='80E'";
			DataTable table = Connect.GetTable(TPITRMod1.strsql);
			if (this.bln80EDetails)
			{
				short lastRow = checked((short)(table.Rows.Count - 1));
				short row = 0;
				while (row <= lastRow)
				{
					if (row >= checked(this.sprInt80E_Sheet1.RowCount - 1))
					{
						SheetView sprInt80E_Sheet = this.sprInt80E_Sheet1;
						SheetView sprInt80E_Sheet2 = sprInt80E_Sheet;
						sprInt80E_Sheet.RowCount = checked(sprInt80E_Sheet2.RowCount + 1);
					}
					this.sprInt80E_Sheet1.Cells[(int)row, 0].Text = table.Rows[(int)row]["LoanTakenFrom"].ToString();
					this.sprInt80E_Sheet1.Cells[(int)row, 1].Text = table.Rows[(int)row]["BankName"].ToString();
					this.sprInt80E_Sheet1.Cells[(int)row, 2].Text = table.Rows[(int)row]["LoanACNo"].ToString();
					this.sprInt80E_Sheet1.Cells[(int)row, 3].Text = table.Rows[(int)row]["LoanSanctionDate"].ToString();
					this.sprInt80E_Sheet1.Cells[(int)row, 4].Value = Conversion.Val(table.Rows[(int)row]["LoanTotAmt"].ToString());
					this.sprInt80E_Sheet1.Cells[(int)row, 5].Value = Conversion.Val(table.Rows[(int)row]["LoanOutSandingAmt"].ToString());
					this.sprInt80E_Sheet1.Cells[(int)row, 6].Value = Conversion.Val(table.Rows[(int)row]["LoanIntAmt"].ToString());
					row += 1;
				}
				this.sprInt80E_Change(null, null);
			}
			TPITRMod1.strsql = "select * from Deduction80EDetails where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "'  and AY='" + TPITRMod1.strAY.ToString() + "' and Section='80EE'";
			table = Connect.GetTable(TPITRMod1.strsql);
			if (this.bln80EEDetails)
			{
				short lastRow = checked((short)(table.Rows.Count - 1));
				short row = 0;
				while (row <= lastRow)
				{
					if (row >= checked(this.sprInt80EE_Sheet1.RowCount - 1))
					{
						SheetView sprInt80EE_Sheet = this.sprInt80EE_Sheet1;
						SheetView sprInt80EE_Sheet2 = sprInt80EE_Sheet;
						sprInt80EE_Sheet.RowCount = checked(sprInt80EE_Sheet2.RowCount + 1);
					}
					this.sprInt80EE_Sheet1.Cells[(int)row, 0].Text = table.Rows[(int)row]["LoanTakenFrom"].ToString();
					this.sprInt80EE_Sheet1.Cells[(int)row, 1].Text = table.Rows[(int)row]["BankName"].ToString();
					this.sprInt80EE_Sheet1.Cells[(int)row, 2].Text = table.Rows[(int)row]["LoanACNo"].ToString();
					this.sprInt80EE_Sheet1.Cells[(int)row, 3].Text = table.Rows[(int)row]["LoanSanctionDate"].ToString();
					this.sprInt80EE_Sheet1.Cells[(int)row, 4].Value = Conversion.Val(table.Rows[(int)row]["LoanTotAmt"].ToString());
					this.sprInt80EE_Sheet1.Cells[(int)row, 5].Value = Conversion.Val(table.Rows[(int)row]["LoanOutSandingAmt"].ToString());
					this.sprInt80EE_Sheet1.Cells[(int)row, 6].Value = Conversion.Val(table.Rows[(int)row]["LoanIntAmt"].ToString());
					row += 1;
				}
				this.sprInt80EE_Change(null, null);
			}
			TPITRMod1.strsql = "select * from Deduction80EDetails where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "'  and AY='" + TPITRMod1.strAY.ToString() + "' and Section='80EEA'";
			table = Connect.GetTable(TPITRMod1.strsql);
			this.txt80EEAStampValue.Text = "";
			if (this.bln80EEADetails)
			{
				short lastRow = checked((short)(table.Rows.Count - 1));
				short row = 0;
				while (row <= lastRow)
				{
					if (row >= checked(this.sprInt80EEA_Sheet1.RowCount - 1))
					{
						SheetView sprInt80EEA_Sheet = this.sprInt80EEA_Sheet1;
						SheetView sprInt80EEA_Sheet2 = sprInt80EEA_Sheet;
						sprInt80EEA_Sheet.RowCount = checked(sprInt80EEA_Sheet2.RowCount + 1);
					}
					this.txt80EEAStampValue.Text = Conversions.ToString(Conversion.Val(this.txt80EEAStampValue.Text) + Conversion.Val(table.Rows[(int)row]["PropertyStampValue"].ToString()));
					this.sprInt80EEA_Sheet1.Cells[(int)row, 0].Text = table.Rows[(int)row]["LoanTakenFrom"].ToString();
					this.sprInt80EEA_Sheet1.Cells[(int)row, 1].Text = table.Rows[(int)row]["BankName"].ToString();
					this.sprInt80EEA_Sheet1.Cells[(int)row, 2].Text = table.Rows[(int)row]["LoanACNo"].ToString();
					this.sprInt80EEA_Sheet1.Cells[(int)row, 3].Text = table.Rows[(int)row]["LoanSanctionDate"].ToString();
					this.sprInt80EEA_Sheet1.Cells[(int)row, 4].Value = Conversion.Val(table.Rows[(int)row]["LoanTotAmt"].ToString());
					this.sprInt80EEA_Sheet1.Cells[(int)row, 5].Value = Conversion.Val(table.Rows[(int)row]["LoanOutSandingAmt"].ToString());
					this.sprInt80EEA_Sheet1.Cells[(int)row, 6].Value = Conversion.Val(table.Rows[(int)row]["LoanIntAmt"].ToString());
					row += 1;
				}
				this.sprInt80EEA_Change(null, null);
			}
			TPITRMod1.strsql = "select * from Deduction80EDetails where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "'  and AY='" + TPITRMod1.strAY.ToString() + "' and Section='80EEB'";
			table = Connect.GetTable(TPITRMod1.strsql);
			if (this.bln80EEBDetails)
			{
				short lastRow = checked((short)(table.Rows.Count - 1));
				short row = 0;
				while (row <= lastRow)
				{
					if (row >= checked(this.sprInt80EEB_Sheet1.RowCount - 1))
					{
						SheetView sprInt80EEB_Sheet = this.sprInt80EEB_Sheet1;
						SheetView sprInt80EEB_Sheet2 = sprInt80EEB_Sheet;
						sprInt80EEB_Sheet.RowCount = checked(sprInt80EEB_Sheet2.RowCount + 1);
					}
					this.sprInt80EEB_Sheet1.Cells[(int)row, 0].Text = table.Rows[(int)row]["LoanTakenFrom"].ToString();
					this.sprInt80EEB_Sheet1.Cells[(int)row, 1].Text = table.Rows[(int)row]["BankName"].ToString();
					this.sprInt80EEB_Sheet1.Cells[(int)row, 2].Text = table.Rows[(int)row]["LoanACNo"].ToString();
					this.sprInt80EEB_Sheet1.Cells[(int)row, 3].Text = table.Rows[(int)row]["LoanSanctionDate"].ToString();
					this.sprInt80EEB_Sheet1.Cells[(int)row, 4].Value = Conversion.Val(table.Rows[(int)row]["LoanTotAmt"].ToString());
					this.sprInt80EEB_Sheet1.Cells[(int)row, 5].Value = Conversion.Val(table.Rows[(int)row]["LoanOutSandingAmt"].ToString());
					this.sprInt80EEB_Sheet1.Cells[(int)row, 6].Value = Conversion.Val(table.Rows[(int)row]["LoanIntAmt"].ToString());
					this.sprInt80EEB_Sheet1.Cells[(int)row, 7].Value = table.Rows[(int)row]["VehicleRegNo"].ToString();
					row += 1;
				}
				this.sprInt80EEB_Change(null, null);
			}
		}
	}
}
