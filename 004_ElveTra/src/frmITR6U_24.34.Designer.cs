using System;
using System.Data;
using System.Drawing;
using System.IO;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using VB = Microsoft.VisualBasic.CompilerServices;
namespace ElveTra
{
	public partial class frmITR6U_24 : Form
	{
		private void txt115TD_1_TextChanged(object sender, EventArgs e)
		{
			this.txt115TD_3.Text = Conversions.ToString(Conversion.Val(this.txt115TD_1.Text) + Conversion.Val(this.txt115TD_2.Text));
			this.txt115TD_4iv.Text = Conversions.ToString(Conversion.Val(this.txt115TD_4i.Text) + Conversion.Val(this.txt115TD_4ii.Text) + Conversion.Val(this.txt115TD_4iii.Text));
			this.txt115TD_6.Text = Conversions.ToString(Conversion.Val(this.txt115TD_3.Text) - Conversion.Val(this.txt115TD_4iv.Text) - Conversion.Val(this.txt115TD_5.Text));
			this.txt115TD_10.Text = Conversions.ToString(Conversion.Val(this.txt115TD_7.Text) + Conversion.Val(this.txt115TD_8.Text));
			this.txt115TD_12.Text = Conversions.ToString(Conversion.Val(this.txt115TD_10.Text) - Conversion.Val(this.txt115TD_11.Text));
			if (Conversion.Val(this.txt115TD_12.Text) < 0.0)
			{
				this.txt115TD_12.Text = Conversions.ToString(0);
			}
			this.txtNetTaxpay115TD.Text = Conversions.ToString(Conversion.Val(this.txt115TD_12.Text));
		}

		private void FillITRU()
		{
			TPITRMod1.strsql = "Select * from ITRU where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
			DataTable table = Connect.GetTable(TPITRMod1.strsql);
			short num = 0;
			short num2 = 0;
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
				this.txtITRUTotIncPartBTI.Text = this.txtBalanceTotalIncome.Text;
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
					this.i = checked(this.i + 1);
				}
				if (Operators.CompareString(table.Rows[0]["IncnotRep"].ToString(), "True", false) == 0)
				{
					this.sprITRUReasons_Sheet1.Cells[this.i, 0].Value = 2;
					this.i = checked(this.i + 1);
				}
				if (Operators.CompareString(table.Rows[0]["wrongHeadInc"].ToString(), "True", false) == 0)
				{
					this.sprITRUReasons_Sheet1.Cells[this.i, 0].Value = 3;
					this.i = checked(this.i + 1);
				}
				if (Operators.CompareString(table.Rows[0]["Reducarfwd"].ToString(), "True", false) == 0)
				{
					this.sprITRUReasons_Sheet1.Cells[this.i, 0].Value = 4;
					this.i = checked(this.i + 1);
				}
				if (Operators.CompareString(table.Rows[0]["ReduunabsDepr"].ToString(), "True", false) == 0)
				{
					this.sprITRUReasons_Sheet1.Cells[this.i, 0].Value = 5;
					this.i = checked(this.i + 1);
				}
				if (Operators.CompareString(table.Rows[0]["RedTaxcredit"].ToString(), "True", false) == 0)
				{
					this.sprITRUReasons_Sheet1.Cells[this.i, 0].Value = 6;
					this.i = checked(this.i + 1);
				}
				if (Operators.CompareString(table.Rows[0]["wrongRateTax"].ToString(), "True", false) == 0)
				{
					this.sprITRUReasons_Sheet1.Cells[this.i, 0].Value = 7;
					this.i = checked(this.i + 1);
				}
				if (Operators.CompareString(table.Rows[0]["OtherRate"].ToString(), "True", false) == 0)
				{
					this.sprITRUReasons_Sheet1.Cells[this.i, 0].Value = "OTH";
					this.i = checked(this.i + 1);
				}
				if (Operators.CompareString(table.Rows[0]["chkLossNotReported"].ToString(), "True", false) == 0)
				{
					this.sprITRUReasons_Sheet1.Cells[this.i, 0].Value = 8;
					this.i = checked(this.i + 1);
				}
				if (Operators.CompareString(table.Rows[0]["Chk148"].ToString(), "True", false) == 0)
				{
					this.sprITRUReasons_Sheet1.Cells[this.i, 0].Value = 9;
					this.i = checked(this.i + 1);
				}
				this.mskDate148.Text = table.Rows[0]["MskDate148"].ToString();
				this.txtDINNo.Text = table.Rows[0]["txtDIN148"].ToString();
				if (Conversion.Val(table.Rows[0]["IntUS234B"].ToString()) > 0.0)
				{
					this.txtInt234B.Text = Conversions.ToString(Conversion.Val(this.txtInt234B.Text) + Conversion.Val(table.Rows[0]["IntUS234B"].ToString()));
				}
				TPITRMod1.strsql = "Select * from ITRUDep where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
				table = new DataTable();
				table = Connect.GetTable(TPITRMod1.strsql);
				checked
				{
					int num3 = table.Rows.Count - 1;
					for (int j = 0; j <= num3; j++)
					{
						if (j >= this.sprITRUReturn_Sheet1.RowCount - 1)
						{
							this.sprITRUReturn_Sheet1.RowCount += 1;
						}
						this.sprITRUReturn_Sheet1.Cells[j, 0].Text = Conversions.ToString(table.Rows[j]["DepYear"]);
						this.sprITRUReturn_Sheet1.Cells[j, 1].Text = Conversions.ToString(table.Rows[j]["RevRet"]);
						this.sprITRUReturn_Sheet1.Cells[j, 2].Text = Conversions.ToString(table.Rows[j]["UpdRet"]);
					}
					TPITRMod1.strsql = "Select * from ITRUTaxDetails where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
					table = new DataTable();
					table = Connect.GetTable(TPITRMod1.strsql);
					int num4 = table.Rows.Count - 1;
					for (int j = 0; j <= num4; j++)
					{
						if (Operators.ConditionalCompareObjectEqual(table.Rows[j]["PaymentType"], "140B(1)", false))
						{
							if (num >= this.sprITRUTxPayment_Sheet1.RowCount - 1)
							{
								this.sprITRUTxPayment_Sheet1.RowCount += 1;
							}
							this.sprITRUTxPayment_Sheet1.Cells[num, 0].Text = Conversions.ToString(table.Rows[j]["Bsrcode"]);
							this.sprITRUTxPayment_Sheet1.Cells[num, 1].Text = Conversions.ToString(table.Rows[j]["Paymdate"]);
							this.sprITRUTxPayment_Sheet1.Cells[num, 2].Text = Conversions.ToString(table.Rows[j]["Challanno"]);
							this.sprITRUTxPayment_Sheet1.Cells[num, 3].Text = Conversions.ToString(table.Rows[j]["Amt"]);
							num++;
						}
						else
						{
							if (num2 >= this.sprITRUTxPayment2_Sheet1.RowCount - 1)
							{
								this.sprITRUTxPayment2_Sheet1.RowCount += 1;
							}
							this.sprITRUTxPayment2_Sheet1.Cells[num2, 0].Text = Conversions.ToString(table.Rows[j]["Bsrcode"]);
							this.sprITRUTxPayment2_Sheet1.Cells[num2, 1].Text = Conversions.ToString(table.Rows[j]["Paymdate"]);
							this.sprITRUTxPayment2_Sheet1.Cells[num2, 2].Text = Conversions.ToString(table.Rows[j]["Challanno"]);
							this.sprITRUTxPayment2_Sheet1.Cells[num2, 3].Text = Conversions.ToString(table.Rows[j]["Amt"]);
							num2++;
						}
					}
					this.sprITRUTxPayment_Change(null, null);
					this.sprITRUTxPayment2_Change(null, null);
					TPITRMod1.strsql = "Select * from ITRUDep where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
					table = new DataTable();
					table = Connect.GetTable(TPITRMod1.strsql);
					int num5 = table.Rows.Count - 1;
					for (int j = 0; j <= num5; j++)
					{
						if (j >= this.sprITRUReturn_Sheet1.RowCount - 1)
						{
							this.sprITRUReturn_Sheet1.RowCount += 1;
						}
						this.sprITRUReturn_Sheet1.Cells[j, 0].Text = table.Rows[j]["DepYear"].ToString();
						this.sprITRUReturn_Sheet1.Cells[j, 1].Text = table.Rows[j]["RevRet"].ToString();
						this.sprITRUReturn_Sheet1.Cells[j, 2].Text = table.Rows[j]["UpdRet"].ToString();
					}
				}
			}
		}

		private void sprEmtDTAA_Change(object sender, ChangeEventArgs e)
		{
			this.txtExemptDTAA.Text = Conversions.ToString(0);
			int rowCount = checked(this.sprEmtDTAA_Sheet1.NonEmptyRowCount - 1);
			this.i = 0;
			while (this.i <= rowCount)
			{
				this.txtExemptDTAA.Text = Conversions.ToString(Conversion.Val(this.txtExemptDTAA.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprEmtDTAA_Sheet1.Cells[this.i, 0].Value)));
				this.i = checked(this.i + 1);
			}
		}

		private void sprEmtDTAA_ComboCloseUp(object sender, EditorNotifyEventArgs e)
		{
			if (this.sprEmtDTAA_Sheet1.Cells[e.Row, 2].Text.Contains("-"))
			{
				string text = this.sprEmtDTAA_Sheet1.Cells[e.Row, 2].Text;
				this.sprEmtDTAA_Sheet1.Cells[e.Row, 2].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[0]);
				this.sprEmtDTAA_Sheet1.Cells[e.Row, 3].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[1]);
			}
		}

		private void PicSave_Click(object sender, EventArgs e)
		{
			this.blnSaveReturn = true;
			if (Operators.CompareString(TPITRMod1.strAY, "2025-26", false) >= 0)
			{
				TPITRMod1.OldITRMsg();
				return;
			}
			int num2 = checked(this.sprSTCGLand_Sheet1.NonEmptyColumnCount - 1);
			this.i = 4;
			while (this.i <= num2)
			{
				if (Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCGLand_Sheet1.Cells[4, this.i].Value)) > 0.0 && (!Information.IsDate(this.sprSTCGLand_Sheet1.Cells[14, this.i].Text) | !Information.IsDate(this.sprSTCGLand_Sheet1.Cells[15, this.i].Text)) && TPITRMod1.ShowDialogMSG("In Schedule CG (STCG),From sale of land or building or both- Please enter the valid Date of Purchase or Date of Sales.") == DialogResult.Yes)
				{
					return;
				}
				this.i = checked(this.i + 1);
			}
			num2 = checked(this.sprLTCGLand_Sheet1.NonEmptyColumnCount - 1);
			this.i = 4;
			while (this.i <= num2)
			{
				if (Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCGLand_Sheet1.Cells[4, this.i].Value)) > 0.0 && (!Information.IsDate(this.sprLTCGLand_Sheet1.Cells[15, this.i].Text) | !Information.IsDate(this.sprLTCGLand_Sheet1.Cells[16, this.i].Text)) && TPITRMod1.ShowDialogMSG("In Schedule CG (LTCG),From sale of land or building or both- Please enter the valid Date of Purchase or Date of Sales.") == DialogResult.Yes)
				{
					return;
				}
				this.i = checked(this.i + 1);
			}
			if (Operators.CompareString(TPITRMod1.DBPath, "", false) == 0)
			{
				Interaction.MsgBox("Please give shared folder path in Application Settings.After that Click here to Save Data.", MsgBoxStyle.OkOnly, null);
				return;
			}
			string text;
			if (Operators.CompareString(this.cboReturnType.Text, "Revised", false) == 0)
			{
				text = TPITRMod1.DBPath + "\\ITR\\ITR-6 " + TPITRMod1.intAssesseeNo.ToString() + " " + TPITRMod1.strAY + "R";
			}
			else if (Operators.CompareString(this.cboReturnType.Text, "Rectification", false) == 0)
			{
				text = TPITRMod1.DBPath + "\\ITR\\ITR-6 " + TPITRMod1.intAssesseeNo.ToString() + " " + TPITRMod1.strAY + "T";
			}
			else if (Operators.CompareString(this.cboReturnType.Text, "Defective Return u/s139(9)", false) == 0)
			{
				text = TPITRMod1.DBPath + "\\ITR\\ITR-6 " + TPITRMod1.intAssesseeNo.ToString() + " " + TPITRMod1.strAY + "D";
			}
			else
			{
				text = TPITRMod1.DBPath + "\\ITR\\ITR-6 " + TPITRMod1.intAssesseeNo.ToString() + " " + TPITRMod1.strAY;
			}
			string text2 = TPITRMod1.DBPath + "\\ITR";
			if (!Microsoft.VisualBasic.FileIO.FileSystem.DirectoryExists(text2))
			{
				Microsoft.VisualBasic.FileIO.FileSystem.CreateDirectory(text2);
			}
			if (Microsoft.VisualBasic.FileIO.FileSystem.FileExists(text))
			{
				Microsoft.VisualBasic.FileIO.FileSystem.DeleteFile(text);
			}
			if (!this.GenerateJson(text))
			{
				TPITRMod1.ShowErrorMessage("");
			}
			if (TPITRMod1.blnSaveinDB)
			{
				clsSaveXMLtoDB saveXmlToDb = new clsSaveXMLtoDB();
				saveXmlToDb.savefilestoDB("ITR6", text);
			}
			this.lblFillFrom.Text = "Form Saved";
			this.lblFillFrom.ForeColor = Color.Red;
		}

		private void PicValidateData_Click(object sender, EventArgs e)
		{
			this.CheckJsonFileForValidation(0);
		}

		private void PicImportXML_Click(object sender, EventArgs e)
		{
			this.Cursor = Cursors.WaitCursor;
			OpenFileDialog openFileDialog = new OpenFileDialog();
			openFileDialog.DefaultExt = ".json";
			openFileDialog.Filter = "json File (*.json)|*.json";
			if (openFileDialog.ShowDialog() != DialogResult.Cancel)
			{
				this.ClearForm();
				this.ImportFromJson(openFileDialog.FileName);
				this.lblFillFrom.Text = "Fill From Import json";
				this.lblFillFrom.ForeColor = Color.Blue;
			}
			this.Cursor = Cursors.Default;
		}
	}
}
