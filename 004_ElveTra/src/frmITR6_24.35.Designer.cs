using System;
using System.Data;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using FarPoint.Win;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Syncfusion.DocIO.DLS;
using Syncfusion.Pdf;
using Syncfusion.DocToPDFConverter;
using Counter = System.Int32;
using Word = Microsoft.Office.Interop.Word;

namespace ElveTra
{
	public partial class frmITR6_24 : Form
	{
		private void ComputationDetails()
		{
			My.MyProject.Forms.frmComputationDetails.lblName.Text = Strings.Trim(txtAssesseeName.Text);
			My.MyProject.Forms.frmComputationDetails.Show();
			My.MyProject.Forms.frmComputationDetails.BringToFront();
			if (Conversion.Val(txtHPIncome.Text) == 0.0)
			{
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[1, 2].Value = Conversion.Val(txtHousePropIncome.Text);
			}
			else
			{
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[1, 2].Value = Conversion.Val(txtHPIncome.Text);
			}
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[2, 2].Value = Conversion.Val(txtNetTotalFromBP.Text);
			if (Conversion.Val(txtPFFromSpeculativeBusiness.Text) == 0.0)
			{
				if (Conversion.Val(sprSchBP_Sheet1.Cells[107, 5].Value) < 0.0 & Conversion.Val(sprSchBP_Sheet1.Cells[113, 5].Value) < 0.0)
				{
					My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 2].Value = Conversion.Val(sprSchBP_Sheet1.Cells[113, 5].Value);
				}
				else if (Conversion.Val(sprSchBP_Sheet1.Cells[107, 5].Value) < 0.0 & Conversion.Val(sprSchBP_Sheet1.Cells[113, 5].Value) > 0.0)
				{
					My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 2].Value = Conversion.Val(sprBPSetOff_Sheet1.Cells[4, 4].Value);
				}
				else
				{
					My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 2].Value = Conversion.Val(sprSchBP_Sheet1.Cells[113, 5].Value);
				}
			}
			else
			{
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 2].Value = Conversion.Val(txtPFFromSpeculativeBusiness.Text);
			}
			if (Conversion.Val(txtPFFromSpecifiedBusiness.Text) == 0.0)
			{
				if (Conversion.Val(sprSchBP_Sheet1.Cells[107, 5].Value) < 0.0)
				{
					My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[4, 2].Value = Conversion.Val(sprBPSetOff_Sheet1.Cells[5, 4].Value);
				}
				else
				{
					My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[4, 2].Value = Conversion.Val(sprSchBP_Sheet1.Cells[120, 5].Value);
				}
			}
			else
			{
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[4, 2].Value = Conversion.Val(txtPFFromSpecifiedBusiness.Text);
			}
			if (Conversion.Val(txtSTCG15Per.Text) == 0.0)
			{
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[5, 2].Value = -Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 3].Value);
			}
			else
			{
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[5, 2].Value = Conversion.Val(txtSTCG15Per.Text);
			}
			if (Conversion.Val(txtSTCG30Per.Text) == 0.0)
			{
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[6, 2].Value = -Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 4].Value);
			}
			else
			{
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[6, 2].Value = Conversion.Val(txtSTCG30Per.Text);
			}
			if (Conversion.Val(txtSTGCAppRate.Text) == 0.0)
			{
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[7, 2].Value = -Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 5].Value);
			}
			else
			{
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[7, 2].Value = Conversion.Val(txtSTGCAppRate.Text);
			}
			if (Conversion.Val(txtLTCG15Per.Text) == 0.0)
			{
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[8, 2].Value = -Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 7].Value);
			}
			else
			{
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[8, 2].Value = Conversion.Val(txtLTCG15Per.Text);
			}
			if (Conversion.Val(txtLTCG20Per.Text) == 0.0)
			{
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[9, 2].Value = -Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value);
			}
			else
			{
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[9, 2].Value = Conversion.Val(txtLTCG20Per.Text);
			}
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 2].Value = Conversion.Val(txtIncomeFrmOthSrc.Text);
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[11, 2].Value = Conversion.Val(txtIncSplRate.Text);
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[12, 2].Value = Conversion.Val(txtRaceHorseIncome.Text);
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[13, 2].Value = Conversion.Val(txtLossesOfCurrentYear.Text);
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[14, 2].Value = Conversion.Val(txtGrossTotalIncome.Text);
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[15, 2].Value = Conversion.Val(txtSplIncome.Text);
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[16, 2].Value = Conversion.Val(txtDeductionChapVIA.Text) + Conversion.Val(txtDeduction10A.Text);
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 2].Value = Conversion.Val(txtBalanceTotalIncome.Text);
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[18, 2].Value = Conversion.Val(txtAgriIncome.Text);
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[20, 2].Value = Conversion.Val(txtLossesOfCrYear.Text);
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[21, 2].Value = Conversion.Val(txtNetTaxLiability.Text);
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[22, 2].Value = Conversion.Val(txtTDSPaid.Text);
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[23, 2].Value = Conversion.Val(txtTCSPaid.Text);
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[24, 2].Value = Conversion.Val(txtAdvTaxPaid.Text);
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[25, 2].Value = Conversion.Val(txtSATaxPaid.Text);
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[26, 2].Value = Conversion.Val(txtTotalTaxesPaid.Text);
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 2].Value = Conversion.Val(txtTaxPayable.Text);
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value = Conversion.Val(txtRefund.Text);
			long lngAmt;
			double dblBal;
			if (dtTaxDetails.Rows.Count > 0)
			{
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[0, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["SalIncome"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["SalIncome"]))));
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[1, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["HPIncome"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["HPIncome"]))));
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[2, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["BussIncome"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["BussIncome"]))));
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["SpeculationProfit"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["SpeculationProfit"]))));
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[4, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["SpecifiedProfit"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["SpecifiedProfit"]))));
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[5, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["STCG111A"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["STCG111A"]))));
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[6, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["STCG30"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["STCG30"]))));
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[7, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["STCGOther"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["STCGOther"]))));
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[8, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["LTCG10"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["LTCG10"]))));
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[9, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["LTCG20"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["LTCG20"]))));
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["OthIncome"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["OthIncome"]))));
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 1].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["ClubbingIncome"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["ClubbingIncome"]))));
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[11, 1].Value = Conversion.Val(txtIncSplRate.Text);
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[12, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["RaceHorsesProfit"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["RaceHorsesProfit"]))));
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[16, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["DeductibleAmtTotal"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["DeductibleAmtTotal"]))));
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["IncomeAfterSetOff"].ToString()) + Conversion.Val(dtTaxDetails.Rows[0]["LTCGAfterSetOff"].ToString());
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[18, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["AgriIncome"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["AgriIncome"]))));
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[20, 1].Value = Conversion.Val(txtLossesOfCrYear.Text);
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[21, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["TaxAftRelief"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["TaxAftRelief"]))));
				TPITRMod1.strsql = "Select sum(AmountClaimed) From TDSDetails Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY='" + TPITRMod1.strAY + "' and TDSTCS='TCS'";
				lngAmt = Conversions.ToLong(Interaction.IIf(Information.IsDBNull(Connect.Getsqlvalue(TPITRMod1.strsql)), 0, Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql))));
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[22, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["TDSTCS"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["TDSTCS"])))) - lngAmt;
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[23, 1].Value = lngAmt;
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[24, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["AdvTaxPaid"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["AdvTaxPaid"]))));
				lngAmt = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["SAPaid"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["SAPaid"])))));
				lngAmt = Conversions.ToLong(Operators.AddObject(lngAmt, Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["TaxPaidBeforeSA"].ToString()), 0, Conversion.Val(dtTaxDetails.Rows[0]["TaxPaidBeforeSA"].ToString()))));
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[25, 1].Value = lngAmt;
				dblBal = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["TaxOrRefund"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["TaxOrRefund"]))));
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 1].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(dblBal >= 0.0, dblBal, 0));
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 1].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(dblBal <= 0.0, dblBal, 0));
			}
			if (Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 1].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 2].Value)) < 10)
			{
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 1].Value));
			}
			if (Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 1].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value)) < 10)
			{
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 1].Value));
			}
			short i;
			short loopTo;
			for (i = 0, loopTo = (short)(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.NonEmptyRowCount - 1); i <= loopTo; i = (short)(i + 1))
			{
				if (i == 17)
				{
					if (Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 2].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 1].Value)) > 20)
					{
						My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[i].BackColor = Color.Red;
					}
					else if (Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 1].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 2].Value)) > 20)
					{
						My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[i].BackColor = Color.Red;
					}
				}
				else if (Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[i, 1].Value)) != Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[i, 2].Value)))
				{
					My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[i].BackColor = Color.Red;
				}
			}
			string strMsg;
			strMsg = "";
			if (Operators.CompareString(txtAuditorNameProprietorshipFirm.Text, "", false) == 0)
			{
				strMsg = "This Return is Non-Audited." + '\r' + '\n';
			}
			strMsg = strMsg + "Total Exempt Income Rs. " + Conversion.Val(txtISchEITotal.Text).ToString() + '\r' + '\n' + '\r' + '\n';
			strMsg += "List of Schedule not filled......" + '\r' + '\n' + '\r' + '\n';
			short iResult;
			iResult = 0;
			short loopTo1;
			for (i = 0, loopTo1 = (short)(sprSchUD_Sheet1.NonEmptyRowCount - 1); i <= loopTo1; i = (short)(i + 1))
			{
				if (!(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchUD_Sheet1.Cells[i, 1].Value)) == 0.0) | !(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchUD_Sheet1.Cells[i, 3].Value)) == 0.0))
				{
					iResult = 1;
				}
			}
			if (iResult == 0)
			{
				strMsg += "# Schedule UD: Unabsorbed Depreciation and Allowance under section 35(4)." + '\r' + '\n' + '\r' + '\n';
			}
			if (sprSch10AA_Sheet1.NonEmptyRowCount == 0)
			{
				strMsg += "# Schedule 10AA: Deduction under section 10A & 10AA." + '\r' + '\n' + '\r' + '\n';
			}
			if (sprBBS_Sheet1.NonEmptyRowCount == 0)
			{
				strMsg += "# Schedule BBS: Details of tax on distributed income of a domestic company on buy back of shares, not listed on stock exchange." + '\r' + '\n' + '\r' + '\n';
			}
			if (sprITR2SchdFSI_Sheet1.NonEmptyRowCount == 0 & sprITR2SchdTR_Sheet1.NonEmptyRowCount == 0)
			{
				strMsg += "# Schedule FSI and TR: Details of Income from outside India and tax relief." + '\r' + '\n' + '\r' + '\n';
			}
			if (sprPTI_Sheet1.NonEmptyRowCount == 0)
			{
				strMsg += "# Schedule PTI: Pass Through Income details from business trust or investment fund as per section 115UA, 115UB." + '\r' + '\n' + '\r' + '\n';
			}
			if (sprSchITR2FAA_Sheet1.NonEmptyRowCount == 0 & sprSchITR2FA2_Sheet1.NonEmptyRowCount == 0 & sprSchITR2FA3_Sheet1.NonEmptyRowCount == 0 & sprSchITR2FA4_Sheet1.NonEmptyRowCount == 0 & sprITR2SchFAB_Sheet1.NonEmptyRowCount == 0 & sprITR2SchFAC_Sheet1.NonEmptyRowCount == 0 & sprITR2SchFAD_Sheet1.NonEmptyRowCount == 0 & sprITR2SchFAE_Sheet1.NonEmptyRowCount == 0 & sprITR2SchFAF_Sheet1.NonEmptyRowCount == 0 & sprITR2SchFAG_Sheet1.NonEmptyRowCount == 0)
			{
				strMsg += "# Schedule FA: Details of foreign assets." + '\r' + '\n' + '\r' + '\n';
			}
			if (sprGST_Sheet1.NonEmptyRowCount == 0)
			{
				strMsg += "# Schedule GST: GST Details." + '\r' + '\n' + '\r' + '\n';
			}
			if (Conversion.Val(txtCapitalPayments.Text) == 0.0 & Conversion.Val(txtRevenuePayments.Text) == 0.0 & Conversion.Val(txtCapitalReceipts.Text) == 0.0 & Conversion.Val(txtRevenueReceipts.Text) == 0.0)
			{
				strMsg += "# Schedule FD: Break-up of payments/receipts in Foreign currency." + '\r' + '\n' + '\r' + '\n';
			}
			if (TPITRMod1.dtScheduleSH_AL.Rows.Count == 0)
			{
                strMsg += "# Schedule SH and AL: Shareholding of Unlisted company and Assets and Liabilities." + '\r' + '\n' + '\r' + '\n';
			}
			TPITRMod1.strsql = "Select sum(AmountOfPayment) From Form3CD40aiDetailsTaxNotDeducted Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY ='" + TPITRMod1.strAY + "'";
			lngAmt = (long)Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString()));
			if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[54, 4].Value)) < lngAmt)
			{
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 21B(iA) Amount of payment Rs. " + lngAmt + " and Schedule OI 8(a) Rs. " + sprOI_Sheet1.Cells[54, 4].Text + '\r' + '\n';
			}
			TPITRMod1.strsql = "Select Amount From Form3CDSection43B Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY ='" + TPITRMod1.strAY + "' And Clause ='26Bb'";
			lngAmt = (long)Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString()));
			if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[89, 4].Value)) < lngAmt)
			{
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 26B(b) Amount of payment Rs. " + lngAmt + " and Schedule OI 11(h) Rs. " + sprOI_Sheet1.Cells[89, 4].Text + '\r' + '\n';
			}
			TPITRMod1.strsql = "Select sum(AmountOfPayment) From Form3CD40aiiDetailsTaxNotDeducted Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY ='" + TPITRMod1.strAY + "'";
			lngAmt = (long)Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString()));
			if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[55, 4].Value)) < lngAmt * 0.3)
			{
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 21BiiA 'Inconsistency in Amount disallowable under section 40(a)(ia)on account of non-compliance with the provisions of Chapter XVII(-B) Clause 21bii(A) Amount of payment Rs. " + lngAmt * 0.3 + " and Schedule OI 8A(b) Rs. " + sprOI_Sheet1.Cells[55, 4].Text + '\r' + '\n';
			}
			TPITRMod1.strsql = "Select sum(Amount) From Form3CDAmountDebited Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY ='" + TPITRMod1.strAY + "'";
			lngAmt = (long)Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString()));
			if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[52, 4].Value)) < lngAmt)
			{
                strMsg = strMsg + "#. Audit Report Form 3CD 'Total amount of disallowance under sec 37' in Clause 21 (a) Amount Rs. " + lngAmt + " and Schedule OI Sr.No 7 Rs. " + sprOI_Sheet1.Cells[52, 4].Text + '\r' + '\n';
			}

			TPITRMod1.strsql = "Select ActualDateOfPayment,DueDateForPayment,SumReceived From Form3CDEmployeeContributionReceived Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY ='" + TPITRMod1.strAY + "'";
			DataTable dtForms;
			dtForms = Connect.GetTable(TPITRMod1.strsql);
			lngAmt = 0L;
			int loopTo2;
			for (this.i = 0, loopTo2 = dtForms.Rows.Count - 1; this.i <= loopTo2; this.i++)
			{
				if (Information.IsDate(dtForms.Rows[this.i]["ActualDateOfPayment"].ToString()) & Information.IsDate(dtForms.Rows[this.i]["DueDateForPayment"].ToString()))
				{
					if (DateTime.Compare(Conversions.ToDate(dtForms.Rows[this.i]["ActualDateOfPayment"].ToString()), Conversions.ToDate(dtForms.Rows[this.i]["DueDateForPayment"].ToString())) > 0)
					{
						lngAmt = (long)Math.Round(lngAmt + Conversions.ToDouble(dtForms.Rows[this.i]["SumReceived"].ToString()));
					}
				}
				else
				{
					lngAmt = (long)Math.Round(lngAmt + Conversions.ToDouble(dtForms.Rows[this.i]["SumReceived"].ToString()));
				}
			}

			if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[28, 4].Value)) < lngAmt)
			{
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 20 (b) Amount Rs. " + lngAmt + " and Schedule OI Sr.No 6(k) Rs. " + sprOI_Sheet1.Cells[28, 4].Text + '\r' + '\n';
			}

			TPITRMod1.strsql = "Select sum(Amount) From Form3CDDisallowance40A3_A Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY ='" + TPITRMod1.strAY + "'";
			lngAmt = (long)Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString()));
			if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[67, 4].Value)) < lngAmt)
			{
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 21d (A) Amount Rs. " + lngAmt + " and Schedule OI Sr.No 9(b) Rs. " + sprOI_Sheet1.Cells[67, 4].Text + '\r' + '\n';
			}

			TPITRMod1.strsql = "Select txt21e From Form3CDMain Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY ='" + TPITRMod1.strAY + "'";
			lngAmt = (long)Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString()));
			if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[68, 4].Value)) < lngAmt)
			{
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 21e Amount Rs. " + lngAmt + " and Schedule OI Sr.No 9(c) Rs. " + sprOI_Sheet1.Cells[68, 4].Text + '\r' + '\n';
			}
			My.MyProject.Forms.frmComputationDetails.lblOthMsg.Text = strMsg;
		}
	}
}
