using System;
using System.ComponentModel;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Data;
using System.Diagnostics;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using MySql.Data.MySqlClient;

namespace ElveTra
{
	public partial class frmITR1_24 : System.Windows.Forms.Form
	{
		private void mnuPreview_MouseDown(System.Object sender, System.Windows.Forms.MouseEventArgs e)
		{
		}

		private void spr80GB_Change(System.Object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			txtAmtDonationB.Text = Conversions.ToString(0);
			txtELgAmtDonationB.Text = Conversions.ToString(0);
			txtCashDonationB.Text = Conversions.ToString(0);
			txtOthDonationB.Text = Conversions.ToString(0);

			var loopTo = spr80GB_Sheet1.NonEmptyRowCount - 1;
			for (int i = 0; i <= loopTo; i++)
			{
				txtCashDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationB.Text), spr80GB_Sheet1.Cells[i, 7].Value));
				txtOthDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationB.Text), spr80GB_Sheet1.Cells[i, 8].Value));
				txtAmtDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationB.Text), spr80GB_Sheet1.Cells[i, 9].Value));
				txtELgAmtDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationB.Text), spr80GB_Sheet1.Cells[i, 10].Value));
			}
		}

		private void spr80GB_EditChange(System.Object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			spr80GB_Sheet1.Cells[e.Row, 9].Value = Conversion.Val(spr80GB_Sheet1.Cells[e.Row, 7].Value) + Conversion.Val(spr80GB_Sheet1.Cells[e.Row, 8].Value);
		}

		private void spr80GB_MouseDown(System.Object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = spr80GB;
		}

		private void spr80GC_Change(System.Object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			txtAmtDonationC.Text = Conversions.ToString(0);
			txtELgAmtDonationC.Text = Conversions.ToString(0);
			txtCashDonationC.Text = Conversions.ToString(0);
			txtOthDonationC.Text = Conversions.ToString(0);

			var loopTo = spr80GC_Sheet1.NonEmptyRowCount - 1;
			for (int i = 0; i <= loopTo; i++)
			{
				txtCashDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationC.Text), spr80GC_Sheet1.Cells[i, 7].Value));
				txtOthDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationC.Text), spr80GC_Sheet1.Cells[i, 8].Value));
				txtAmtDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationC.Text), spr80GC_Sheet1.Cells[i, 9].Value));
				txtELgAmtDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationC.Text), spr80GC_Sheet1.Cells[i, 10].Value));
			}
		}

		private void spr80GC_EditChange(System.Object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			spr80GC_Sheet1.Cells[e.Row, 9].Value = Conversion.Val(spr80GC_Sheet1.Cells[e.Row, 7].Value) + Conversion.Val(spr80GC_Sheet1.Cells[e.Row, 8].Value);
		}

		private void spr80GC_MouseDown(System.Object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = spr80GC;
		}

		private void spr80GD_Change(System.Object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			txtAmtDonationD.Text = Conversions.ToString(0);
			txtELgAmtDonationD.Text = Conversions.ToString(0);
			txtCashDonationd.Text = Conversions.ToString(0);
			txtOthDonationD.Text = Conversions.ToString(0);

			var loopTo = spr80GD_Sheet1.NonEmptyRowCount - 1;
			for (int i = 0; i <= loopTo; i++)
			{
				txtCashDonationd.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationd.Text), spr80GD_Sheet1.Cells[i, 7].Value));
				txtOthDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationD.Text), spr80GD_Sheet1.Cells[i, 8].Value));
				txtAmtDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationD.Text), spr80GD_Sheet1.Cells[i, 9].Value));
				txtELgAmtDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationD.Text), spr80GD_Sheet1.Cells[i, 10].Value));
			}
		}

		private void spr80GD_EditChange(System.Object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			spr80GD_Sheet1.Cells[e.Row, 9].Value = Conversion.Val(spr80GD_Sheet1.Cells[e.Row, 7].Value) + Conversion.Val(spr80GD_Sheet1.Cells[e.Row, 8].Value);
		}

		private void spr80GD_MouseDown(System.Object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = spr80GD;
		}

		private void sprSchBA_MouseDown(System.Object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprSchBA;
		}

		private void sprTDS16A_CellClick(System.Object sender, FarPoint.Win.Spread.CellClickEventArgs e)
		{
		}

		private void sprDeduction_MouseDown(System.Object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprDeduction;
		}

		private void sprTxPayment_MouseDown(System.Object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprTxPayment;
		}
		public void lblDTAA_Click(System.Object sender, System.EventArgs e)
		{
			string CCNo;
			string sqlwhere;
			string one_sql;

			if (cboResidentialStatus.Text == "NRI (Non-resident Indian)")
			{
				var loopTo = sprDTAA_Sheet1.NonEmptyRowCount - 1;
				for (int i = 0; i <= loopTo; i++)
				{
					CCNo = sprDTAA_Sheet1.Cells[i, 1].Value.ToString();
					one_sql = "SELECT DTAA FROM tblDTAA WHERE CountryCode = " + Conversion.Val(Strings.Left(CCNo, 4)) + "";
					TPITRMod1.GetData(ref one_sql);

					if (mdlDB.rsData.Rows.Count == 0)
					{
						sprDTAA_Sheet1.Cells[sprDTAA_Sheet1.ActiveRowIndex, 3].Value = "No";
					}

					if (mdlDB.rsData.Rows.Count > 0 && (Operators.ConditionalCompareObjectEqual(sprDTAA_Sheet1.Cells[sprDTAA_Sheet1.ActiveRowIndex, 7].Value, "Yes", false) || Operators.ConditionalCompareObjectEqual(sprDTAA_Sheet1.Cells[sprDTAA_Sheet1.ActiveRowIndex, 7].Value, "", false)))
					{
						sprDTAA_Sheet1.Cells[sprDTAA_Sheet1.ActiveRowIndex, 8].Value = Operators.ConcatenateObject("", mdlDB.rsData.Rows[0]["DTAA"]);
					}

					if (Operators.ConditionalCompareObjectEqual(sprDTAA_Sheet1.Cells[sprDTAA_Sheet1.ActiveRowIndex, 7].Value, "No", false))
					{
						sprDTAA_Sheet1.Cells[sprDTAA_Sheet1.ActiveRowIndex, 8].Value = "";
					}

					var loopTo1 = sprDTAA_Sheet1.NonEmptyRowCount - 1;
					for (int j = 0; j <= loopTo1; j++)
					{
						if (Conversion.Val(sprDTAA_Sheet1.Cells[j, 6].Value.ToString()) == 0 & sprDTAA_Sheet1.Cells[j, 7].Value.ToString() == "Yes")
						{
							sprDTAA_Sheet1.Cells[j, 6].Value = 50;
						}

						if (Conversion.Val(sprDTAA_Sheet1.Cells[j, 6].Value.ToString()) == 0 & sprDTAA_Sheet1.Cells[j, 7].Value.ToString() == "Not Available")
						{
							sprDTAA_Sheet1.Cells[j, 6].Value = 51;
						}

						if (Conversion.Val(sprDTAA_Sheet1.Cells[j, 6].Value.ToString()) == 0 & sprDTAA_Sheet1.Cells[j, 7].Value.ToString() == "Favourable")
						{
							sprDTAA_Sheet1.Cells[j, 6].Value = 52;
						}

					}
				}
			}
		}
		public DataTable FetchReceiptDetails(short AY)
		{
			string onesql;
			DataTable FetchReceiptDetails = default;

			onesql = "Select PANofDeductee,CityLocality, COC,AddressOfSpouseOrders,ToOtherPerson,ToPrimeMinister,ToNationalFund,ToSTClassWelfare," + "ToScheduledCaste,community,SecIA,TotalAmount,AmountOtherthanCash,TotalAmountCC,AmountOtherthanCashCC,ISKUTCAddr,Taxexemptrecd,CountReceipt,OtherReceipt,ConsolidatedDonation,ArrearDistributable" + " from tbl80GDeductee where AssesseeCode=?AssesseeCode and AY=?AY";
			{
				var withBlock = mdlDB.mdcmd;
				withBlock.Connection = clsConnect.conn;
				if (mdlDB.intTransFlag == 1)
				{
					withBlock.Transaction = (MySqlTransaction)mdlDB.trans;
				}

				withBlock.CommandText = onesql;
				withBlock.Parameters.Clear();
				withBlock.Parameters.Add("?AssesseeCode", TPITRMod1.intAssesseeNo).Direction = ParameterDirection.Input;
				withBlock.Parameters.Add("?AY", AY).Direction = ParameterDirection.Input;
				using (var adapter = new MySqlDataAdapter(mdlDB.mdcmd))
				{
					{
						var withBlock1 = adapter;
						withBlock1.Fill(mdlDB.ds, "DTAA");
						FetchReceiptDetails = mdlDB.ds.Tables[0];
						mdlDB.ds = new DataSet();
					}
				}
			}

			return FetchReceiptDetails;
		}
		private void sprTDS26QC_CellClick(object sender, CellClickEventArgs e)
		{

		}

		private void PicSAVE_Click(System.Object sender, System.EventArgs e)
		{
			if (MessageBox.Show("Do you want to save as draft?", "GalreRen IT", MessageBoxButtons.YesNo, MessageBoxIcon.Question) != DialogResult.Yes)
			{
				return;
			}

			SaveITR2024.SaveData(TPITRMod1.intAssesseeNo, TPITRMod1.intYear, TPITRMod1.strAY);
			MessageBox.Show("Data Saved Successfully..", "GalreRen IT", MessageBoxButtons.OK, MessageBoxIcon.Information);
		}

		private void Label10_Click(System.Object sender, System.EventArgs e)
		{
			Debug.Write(SaveITR2024.ConvertToCBDTXML(TPITRMod1.intAssesseeNo, Conversions.ToInteger(TPITRMod1.strAY.Substring(0, 4)), mskChequeIssueDate.Text, TPITRMod1.Getinclusiveflag()));
		}

		private void Label92_Click(System.Object sender, System.EventArgs e)
		{
			Process.Start("https://www.incometax.gov.in/iec/foportal/sites/default/files/2024-04/CBDT_e-Filing_ITR%201_Validation%20Rules_AY2024-25_V1.0..pdf#");
		}

		private void btnPrev_Click(System.Object sender, System.EventArgs e)
		{
			if (ITRTab.SelectedIndex > 0)
			{
				ITRTab.SelectTab(ITRTab.SelectedIndex - 1);
			}

		}

		private void btnNext_Click(System.Object sender, EventArgs e)
		{
			if (ITRTab.SelectedIndex < ITRTab.TabCount - 1)
			{
				ITRTab.SelectTab(ITRTab.SelectedIndex + 1);
			}
		}

		private void PicDSC_Click(System.Object sender, EventArgs e)
		{
		}

		private void lblDITLogin_Click(System.Object sender, System.EventArgs e)
		{
			ElveTra.My.MyProject.Forms.frmWebBrowser.lblDOB.Text = mskDOB.Text;
			ElveTra.My.MyProject.Forms.frmWebBrowser.lblITR.Text = Conversions.ToString(1);
			ElveTra.My.MyProject.Forms.frmWebBrowser.lblPWD.Text = strefilingPwd;
			ElveTra.My.MyProject.Forms.frmWebBrowser.lblUseID.Text = txtPAN.Text;
			ElveTra.My.MyProject.Forms.frmWebBrowser.lblName.Text = Strings.Trim(txtFirstName.Text + " " + txtMiddleName.Text + " " + txtLastName.Text);
			ElveTra.My.MyProject.Forms.frmWebBrowser.Show();
			ElveTra.My.MyProject.Forms.frmWebBrowser.BringToFront();
		}

		private void lblChrome_Click(System.Object sender, System.EventArgs e)
		{
			var worker = new BackgroundWorker();
			worker.DoWork += bwDitLogin_DoWork;
			worker.RunWorkerCompleted += bwDitLogin_RunWorkerCompleted;
			worker.RunWorkerAsync();
		}

		private void bwDitLogin_DoWork(object sender, DoWorkEventArgs e)
		{
			var objLogin = new ElvaTec.clsLogin();
			objLogin.intAssesseeNo = TPITRMod1.intAssesseeNo;
			objLogin.strAY = TPITRMod1.strAY;
			objLogin.strPAN = txtPAN.Text;
			objLogin.strPWD = strefilingPwd;
			objLogin.strXMLFile = TPITRMod1.strITRFile;
			objLogin.strWebBrowser = "Chrome";
			objLogin.strITR = "ITR-1";
			objLogin.strTask = "Upload";
			objLogin.DIT_Upload_Return();
		}

		private void bwDitLogin_RunWorkerCompleted(object sender, RunWorkerCompletedEventArgs e)
		{
		}

		private void sprSalAllowance_EditChange(object sender, EditorNotifyEventArgs e)
		{

		}

		private void sprExemptIncome_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				sprExemptIncome_Sheet1.RowCount += 1;
			}
		}

		private void sprExemptIncome_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprExemptIncome;

		}

		private void CheckBox1_CheckedChanged(object sender, EventArgs e)
		{

		}




		private void txtSal_TextChanged(System.Object sender, System.EventArgs e)
		{
			txtSalNet.Text = Conversions.ToString(Conversion.Val(txtSal.Text) + Conversion.Val(txtSalPer.Text) + Conversion.Val(txtSalLieu.Text) + Conversion.Val(txtSalNotified89A.Text) + Conversion.Val(txtSalOthNotified89A.Text) - Conversion.Val(txtSalAllow.Text) - Conversion.Val(txtIncreliefus89A.Text));
		}

		private void txtSalNet_TextChanged(System.Object sender, System.EventArgs e)
		{
			txtSalIncome.Text = Conversions.ToString(Conversion.Val(txtSalNet.Text) - Conversion.Val(txtSal16iaDed.Text) - Conversion.Val(txtSal16iiDed.Text) - Conversion.Val(txtSal16iiiDed.Text));
		}

		private void txtHPRent_TextChanged(System.Object sender, EventArgs e)
		{
			txtHPAnnu.Text = Conversions.ToString(Conversion.Val(txtHPRent.Text) - Conversion.Val(txtHPMuncipal.Text));
		}

		private void txtHPAnnu_TextChanged(System.Object sender, System.EventArgs e)
		{
			txtHP30.Text = Conversions.ToString(System.Math.Round(Conversion.Val(txtHPAnnu.Text) * 0.3));
			txtHouseIncome.Text = Conversions.ToString(Conversion.Val(txtHPAnnu.Text) - Conversion.Val(txtHP30.Text) - Conversion.Val(txtHpInterest.Text) + Conversion.Val(txtHPUnrealiseRent.Text));
		}

		private void sprTCS_Advance(System.Object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				sprTCS_Sheet1.AddRows(sprTCS_Sheet1.NonEmptyRowCount, 1);
			}
		}

		private void sprTCS_Change(System.Object sender, ChangeEventArgs e)
		{
			txtTotalTCS.Text = Conversions.ToString(0);
			var loopTo = (short)(sprTCS_Sheet1.NonEmptyRowCount - 1);
			for (short i = 0, loopTo1 = loopTo; i <= loopTo1; i += 1)
				txtTotalTCS.Text = Conversions.ToString(Conversion.Val(txtTotalTCS.Text) + Conversion.Val(sprTCS_Sheet1.Cells[i, 5].Value));
			txtTCSPaid.Text = Conversions.ToString(Conversion.Val(txtTotalTCS.Text));
		}

		private void sprTCS_MouseDown(System.Object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprTCS;
		}

		private void txtTotalTCS_TextChanged(System.Object sender, System.EventArgs e)
		{
			txtTCSPaid.Text = Conversions.ToString(Conversion.Val(txtTotalTCS.Text));
		}
		private void PicNonEReturnAckno_Click(System.Object sender, System.EventArgs e)
		{
			AcknowledgementPreview();
		}

		private void sprTDS26QC_Change(System.Object sender, ChangeEventArgs e)
		{
			txtTDS26QC.Text = Conversions.ToString(0);
			var loopTo = (short)(sprTDS26QC_Sheet1.NonEmptyRowCount - 1);
			for (short i = 0, loopTo1 = loopTo; i <= loopTo1; i += 1)
				txtTDS26QC.Text = Conversions.ToString(Conversion.Val(txtTDS26QC.Text) + Conversion.Val(sprTDS26QC_Sheet1.Cells[i, 6].Value));
			txtTDSPaid.Text = Conversions.ToString(Conversion.Val(txtTotTaxDeductedFrmSal.Text) + Conversion.Val(txtTotAmtClaimed.Text) + Conversion.Val(txtTDS26QC.Text));
		}

		private void sprTDS26QC_MouseDown(System.Object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprTDS26QC;
		}

		private void sprTDS26QC_Advance(System.Object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				sprTDS26QC_Sheet1.AddRows(sprTDS26QC_Sheet1.NonEmptyRowCount, 1);
			}
		}

		private void sprExemptIncome_Change(System.Object sender, ChangeEventArgs e)
		{
			txtExemptOth.Text = Conversions.ToString(0);
			var loopTo = (short)(sprExemptIncome_Sheet1.NonEmptyRowCount - 1);
			for (short i = 0, loopTo1 = loopTo; i <= loopTo1; i += 1)
				txtExemptOth.Text = Conversions.ToString(Conversion.Val(txtExemptOth.Text) + Conversion.Val(sprExemptIncome_Sheet1.Cells[i, 2].Value));
		}

		private void CallDeduction()
		{
			txtDeduction.Text = Conversions.ToString(0);
			txtTotalDeduction.Text = Conversions.ToString(0);

			var loopTo = sprDeduction_Sheet1.NonEmptyRowCount - 1;
			for (int i = 0; i <= loopTo; i++)
			{
				txtDeduction.Text = Conversions.ToString(Conversion.Val(txtDeduction.Text) + Conversion.Val(sprDeduction_Sheet1.Cells[i, 1].Value));
				txtTotalDeduction.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction.Text) + Conversion.Val(sprDeduction_Sheet1.Cells[i, 2].Value));
			}
		}



		private void btnSaveToComputation_Click(System.Object sender, System.EventArgs e)
		{
			if (TPITRMod1.blnImportITR)
			{
				// Import  XML File
				var objScrap = new clsSaveData();
				objScrap.SaveToDataBase("1");
			}
			else
			{

				// Tick off Computation Tab.
				if (MessageBox.Show("Are you sure want to Delete existing Incomes and Tax Details in Computation and Add New as per ITR Data Showing.' ", "GalreRen IT", MessageBoxButtons.YesNo, MessageBoxIcon.Question) != DialogResult.Yes)
					return;

				var objScrap = new clsSaveData();
				objScrap.SaveToDataBase("1");
				Interaction.MsgBox("Data Saved Successfully..");
			}
		}

		private void sprSalAllowance_Change(System.Object sender, ChangeEventArgs e)
		{
			txtSalAllow.Text = Conversions.ToString(0);
			var loopTo = (short)(sprSalAllowance_Sheet1.NonEmptyRowCount - 1);
			for (short i = 0, loopTo1 = loopTo; i <= loopTo1; i += 1)
				txtSalAllow.Text = Conversions.ToString(Conversion.Val(txtSalAllow.Text) + Conversion.Val(sprSalAllowance_Sheet1.Cells[i, 2].Value));

		}

		private void spr80GGA_Advance(System.Object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				spr80GGA_Sheet1.RowCount += 1;
			}
		}

		private void spr80GGA_Change(System.Object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			txt80GGACash.Text = Conversions.ToString(0);
			txt80GGADonation.Text = Conversions.ToString(0);
			txt80GGAEligibleDon.Text = Conversions.ToString(0);
			txt80GGAOthMode.Text = Conversions.ToString(0);
			var loopTo = (short)(spr80GGA_Sheet1.NonEmptyRowCount - 1);
			for (short i = 0, loopTo1 = loopTo; i <= loopTo1; i += 1)
			{
				txt80GGACash.Text = Conversions.ToString(Conversion.Val(txt80GGACash.Text) + Conversion.Val(spr80GGA_Sheet1.Cells[i, 7].Value));
				txt80GGAOthMode.Text = Conversions.ToString(Conversion.Val(txt80GGAOthMode.Text) + Conversion.Val(spr80GGA_Sheet1.Cells[i, 8].Value));
				txt80GGADonation.Text = Conversions.ToString(Conversion.Val(txt80GGADonation.Text) + Conversion.Val(spr80GGA_Sheet1.Cells[i, 9].Value));
				txt80GGAEligibleDon.Text = Conversions.ToString(Conversion.Val(txt80GGAEligibleDon.Text) + Conversion.Val(spr80GGA_Sheet1.Cells[i, 10].Value));
			}
		}

		private void sprSalAllowance_Enter(System.Object sender, System.EventArgs e)
		{
			TPITRMod1.MaximiseSpread(sprSalAllowance);
		}

		private void sprSalAllowance_Leave(System.Object sender, System.EventArgs e)
		{
			TPITRMod1.MinimisedSprad(sprSalAllowance);
		}

		private void sprSalAllowance_MouseDown(System.Object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprSalAllowance;
		}

		private void sprOS_Enter(System.Object sender, System.EventArgs e)
		{
			TPITRMod1.MaximiseSpread(sprOS);
		}

		private void sprOS_Leave(System.Object sender, System.EventArgs e)
		{
			TPITRMod1.MinimisedSprad(sprOS);
		}

		private void sprOS_MouseDown(System.Object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprOS;
		}
		private void sprExemptIncome_Enter(object sender, EventArgs e)
		{
			TPITRMod1.MaximiseSpread(sprExemptIncome);
		}

		private void sprExemptIncome_Leave(object sender, EventArgs e)
		{
			TPITRMod1.MinimisedSprad(sprExemptIncome);
		}

		private void sprOS_Change(System.Object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			txtOtherIncome.Text = Conversions.ToString(0);
			double sum = 0;
			var loopTo = (short)(sprOS_Sheet1.NonEmptyRowCount - 1);
			for (short i = 0, loopTo1 = loopTo; i <= loopTo1; i += 1)
				sum += Conversion.Val(sprOS_Sheet1.Cells[i, 2].Value);
			txtOtherIncome.Text = Conversions.ToString(sum - Conversion.Val(txtDed57iia.Text));
		}

		private void sprOS_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				sprOS_Sheet1.RowCount += 1;
			}
		}

		private void sprSalAllowance_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				sprSalAllowance_Sheet1.RowCount += 1;
			}
		}

		private void spr80GGA_EditChange(System.Object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			spr80GGA_Sheet1.Cells[e.Row, 9].Value = Conversion.Val(spr80GGA_Sheet1.Cells[e.Row, 7].Value) + Conversion.Val(spr80GGA_Sheet1.Cells[e.Row, 8].Value);
		}

		private void spr80GGA_MouseDown(System.Object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = spr80GGA;
		}

		private void sprSal89A_Change(System.Object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			txtSalNotified89A.Text = Conversions.ToString(0);
			var loopTo = (short)(sprSal89A_Sheet1.NonEmptyRowCount - 1);
			for (short i = 0, loopTo1 = loopTo; i <= loopTo1; i += 1)
				txtSalNotified89A.Text = Conversions.ToString(Conversion.Val(txtSalNotified89A.Text) + Conversion.Val(sprSal89A_Sheet1.Cells[i, 1].Value));
		}

		private void sprSal89A_Advance(System.Object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				sprSal89A_Sheet1.RowCount += 1;
			}
		}
		private void sprOS_ComboCloseUp(object sender, EditorNotifyEventArgs e)
		{
			if (Operators.ConditionalCompareObjectEqual(sprOS_Sheet1.Cells[e.Row, 0].Value, "NOT89A", false))
			{
				var sheet = sprOS_Sheet1;
				TPITRMod1.Set80ComboCellTypeText("89A", (short)e.Row, ref sheet);
				sprOS_Sheet1 = sheet;
			}
		}

		private void txtDed57iia_TextChanged(object sender, EventArgs e)
		{
			double sum = 0;
			var loopTo = (short)(sprOS_Sheet1.NonEmptyRowCount - 1);
			for (short i = 0, loopTo1 = loopTo; i <= loopTo1; i += 1)
				sum += Conversion.Val(sprOS_Sheet1.Cells[i, 2].Value);
			txtOtherIncome.Text = Conversions.ToString(sum - Conversion.Val(txtDed57iia.Text) - Conversion.Val(txtIncreliefus89AOS.Text));
		}
		private void sprSal89A_MouseDown(object sender, EventArgs e)
		{
			TPITRMod1.activeSpread = sprSal89A;
		}
		private void sprclauseiv7provisio139iType_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprclauseiv7provisio139iType;

		}

        private void cboNewTaxRegime_SelectedIndexChanged(object sender, EventArgs e)
        {
			if (Operators.CompareString(cboNewTaxRegime.Text, "Yes", false) == 0)
			{
				cboNewregmOUT.Text = "No";
			}
			else
			{
				cboNewregmOUT.Text = "Yes";
			}
		}

        private void cboNewregmOUT_SelectedIndexChanged(object sender, EventArgs e)
		{
			if (Operators.CompareString(cboNewregmOUT.Text, "Yes", false) == 0)
			{
				cboNewTaxRegime.Text = "No";
			}
			else
			{
				cboNewTaxRegime.Text = "Yes";
			}
		}
	}
}
