using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Diagnostics;
using System.Drawing.Printing;
using System.Net;
using System.Net.NetworkInformation;
using System.Net.Sockets;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using ElveTra;
namespace ElveTra
{
	public partial class frmITR1U_25 : System.Windows.Forms.Form
	{

		private void sprOS_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			txtOtherIncome.Text = Conversions.ToString(0);
			double nOtherIncome = 0.0;
			for (short nRows = 0; nRows <= (short)(sprOS_Sheet1.NonEmptyRowCount - 1); nRows++)
			{
				nOtherIncome += Conversion.Val(RuntimeHelpers.GetObjectValue(sprOS_Sheet1.Cells[nRows, 2].Value));
			}
			txtOtherIncome.Text = Conversions.ToString(nOtherIncome - Conversion.Val(txtDed57iia.Text));
		}

		private void sprOS_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{

				var _with1 = sprOS_Sheet1;
				_with1.RowCount = _with1.RowCount + 1;
			}
		}

		private void sprSalAllowance_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{

				var _with2 = sprSalAllowance_Sheet1;
				_with2.RowCount = _with2.RowCount + 1;
			}
		}

		private void spr80GGA_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			spr80GGA_Sheet1.Cells[e.Row, 9].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGA_Sheet1.Cells[e.Row, 7].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGA_Sheet1.Cells[e.Row, 8].Value));
		}

		private void spr80GGA_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = spr80GGA;
		}

		private void sprSal89A_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			txtSalNotified89A.Text = Conversions.ToString(0);
			for (short nRow = 0; nRow <= (short)(sprSal89A_Sheet1.NonEmptyRowCount - 1); nRow++)
			{
				txtSalNotified89A.Text = Conversions.ToString(Conversion.Val(txtSalNotified89A.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSal89A_Sheet1.Cells[nRow, 1].Value)));
			}
		}

		private void sprSal89A_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{

				var _with3 = sprSal89A_Sheet1;
				_with3.RowCount = _with3.RowCount + 1;
			}
		}

		private void sprOS_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			if (Operators.ConditionalCompareObjectEqual(sprOS_Sheet1.Cells[e.Row, 0].Value, "NOT89A", false))
			{
				var sheetOS = sprOS_Sheet1;
				TPITRMod1.Set80ComboCellTypeText("89A", (short)e.Row, ref sheetOS);
				sprOS_Sheet1 = sheetOS;
			}
		}

		private void txtDed57iia_TextChanged(object sender, EventArgs e)
		{
			double _nOtherIncome = 0.0;
			for (short nRows = 0; nRows <= (short)(sprOS_Sheet1.NonEmptyRowCount - 1); nRows++)
			{
				_nOtherIncome += Conversion.Val(RuntimeHelpers.GetObjectValue(sprOS_Sheet1.Cells[nRows, 2].Value));
			}
			txtOtherIncome.Text = Conversions.ToString(_nOtherIncome - Conversion.Val(txtDed57iia.Text) - Conversion.Val(txtIncreliefus89AOS.Text));
		}

		private void sprSal89A_MouseDown(object sender, EventArgs e)
		{
			TPITRMod1.activeSpread = sprSal89A;
		}

		private void sprclauseiv7provisio139iType_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprclauseiv7provisio139iType;
		}

		private void spr80CDetails_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{

				var _with4 = spr80CDetails_Sheet1;
				_with4.RowCount = _with4.RowCount + 1;
			}
		}

		private void spr80CDetails_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			txtTot80C.Text = "";
			for (short nRows = 0; nRows <= (short)(spr80CDetails_Sheet1.NonEmptyRowCount - 1); nRows++)
			{
				txtTot80C.Text = Conversions.ToString(Conversion.Val(txtTot80C.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80CDetails_Sheet1.Cells[nRows, 0].Value)));
			}
		}

		private void spr80CDetails_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = spr80CDetails;
		}

		private void sprInt80E_Enter(object sender, EventArgs e)
		{
			TPITRMod1.MaximiseSpread(sprInt80E);
		}

		private void sprInt80E_Leave(object sender, EventArgs e)
		{
			TPITRMod1.MinimisedSprad(sprInt80E);
		}

		private void sprInt80EE_Enter(object sender, EventArgs e)
		{
			TPITRMod1.MaximiseSpread(sprInt80EE);
		}

		private void sprInt80EE_Leave(object sender, EventArgs e)
		{
			TPITRMod1.MinimisedSprad(sprInt80EE);
		}

		private void sprInt80EEA_Enter(object sender, EventArgs e)
		{
			TPITRMod1.MaximiseSpread(sprInt80EEA);
		}

		private void sprInt80EEA_Leave(object sender, EventArgs e)
		{
			TPITRMod1.MinimisedSprad(sprInt80EEA);
		}

		private void sprInt80EEB_Enter(object sender, EventArgs e)
		{
			TPITRMod1.MaximiseSpread(sprInt80EEB);
		}

		private void sprInt80EEB_Leave(object sender, EventArgs e)
		{
			TPITRMod1.MinimisedSprad(sprInt80EEB);
		}

		private void spr80DHealthIns1a_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{

				var _with5 = spr80DHealthIns1a_Sheet1;
				_with5.RowCount = _with5.RowCount + 1;
			}
		}

		private void spr80DHealthIns1b_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{

				var _with6 = spr80DHealthIns1b_Sheet1;
				_with6.RowCount = _with6.RowCount + 1;
			}
		}

		private void spr80DHealthIns2a_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{

				var _with7 = spr80DHealthIns2a_Sheet1;
				_with7.RowCount = _with7.RowCount + 1;
			}
		}

		private void spr80DHealthIns2b_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{

				var _with8 = spr80DHealthIns2b_Sheet1;
				_with8.RowCount = _with8.RowCount + 1;
			}
		}

		private void spr80DHealthIns1a_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = spr80DHealthIns1a;
		}

		private void spr80DHealthIns2a_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = spr80DHealthIns2a;
		}

		private void spr80DHealthIns1b_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = spr80DHealthIns1b;
		}

		private void spr80DHealthIns2b_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = spr80DHealthIns2b;
		}

		private void spr80DHealthIns1a_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			txtHealthInsPremSlfFam.Text = "";
			for (short nRows = 0; nRows <= (short)(spr80DHealthIns1a_Sheet1.NonEmptyRowCount - 1); nRows++)
			{
				txtHealthInsPremSlfFam.Text = Conversions.ToString(Conversion.Val(txtHealthInsPremSlfFam.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80DHealthIns1a_Sheet1.Cells[nRows, 2].Value)));
			}
		}

		private void spr80DHealthIns2a_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			txtHlthInsPremParents.Text = "";
			for (short nRows = 0; nRows <= (short)(spr80DHealthIns2a_Sheet1.NonEmptyRowCount - 1); nRows++)
			{
				txtHlthInsPremParents.Text = Conversions.ToString(Conversion.Val(txtHlthInsPremParents.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80DHealthIns2a_Sheet1.Cells[nRows, 2].Value)));
			}
		}

		private void spr80DHealthIns1b_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			txtHlthInsPremSlfFamSrCtzn.Text = "";
			for (short nRows = 0; nRows <= (short)(spr80DHealthIns1b_Sheet1.NonEmptyRowCount - 1); nRows++)
			{
				txtHlthInsPremSlfFamSrCtzn.Text = Conversions.ToString(Conversion.Val(txtHlthInsPremSlfFamSrCtzn.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80DHealthIns1b_Sheet1.Cells[nRows, 2].Value)));
			}
		}

		private void spr80DHealthIns2b_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			txtHlthInsPremParentsSrCtzn.Text = "";
			for (short nRows = 0; nRows <= (short)(spr80DHealthIns2b_Sheet1.NonEmptyRowCount - 1); nRows++)
			{
				txtHlthInsPremParentsSrCtzn.Text = Conversions.ToString(Conversion.Val(txtHlthInsPremParentsSrCtzn.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80DHealthIns2b_Sheet1.Cells[nRows, 2].Value)));
			}
		}

		private void Panel1_Paint(object sender, System.Windows.Forms.PaintEventArgs e)
		{

		}

		private void cboITRUTaxReturn_SelectedIndexChanged(object sender, EventArgs e)
		{
			txtAggTaxLiaRefundNotIssue_TextChanged(null, null);
		}

		private void txtITRUAck_TextChanged(object sender, EventArgs e)
		{
			txtAcknowNo.Text = txtITRUAck.Text.Trim();
		}

		private void mskITRUDate_MaskInputRejected(object sender, System.Windows.Forms.MaskInputRejectedEventArgs e)
		{
			txtRetDate.Text = mskITRUDate.Text.Trim();
		}

		private void txtLTCG112A_TextChanged(object sender, EventArgs e)
		{
			txtGrossTotalIncomeinLTCG112a.Text = Conversions.ToString(Conversion.Val(txtGrossTotalIncome.Text) + Conversion.Val(txtLTCG112A.Text));
		}

		private void txtMobileNo1_Leave(object sender, EventArgs e)
		{
			if (!Versioned.IsNumeric(txtMobileNo1.Text))
			{
				TPITRMod1.ShowErrorMessage("Enter the Numeric value only");
				return;
			}
		}

		private void txtAadharNo_Leave(object sender, EventArgs e)
		{
			if (!Versioned.IsNumeric(txtAadharNo.Text))
			{
				TPITRMod1.ShowErrorMessage("Enter the Numeric value only");
				return;
			}
		}

		private void piclocknewregime_Click(object sender, EventArgs e)
		{
			if (TPITRMod1.ShowDialogMSG("Dear User, Please select New Tax regime option (Yes/No) in the computation. " + '\r' + '\n' + '\r' + '\n' + "Please Do not select it manually in the ITR Form." + '\r' + '\n' + '\r' + '\n' + "Do you sure want to select maually?") == System.Windows.Forms.DialogResult.Yes)
			{
				cboNewTaxRegime.Enabled = true;
				cboNewregmOUT.Enabled = true;
			}
		}
		private void txtHealthInsPremSlfFam_TextChanged(object sender, EventArgs e)
		{
			if (Conversion.Val(txtPrevHlthChckUpSlfFam.Text) >= 5001.0)
			{
				txtPrevHlthChckUpSlfFam.Text = Conversions.ToString(5000);
			}
			txtSelfAndFamily.Text = Conversions.ToString(Conversion.Val(txtHealthInsPremSlfFam.Text) + Conversion.Val(txtPrevHlthChckUpSlfFam.Text));
			if (Conversion.Val(txtSelfAndFamily.Text) >= 25001.0)
			{
				txtSelfAndFamily.Text = Conversions.ToString(25000);
			}
		}

		private void txtHlthInsPremSlfFamSrCtzn_TextChanged(object sender, EventArgs e)
		{
			if (Conversion.Val(txtPrevHlthChckUpSlfFamSrCtzn.Text) >= 5001.0)
			{
				txtPrevHlthChckUpSlfFamSrCtzn.Text = Conversions.ToString(5000);
			}
			txtSelfAndFamilySeniorCitizen.Text = Conversions.ToString(Conversion.Val(txtHlthInsPremSlfFamSrCtzn.Text) + Conversion.Val(txtPrevHlthChckUpSlfFamSrCtzn.Text) + Conversion.Val(txtMedicalExpSlfFamSrCtzn.Text));
			if (Conversion.Val(txtSelfAndFamilySeniorCitizen.Text) >= 50001.0)
			{
				txtSelfAndFamilySeniorCitizen.Text = Conversions.ToString(50000);
			}

		}
		private void txtHlthInsPremParents_TextChanged(object sender, EventArgs e)
		{
			if (Conversion.Val(txtPrevHlthChckUpParents.Text) >= 5001.0)
			{
				txtPrevHlthChckUpParents.Text = Conversions.ToString(5000);
			}

			txtParents.Text = Conversions.ToString(Conversion.Val(txtHlthInsPremParents.Text) + Conversion.Val(txtPrevHlthChckUpParents.Text));
			if (Conversion.Val(txtParents.Text) >= 25001.0)
			{
				txtParents.Text = Conversions.ToString(25000);
			}

		}

		private void txtHlthInsPremParentsSrCtzn_TextChanged(object sender, EventArgs e)
		{
			if (Conversion.Val(txtPrevHlthChckUpParentsSrCtzn.Text) >= 5001.0)
			{
				txtPrevHlthChckUpParentsSrCtzn.Text = Conversions.ToString(5000);
			}

			txtParentsSeniorCitizen.Text = Conversions.ToString(Conversion.Val(txtHlthInsPremParentsSrCtzn.Text) + Conversion.Val(txtPrevHlthChckUpParentsSrCtzn.Text) + Conversion.Val(txtMedicalExpParentsSrCtzn.Text));
			if (Conversion.Val(txtParentsSeniorCitizen.Text) >= 50001.0)
			{
				txtParentsSeniorCitizen.Text = Conversions.ToString(50000);
			}

		}

		private void cboSeniorCitizenFlag_SelectedIndexChanged(object sender, EventArgs e)
		{
			if (Operators.CompareString(cboSeniorCitizenFlag.Text, "Yes", false) == 0)
			{
				txtHlthInsPremSlfFamSrCtzn.Enabled = true;
				txtPrevHlthChckUpSlfFamSrCtzn.Enabled = true;
				txtMedicalExpSlfFamSrCtzn.Enabled = true;
				txtHealthInsPremSlfFam.Enabled = false;
				txtPrevHlthChckUpSlfFam.Enabled = false;
				txtHealthInsPremSlfFam.Text = Conversions.ToString(0);
				txtPrevHlthChckUpSlfFam.Text = Conversions.ToString(0);
			}
			else if ((Operators.CompareString(cboSeniorCitizenFlag.Text, "No", false) == 0))
			{
				txtHlthInsPremSlfFamSrCtzn.Enabled = false;
				txtPrevHlthChckUpSlfFamSrCtzn.Enabled = false;
				txtMedicalExpSlfFamSrCtzn.Enabled = false;
				txtHlthInsPremSlfFamSrCtzn.Text = Conversions.ToString(0);
				txtPrevHlthChckUpSlfFamSrCtzn.Text = Conversions.ToString(0);
				txtMedicalExpSlfFamSrCtzn.Text = Conversions.ToString(0);
				txtHealthInsPremSlfFam.Enabled = true;
				txtPrevHlthChckUpSlfFam.Enabled = true;
			}
			else
			{
				txtHlthInsPremSlfFamSrCtzn.Enabled = false;
				txtPrevHlthChckUpSlfFamSrCtzn.Enabled = false;
				txtMedicalExpSlfFamSrCtzn.Enabled = false;
				txtHealthInsPremSlfFam.Enabled = false;
				txtPrevHlthChckUpSlfFam.Enabled = false;
				txtHlthInsPremSlfFamSrCtzn.Text = Conversions.ToString(0);
				txtPrevHlthChckUpSlfFamSrCtzn.Text = Conversions.ToString(0);
				txtMedicalExpSlfFamSrCtzn.Text = Conversions.ToString(0);
				txtHealthInsPremSlfFam.Text = Conversions.ToString(0);
				txtPrevHlthChckUpSlfFam.Text = Conversions.ToString(0);
			}
		}

		private void cboParentsSeniorCitizenFlag_SelectedIndexChanged(object sender, EventArgs e)
		{
			if (Operators.CompareString(cboParentsSeniorCitizenFlag.Text, "Yes", false) == 0)
			{
				txtHlthInsPremParentsSrCtzn.Enabled = true;
				txtPrevHlthChckUpParentsSrCtzn.Enabled = true;
				txtMedicalExpParentsSrCtzn.Enabled = true;
				txtHlthInsPremParents.Enabled = false;
				txtPrevHlthChckUpParents.Enabled = false;
				txtHlthInsPremParents.Text = Conversions.ToString(0);
				txtPrevHlthChckUpParents.Text = Conversions.ToString(0);
			}
			else if ((Operators.CompareString(cboParentsSeniorCitizenFlag.Text, "No", false) == 0))
			{
				txtHlthInsPremParentsSrCtzn.Enabled = false;
				txtPrevHlthChckUpParentsSrCtzn.Enabled = false;
				txtMedicalExpParentsSrCtzn.Enabled = false;
				txtHlthInsPremParentsSrCtzn.Text = Conversions.ToString(0);
				txtPrevHlthChckUpParentsSrCtzn.Text = Conversions.ToString(0);
				txtMedicalExpParentsSrCtzn.Text = Conversions.ToString(0);
				txtHlthInsPremParents.Enabled = true;
				txtPrevHlthChckUpParents.Enabled = true;
			}
		}

		private void txtSelfAndFamily_TextChanged(object sender, EventArgs e)
		{
			txtEligibleAmountOfDedn.Text = Conversions.ToString(Conversion.Val(txtSelfAndFamily.Text) + Conversion.Val(txtSelfAndFamilySeniorCitizen.Text) + Conversion.Val(txtParents.Text) + Conversion.Val(txtParentsSeniorCitizen.Text));
			if (Conversion.Val(txtEligibleAmountOfDedn.Text) > Conversion.Val(txtGrossTotalIncomeinLTCG112a.Text))
			{
				txtEligibleAmountOfDedn.Text = Conversions.ToString(Conversion.Val(txtGrossTotalIncomeinLTCG112a.Text));
			}
			if (Conversion.Val(txtEligibleAmountOfDedn.Text) > (100001.0d))
			{
				txtEligibleAmountOfDedn.Text = Conversions.ToString(100000);
			}
		}

		private void cboSevenProvo_SelectedIndexChanged(object sender, EventArgs e)
		{
			if (Operators.CompareString(cboSevenProvo.Text, "Yes", false) == 0)
			{
				cboTravelExpenses.Enabled = true;
				cboElectric.Enabled = true;
				txtTravelExpenses.Enabled = true;
				txtElectric.Enabled = true;
				cboclauseiv7provisio139i.Enabled = true;
			}
			else
			{
				cboTravelExpenses.Enabled = false;
				cboElectric.Enabled = false;
				txtTravelExpenses.Enabled = false;
				txtElectric.Enabled = false;
				cboTravelExpenses.Text = "";
				cboElectric.Text = "";
				txtTravelExpenses.Text = Conversions.ToString(0);
				txtElectric.Text = Conversions.ToString(0);
				cboclauseiv7provisio139i.Enabled = true;
			}
		}

		private void PicPrint_Click(object sender, EventArgs e)
		{
			ITR_V_Word();
		}

		// ITR-V ++
		public void ITR_V_Word()
		{
			if (Operators.CompareString(txtPAN.Text, "", false) == 0)
			{
				Interaction.MsgBox("Enter PAN of the Assessee after that click here.", Microsoft.VisualBasic.MsgBoxStyle.OkOnly, null);
				return;
			}

			this.Cursor = Cursors.WaitCursor;
			var _with9 = new Syncfusion.DocIO.DLS.WordDocument(Application.StartupPath + @"\Report\ITR-V", Syncfusion.DocIO.FormatType.Docx);
			var B = new Syncfusion.DocIO.DLS.BookmarksNavigator(_with9);
			var _with10 = new Syncfusion.DocIO.DLS.WCharacterFormat(_with9);
			new Syncfusion.DocIO.DLS.WCharacterFormat(_with9);
			_with10.Bold = true;
			_with10.FontSize = Conversions.ToSingle(9);
			_with10.FontName = "Times New Roman";
			string strName = txtFirstName.Text;
			if (Operators.CompareString(txtMiddleName.Text, "", false) != 0)
			{
				strName += " " + txtMiddleName.Text;
			}

			if (Operators.CompareString(txtLastName.Text, "", false) != 0)
			{
				strName += " " + txtLastName.Text;
			}

			string strIPAddress = string.Empty;
			var host = Dns.GetHostEntry(Dns.GetHostName());
			foreach (var ip in host.AddressList)
			{
				if (ip.AddressFamily == AddressFamily.InterNetwork)
				{
					strIPAddress = ip.ToString();
				}
			}
			B.MoveToBookmark("AY");

			B.InsertText(TPITRMod1.strAY).ApplyCharacterFormat(_with10);
			B.MoveToBookmark("PIName");
			B.InsertText(strName).ApplyCharacterFormat(_with10);
			B.MoveToBookmark("PIPAN");
			B.InsertText(txtPAN.Text).ApplyCharacterFormat(_with10);
			B.MoveToBookmark("PIFilled");
			B.InsertText(cboReturnCode.Text).ApplyCharacterFormat(_with10);


			B.MoveToBookmark("PIFormNo");
			B.InsertText("ITR - 1").ApplyCharacterFormat(_with10);
			B.MoveToBookmark("PIAckNo");
			B.InsertText(txtAcknowNo.Text).ApplyCharacterFormat(_with10);
			B.MoveToBookmark("PIVName");
			B.InsertText(strName).ApplyCharacterFormat(_with10);
			B.MoveToBookmark("PISon");
			B.InsertText(txtFatherName.Text).ApplyCharacterFormat(_with10);
			B.MoveToBookmark("PIVAckNo");
			B.InsertText(txtAcknowNo.Text).ApplyCharacterFormat(_with10);
			B.MoveToBookmark("PIVCapacity");
			B.InsertText(cboCapacity.Text).ApplyCharacterFormat(_with10);
			B.MoveToBookmark("PIVACCNo");
			B.InsertText(txtPAN.Text).ApplyCharacterFormat(_with10);

			B.MoveToBookmark("PIDtOfSubmission");
			B.InsertText(DateAndTime.DateString).ApplyCharacterFormat(_with10);
			B.MoveToBookmark("PiSourceAddress");
			B.InsertText(strIPAddress).ApplyCharacterFormat(_with10);


			_with9.Save(Application.StartupPath + "\\ITRWord\\ITR-V-" + txtPAN.Text + " FY " + TPITRMod1.strFY.ToString() + ".docx");
			if (chkPDF.Checked == true)
			{
				TPITRMod1.ConvertPDF(Application.StartupPath + "\\ITRWord\\ITR-V-" + txtPAN.Text + " FY " + TPITRMod1.strFY.ToString());
			}
			else
			{
				Process.Start(Application.StartupPath + "\\ITRWord\\ITR-V-" + txtPAN.Text + " FY " + TPITRMod1.strFY.ToString() + ".docx");
			}
			this.Cursor = Cursors.Default;
		}
	}
}
