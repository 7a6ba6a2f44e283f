using FarPoint.Win;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread.Model;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Diagnostics;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
namespace ElveTra
{
	public partial class frmITR2_25 : Form
	{
		private void mnuPrint_Click(object sender, EventArgs e)
		{
			string strSheetText = default;
			if (TPITRMod1.activeSpread == null)
			{
				MessageBox.Show("Click on sheet after that Click here.");
				return;
			}
			
			string strFilesName;
			
			strFilesName = Conversions.ToString(Operators.AddObject(Operators.AddObject("/n /n Assessee Name : " + txtFullName.Text + "/n /n A. Y.  : " + TPITRMod1.strAY + "/n /n Return of Income : ITR-3 /n /n", this.ActiveControl.Tag), "/n"));
			
			switch (TPITRMod1.activeSpread.Name)
			{
				
				case "sprSalary":
					if (Conversion.Val(txtSalaryIncome.Text) > 0) { strSheetText = "/fz\"9\"/fb1/rTotal: " + txtSalaryIncome.Text; }
					TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFilesName, strSheetText);
					break;

				case "sprHouseProperty":
					if (Conversion.Val(txtHousePropIncome.Text) > 0) { strSheetText = "/fz\"9\"/fb1/rTotal: " + txtHousePropIncome.Text; TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFilesName, strSheetText); }
					break;

				case "sprCGDeduct":
					if (Conversion.Val(txtTotalDeductClaim.Text) > 0) { strSheetText = "/fz\"9\"/fb1/rTotal:" + txtTotalDeductClaim.Text; TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFilesName, strSheetText); }
					break;
				
				case "sprOSOther":
					if (Conversion.Val(txtOtherGrossIncome.Text) > 0) { strSheetText = "/fz\"9\"/fb1/rTotal:" + txtOtherGrossIncome.Text; TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFilesName, strSheetText); }
					break;

				case "sprDTAA":
					if (Conversion.Val(txtDTAA.Text) > 0) { strSheetText = "/fz\"9\"/fb1/rTotal:" + txtDTAA.Text; TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFilesName, strSheetText); }
					break;
				
				case "sprDeduction":
					if (Conversion.Val(txtTotalDeduction.Text) > 0) { strSheetText = "/fz\"9\"/fb1/rTotal:" + txtTotalDeduction.Text; TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFilesName, strSheetText); }
					break;

				case "spr80GA":
					if (Conversion.Val(txtELgAmtDonationA.Text) > 0) { strSheetText = "/fz\"9\"/fb1/rTotal:" + txtELgAmtDonationA.Text; TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFilesName, strSheetText); }
					break;

				case "spr80GB":
					if (Conversion.Val(txtELgAmtDonationB.Text) > 0) { strSheetText = "/fz\"9\"/fb1/rTotal:" + txtELgAmtDonationB.Text; TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFilesName, strSheetText); }
					break;

				case "spr80GC":
					if (Conversion.Val(txtELgAmtDonationC.Text) > 0) { strSheetText = "/fz\"9\"/fb1/rTotal:" + txtELgAmtDonationC.Text; TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFilesName, strSheetText); }
					break;

				case "spr80GD":
					if (Conversion.Val(txtELgAmtDonationD.Text) > 0) { strSheetText = "/fz\"9\"/fb1/rTotal:" + txtELgAmtDonationD.Text; TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFilesName, strSheetText); }
					break;
				
				case "sprIncChargebleIT3":
					if (Conversion.Val(txtSITAXTotal.Text) > 0) { strSheetText = "/fz\"9\"/fb1/rTotal:" + txtSITAXTotal.Text; TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFilesName, strSheetText); }
					break;

				case "sprAdvanceTax":
					if (Conversion.Val(txtTotalAdvanceTax.Text) > 0) { strSheetText = "/fz\"9\"/fb1/rTotal:" + txtTotalAdvanceTax.Text; TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFilesName, strSheetText); }
					break;

				case "sprTDS16":
					if (Conversion.Val(txtTotalTDS16.Text) > 0) { strSheetText = "/fz\"9\"/fb1/rTotal:" + txtTotalTDS16.Text; TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFilesName, strSheetText); }
					break;

				case "sprTDS16A":
					if (Conversion.Val(txtTDS16A.Text) > 0) { strSheetText = "/fz\"9\"/fb1/rTotal:" + txtTDS16A.Text; TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFilesName, strSheetText); }
					break;

				case "sprTDS26QB":
					if (Conversion.Val(txtSellerTDS.Text) > 0) { strSheetText = "/fz\"9\"/fb1/rTotal:" + txtSellerTDS.Text; TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFilesName, strSheetText); }
					break;

				case "sprITR2SchdTR":
					if (Conversion.Val(txtTotTaxOnFSI.Text) > 0) { strSheetText = "/fz\"9\"/fb1/rTotal:" + txtTotTaxOnFSI.Text; TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFilesName, strSheetText); }
					break;

				case "sprSchBA":
					if (sprSchBA_Sheet1.NonEmptyRowCount > 0) { TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFilesName, strSheetText); }
					break;

				case "sprMinorIncome":
					if (sprMinorIncome_Sheet1.NonEmptyRowCount > 0) { TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFilesName, strSheetText); }
					break;

				case "sprITR2SchdFSI":
					if (sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0) { TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFilesName, strSheetText); }
					break;

				case "sprITR2SchFAC":
					if (sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0) { TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFilesName, strSheetText); }
					break;

				case "sprITR2SchFAD":
					if (sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0) { TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFilesName, strSheetText); }
					break;

				case "sprITR2SchFAE":
					if (sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0) { TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFilesName, strSheetText); }
					break;

				case "sprITR2SchFAF":
					if (sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0) { TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFilesName, strSheetText); }
					break;

				case "sprITR2SchFAG":
					if (sprITR2SchFAG_Sheet1.NonEmptyRowCount > 0) { TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFilesName, strSheetText); }
					break;

				case "sprSchITR2FAA":
					if (sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0) { TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFilesName, strSheetText); }
					break;

				case "sprITR2SchFAB":
					if (sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0) { TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFilesName, strSheetText); }
					break;

				case "sprITR2CoOwnerProp":
					if (sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0) { TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFilesName, strSheetText); }
					break;

				case "sprTenantDetails":
					if (sprTenantDetails_Sheet1.NonEmptyRowCount > 0) { TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFilesName, strSheetText); }
					break;

				case "sprSTCG1":
					if (sprSTCG1_Sheet1.NonEmptyRowCount > 0) { TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFilesName, strSheetText); }
					break;

				case "sprSTCG2":
					if (sprSTCG2_Sheet1.NonEmptyRowCount > 0) { TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFilesName, strSheetText); }
					break;

				case "sprDeduct8":
					if (sprDeduct8_Sheet1.NonEmptyRowCount > 0) { TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFilesName, strSheetText); }
					break;

				case "spr80GGC":
					if (spr80GGC_Sheet1.NonEmptyRowCount > 0) { TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFilesName, strSheetText); }
					break;

				case "spr80DD":
					if (spr80DD_Sheet1.NonEmptyRowCount > 0) { TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFilesName, strSheetText); }
					break;

			}
		}

		private void spros2_Change(object sender, ChangeEventArgs e)
		{
			txtDTAA.Text = Conversions.ToString(0);
			var loopTo = (short)(sprOS2_Sheet1.NonEmptyRowCount - 1);
			for (short intRow = 0; intRow <= loopTo; intRow++)
			{
				if (Operators.CompareString(cboResStatus.Text, "Non-Resident", false) == 0 & Operators.CompareString(sprOS2_Sheet1.Cells[intRow, 6].Text, "Yes", false) == 0)
				{
					txtDTAA.Text = Conversions.ToString(Conversion.Val(txtDTAA.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprOS2_Sheet1.Cells[intRow, 0].Value)));
				}
				else if (Operators.CompareString(cboResStatus.Text, "Non-Resident", false) == 0 & Operators.CompareString(sprOS2_Sheet1.Cells[intRow, 6].Text, "No", false) == 0)
				{
					txtDTAA.Text = Conversions.ToString(0);
				}
				else
				{
					txtDTAA.Text = Conversions.ToString(Conversion.Val(txtDTAA.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprOS2_Sheet1.Cells[intRow, 0].Value)));
				}

			}
		}

		private void txtTotalTaxesPaid_TextChanged(object sender, EventArgs e)
		{
			if (Conversion.Val(Conversion.Val(txtAggregateLiability.Text) - Conversion.Val(txtTotalTaxesPaid.Text)) > 0)
			{
				txtTaxPayable.Text = Conversions.ToString(Math.Round(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtAggregateLiability.Text) - Conversion.Val(txtTotalTaxesPaid.Text))));
				txtRefund.Text = Conversions.ToString(0);
			}
			else
			{
				txtRefund.Text = Conversions.ToString(Math.Round(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtTotalTaxesPaid.Text) - Conversion.Val(txtAggregateLiability.Text))));
				txtTaxPayable.Text = Conversions.ToString(0);
			}
		}

		private void txtTotalDeductionAllowable_TextChanged(object sender, EventArgs e)
		{
			txtDeductionChapVIA.Text = Conversions.ToString(Conversion.Val(txtTotalDeductionAllowable.Text));
		}

		private void txtTotalTDS16_TextChanged(object sender, EventArgs e)
		{
			txtTDSPaid.Text = Conversions.ToString(Conversion.Val(txtTotalTDS16.Text) + Conversion.Val(txtTDS16A.Text) + Conversion.Val(txtSellerTDS.Text));
		}

		private void txtTotalTCS_TextChanged(object sender, EventArgs e)
		{
			txtTCSPaid.Text = Conversions.ToString(Conversion.Val(txtTotalTCS.Text));
		}

		private void PicFillFrmComputation_MouseEnter(object sender, EventArgs e)
		{
			ToolTip1.SetToolTip(PicFillFrmComputation, "Fill from Computation [F2]");
		}

		private void PicGenerateXML_MouseEnter(object sender, EventArgs e)
		{
			ToolTip1.SetToolTip(PicGenerateJson, "Generate Json [F6]");
		}

		private void PicImportXML_MouseEnter(object sender, EventArgs e)
		{
			ToolTip1.SetToolTip(PicImportJson, "Import Json File [F10]");
		}
		
		private void PicNonEReturnAckno_MouseEnter(object sender, EventArgs e)
		{
			ToolTip1.SetToolTip(PicNonEReturnAckno, "Generate Non e-Return Acknowledgement [F5]");
		}

		private void PicPreview_MouseEnter(object sender, EventArgs e)
		{
			
			ToolTip1.SetToolTip(PicPreview, "Preview [F8]");
		}

		private void PicPrint_MouseEnter(object sender, EventArgs e)
		{
			
			ToolTip1.SetToolTip(PicPrint, "Print [F9]");
		}

		private void PicSave_MouseEnter(object sender, EventArgs e)
		{
			
			ToolTip1.SetToolTip(PicSave, "Data Saved in ( " + TPITRMod1.DBPath + "\\ITR" + ") [F3]");
		}

		private void PicUploadReturn_MouseEnter(object sender, EventArgs e)
		{
			
			ToolTip1.SetToolTip(PicUploadReturn, "Upload Return [F11]");
		}

		private void PicValidateData_MouseEnter(object sender, EventArgs e)
		{
			
			ToolTip1.SetToolTip(PicValidateData, "Validate Data [F4]");
		}

		private void picValidateXML_MouseEnter(object sender, EventArgs e)
		{
			
			ToolTip1.SetToolTip(picValidateJson, "Validate Json File with Json Validator [F7]");
		}

		private void PicDSC_Click(object sender, EventArgs e)
		{
			
		}

		private void Label112_Click(object sender, EventArgs e)
		{
			Process.Start("https://www.incometax.gov.in/iec/foportal/sites/default/files/2024-04/CBDT_e-Filing_ITR%202_Validation%20Rules_AY2024-25_V1.0.pdf#");
		}

		private void txtAggregateLiability_TextChanged(object sender, EventArgs e)
		{
			if (Conversion.Val(Conversion.Val(txtAggregateLiability.Text) - Conversion.Val(txtTotalTaxesPaid.Text)) > 0)
			{
				txtTaxPayable.Text = Conversions.ToString(Math.Round(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtAggregateLiability.Text) - Conversion.Val(txtTotalTaxesPaid.Text))));
				txtRefund.Text = Conversions.ToString(0);
			}
			else
			{
				
				txtRefund.Text = Conversions.ToString(Math.Round(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtTotalTaxesPaid.Text) - Conversion.Val(txtAggregateLiability.Text))));
				txtTaxPayable.Text = Conversions.ToString(0);
			}
		}

		private void AcknowledgementPreview21()
		{
			// Load an existing Word document into DocIO instance
			Syncfusion.DocIO.DLS.WordDocument document = new Syncfusion.DocIO.DLS.WordDocument((System.Windows.Forms.Application.StartupPath + "\\Report\\Acknowledgement25"), Syncfusion.DocIO.FormatType.Docx);
			Syncfusion.DocIO.DLS.BookmarksNavigator bkmNote = new Syncfusion.DocIO.DLS.BookmarksNavigator(document);
			Syncfusion.DocIO.DLS.WCharacterFormat format1 = new Syncfusion.DocIO.DLS.WCharacterFormat(document);
			//Set font as Bold 

			format1.Bold = true;
			format1.FontSize = 9f;
			format1.FontName = "Times New Roman";

			// Bind Data 

			bkmNote.MoveToBookmark("PAN");
			bkmNote.InsertText(txtPAN.Text).ApplyCharacterFormat(format1);
			bkmNote.MoveToBookmark("AY");
			bkmNote.InsertText( Strings.Trim(TPITRMod1.strAY));
			bkmNote.MoveToBookmark("ReceivedWithanks");
			bkmNote.InsertText(Strings.Trim(txtFirstName.Text + " " + txtMiddleName.Text + " " + txtLastName.Text));
			bkmNote.MoveToBookmark("Address");
			bkmNote.InsertText(txtAddress1.Text + " " + txtAddress2.Text + " " + txtAddress3.Text + " " + txtAddress4.Text + " " + txtCity.Text + " " + cboState.Text + " " + txtPIN.Text).ApplyCharacterFormat(format1);
			bkmNote.MoveToBookmark("FormNumber");
			bkmNote.InsertText("ITR-2").ApplyCharacterFormat(format1);
			bkmNote.MoveToBookmark("Status");
			bkmNote.InsertText(cboStatus.Text);
			bkmNote.MoveToBookmark("filed_us");
			bkmNote.InsertText(cboReturnCode.Text);
			bkmNote.MoveToBookmark("eAckNo");
			bkmNote.InsertText(txtReceiptNo.Text);

			string ipaddress ="";
            System.Net.IPHostEntry host;
            host = System.Net.Dns.GetHostEntry(System.Net.Dns.GetHostName());
            System.Net.IPAddress[] ips;
            ips = host.AddressList;
            foreach (System.Net.IPAddress ip in ips)
            {
                if (ip.AddressFamily == System.Net.Sockets.AddressFamily.InterNetwork)
                {
                    ipaddress = ip.ToString();
                }
            }

			bkmNote.MoveToBookmark("AckDate");
			bkmNote.InsertText(mskFormDate.Text);

			bkmNote.MoveToBookmark("IPAddress");
			bkmNote.InsertText(ipaddress);

			bkmNote.MoveToBookmark("AckPan");
			bkmNote.InsertText(txtVerificationPAN.Text);

			bkmNote.MoveToBookmark("VerifiedPerson");
			bkmNote.InsertText(Strings.Trim(txtFullName.Text));

			bkmNote.MoveToBookmark("Ack1b");
			bkmNote.InsertText(txtBalanceTotalIncome.Text);

			bkmNote.MoveToBookmark("Ack1d");
			bkmNote.InsertText(txtAMTTotAdj.Text);

			bkmNote.MoveToBookmark("Ack1e");
			bkmNote.InsertText(txtNetTaxLiability.Text);

			bkmNote.MoveToBookmark("Ack1f");
			bkmNote.InsertText(txtTotalInterest.Text);

			bkmNote.MoveToBookmark("Ack1g");
			bkmNote.InsertText(txtAggregateLiability.Text);

			bkmNote.MoveToBookmark("Ack1h");
			bkmNote.InsertText(txtTotalTaxesPaid.Text);

			if (Conversion.Val(txtTaxPayable.Text) > 0)
			{
				bkmNote.MoveToBookmark("Ack1i");
				bkmNote.InsertText("(+)" + txtTaxPayable.Text);
			}
			else if (Conversion.Val(txtRefund.Text) > 0)
			{
				bkmNote.MoveToBookmark("Ack1i");
				bkmNote.InsertText("(-)" + txtRefund.Text);
			}
			else
			{
				bkmNote.MoveToBookmark("Ack1i");
				bkmNote.InsertText("0");
			}


			document.Save((System.Windows.Forms.Application.StartupPath + "\\ITRWord\\" + txtPAN.Text + Strings.Left(TPITRMod1.strAY, 4).ToString() + "Ack" + ".docx"));

			if ((chkPDF.Checked == true)){
				TPITRMod1.ConvertPDF(System.Windows.Forms.Application.StartupPath + "\\ITRWord\\" + txtPAN.Text + Strings.Left(TPITRMod1.strAY, 4).ToString() + "Ack");

			}
			else{
				Process.Start(System.Windows.Forms.Application.StartupPath + "\\ITRWord\\" + txtPAN.Text + Strings.Left(TPITRMod1.strAY, 4).ToString() + "Ack" + ".docx");	
			}
				

		}

		private void sprPTI_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				sprPTI_Sheet1.AddRows(sprPTI_Sheet1.NonEmptyRowCount, 1);
			}

		}
		
	}
}
