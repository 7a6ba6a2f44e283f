/*
 * Fills a comparison report on the computation details form and checks the format of a TAN string.
 * ComputationDetails writes this form's own figures into column 2 of the report sheet, taken from
 * text boxes and the business and capital gains grids. When dtTaxDetails has rows, it writes the
 * stored figures from the first row into column 1, along with a TCS total queried from TDSDetails.
 * Payable and refund differences below 10 are then absorbed, any row whose two columns differ is
 * painted red, and CheckMistakeinITR runs last. ValidateTAN stands alone and checks a fixed
 * pattern of letters and digits over ten positions.
 */
using System;
using System.Drawing;
using System.Linq;
using Microsoft.VisualBasic;
using static Microsoft.VisualBasic.CompilerServices.Operators;
using static Microsoft.VisualBasic.CompilerServices.Conversions;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;
using System.Data;
using Object = System.Object;
using FarPoint.Win.Spread.CellType;


namespace ElveTra
{
	public partial class frmITR7_24 : System.Windows.Forms.Form
	{

		/// <summary>
		/// The report form is shown and brought to front before any cell is written, so the sheet
		/// already exists when it is filled. Row 0 of column 2 is set to an empty string, which Val
		/// reads as 0, so in the colouring loop any non-zero salary in column 1 marks that row red.
		/// </summary>
		private void ComputationDetails()
		{
			My.MyProject.Forms.frmComputationDetails.Show();
			My.MyProject.Forms.frmComputationDetails.BringToFront();

			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[0, 2].Value = "";
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[1, 2].Value = Conversion.Val(this.txtHPIncome.Text) + Conversion.Val(this.txtBt2IncomeFromHP.Text);
			// Business income falls through three sources in order. The text box wins only when it
			// is positive; otherwise grid cell [37,4] is used if non-zero, else [63,4]. For
			// example, a text of "-500" is skipped, and a zero in [37,4] sends the value to
			// [63,4].
			if (Conversion.Val(this.txtProfitGains.Text) > 0)
			{
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[2, 2].Value = Conversion.Val(this.txtProfitGains.Text);
			}
			else if (Conversion.Val(sprSchBP_Sheet1.Cells[37, 4].Value) != 0)
			{
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[2, 2].Value = Conversion.Val(sprSchBP_Sheet1.Cells[37, 4].Value);
			}
			else
			{
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[2, 2].Value = Conversion.Val(sprSchBP_Sheet1.Cells[63, 4].Value);
			}

			// When both capital gains boxes read zero, the row shows the negated set-off figure
			// from row 9 of sprCGSetOffLOsses; for example a cell value of 1200 shows as -1200.
			// Otherwise it shows the sum of the two boxes.
			if (Conversion.Val(txtTISTCG15Per.Text) == 0 & Conversion.Val(txtT2STCG15Per.Text) == 0)
			{
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[5, 2].Value = -Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 3].Value);
			}
			else
			{
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[5, 2].Value = Conversion.Val(this.txtTISTCG15Per.Text) + Conversion.Val(txtT2STCG15Per.Text);
			}
			// Same pattern as above: rows 6 to 9 read set-off columns 4, 5, 7 and 8 respectively
			// when both of their boxes are zero.
			if (Conversion.Val(this.txtTISTCG30Per.Text) == 0 & Conversion.Val(txtT2STCG30Per.Text) == 0)
			{
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[6, 2].Value = -Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 4].Value);
			}
			else
			{
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[6, 2].Value = Conversion.Val(this.txtTISTCG30Per.Text) + Conversion.Val(txtT2STCG30Per.Text);
			}
			if (Conversion.Val(this.txtTISTCGApp.Text) == 0 && Conversion.Val(txtT2STCGApp.Text) == 0)
			{
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[7, 2].Value = -Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 5].Value);
			}
			else
			{
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[7, 2].Value = Conversion.Val(this.txtTISTCGApp.Text) + Conversion.Val(txtT2STCGApp.Text);
			}
			if (Conversion.Val(this.txtTILTCG10Per.Text) == 0 && Conversion.Val(txtT2LTCG10Per.Text) == 0)
			{
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[8, 2].Value = -Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 7].Value);
			}
			else
			{
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[8, 2].Value = Conversion.Val(this.txtTILTCG10Per.Text) + Conversion.Val(txtT2LTCG10Per.Text);
			}
			if (Conversion.Val(this.txtTILTCG20Per.Text) == 0 & Conversion.Val(txtT2LTCG20Per.Text) == 0)
			{
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[9, 2].Value = -Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value);
			}
			else
			{
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[9, 2].Value = Conversion.Val(this.txtTILTCG20Per.Text) + Conversion.Val(txtT2LTCG20Per.Text);
			}

            //Other Source
            if (Conversion.Val(txtIncomFromOtherSources.Text) == 0)
			{
				// Used only when txtIncomFromOtherSources is zero. A negative txtIncomeFrmOthSrc
				// is copied as is; a zero or positive one is replaced by txtOtherIncomeOthSource.
				if (Conversion.Val(txtIncomeFrmOthSrc.Text) < 0)
				{
					My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 2].Value = Conversion.Val(txtIncomeFrmOthSrc.Text);
				}
				else
				{
					My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 2].Value = Conversion.Val(txtOtherIncomeOthSource.Text);
				}
			}
			else
			{
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 2].Value = Conversion.Val(txtIncomFromOtherSources.Text);
			}

			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[11, 2].Value = Conversion.Val(txtIncSplRate.Text);
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[12, 2].Value = Conversion.Val(this.txtBalanceRaceHorseIncome.Text);
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[13, 2].Value = Conversion.Val(txtLossesOfCurrentYear.Text);

			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[14, 2].Value = Conversion.Val(txtGrossTotalIncome.Text);
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[15, 2].Value = Conversion.Val(txtSplIncome.Text);
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[16, 2].Value = Conversion.Val(txtDeductionChapVIA.Text);
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 2].Value = Conversion.Val(txtIncChargbleTotal.Text);
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[18, 2].Value = Conversion.Val(txtNetAgriculturalIncome.Text);

			// Row 19 is not written anywhere in this method.
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[20, 2].Value = Conversion.Val(txtLossesOfCrYear.Text);
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[21, 2].Value = Conversion.Val(txtNetTaxLiability.Text);
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[22, 2].Value = Conversion.Val(txtTDSPaid.Text);

			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[23, 2].Value = Conversion.Val(txtTCSPaid.Text);
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[24, 2].Value = Conversion.Val(txtAdvTaxPaid.Text);
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[25, 2].Value = Conversion.Val(txtSATaxPaid.Text);
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[26, 2].Value = Conversion.Val(txtTotalTaxesPaid.Text);
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 2].Value = Conversion.Val(txtTaxPayable.Text);
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value = Conversion.Val(txtRefund.Text);

			//*** Fetching the Data from itrcomputation and then show in Itr Audit Report to compare
			if (dtTaxDetails.Rows.Count > 0)
			{
				// Holds the TCS total from TDSDetails, which is moved out of the stored TDS figure
				// into its own row.
				long lngTottaxpaid = 0;

				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[0, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["SalIncome"].ToString());
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[1, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["HPIncome"].ToString());
				// A negative stored house property figure is clamped to 0 in column 1. Column 2 is
				// not clamped, so a loss entered on this form shows as a mismatch.
				if (Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[1, 1].Value) < 0)
				{
					My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[1, 1].Value = 0;
				}
				// Each stored column is mapped through IIf so that DBNull becomes 0 before Val;
				// IIf evaluates both branches before choosing.
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[2, 1].Value = Conversion.Val(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["BussIncome"]), 0, dtTaxDetails.Rows[0]["BussIncome"]));


				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 1].Value = Conversion.Val(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["SpeculationProfit"]), 0, dtTaxDetails.Rows[0]["SpeculationProfit"]));
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[4, 1].Value = Conversion.Val(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["SpecifiedProfit"]), 0, dtTaxDetails.Rows[0]["SpecifiedProfit"]));
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[5, 1].Value = Conversion.Val(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["STCG111A"]), 0, dtTaxDetails.Rows[0]["STCG111A"]));
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[6, 1].Value = Conversion.Val(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["STCG30"]), 0, dtTaxDetails.Rows[0]["STCG30"]));
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[7, 1].Value = Conversion.Val(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["STCGOther"]), 0, dtTaxDetails.Rows[0]["STCGOther"]));
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[8, 1].Value = Conversion.Val(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["LTCG10"]), 0, dtTaxDetails.Rows[0]["LTCG10"]));
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[9, 1].Value = Conversion.Val(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["LTCG20"]), 0, dtTaxDetails.Rows[0]["LTCG20"]));
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 1].Value = Conversion.Val(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["OthIncome"]), 0, dtTaxDetails.Rows[0]["OthIncome"]));
				// Column 1 other income is the stored OthIncome plus ClubbingIncome, read back
				// from the cell just written.
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 1].Value = Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 1].Value) + Conversion.Val(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["ClubbingIncome"]), 0, dtTaxDetails.Rows[0]["ClubbingIncome"]));
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[12, 1].Value = Conversion.Val(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["RaceHorsesProfit"]), 0, dtTaxDetails.Rows[0]["RaceHorsesProfit"]));

				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[16, 1].Value = Conversion.Val(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["DeductibleAmtTotal"]), 0, dtTaxDetails.Rows[0]["DeductibleAmtTotal"]));
				// Rows 17 and 20 of column 1 come from the same text boxes as column 2, so these
				// two rows are never coloured when dtTaxDetails has rows.
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 1].Value = Conversion.Val(txtIncChargbleTotal.Text);
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[18, 1].Value = Conversion.Val(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["AgriIncome"]), 0, dtTaxDetails.Rows[0]["AgriIncome"]));

				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[20, 1].Value = Conversion.Val(txtLossesOfCrYear.Text);
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[21, 1].Value = Conversion.Val(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["TaxAftRelief"]), 0, dtTaxDetails.Rows[0]["TaxAftRelief"]));

				// The assessment year is embedded with backslashes and single quotes doubled; the
				// assessee number is appended as its integer text.
				TPITRMod1.strsql = "Select sum(AmountClaimed) From TDSDetails Where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " And AY='" + Strings.Replace(Strings.Replace(TPITRMod1.strAY, "\\", "\\\\"), "'", "''") + "' and TDSTCS='TCS'";
				// Getsqlvalue runs twice, once for the DBNull test and once for the value, because
				// IIf evaluates both arguments. A SUM over no matching rows returns NULL, which
				// becomes 0 here.
				lngTottaxpaid = Conversions.ToLong(Interaction.IIf(Information.IsDBNull(Connect.Getsqlvalue(TPITRMod1.strsql)), 0, Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql))));
				// The stored TDSTCS total is split in two: TDS is the total minus the TCS sum, and
				// TCS goes to row 23. For example, 15000 and 2000 give 13000 and 2000.
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[22, 1].Value = Conversion.Val(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["TDSTCS"]), 0, dtTaxDetails.Rows[0]["TDSTCS"])) - lngTottaxpaid;
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[23, 1].Value = lngTottaxpaid;
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[24, 1].Value = Conversion.Val(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["AdvTaxPaid"]), 0, dtTaxDetails.Rows[0]["AdvTaxPaid"]));
				// Self-assessment tax shown is SAPaid plus TaxPaidBeforeSA. The DBNull test on the
				// ToString result is never true, but Val of an empty string gives 0, so a null
				// still adds nothing. For example, 5000 + 1200.4 rounds to 6200.
				long lngSAPaid = Convert.ToInt64(Conversion.Val(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["SAPaid"]), 0, (dtTaxDetails.Rows[0]["SAPaid"]))));
                double dblOtherTax = Conversions.ToDouble(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["TaxPaidBeforeSA"].ToString()), 0, Conversion.Val(dtTaxDetails.Rows[0]["TaxPaidBeforeSA"].ToString())));
                lngSAPaid = Conversions.ToLong(lngSAPaid + dblOtherTax);
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[25, 1].Value = lngSAPaid;
				double intTaxOrRefund = 0;

				intTaxOrRefund = Conversion.Val(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["TaxOrRefund"]), 0, dtTaxDetails.Rows[0]["TaxOrRefund"]));

				// The signed TaxOrRefund is split by sign. A positive value goes to row 27, and a
				// negative value goes to row 28 and stays negative; zero gives 0 in both. For
				// example, -3000 gives 0 and -3000.
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 1].Value = Interaction.IIf(intTaxOrRefund >= 0, intTaxOrRefund, 0);
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 1].Value = Interaction.IIf(intTaxOrRefund <= 0, intTaxOrRefund, 0);
			}
			//if diff is <10 then we dont need to show that in mismatch sheet so making the diff =0
			if (Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 1].Value) - Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 2].Value) < 10)
			{
				// The test is column 1 minus column 2, so every difference below 10, including any
				// negative one, copies column 1 over column 2. For example, 500 vs 495 (5) and 500
				// vs 900 (-400) are both overwritten to 500. This runs even when dtTaxDetails is
				// empty.
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 2].Value = Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 1].Value);
			}
			if (Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 1].Value) - Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value) < 10)
			{
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value = Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 1].Value);
			}
			// Compares Val of columns 1 and 2 over the sheet's non-empty rows and paints differing
			// rows red. The method never resets a row's colour, so red from an earlier call is not
			// cleared here.
			for (short i = 0; i <= (My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.NonEmptyRowCount - 1); i += 1)
			{
				if (Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[i, 1].Value) != Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[i, 2].Value))
				{
					My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[i].BackColor = Color.Red;
				}
			}
			My.MyProject.Forms.frmComputationDetails.lblName.Text = Strings.Trim(this.txtAssesseeName.Text);
			// Runs only after both columns are filled and compared.
			CheckMistakeinITR();
		}

		/// <summary>
		/// Returns false for an empty string or a trimmed length below 10. Otherwise it checks
		/// positions 1 to 4 and 10 for letters A to Z, after upper-casing, and positions 5 to 9 for
		/// digits. Characters beyond the tenth are not checked, and positions are read from the
		/// untrimmed string. For example, "ABCD12345E" passes, while "ABC112345E" fails at position
		/// 4.
		/// </summary>
		public bool ValidateTAN(string strTAN)
		{
			bool XCmpVal = false;
			bool blnTANValid = true;
			if (string.Compare(strTAN, "", false) == 0)
			{
				XCmpVal = false;
			}
			else
			{
				if (Strings.Len(Strings.Trim(strTAN)) < 10)
				{
					blnTANValid = false;
				}
				else
				{
					// Mid is 1-based, so i runs 1 to 10, and the loop exits at the first failing
					// position.
					for (int i = 1; i <= 10; i++)
					{
						switch (i)
						{
							case 1:
							case 2:
							case 3:
							case 4:
							case 10:

								// Asc codes 65 to 90 are the range 'A' to 'Z'; an empty branch
								// means the character is accepted.
								if (Strings.Asc(Strings.UCase(Strings.Mid(strTAN, i, 1))) >= 65 & Strings.Asc(Strings.UCase(Strings.Mid(strTAN, i, 1))) <= 90)
								{
								}
								else
								{
									blnTANValid = false;
								}
								break;
							case 5:
							case 6:
							case 7:
							case 8:
							case 9:
								// IsNumeric is applied to one character, so only a single digit
								// passes here.
								if (!Versioned.IsNumeric(Strings.Mid(strTAN, i, 1)))
								{
									blnTANValid = false;
								}
								break;
						}
						if (!blnTANValid)
						{
							break;
						}
					}
				}
				XCmpVal = blnTANValid;
			}
			return XCmpVal;
		}
	}
}
