/*
 * Part of a Windows Forms class for an updated-return (ITRU) screen that loads saved data, drives
 * validation and writes a JSON file. It shares state through the TPITRMod1 module (assessee
 * number, assessment year and the reused SQL string in strsql) and reads data through Connect.
 * FillITRU reads saved rows from the ITRU, ITRUDep and ITRUTaxDetails tables for the current
 * assessee and year and pushes them into text boxes and FarPoint Spread grids. The click handlers
 * refill the form from computation data, run validation, or gate JSON generation to a chosen file
 * and then check bank accounts. Applicability_PartBTIB1 matches against the list built by
 * FillArrPartBT1AppItem, and ListExemptionClaimed rebuilds the section choices that feed that
 * match.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Drawing.Imaging;
using System.IO;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;

namespace ElveTra
{
	public partial class frmITR7U_25 : Form
	{
		/// <summary>
		/// Loads a previously saved updated return for TPITRMod1.intAssesseeNo and TPITRMod1.strAY.
		/// Nothing on the form changes when ITRU has no matching row, and the dependent tables are
		/// read only inside that branch.
		/// </summary>
		private void FillITRU()
		{
			// The query text is kept in the shared TPITRMod1.strsql field, which each later query
			// in this method overwrites before calling Connect.GetTable.
			TPITRMod1.strsql = "Select * from ITRU where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
			DataTable dataTable = Connect.GetTable(TPITRMod1.strsql);
			if (dataTable.Rows.Count > 0)
			{
				// The label records that the form now holds saved data rather than computed data.
				lblFillFrom.Text = "Open Saved Data";
				cboITRUITRType.Text = dataTable.Rows[0]["Revretu"].ToString();
				mskITRUpan.Text = dataTable.Rows[0]["Pan"].ToString();
				txtITRUAssesseeName.Text = dataTable.Rows[0]["AssName"].ToString();
				txtITRUAdhaarNo.Text = dataTable.Rows[0]["AdhaarNo"].ToString();
				txtITRUAdhaarId.Text = dataTable.Rows[0]["AadharId"].ToString();
				cboITRUField139.Text = dataTable.Rows[0]["Wfield"].ToString();
				cboITRUAssyr.Text = dataTable.Rows[0]["PreFiledRet"].ToString();
				txtITRUAck.Text = dataTable.Rows[0]["Ackno"].ToString();
				mskITRUDate.Text = dataTable.Rows[0]["OriginalDate"].ToString();
				// The original acknowledgement number and filing date are mirrored into a second
				// pair of fields, so both parts of the form show the same values.
				txtOrgAckNo.Text = txtITRUAck.Text;
				mskRetDate.Text = mskITRUDate.Text;
				cboITRUfill139.Text = dataTable.Rows[0]["secthprov"].ToString();
				cboITRUpdatingInc.Text = dataTable.Rows[0]["Itr"].ToString();
				cboITRUTaxcredit.Text = dataTable.Rows[0]["Taxcre"].ToString();
				cboITRUTaxReturn.Text = dataTable.Rows[0]["Updretu"].ToString();
				// Numeric fields go through Conversion.Val and back to text, so a blank or
				// non-numeric value shows as 0 and only a leading number survives; for example
				// "1500abc" becomes "1500".
				txtITRUSal.Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["Incsal"].ToString()));
				txtITRUHP.Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["Inchp"].ToString()));
				txtITRUBP.Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["IncBp"].ToString()));
				txtITRUCG.Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["Inccg"].ToString()));
				txtITRUOS.Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["Incothe"].ToString()));
				txtITRUTotHead.Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["TotaddInc"].ToString()));
				txtITRUtotInconLastValidRet.Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["Totinc"].ToString()));
				txtITRUTotIncPartBTI.Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["TotBTI"].ToString()));
				txtITRUAmtPayable.Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["Amtpay"].ToString()));
				txtITRUAmtRefundable.Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["Amtref"].ToString()));
				txtITRUAmtPayableonLastValidRet.Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["Amtvalidret"].ToString()));
				txtITRURefundClaimed.Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["Refuclaime"].ToString()));
				txtITRURefundIssue.Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["Totrefissue"].ToString()));
				txtITRU234F.Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["Retofinc"].ToString()));
				txtITRURegularSA.Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["Regasstax"].ToString()));
				txtITRUAggTaxLiaRefundIssue.Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["Refuissue"].ToString()));
				txtITRUAggTaxLiaRefundNotIssue.Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["Refunotissue"].ToString()));
				txtITRUAddiTaxLia.Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["Addinc"].ToString()));
				txtITRUNetAmtPayable.Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["Netmt"].ToString()));
				txtITRUTax140B.Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["Taxpaid"].ToString()));
				txtITRURelifamt.Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["Relief89"].ToString()));
				// Setting RowCount to 0 and then to 5 discards any earlier reason codes and leaves
				// five blank rows before refilling.
				sprITRUReasons_Sheet1.RowCount = 0;
				sprITRUReasons_Sheet1.RowCount = 5;
				// i is a form-level counter. Each flag whose stored text is exactly "True"
				// (case-sensitive) takes the next row, so codes are packed from row 0 in flag
				// order. For example, with only IncnotRep and wrongRateTax true, row 0 gets 2 and
				// row 1 gets 7.
				i = 0;
				if (Operators.CompareString(dataTable.Rows[0]["Retpreviously"].ToString(), "True", TextCompare: false) == 0)
				{
					sprITRUReasons_Sheet1.Cells[i, 0].Value = 1;
					i = checked(i + 1);
				}
				if (Operators.CompareString(dataTable.Rows[0]["IncnotRep"].ToString(), "True", TextCompare: false) == 0)
				{
					sprITRUReasons_Sheet1.Cells[i, 0].Value = 2;
					i = checked(i + 1);
				}
				if (Operators.CompareString(dataTable.Rows[0]["wrongHeadInc"].ToString(), "True", TextCompare: false) == 0)
				{
					sprITRUReasons_Sheet1.Cells[i, 0].Value = 3;
					i = checked(i + 1);
				}
				if (Operators.CompareString(dataTable.Rows[0]["Reducarfwd"].ToString(), "True", TextCompare: false) == 0)
				{
					sprITRUReasons_Sheet1.Cells[i, 0].Value = 4;
					i = checked(i + 1);
				}
				if (Operators.CompareString(dataTable.Rows[0]["ReduunabsDepr"].ToString(), "True", TextCompare: false) == 0)
				{
					sprITRUReasons_Sheet1.Cells[i, 0].Value = 5;
					i = checked(i + 1);
				}
				if (Operators.CompareString(dataTable.Rows[0]["RedTaxcredit"].ToString(), "True", TextCompare: false) == 0)
				{
					sprITRUReasons_Sheet1.Cells[i, 0].Value = 6;
					i = checked(i + 1);
				}
				if (Operators.CompareString(dataTable.Rows[0]["wrongRateTax"].ToString(), "True", TextCompare: false) == 0)
				{
					sprITRUReasons_Sheet1.Cells[i, 0].Value = 7;
					i = checked(i + 1);
				}
				if (Operators.CompareString(dataTable.Rows[0]["OtherRate"].ToString(), "True", TextCompare: false) == 0)
				{
					// This last flag writes the text OTH instead of a number.
					sprITRUReasons_Sheet1.Cells[i, 0].Value = "OTH";
					i = checked(i + 1);
				}
				// A positive saved 234B interest is added to whatever txtInt234B already holds
				// rather than replacing it: a box showing 500 with 200 saved ends at 700. A zero
				// or negative saved value leaves the box as it was.
				if (Conversion.Val(dataTable.Rows[0]["IntUS234B"].ToString()) > 0.0)
				{
					txtInt234B.Text = Conversions.ToString(Conversion.Val(txtInt234B.Text) + Conversion.Val(dataTable.Rows[0]["IntUS234B"].ToString()));
				}
				TPITRMod1.strsql = "Select * from ITRUDep where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
				dataTable = new DataTable();
				dataTable = Connect.GetTable(TPITRMod1.strsql);
				// The upper bound is Count - 1, so an empty result gives -1 and the loop exits on
				// its first check.
				int num = checked(dataTable.Rows.Count - 1);
				int num2 = 0;
				while (true)
				{
					int num3 = num2;
					int num4 = num;
					if (num3 > num4)
					{
						break;
					}
					// When the row being written reaches the sheet's last row, the sheet grows by
					// one so that a blank row stays below the data. With RowCount 3, writing index
					// 2 raises it to 4.
					if (num2 >= checked(sprITRUReturn_Sheet1.RowCount - 1))
					{
						SheetView sheetView = sprITRUReturn_Sheet1;
						sheetView.RowCount = checked(sheetView.RowCount + 1);
					}
					sprITRUReturn_Sheet1.Cells[num2, 0].Text = Conversions.ToString(dataTable.Rows[num2]["DepYear"]);
					sprITRUReturn_Sheet1.Cells[num2, 1].Text = Conversions.ToString(dataTable.Rows[num2]["RevRet"]);
					sprITRUReturn_Sheet1.Cells[num2, 2].Text = Conversions.ToString(dataTable.Rows[num2]["UpdRet"]);
					num2 = checked(num2 + 1);
				}
				TPITRMod1.strsql = "Select * from ITRUTaxDetails where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
				dataTable = new DataTable();
				dataTable = Connect.GetTable(TPITRMod1.strsql);
				// Two short counters track the next free row in each payment grid, separately from
				// the source row index num8.
				short num5 = 0;
				short num6 = 0;
				int num7 = checked(dataTable.Rows.Count - 1);
				int num8 = 0;
				while (true)
				{
					int num9 = num8;
					int num4 = num7;
					if (num9 > num4)
					{
						break;
					}
					// Rows whose PaymentType equals "140B(1)" go to the first payment grid, and
					// every other payment type goes to the second.
					if (Operators.ConditionalCompareObjectEqual(dataTable.Rows[num8]["PaymentType"], "140B(1)", TextCompare: false))
					{
						if (num5 >= checked(sprITRUTxPayment_Sheet1.RowCount - 1))
						{
							SheetView sheetView2 = sprITRUTxPayment_Sheet1;
							sheetView2.RowCount = checked(sheetView2.RowCount + 1);
						}
						sprITRUTxPayment_Sheet1.Cells[num5, 0].Text = Conversions.ToString(dataTable.Rows[num8]["Bsrcode"]);
						sprITRUTxPayment_Sheet1.Cells[num5, 1].Text = Conversions.ToString(dataTable.Rows[num8]["Paymdate"]);
						sprITRUTxPayment_Sheet1.Cells[num5, 2].Text = Conversions.ToString(dataTable.Rows[num8]["Challanno"]);
						sprITRUTxPayment_Sheet1.Cells[num5, 3].Text = Conversions.ToString(dataTable.Rows[num8]["Amt"]);
						num5 = checked((short)(num5 + 1));
					}
					else
					{
						if (num6 >= checked(sprITRUTxPayment2_Sheet1.RowCount - 1))
						{
							SheetView sheetView3 = sprITRUTxPayment2_Sheet1;
							sheetView3.RowCount = checked(sheetView3.RowCount + 1);
						}
						sprITRUTxPayment2_Sheet1.Cells[num6, 0].Text = Conversions.ToString(dataTable.Rows[num8]["Bsrcode"]);
						sprITRUTxPayment2_Sheet1.Cells[num6, 1].Text = Conversions.ToString(dataTable.Rows[num8]["Paymdate"]);
						sprITRUTxPayment2_Sheet1.Cells[num6, 2].Text = Conversions.ToString(dataTable.Rows[num8]["Challanno"]);
						sprITRUTxPayment2_Sheet1.Cells[num6, 3].Text = Conversions.ToString(dataTable.Rows[num8]["Amt"]);
						num6 = checked((short)(num6 + 1));
					}
					num8 = checked(num8 + 1);
				}
				// The change handlers are invoked with null sender and arguments after both grids
				// are filled, so anything they derive from grid contents reflects the loaded rows.
				sprITRUTxPayment_Change(null, null);
				sprITRUTxPayment2_Change(null, null);
				// Reads ITRUDep and writes its DepYear, RevRet and UpdRet columns into the return
				// grid with DataRow ToString, using the same row-growth rule as the earlier loop.
				TPITRMod1.strsql = "Select * from ITRUDep where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
				dataTable = new DataTable();
				dataTable = Connect.GetTable(TPITRMod1.strsql);
				int num10 = checked(dataTable.Rows.Count - 1);
				int num11 = 0;
				while (true)
				{
					int num12 = num11;
					int num4 = num10;
					if (num12 > num4)
					{
						break;
					}
					if (num11 >= checked(sprITRUReturn_Sheet1.RowCount - 1))
					{
						SheetView sheetView4 = sprITRUReturn_Sheet1;
						sheetView4.RowCount = checked(sheetView4.RowCount + 1);
					}
					sprITRUReturn_Sheet1.Cells[num11, 0].Text = dataTable.Rows[num11]["DepYear"].ToString();
					sprITRUReturn_Sheet1.Cells[num11, 1].Text = dataTable.Rows[num11]["RevRet"].ToString();
					sprITRUReturn_Sheet1.Cells[num11, 2].Text = dataTable.Rows[num11]["UpdRet"].ToString();
					num11 = checked(num11 + 1);
				}
			}
		}

		/// <summary>
		/// Replaces the form contents with computation data. ClearForm runs first so that
		/// FillFromDataBase starts from an empty form, and the wait cursor covers both calls; the
		/// blue label then marks the source.
		/// </summary>
		private void PicFillFrmComputation_Click(object sender, EventArgs e)
		{
			Cursor = Cursors.WaitCursor;
			ClearForm();
			FillFromDataBase();
			Cursor = Cursors.Default;
			lblFillFrom.Text = "Filled From Computation";
			lblFillFrom.ForeColor = Color.Blue;
		}

		/// <summary>
		/// Runs validation in mode 0, then separately warns when the project/institution grid has
		/// no non-empty rows. That warning appears whatever the validation found.
		/// </summary>
		private void PicValidateData_Click(object sender, EventArgs e)
		{
			CheckJsonForValidation(0);
			if (sprProjectOrInstDtls_Sheet1.NonEmptyRowCount == 0)
			{
				MessageBox.Show("PERSONAL INFORMATION :Enter details of the Project / Institution run By you.", "TaxPro IT", MessageBoxButtons.OK);
			}
		}

		/// <summary>
		/// Generates the return JSON: it checks the year and usage count, calls the license check,
		/// asks for a file, writes and validates it, then flags any refund account that also
		/// belongs to another assessee.
		/// </summary>
		private void PicGenerateJson_Click(object sender, EventArgs e)
		{
			try
			{
				// This is a binary string comparison of the assessment year, so "2026-27" and
				// later years in the same format stop here with TPITRMod1.OldITRMsg.
				if (Operators.CompareString(TPITRMod1.strAY, "2026-27", TextCompare: false) >= 0)
				{
					TPITRMod1.OldITRMsg();
					return;
				}
				TPITRMod1.strsql = "Select * from DatabaseVersion";
				// The Revision value from DatabaseVersion is rounded to an int. A value above 10
				// blocks generation with the limit message, while 10 or below goes on to the
				// license check.
				int num = checked((int)Math.Round(Conversion.Val(Connect.GetTable(TPITRMod1.strsql).Rows[0]["Revision"].ToString())));
				if (num > 10)
				{
					MessageBox.Show("You have consumed all of your 10 Json Generation Instance of Demo / Free Version. For further json generation need to purchase license version. For Purchase License Version Contact Contoso Softworks Co. - 000-0000000 ", "TaxPro IT", MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
				}
				else
				{
					// Generation stops here, with no further action in this method, when
					// Connect.CheckFreeLicense returns false for the return code.
					if (!Connect.CheckFreeLicense(cboReturnCode.Text))
					{
						return;
					}
					blnSaveReturn = false;
					SaveFileDialog saveFileDialog = new SaveFileDialog();
					// The saved XMLFolder option becomes the dialog's starting folder only when
					// the option row exists and that directory is present; otherwise the dialog
					// keeps its default.
					if (TPITRMod1.dtOption.Rows.Count > 0 && TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'").Length != 0 && Directory.Exists(TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'")[0]["KeyValue"].ToString()))
					{
						saveFileDialog.InitialDirectory = TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'")[0]["KeyValue"].ToString();
					}
					saveFileDialog.Filter = "json files (*.json)|*.json|All files (*.*)|*.*";
					saveFileDialog.FilterIndex = 0;
					// The suggested name is the trimmed assessee name, an underscore, the PAN, a
					// return-type suffix and the first four characters of the AY. Index 1 adds
					// 7UR, 2 adds 7UT, 3 adds 7UP and anything else adds 7U, so AY "2025-26" with
					// index 1 gives a name ending in 7UR2025.
					if (cboReturnType.SelectedIndex == 1)
					{
						saveFileDialog.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "7UR" + Strings.Left(TPITRMod1.strAY, 4);
					}
					else if (cboReturnType.SelectedIndex == 2)
					{
						saveFileDialog.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "7UT" + Strings.Left(TPITRMod1.strAY, 4);
					}
					else if (cboReturnType.SelectedIndex == 3)
					{
						saveFileDialog.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "7UP" + Strings.Left(TPITRMod1.strAY, 4);
					}
					else
					{
						saveFileDialog.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "7U" + Strings.Left(TPITRMod1.strAY, 4);
					}
					// Cancelling returns before anything is written, so TPITRMod1.strITRFile keeps
					// its earlier value.
					if (saveFileDialog.ShowDialog() == DialogResult.Cancel)
					{
						return;
					}
					// The chosen path is stored in the shared module before GenerateJSon writes to
					// it, and validation then runs in mode 1 on the result.
					TPITRMod1.strITRFile = saveFileDialog.FileName;
					GenerateJSon(saveFileDialog.FileName);
					CheckJsonForValidation(1);
					string text = "";
					short num2 = 0;
					// Walks the non-empty rows of the bank schedule. With none, the bound is -1
					// and the body never runs. The short index is incremented unchecked inside the
					// checked block.
					int num3 = checked(sprSchBA_Sheet1.NonEmptyRowCount - 1);
					while (true)
					{
						int num4 = num2;
						int num5 = num3;
						if (num4 > num5)
						{
							break;
						}
						checked
						{
							// Only rows whose column 3 reads exactly "Yes" are checked; the
							// message text treats these as refund accounts.
							if (Operators.CompareString(sprSchBA_Sheet1.Cells[num2, 3].Text, "Yes", TextCompare: false) == 0)
							{
								// Backslashes and single quotes are doubled so that the account
								// number can sit inside the quoted SQL literal below.
								string accountNumber = Strings.Trim(sprSchBA_Sheet1.Cells[num2, 2].Text).Replace("\\", "\\\\").Replace("'", "''");
								// Finds the names of other assessees, excluding the current one,
								// that have a Bank row with the same account number.
								TPITRMod1.strsql = "Select AssesseeName from AssesseeInfo where AssesseeNo in (select distinct AssesseeNo from Bank where AccountNumber='" + accountNumber + "' and AssesseeNo <>" + TPITRMod1.intAssesseeNo.ToString() + ")";
								text = Connect.Getsqlvalue(TPITRMod1.strsql, null).ToString();
								// A non-empty result means the account is shared, and an
								// information box shows the names found.
								if (Operators.CompareString(text, "", TextCompare: false) != 0)
								{
									text = text
									  + "#. Bank A/C entered for Refund Details is also assign to Assessee.'"
									  + text
									  + "' please check.";
									Interaction.MsgBox( text, MsgBoxStyle.Information);
								}
							}
							num2 = (short)unchecked(num2 + 1);
						}
					}
				}
			}
			catch (Exception ex)
			{
				// Any exception from the whole sequence is logged under a fixed function label and
				// reported through ClsError. The VB project error is then cleared, so the handler
				// returns normally.
				ProjectData.SetProjectError(ex);
				Exception ex2 = ex;
				string functionName = "frmITR7 - PicGeneratJson";
				ClsError.LogError(ref functionName);
				ClsError.ReportErrors();
				ProjectData.ClearProjectError();
			}
		}

		/// <summary>
		/// Appends 20 "code:label" section strings to ArrPartBT1AppItem. Each call appends them
		/// again, which does not change what Contains returns.
		/// </summary>
		private void FillArrPartBT1AppItem()
		{
			string[] items = new string[20]
			{
				"13A:Section 13A",
				"13B:Section 13B",
				"21:Section(10(21))",
				"22B:Section 10(22B)",
				"23A:Section 10(23A)",
				"23B:Section 10(23B)",
				"23EC:Section 10(23EC)",
				"23ED:Section 10(23ED)",
				"23EE:Section 10(23EE)",
				"29A:Section 10(29A)",
				"23CIIIAB:Section 10(23C)(iiiab)",
				"23CIIIAC:Section 10(23C)(iiiac)",
				"23CIIIAD:Section 10(23C)(iiiad)",
				"23CIIIAE:Section 10(23C)(iiiae)",
				"23D:Section 10(23D)",
				"23DA:Section 10(23DA)",
				"23FB:Section 10(23FB)",
				"24:Section(10(24))",
				"26:Section(10(46))",
				"47:Section(10(47))"
			};
			ArrPartBT1AppItem.AddRange(items);
		}

		/// <summary>
		/// Decides which set of fields holds the income, based on whether the selected section
		/// string is in ArrPartBT1AppItem. Matching is on the whole combo text, so a selection must
		/// equal a list entry exactly, such as "23EC:Section 10(23EC)".
		/// </summary>
		private void Applicability_PartBTIB1()
		{
			// The flag is reset first so that it is true only when the current selection matches.
			blnPartBTIB2 = false;
			if (ArrPartBT1AppItem.Contains(cboSecExemptionClaimed.Text))
			{
				blnPartBTIB2 = true;
				// Values are copied into the T2 fields before the source fields are zeroed below.
				// Reversing that order would copy zeros.
				txtT2STCG15Per.Text = txtTISTCG15Per.Text;
				txtT2STCG20Per.Text = txtTISTCG20Per.Text;
				txtT2STCG30Per.Text = txtTISTCG30Per.Text;
				txtT2STCGDTAA.Text = txtTISTCGDTAA.Text;
				txtT2STCGApp.Text = txtTISTCGApp.Text;
				txtT2LTCG10Per.Text = txtTILTCG10Per.Text;
				txtT2LTCG125Per.Text = txtTILTCG125Per.Text;
				txtT2LTCG20Per.Text = txtTILTCG20Per.Text;
				txtT2LTCGDTAA.Text = txtTILTCGDTAA.Text;
				// Other-source income is copied through Conversion.Val, so a blank box becomes 0,
				// while the other copies keep the text as entered.
				txtT2OS.Text = Conversions.ToString(Conversion.Val(txtOtherIncomeOthSource.Text));
				txtt2CurrentYearLoss.Text = txtCurrentYearLoss.Text;
				txtt2IncChargeableTaxSplRates.Text = txtSpecialRateIncome.Text;
				txtt2IncChrgbleMaxMarginalRates.Text = txtAggregateBTI17.Text;
				// After copying, the first set of boxes is zeroed. This includes house property,
				// profit, anonymous donations and 115BBI, which get no T2 copy in this branch.
				txtHPIncome.Text = Conversions.ToString(0);
				txtProfitGains.Text = Conversions.ToString(0);
				txtTISTCG15Per.Text = Conversions.ToString(0);
				txtTISTCG20Per.Text = Conversions.ToString(0);
				txtTISTCG30Per.Text = Conversions.ToString(0);
				txtTISTCGDTAA.Text = Conversions.ToString(0);
				txtTISTCGApp.Text = Conversions.ToString(0);
				txtTILTCG10Per.Text = Conversions.ToString(0);
				txtTILTCG125Per.Text = Conversions.ToString(0);
				txtTILTCG20Per.Text = Conversions.ToString(0);
				txtTILTCGDTAA.Text = Conversions.ToString(0);
				txtIncomFromOtherSources.Text = Conversions.ToString(0);
				txtCurrentYearLoss.Text = Conversions.ToString(0);
				txtSpecialRateIncome.Text = Conversions.ToString(0);
				txtAnonymousDonations.Text = Conversions.ToString(0);
				txtIncCharge115BBI.Text = Conversions.ToString(0);
				txtAggregateBTI17.Text = Conversions.ToString(0);
			}
			else
			{
				// Without a match, the T2 fields, including house property and business gain, are
				// zeroed and the first set is left as it is.
				txtBt2IncomeFromHP.Text = Conversions.ToString(0);
				txtt2ProfBusGain.Text = Conversions.ToString(0);
				txtT2STCG15Per.Text = Conversions.ToString(0);
				txtT2STCG20Per.Text = Conversions.ToString(0);
				txtT2STCG30Per.Text = Conversions.ToString(0);
				txtT2STCGDTAA.Text = Conversions.ToString(0);
				txtT2STCGApp.Text = Conversions.ToString(0);
				txtT2LTCG10Per.Text = Conversions.ToString(0);
				txtT2LTCG125Per.Text = Conversions.ToString(0);
				txtT2LTCG20Per.Text = Conversions.ToString(0);
				txtT2LTCGDTAA.Text = Conversions.ToString(0);
				txtT2OS.Text = Conversions.ToString(0);
				txtt2CurrentYearLoss.Text = Conversions.ToString(0);
				txtt2IncChargeableTaxSplRates.Text = Conversions.ToString(0);
				txtt2IncChrgbleMaxMarginalRates.Text = Conversions.ToString(0);
			}
		}

		/// <summary>
		/// Rebuilds the exemption section choices from the filing section code. 139-4A offers
		/// Section 11, 139-4B offers 13A and 13B, 139-4C offers 23 clause entries, 139-4D offers
		/// one entry, and any other value leaves the list empty.
		/// </summary>
		private void ListExemptionClaimed(string strSection)
		{
			// Clearing first means repeated calls never stack entries in the combo.
			cboSecExemptionClaimed.Items.Clear();
			string text = strSection;
			if (Operators.CompareString(text, "139-4A", TextCompare: false) != 0)
			{
				if (Operators.CompareString(text, "139-4B", TextCompare: false) != 0)
				{
					if (Operators.CompareString(text, "139-4C", TextCompare: false) == 0)
					{
						// The 139-4C list includes entries absent from ArrPartBT1AppItem, such as
						// 23CIV and 23AAA, so choosing one of those sends Applicability_PartBTIB1
						// down its zeroing branch.
						cboSecExemptionClaimed.Items.Add("21:Section(10(21))");
						cboSecExemptionClaimed.Items.Add("22B:Section 10(22B)");
						cboSecExemptionClaimed.Items.Add("23A:Section 10(23A)");
						cboSecExemptionClaimed.Items.Add("23B:Section 10(23B)");
						cboSecExemptionClaimed.Items.Add("23CIIIAB:Section 10(23C)(iiiab)");
						cboSecExemptionClaimed.Items.Add("23CIIIAC:Section 10(23C)(iiiac)");
						cboSecExemptionClaimed.Items.Add("23CIIIAD:Section 10(23C)(iiiad)");
						cboSecExemptionClaimed.Items.Add("23CIIIAE:Section 10(23C)(iiiae)");
						cboSecExemptionClaimed.Items.Add("23CIV:Section 10(23C)(iv)");
						cboSecExemptionClaimed.Items.Add("23CV:Section 10(23C)(v)");
						cboSecExemptionClaimed.Items.Add("23CVI:Section 10(23C)(vi)");
						cboSecExemptionClaimed.Items.Add("23CVIA:Section 10(23C)(via)");
						cboSecExemptionClaimed.Items.Add("23D:Section 10(23D)");
						cboSecExemptionClaimed.Items.Add("23DA:Section 10(23DA)");
						cboSecExemptionClaimed.Items.Add("23FB:Section 10(23FB)");
						cboSecExemptionClaimed.Items.Add("24:Section(10(24))");
						cboSecExemptionClaimed.Items.Add("26:Section(10(46))");
						cboSecExemptionClaimed.Items.Add("47:Section(10(47))");
						cboSecExemptionClaimed.Items.Add("23AAA:Section 10((23AAA)");
						cboSecExemptionClaimed.Items.Add("23EC:Section 10(23EC)");
						cboSecExemptionClaimed.Items.Add("23ED:Section 10(23ED)");
						cboSecExemptionClaimed.Items.Add("23EE:Section 10(23EE)");
						cboSecExemptionClaimed.Items.Add("29A:Section 10(29A)");
					}
					else if (Operators.CompareString(text, "139-4D", TextCompare: false) == 0)
					{
						cboSecExemptionClaimed.Items.Add("2135I:Section 10(21) read with section 35(1)");
					}
				}
				else
				{
					cboSecExemptionClaimed.Items.Add("13A:Section 13A");
					cboSecExemptionClaimed.Items.Add("13B:Section 13B");
				}
			}
			else
			{
				cboSecExemptionClaimed.Items.Add("11:Section 11");
			}
		}
	}


}
