using System.Data;using FarPoint.Win;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
using Syncfusion.DocIO;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf;
using System;
using System.Diagnostics;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR2_24 : Form
	{
		public frmITR2_24()
		{
			FormClosing += frmITR2_FormClosing;
			KeyDown += frmITR3_KeyDown;
			Load += frmITR2_Load;
			intM = 0;
			dtTaxDetails = new DataTable();
			dtAssesseeInfo = new DataTable();
			dtSal_89A = new DataTable();
			dtLTCG_Improve = new DataTable();
			dtESOP = new DataTable();
			InitializeComponent();
		}
		private void WriteErrorFile(int IntRowNum, string strText)
		{
			if ((IntRowNum >= sprValidation_Sheet1.RowCount))
			{
				sprValidation_Sheet1.RowCount += 1;
			}
			sprValidation_Sheet1.Cells[IntRowNum, 0].Text = strText;
		}
		private void sprValidation_CellClick(object sender, CellClickEventArgs e)
		{
			if (Operators.ConditionalCompareObjectNotEqual(sprValidation_Sheet1.Cells[e.Row, 1].Tag, "", false))
			{
				NewLateBinding.LateCall(TabControl1, null, "SelectTab", new object[] { sprValidation_Sheet1.Cells[e.Row, 0].Tag }, null, null, null, true);
				Control myControl = new Control() { Name = sprValidation_Sheet1.Cells[e.Row, 1].Tag.ToString() };
				myControl.Focus();
				SetSpreadWidth(Convert.ToInt16(sprValidation_Sheet1.Cells[e.Row, 0].Tag));
			}
		}
		private void sprITR2SchdTR_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				sprITR2SchdTR_Sheet1.AddRows(sprITR2SchdTR_Sheet1.NonEmptyRowCount, 1);
			}
		}
		private void sprTCS_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				sprTCS_Sheet1.AddRows(sprTCS_Sheet1.NonEmptyRowCount, 1);
			}
		}
		private void sprSchITR2FAA_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				sprSchITR2FAA_Sheet1.AddRows(sprSchITR2FAA_Sheet1.NonEmptyRowCount, 1);
			}
		}
		private void sprITR2SchFAB_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				sprITR2SchFAB_Sheet1.AddRows(sprITR2SchFAB_Sheet1.NonEmptyRowCount, 1);
			}
		}
		private void sprITR2SchFAC_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				sprITR2SchFAC_Sheet1.AddRows(sprITR2SchFAC_Sheet1.NonEmptyRowCount, 1);
			}
		}
		private void sprITR2SchFAD_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				sprITR2SchFAD_Sheet1.AddRows(sprITR2SchFAD_Sheet1.NonEmptyRowCount, 1);
			}
		}
		private void sprITR2SchFAE_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				sprITR2SchFAE_Sheet1.AddRows(sprITR2SchFAE_Sheet1.NonEmptyRowCount, 1);
			}
		}
		private void sprITR2SchFAF_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				sprITR2SchFAF_Sheet1.AddRows(sprITR2SchFAF_Sheet1.NonEmptyRowCount, 1);
			}
		}
		private void sprOSOther_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				sprOSOther_Sheet1.RowCount += 1;
			}
		}
		private void sprTDS26QB_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				sprTDS26QB_Sheet1.RowCount += 1;
			}
		}
		private void sprTDS26QB_Change(object sender, ChangeEventArgs e)
		{
			txtSellerTDS.Text = Convert.ToString(0);
			int loopTo = (sprTDS26QB_Sheet1.NonEmptyRowCount - 1);
			for (int i = 0; (i <= loopTo); i++)
				txtSellerTDS.Text = Convert.ToString(Operators.AddObject(Conversion.Val(txtSellerTDS.Text), sprTDS26QB_Sheet1.Cells[i, 9].Value));
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining | System.Runtime.CompilerServices.MethodImplOptions.NoOptimization)]
		private void cboReturnType_SelectedIndexChanged(object sender, EventArgs e)
		{
			streReturnFile = TPITRMod1.DBPath + "\\ITR\\" + strITRName + " " + Convert.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY;
			streReturnFileRevised = TPITRMod1.DBPath + "\\ITR\\" + strITRName + " " + Convert.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "R";
			streReturnFileIntimation = TPITRMod1.DBPath + "\\ITR\\" + strITRName + " " + Convert.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "I";
			streReturnFileDefective = TPITRMod1.DBPath + "\\ITR\\" + strITRName + " " + Convert.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "D";
			if (blnLoadFormITR == true)
			{
				return;
			}
			if (cboReturnType.Text == "Revised")
			{
				// 1st check if revised already filled
				if ((FileSystem.Dir(streReturnFileRevised, FileAttribute.Normal) != ""))
				{
					FillITRDetails("");
					ImportFromJson(streReturnFileRevised);
					lblFillFrom.Text = "Fill from Saved Data";
					lblFillFrom.ForeColor = Color.Red;
				}
				else
				{
					if ((Interaction.MsgBox("This will clear the  existing ITR data and fill new data from Computation in the ITR.Do You want to fill Data from computation?", MsgBoxStyle.YesNo, "GalreRen IT") == MsgBoxResult.Yes))
					{
						ClearForm();
						PicFillFrmComputation_Click(null, null);
					}
					else
					{
						lblFillFrom.Text = "Fill from Original Data";
						lblFillFrom.ForeColor = Color.Blue;
					}
				}
				cboReturnCode.Text = "17-Revised Return-139(5)";
				txtReceiptNo.Text = strAckNo;
				mskRetDate.Text = strAckDate;
			}
			else
			{
				if (cboReturnType.Text == "Rectification")
				{
					TPITRMod1.ShowMessage("A request for rectification can be submitted on the e-Filing portal if there is any mistake apparent from record, in an Intimation issued u/s 143(1) or in an order u/s 154 passed by the CPC. A rectification request can be submitted only for returns that are already processed by CPC.");
					txtLastName.Focus();
					if ((FileSystem.Dir(streReturnFileIntimation, FileAttribute.Normal) != ""))
					{
						FillITRDetails("");
						ImportFromJson(streReturnFileIntimation);
						lblFillFrom.Text = "Fill from Saved Data";
						lblFillFrom.ForeColor = Color.Blue;
					}
					else
					{
						if ((Interaction.MsgBox("This will clear the  existing ITR data and fill new data from Computation in the ITR.Do You want to fill Data from computation?", MsgBoxStyle.YesNo, "GalreRen IT") == MsgBoxResult.Yes))
						{
							ClearForm();
							PicFillFrmComputation_Click(null, null);
							ClearForm();
						}
						else
						{
							lblFillFrom.Text = "Fill from Original Data";
							lblFillFrom.ForeColor = Color.Blue;
						}
					}
					txtReceiptNo.Text = strAckNo;
					mskRetDate.Text = strAckDate;
				}
				else
				{
					if (cboReturnType.Text == "Defective Return u/s139(9)")
					{
						if ((FileSystem.Dir(streReturnFileDefective, FileAttribute.Normal) != ""))
						{
							FillITRDetails("");
							ImportFromJson(streReturnFileDefective);
							lblFillFrom.Text = "Fill from Saved Data";
							lblFillFrom.ForeColor = Color.Red;
						}
						else
						{
							if ((Interaction.MsgBox("This will clear the  existing ITR data and fill new data from Computation in the ITR.Do You want to fill Data from computation?", MsgBoxStyle.YesNo, "GalreRen IT") == MsgBoxResult.Yes))
							{
								ClearForm();
								PicFillFrmComputation_Click(null, null);
							}
							else
							{
								lblFillFrom.Text = "Fill from Original Data";
								lblFillFrom.ForeColor = Color.Blue;
							}
						}
						cboReturnCode.Text = "18-Response to Notice-u/s 139(9)";
						txtReceiptNo.Text = strAckNo;
						mskRetDate.Text = strAckDate;
					}
					else /*Return(139(1))*/
					{
						if ((FileSystem.Dir(streReturnFile, FileAttribute.Normal) != ""))
						{
							ClearForm();
							ImportFromJson(streReturnFile);
							lblFillFrom.Text = "Fill from Saved Data";
							lblFillFrom.ForeColor = Color.Red;
						}
						else
						{
							lblFillFrom.Text = "Fill from Computation";
							lblFillFrom.ForeColor = Color.Blue;
						}
					}
				}
			}
		}
		///<summary>
		///Filling the ITR-2 from the Computation of income
		///</summary>
		private void PicFillFrmComputation_Click(object sender, EventArgs e)
		{
			Cursor = Cursors.WaitCursor;
			ClearForm();
			cboNewTaxRegime.Enabled = false;
			cboOutNewTax.Enabled = false;
			FillFromDataBase_Bank_Sal_HP_OS();
			txtReceiptNo.Text = strAckNo;
			if ((Information.IsDate(strAckDate) == true))
			{
				mskRetDate.Text = strAckDate;
			}
			Cursor = Cursors.Default;
			lblFillFrom.Text = "Filled From Computation";
			lblFillFrom.ForeColor = Color.Blue;
		}
		private string FormatRoman(int n, byte bytCase)
		{
			string FormatRomanRet = default;
			int i = default;
			string Roman = default;
			string LetterSet = default;
			// Converts a number to a string containing a Roman
			// number, i.e. MCMXCVIII.
			// 
			// Case, 1=Upper, else Lower
			if (n == 0)
			{
				FormatRomanRet = "0";
				return FormatRomanRet;
			}
			if (bytCase == 1)
			{
				LetterSet = "IVXLCDM";
			}
			else
			{
				LetterSet = "ivxlcdm";
			}
			int rest = System.Math.Abs(n);
			Roman = "";
			for (i = 1; (i <= 5); i += 2)
			{
				int q = rest % 10;
				rest = rest / 10;
				switch (q)
				{
					case 0:
					case 1:
					case 2:
					case 3:
						{
							Roman = Roman.PadLeft(q + Strings.Len(Roman), Conversions.ToChar(Strings.Mid(LetterSet, i, 1)));
							break;
						}

					case 4:
						{
							Roman = Strings.Mid(LetterSet, i, 2) + Roman;
							break;
						}

					case 5:
					case 6:
					case 7:
					case 8:
						{
							Roman = Strings.Mid(LetterSet, i + 1, 1) + Roman.PadLeft((q - 5 + Strings.Len(Roman)), Conversions.ToChar(Strings.Mid(LetterSet, i, 1)));
							break;
						}

					case 9:
						{
							Roman = Strings.Mid(LetterSet, i, 1) + Strings.Mid(LetterSet, i + 2, 1) + Roman;
							break;
						}
				}
			}
			Roman = Roman.PadLeft(rest + Strings.Len(Roman), 'M');
			if ((n < 0))
			{
				Roman = "-" + Roman;
			}
			FormatRomanRet = Roman;
			return FormatRomanRet;
		}
		private void PicPrint_Click(object sender, EventArgs e)
		{
			if ((txtPAN.Text == ""))
			{
				Interaction.MsgBox("Enter PAN of the Assessee after that click here.", MsgBoxStyle.OkOnly);
				return;
			}
			Cursor = Cursors.WaitCursor;
			ITR_V_Word();
			Cursor = Cursors.Default;
		}
		private void ITR_V_Word()
		{
			if ((txtPAN.Text == ""))
			{
				Interaction.MsgBox("Enter PAN of the Assessee after that click here.", MsgBoxStyle.OkOnly);
				return;
			}
			Cursor = Cursors.WaitCursor;
			WordDocument Document = new WordDocument(Application.StartupPath + @"\Report\ITR-V",FormatType.Docx);
			BookmarksNavigator bN = new BookmarksNavigator(Document);
			WCharacterFormat chF = new WCharacterFormat(Document);
			chF.Bold = true;
			chF.FontSize = 9f;
			chF.FontName = "Times New Roman";
			// Assessee Name
			string strAssesseeName = txtFirstName.Text;
			if ((txtMiddleName.Text != ""))
			{
				strAssesseeName = strAssesseeName + " " + txtMiddleName.Text;
			}
			if ((txtLastName.Text != ""))
			{
				strAssesseeName = strAssesseeName + " " + txtLastName.Text;
			}
			// Take the last IPv4 address of this machine.
			string strIPAddress = string.Empty;
			System.Net.IPAddress[] addr = System.Net.Dns.GetHostEntry(System.Net.Dns.GetHostName()).AddressList;
			for (int i = 0; (i <= (addr.Length - 1)); i++)
			{
				var ip = addr[i];
				if ((ip.AddressFamily == System.Net.Sockets.AddressFamily.InterNetwork))
				{
					strIPAddress = Convert.ToString(ip);
				}
			}
			bN.MoveToBookmark("PIName");
			bN.InsertText(strAssesseeName).ApplyCharacterFormat(chF);
			bN.MoveToBookmark("AY");
			bN.InsertText(TPITRMod1.strAY).ApplyCharacterFormat(chF);
			bN.MoveToBookmark("PIPAN");
			bN.InsertText(txtPAN.Text).ApplyCharacterFormat(chF);
			bN.MoveToBookmark("PIFilled");
			bN.InsertText(cboReturnCode.Text).ApplyCharacterFormat(chF);
			bN.MoveToBookmark("PIFormNo");
			bN.InsertText("ITR - 2").ApplyCharacterFormat(chF);
			bN.MoveToBookmark("PIAckNo");
			bN.InsertText(txtReceiptNo.Text).ApplyCharacterFormat(chF);
			bN.MoveToBookmark("PIVName");
			bN.InsertText(txtFullName.Text).ApplyCharacterFormat(chF);
			bN.MoveToBookmark("PISon");
			bN.InsertText(txtFatherName.Text).ApplyCharacterFormat(chF);
			bN.MoveToBookmark("PIVAckNo");
			bN.InsertText(txtReceiptNo.Text).ApplyCharacterFormat(chF);
			bN.MoveToBookmark("PIVCapacity");
			bN.InsertText(cboCapacity.Text).ApplyCharacterFormat(chF);
			bN.MoveToBookmark("PIVACCNo");
			bN.InsertText(txtVerificationPAN.Text).ApplyCharacterFormat(chF);
			bN.MoveToBookmark("PIDtOfSubmission");
			bN.InsertText(DateAndTime.DateString).ApplyCharacterFormat(chF);
			bN.MoveToBookmark("PiSourceAddress");
			bN.InsertText(strIPAddress).ApplyCharacterFormat(chF);
			Document.Save(Application.StartupPath + @"\ITRWord\ITR-V-" + txtPAN.Text + " AY " + TPITRMod1.strAY + ".docx");
			if (chkPDF.Checked == true)
			{
				TPITRMod1.ConvertPDF(Application.StartupPath + @"\ITRWord\ITR-V-" + txtPAN.Text + " AY " + TPITRMod1.strAY);
			}
			else
			{
				Process.Start(Application.StartupPath + @"\ITRWord\ITR-V-" + txtPAN.Text + " AY " + TPITRMod1.strAY + ".docx");
			}
			Cursor = Cursors.Default;
		}
		private void sprOs2_ComboCloseUp(object sender, EditorNotifyEventArgs e)
		{
			string strTemp = "";
			if ((sprOS2_Sheet1.Cells[e.Row, 2].Text.Contains("-")))
			{
				strTemp = sprOS2_Sheet1.Cells[e.Row, 2].Text;
				sprOS2_Sheet1.Cells[e.Row, 2].Text = Strings.Trim(Strings.Split(strTemp, "-", -1, CompareMethod.Binary)[0]);
				sprOS2_Sheet1.Cells[e.Row, 3].Text = Strings.Trim(Strings.Split(strTemp, "-", -1, CompareMethod.Binary)[1]);
			}
		}
		private void PicValidateData_Click(object sender, EventArgs e)
		{
			// Preliminary validation of input
			CheckJsonFileForValidation(0);
		}
		/// <summary>
		/// To validate the ITR-2 with the offline utility
		/// </summary>
		/// <param name="sender"></param>
		/// <param name="e"></param>
		private void picValidateXML_Click(object sender, EventArgs e)
		{
			JsonValidationSW Validation = new JsonValidationSW();
			Validation.ITRSelection("2", "");
		}
		private void sprCGSetOffLOsses_Change(object sender, ChangeEventArgs e)
		{
			if (chkEditGCSetoff.Checked == false)
				CGSetOff();
			sprCurrYearSetoff_Sheet1.Cells[3, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 10].Value);
			sprCurrYearSetoff_Sheet1.Cells[4, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 10].Value);
			sprCurrYearSetoff_Sheet1.Cells[5, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 10].Value);
			sprCurrYearSetoff_Sheet1.Cells[7, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 10].Value);
			sprCurrYearSetoff_Sheet1.Cells[8, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value);
			txtSTCGSpecialRateDTAA.Text = Convert.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 10].Value));
			txtLTCGSpecialRateDTAA.Text = Convert.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value));
			txtSTCG15Per.Text = Convert.ToString(sprCGSetOffLOsses_Sheet1.Cells[1, 10].Value);
			txtSTCG30Per.Text = Convert.ToString(sprCGSetOffLOsses_Sheet1.Cells[2, 10].Value);
			txtSTCGAppRate.Text = Convert.ToString(sprCGSetOffLOsses_Sheet1.Cells[3, 10].Value);
			txtLTCG10Per.Text = Convert.ToString(sprCGSetOffLOsses_Sheet1.Cells[5, 10].Value);
			txtLTCG20Per.Text = Convert.ToString(sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value);
			txtTotalCG.Text = Convert.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 10].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 10].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 10].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 10].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 10].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value));
		}
		private void txtTotalDonations_TextChanged(object sender, EventArgs e)
		{
			txt80GAmt.Text = txtTotalDonations.Text;
		}
		private void txtNetAgriIncome_TextChanged(object sender, EventArgs e)
		{
			txtGrossAgri.Text = Convert.ToString(Conversion.Val(txtNetAgriIncome.Text) - Conversion.Val(txtExpenditureIncome.Text) - Conversion.Val(txtUnabsorbedAgriIncome.Text));
			if ((Conversion.Val(txtGrossAgri.Text) < 0))
			{
				txtGrossAgri.Text = Convert.ToString(0);
			}
		}
		private void sprSTCG_ButtonClicked(object sender, EditorNotifyEventArgs e)
		{
			switch (e.Row)
			{
				case 44:
					{
						pnlSTCG1.BringToFront();
						pnlSTCG1.Visible = true;
						pnlSTCG1.Location = new Point(158, 507);
						pnlSTCG1.Size = new Size(800, 93);
						break;
					}

				case 51:
					{
						pnlSTCG2.BringToFront();
						pnlSTCG2.Visible = true;
						pnlSTCG2.Location = new Point(10, 380);
						pnlSTCG2.Size = new Size(927, 144);
						break;
					}
			}
		}
		private void sprSTCG_Change(object sender, ChangeEventArgs e)
		{
			if (blnLoadFormITR == false)
			{
				CalculateTotalCG();
			}
		}
		private void btnSTCG1_Click(object sender, EventArgs e)
		{
			pnlSTCG1.Visible = false;
			sprSTCG1_Change(null, null);
		}
		private void btnSTCG2_Click(object sender, EventArgs e)
		{
			sprSTCG2_Change(null, null);
			ButtonCellType btnSTCG15 = new ButtonCellType();
			pnlSTCG2.Visible = false;
			btnSTCG15.Text = txtSTCGNotChargeableToTaxDTAA.Text;
			sprSTCG_Sheet1.Cells[51, 4].CellType = btnSTCG15;
			sprSTCG_Sheet1.Cells[51, 4].Value = Conversion.Val(txtSTCGNotChargeableToTaxDTAA.Text);
			sprSTCG_Change(null, null);
		}
		private void sprSTCG1_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				sprSTCG1_Sheet1.RowCount += 1;
			}
		}
		private void sprSTCG2_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				sprSTCG2_Sheet1.RowCount += 1;
			}
		}
		private void sprSTCG1_Change(object sender, ChangeEventArgs e)
		{
			ButtonCellType btnSTCG2 = new ButtonCellType();
			double dblRow44 = 0d;
			int loopTo = (sprSTCG1_Sheet1.NonEmptyRowCount - 1);
			for (int i = 0; (i <= loopTo); i++)
				dblRow44 += Conversion.Val(sprSTCG1_Sheet1.Cells[i, 4].Value);
			btnSTCG2.Text = Convert.ToString(dblRow44);
			sprSTCG_Sheet1.Cells[44, 4].CellType = btnSTCG2;
			sprSTCG_Sheet1.Cells[44, 4].Value = dblRow44;
			sprSTCG_Change(null, null);
		}
		private void sprSTCG2_Change(object sender, ChangeEventArgs e)
		{
			double dblRow52 = 0d;
			int loopTo = (sprSTCG2_Sheet1.NonEmptyRowCount - 1);
			for (int i = 0; (i <= loopTo); i++)
				dblRow52 += Conversion.Val(sprSTCG2_Sheet1.Cells[i, 0].Value);
			txtTotalSTCGDTAA.Text = Convert.ToString(System.Math.Round(dblRow52));
			txtSTCGNotChargeableToTaxDTAA.Text = Convert.ToString(Conversion.Val(txtTotalSTCGDTAA.Text) - Conversion.Val(txtSTCGSpecialRateIndiaDTAA.Text));
		}
		private void btnTenantDetails_Click(object sender, EventArgs e)
		{
			if ((grbTenant.Visible == false))
			{
				grbTenant.Visible = true;
				grbTenant.Location = new Point(11, 56);
				grbTenant.BringToFront();
				grbTenant.Size = new Size(700, 200);
				grbCoOwnProperty.Visible = false;
			}
			else
			{
				grbTenant.Visible = false;
				grbCoOwnProperty.Visible = false;
			}
		}
	}
}
