using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR4_26 : System.Windows.Forms.Form
	{
		private void EnableDisableControls()
		{
			cboAY1.Enabled = (Operators.CompareString(cboOutNewTax.Text, "Yes", false) == 0);
			txtForm10IEAAckNo.Enabled = (Operators.CompareString(cboOutNewTax.Text, "Yes", false) == 0);
			cbo1.Enabled = (Operators.CompareString(cboOutNewTax.Text, "Yes", false) == 0);
			cboAY2.Enabled = (Operators.CompareString(cboOutNewTax.Text, "Yes", false) == 0) && Operators.CompareString(cbo1.Text, "Yes", false) == 0;
			txtForm10IEAAckNo1.Enabled = (Operators.CompareString(cboOutNewTax.Text, "Yes", false) == 0) && Operators.CompareString(cbo1.Text, "Yes", false) == 0;
			cbo2.Enabled = (Operators.CompareString(cboOutNewTax.Text, "Yes", false) == 0) && Operators.CompareString(cbo1.Text, "No", false) == 0;
			
			mskForm10IEADate2.Enabled = (Operators.CompareString(cboOutNewTax.Text, "Yes", false) == 0) && Operators.CompareString(cbo1.Text, "No", false) == 0 && Operators.CompareString(cbo2.Text, "Yes", false) == 0;
			txtForm10IEAAckNo2.Enabled = (Operators.CompareString(cboOutNewTax.Text, "Yes", false) == 0) && Operators.CompareString(cbo1.Text, "No", false) == 0 && Operators.CompareString(cbo2.Text, "Yes", false) == 0;
			cbo3.Enabled = Operators.CompareString(cboOutNewTax.Text, "No", false) == 0;
			
			mskForm10IEADate3.Enabled = Operators.CompareString(cboOutNewTax.Text, "No", false) == 0 && Operators.CompareString(cbo3.Text, "Yes", false) == 0;
			txtForm10IEAAckNo3.Enabled = Operators.CompareString(cboOutNewTax.Text, "No", false) == 0 && Operators.CompareString(cbo3.Text, "Yes", false) == 0;
			
		}
		
		private void cbo2_SelectedIndexChanged(object sender, EventArgs e)
		{
			EnableDisableControls();

		}
		private void cbo3_SelectedIndexChanged(object sender, EventArgs e)
		{
			EnableDisableControls();

		}
		private void txtGTO44ADA_TextChanged(object sender, EventArgs e)
		{
			if (Conversion.Val(txt44ADA.Text) < System.Math.Round(Conversion.Val(txtGTO44ADA.Text) * 0.5))
			{
				txt44ADA.Text = Conversions.ToString(System.Math.Round(Conversion.Val(txtGTO44ADA.Text) * 0.5));
			}

		}
		private void sprPRANNo_MouseDown(System.Object eventSender, System.Windows.Forms.MouseEventArgs eventArgs)
		{
			TPITRMod1.activeSpread = sprPRANNo;

		}

		private void sprPRANNo_Advance(System.Object eventSender, FarPoint.Win.Spread.AdvanceEventArgs eventArgs)
		{
			if (eventArgs.AdvanceNext)
			{
				FarPoint.Win.Spread.SheetView withBlock1 = sprPRANNo_Sheet1;
				withBlock1.RowCount += 1;
			}

		}
		private void txtAadharNo_TextChanged(object sender, EventArgs e)
		{
			txtAadharNo.Text = System.Text.RegularExpressions.Regex.Replace(txtAadharNo.Text, @"[^\d]", "");
			if (txtAadharNo.Text.Length > 12)
			{
				txtAadharNo.Text = txtAadharNo.Text.Substring(0, 12);
			}
			txtAadharNo.SelectionStart = txtAadharNo.Text.Length;
		}

		private void spr80DHealthIns1b_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			txtHlthInsPremSlfFamSrCtzn.Text = "";
			
			short iRow = 0;
			
			for (iRow = 0; iRow <= (short) (spr80DHealthIns1b_Sheet1.NonEmptyRowCount - 1); iRow++)
			{
				txtHlthInsPremSlfFamSrCtzn.Text = Conversions.ToString(Conversion.Val(txtHlthInsPremSlfFamSrCtzn.Text) + Conversion.Val(spr80DHealthIns1b_Sheet1.Cells[iRow, 2].Value));
			}
		}

		private void spr80DHealthIns2a_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			txtHlthInsPremParents.Text = "";
			
			short iRow = 0;
			
			for (iRow = 0; iRow <= (short) (spr80DHealthIns2a_Sheet1.NonEmptyRowCount - 1); iRow++)
			{
				txtHlthInsPremParents.Text = Conversions.ToString(Conversion.Val(txtHlthInsPremParents.Text) + Conversion.Val(spr80DHealthIns2a_Sheet1.Cells[iRow, 2].Value));
			}
		}

		private void spr80DHealthIns2b_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			txtHlthInsPremParentsSrCtzn.Text = "";
			
			short iRow = 0;
			
			for (iRow = 0; iRow <= (short) (spr80DHealthIns2b_Sheet1.NonEmptyRowCount - 1); iRow++)
			{
				txtHlthInsPremParentsSrCtzn.Text = Conversions.ToString(Conversion.Val(txtHlthInsPremParentsSrCtzn.Text) + Conversion.Val(spr80DHealthIns2b_Sheet1.Cells[iRow, 2].Value));
			}
		}

		
		private void sprSalAllowance_MouseDown(System.Object eventSender, System.Windows.Forms.MouseEventArgs eventArgs)
		{
			TPITRMod1.activeSpread = sprSalAllowance;
		}

		
		private void sprOS_MouseDown(System.Object eventSender, System.Windows.Forms.MouseEventArgs eventArgs)
		{
			TPITRMod1.activeSpread = sprOS;
		}

		
		private void sprDeduction_MouseDown(System.Object eventSender, System.Windows.Forms.MouseEventArgs eventArgs)
		{
			TPITRMod1.activeSpread = sprDeduction;
		}

		
		private void sprExemptIncome_MouseDown(System.Object eventSender, System.Windows.Forms.MouseEventArgs eventArgs)
		{
			TPITRMod1.activeSpread = sprExemptIncome;
		}

		
		private void sprSchBA_MouseDown(System.Object eventSender, System.Windows.Forms.MouseEventArgs eventArgs)
		{
			TPITRMod1.activeSpread = sprSchBA;
		}

		
		private void spr44AE_MouseDown(System.Object eventSender, System.Windows.Forms.MouseEventArgs eventArgs)
		{
			TPITRMod1.activeSpread = spr44AE;
		}

		
		private void sprNatureOfBusiness_MouseDown(System.Object eventSender, System.Windows.Forms.MouseEventArgs eventArgs)
		{
			TPITRMod1.activeSpread = sprNatureOfBusiness;
		}

		private void sprGST_MouseDown(System.Object eventSender, System.Windows.Forms.MouseEventArgs eventArgs)
		{
			TPITRMod1.activeSpread = sprGST;
		}
		
		
		private void cboSevenProvo_SelectedIndexChanged(System.Object eventSender, System.EventArgs eventArgs)
		{
			if (Operators.CompareString(cboSevenProvo.Text, "Yes", false) == 0)
			{
				cboDiposited1Crore.Enabled = true;
				cboTravelExpenses.Enabled = true;
				cboElectric.Enabled = true;
				
				txtDiposited1Crore.Enabled = true;
				txtTravelExpenses.Enabled = true;
				txtElectric.Enabled = true;
			}
			else
			{
				cboDiposited1Crore.Enabled = false;
				cboTravelExpenses.Enabled = false;
				cboElectric.Enabled = false;
				
				txtDiposited1Crore.Enabled = false;
				txtTravelExpenses.Enabled = false;
				txtElectric.Enabled = false;

				cboDiposited1Crore.Text = "";
				cboTravelExpenses.Text = "";
				cboElectric.Text = "";
				
				txtDiposited1Crore.Text = Conversions.ToString(0);
				txtTravelExpenses.Text = Conversions.ToString(0);
				txtElectric.Text = Conversions.ToString(0);
			}

		}

		private void AcknowledgementPreview()
		{
			Syncfusion.DocIO.DLS.WordDocument doc = new Syncfusion.DocIO.DLS.WordDocument(System.Windows.Forms.Application.StartupPath + "\\Report\\Acknowledgement25", Syncfusion.DocIO.FormatType.Docx);
			Syncfusion.DocIO.DLS.BookmarksNavigator bookmarksNavigator = new Syncfusion.DocIO.DLS.BookmarksNavigator(doc);
			Syncfusion.DocIO.DLS.WCharacterFormat characterFormat = new Syncfusion.DocIO.DLS.WCharacterFormat(doc);
			Syncfusion.DocIO.DLS.WCharacterFormat characterFormat1 = new Syncfusion.DocIO.DLS.WCharacterFormat(doc);
			characterFormat.Bold = true;
			characterFormat.FontSize = 12;
			characterFormat.FontName = "Times New Roman";
			
			bookmarksNavigator.MoveToBookmark("AY");
			bookmarksNavigator.InsertText(Strings.Trim(TPITRMod1.strAY)).ApplyCharacterFormat(characterFormat);
			characterFormat.FontSize = 9;
			bookmarksNavigator.MoveToBookmark("PAN");
			bookmarksNavigator.InsertText(txtPAN.Text).ApplyCharacterFormat(characterFormat);
			
			bookmarksNavigator.MoveToBookmark("ReceivedWithanks");
			bookmarksNavigator.InsertText(Strings.Trim(txtFirstName.Text + " " + txtMiddleName.Text + " " + txtLastName.Text)).ApplyCharacterFormat(characterFormat);
			
			bookmarksNavigator.MoveToBookmark("Address");
			bookmarksNavigator.InsertText(txtAddress1.Text + " " + txtAddress2.Text + " " + txtAddress3.Text + " " + txtAddress4.Text + " " + txtCity.Text + " " + cboState.Text + " " + txtPIN.Text).ApplyCharacterFormat(characterFormat);

			bookmarksNavigator.MoveToBookmark("FormNumber");
			bookmarksNavigator.InsertText("ITR-4 (Sugam)").ApplyCharacterFormat(characterFormat);

			bookmarksNavigator.MoveToBookmark("Status");
			bookmarksNavigator.InsertText(cboStatus.Text).ApplyCharacterFormat(characterFormat);

			bookmarksNavigator.MoveToBookmark("filed_us");
			bookmarksNavigator.InsertText(cboReturnCode.Text).ApplyCharacterFormat(characterFormat);
			
			bookmarksNavigator.MoveToBookmark("eAckNo");
			bookmarksNavigator.InsertText(txtAcknowNo.Text).ApplyCharacterFormat(characterFormat);

			string strMachineAddress = string.Empty;
			System.Net.IPAddress[] ipAddress = System.Net.Dns.GetHostEntry(System.Net.Dns.GetHostName()).AddressList;
			for (int IPs = 0; IPs < ipAddress.Length; IPs++)
			{
				if (ipAddress[IPs].AddressFamily == System.Net.Sockets.AddressFamily.InterNetwork)
				{
					strMachineAddress = ipAddress[IPs].ToString();
				}
			}
			bookmarksNavigator.MoveToBookmark("AckDate");
			bookmarksNavigator.InsertText(mskFormDate.Text).ApplyCharacterFormat(characterFormat);
			
			bookmarksNavigator.MoveToBookmark("IPAddress");
			bookmarksNavigator.InsertText(strMachineAddress).ApplyCharacterFormat(characterFormat);
			
			bookmarksNavigator.MoveToBookmark("AckPan");
			bookmarksNavigator.InsertText(txtVerificationPAN.Text).ApplyCharacterFormat(characterFormat);

			bookmarksNavigator.MoveToBookmark("VerifiedPerson");
			bookmarksNavigator.InsertText(txtFullName.Text).ApplyCharacterFormat(characterFormat);

			bookmarksNavigator.MoveToBookmark("Ack1b");
			bookmarksNavigator.InsertText(txtTotalIncome.Text).ApplyCharacterFormat(characterFormat);

			bookmarksNavigator.MoveToBookmark("Ack1e");
			bookmarksNavigator.InsertText(txtBalanceTaxPayable.Text).ApplyCharacterFormat(characterFormat);

			bookmarksNavigator.MoveToBookmark("Ack1f");
			bookmarksNavigator.InsertText(txtTotIntrstPayable.Text).ApplyCharacterFormat(characterFormat);

			bookmarksNavigator.MoveToBookmark("Ack1g");
			bookmarksNavigator.InsertText(txtTotTxplsIntrst.Text).ApplyCharacterFormat(characterFormat);

			bookmarksNavigator.MoveToBookmark("Ack1h");
			bookmarksNavigator.InsertText(txtTotalTaxPaid.Text).ApplyCharacterFormat(characterFormat);

			if (Conversion.Val(txtTaxPayable.Text) > 0)
			{
				bookmarksNavigator.MoveToBookmark("Ack1i");
				bookmarksNavigator.InsertText("(+)" + txtTaxPayable.Text).ApplyCharacterFormat(characterFormat);
			}
			else if (Conversion.Val(txtRefund.Text) > 0)
			{
				bookmarksNavigator.MoveToBookmark("Ack1i");
				bookmarksNavigator.InsertText("(-)" + txtRefund.Text).ApplyCharacterFormat(characterFormat);
			}
			else
			{
				bookmarksNavigator.MoveToBookmark("Ack1i");
				bookmarksNavigator.InsertText("0").ApplyCharacterFormat(characterFormat);
			}
			
			
			doc.Save(System.Windows.Forms.Application.StartupPath + "\\ITRWord\\" + txtPAN.Text + "Ack_AY" + Strings.Left(TPITRMod1.strAY, 4) + ".docx");

			if (chkPDF.Checked == true)
			{
				TPITRMod1.ConvertPDF(System.Windows.Forms.Application.StartupPath + "\\ITRWord\\" + txtPAN.Text + "Ack_AY" + Strings.Left(TPITRMod1.strAY, 4));
			}
			else
			{
				System.Diagnostics.Process.Start(System.Windows.Forms.Application.StartupPath + "\\ITRWord\\" + txtPAN.Text + "Ack_AY" + Strings.Left(TPITRMod1.strAY, 4) + ".docx");
			}
			
		}
	}
}
