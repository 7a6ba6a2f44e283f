/*
 * Builds a side-by-side check of the assessee's income and tax figures on the computation-details
 * form, and validates TAN strings. Column 2 of that form's sheet gets the values currently entered
 * on this form. Column 1 gets the values stored in the first row of dtTaxDetails, plus a TCS total
 * read from the TDSDetails table. Every row where the two columns differ is painted red, and
 * CheckMistakeinITR is then called. dtTaxDetails must be set before ComputationDetails runs,
 * because its row count is read without a null check.
 */
using System;
using System.Data;
using System.Drawing;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using OpenQA.Selenium;
using OpenQA.Selenium.Chrome;
using OpenQA.Selenium.IE;
using OpenQA.Selenium.Support.UI;
using Syncfusion.DocIO.DLS;
using System.Windows.Forms;
using ElveTra.My;
namespace ElveTra
{
	public partial class frmITR7_26 : System.Windows.Forms.Form
	{
		/// <summary>
		/// Only row 0 is read. An empty table leaves column 1 unfilled, but the payable and refund
		/// reconciliation and the red marking still run.
		/// </summary>
		private DataTable dtTaxDetails;

		/// <summary>
		/// Writes column 2 from this form's controls first. If a stored row exists it then fills
		/// column 1, reconciles the payable and refund rows, and marks every mismatch.
		/// </summary>
		private void ComputationDetails()
		{
			// Values are written to the shared default instance of the form, so the window that is
			// shown is the one that gets filled.
			My.MyProject.Forms.frmComputationDetails.Show();
			My.MyProject.Forms.frmComputationDetails.BringToFront();

			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[0, (2)].Value = "";
			// House property is the sum of two text boxes; an empty box counts as 0.
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[1, (2)].Value = Conversion.Val(txtHPIncome.Text) + Conversion.Val(txtBt2IncomeFromHP.Text);

			// Only a positive entered profit is used. Zero or negative falls back to cell 37,4 of
			// the business schedule, and then to cell 63,4 if that cell is zero. Example: box 0,
			// cell 37 is 0, cell 63 is -5000, so the result is -5000.
			if (Conversion.Val(txtProfitGains.Text.Trim()) > 0)
			{
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[2, (2)].Value = Conversion.Val(txtProfitGains.Text.Trim());
			}
			else
			{
				if (Conversion.Val(sprSchBP_Sheet1.Cells[37, 4].Value) != 0)
				{
					My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[2, (2)].Value = Conversion.Val(sprSchBP_Sheet1.Cells[37, 4].Value);
				}
				else
				{
					My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[2, (2)].Value = Conversion.Val(sprSchBP_Sheet1.Cells[63, 4].Value);
				}
			}

			// When both 30% short-term gain boxes are zero, the negated set-off figure is shown
			// instead. Example: both boxes empty and set-off cell 8,4 is 2000, so the result is
			// -2000.
			if (Conversion.Val(txtTISTCG30Per.Text) == 0 & Conversion.Val(txtT2STCG30Per.Text) == 0)
			{
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[6, (2)].Value = -Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[8, (4)].Value);
			}
			else
			{
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[6, (2)].Value = Conversion.Val(txtTISTCG30Per.Text) + Conversion.Val(txtT2STCG30Per.Text);
			}

			// Same rule as the 30% row, but it uses column 5 of the set-off sheet.
			if (Conversion.Val(txtTISTCGApp.Text) == 0 & Conversion.Val(txtT2STCGApp.Text) == 0)
			{
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[7, (2)].Value = -Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[8, (5)].Value);
			}
			else
			{
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[7, (2)].Value = Conversion.Val(txtTISTCGApp.Text) + Conversion.Val(txtT2STCGApp.Text);
			}

			// A zero primary figure falls back to txtIncomeFrmOthSrc only if that value is
			// negative, and otherwise to txtOtherIncomeOthSource. Example: 0 and -300 give -300,
			// while 0 and 400 give the third box's value.
			if (Conversion.Val(txtIncomFromOtherSources.Text) == 0)
			{
				if (Conversion.Val(txtIncomeFrmOthSrc.Text) < 0)
				{
					My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, (2)].Value = Conversion.Val(txtIncomeFrmOthSrc.Text);
				}
				else
				{
					My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, (2)].Value = Conversion.Val(txtOtherIncomeOthSource.Text);
				}
			}
			else
			{
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, (2)].Value = Conversion.Val(txtIncomFromOtherSources.Text);
			}

			// Rows 11 to 28 are copied straight across, except row 19, which is never written.
			// Rows 3, 4, 5, 8 and 9 of column 2 are also not written here.
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[11, (2)].Value = Conversion.Val(txtIncSplRate.Text);
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[12, (2)].Value = Conversion.Val(txtBalanceRaceHorseIncome.Text);
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[13, (2)].Value = Conversion.Val(txtLossesOfCurrentYear.Text);
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[14, (2)].Value = Conversion.Val(txtGrossTotalIncome.Text);
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[15, (2)].Value = Conversion.Val(txtSplIncome.Text);
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[16, (2)].Value = Conversion.Val(txtDeductionChapVIA.Text);
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, (2)].Value = Conversion.Val(txtIncChargbleTotal.Text);
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[18, (2)].Value = Conversion.Val(txtNetAgriculturalIncome.Text);
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[20, (2)].Value = Conversion.Val(txtLossesOfCrYear.Text);
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[21, (2)].Value = Conversion.Val(txtNetTaxLiability.Text);
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[22, (2)].Value = Conversion.Val(txtTDSPaid.Text);
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[23, (2)].Value = Conversion.Val(txtTCSPaid.Text);
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[24, (2)].Value = Conversion.Val(txtAdvTaxPaid.Text);
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[25, (2)].Value = Conversion.Val(txtSATaxPaid.Text);
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[26, (2)].Value = Conversion.Val(txtTotalTaxesPaid.Text);
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, (2)].Value = Conversion.Val(txtTaxPayable.Text);
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, (2)].Value = Conversion.Val(txtRefund.Text);

			if (dtTaxDetails.Rows.Count > 0)
			{
				// Holds the self-assessment total built from SAPaid and TaxPaidBeforeSA.
				long lngSIncome = default;
				// Each DBNull column below is turned into 0 by IIf before Val, so a missing stored
				// figure compares as 0.
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[0, (1)].Value = Conversion.Val(dtTaxDetails.Rows[0]["SalIncome"].ToString());
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[1, (1)].Value = Conversion.Val(dtTaxDetails.Rows[0]["HPIncome"].ToString());
				// A negative stored house-property figure is shown as 0 in column 1, but column 2
				// is not clamped. Example: both sides -1200 gives column 1 = 0, so row 1 turns
				// red.
				if (Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[1, (1)].Value) < 0)
				{
					My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[1, (1)].Value = 0;
				}
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[2, (1)].Value = Conversion.Val(Interaction.IIf(dtTaxDetails.Rows[0]["BussIncome"] is DBNull, (object)0, dtTaxDetails.Rows[0]["BussIncome"]));
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[3, (1)].Value = Conversion.Val(Interaction.IIf(dtTaxDetails.Rows[0]["SpeculationProfit"] is DBNull, (object)0, dtTaxDetails.Rows[0]["SpeculationProfit"]));
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[4, (1)].Value = Conversion.Val(Interaction.IIf(dtTaxDetails.Rows[0]["SpecifiedProfit"] is DBNull, (object)0, dtTaxDetails.Rows[0]["SpecifiedProfit"]));
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[5, (1)].Value = Conversion.Val(Interaction.IIf(dtTaxDetails.Rows[0]["STCG111A"] is DBNull, (object)0, dtTaxDetails.Rows[0]["STCG111A"]));
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[6, (1)].Value = Conversion.Val(Interaction.IIf(dtTaxDetails.Rows[0]["STCG30"] is DBNull, (object)0, dtTaxDetails.Rows[0]["STCG30"]));
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[7, (1)].Value = Conversion.Val(Interaction.IIf(dtTaxDetails.Rows[0]["STCGOther"] is DBNull, (object)0, dtTaxDetails.Rows[0]["STCGOther"]));
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[8, (1)].Value = Conversion.Val(Interaction.IIf(dtTaxDetails.Rows[0]["LTCG10"] is DBNull, (object)0, dtTaxDetails.Rows[0]["LTCG10"]));
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[9, (1)].Value = Conversion.Val(Interaction.IIf(dtTaxDetails.Rows[0]["LTCG20"] is DBNull, (object)0, dtTaxDetails.Rows[0]["LTCG20"]));
				// Other income and clubbing income share row 10. Example: 5000 plus 1000 gives
				// 6000.
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, (1)].Value = Conversion.Val(Interaction.IIf(dtTaxDetails.Rows[0]["OthIncome"] is DBNull, (object)0, dtTaxDetails.Rows[0]["OthIncome"]));
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, (1)].Value = Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, (1)].Value) + Conversion.Val(Interaction.IIf(dtTaxDetails.Rows[0]["ClubbingIncome"] is DBNull, (object)0, dtTaxDetails.Rows[0]["ClubbingIncome"]));
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[12, (1)].Value = Conversion.Val(Interaction.IIf(dtTaxDetails.Rows[0]["RaceHorsesProfit"] is DBNull, (object)0, dtTaxDetails.Rows[0]["RaceHorsesProfit"]));
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[16, (1)].Value = Conversion.Val(Interaction.IIf(dtTaxDetails.Rows[0]["DeductibleAmtTotal"] is DBNull, (object)0, dtTaxDetails.Rows[0]["DeductibleAmtTotal"]));
				// Rows 17 and 20 read the same text boxes as column 2, so these two rows always
				// match and never turn red.
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, (1)].Value = Conversion.Val(txtIncChargbleTotal.Text);
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[18, (1)].Value = Conversion.Val(Interaction.IIf(dtTaxDetails.Rows[0]["AgriIncome"] is DBNull, (object)0, dtTaxDetails.Rows[0]["AgriIncome"]));
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[20, (1)].Value = Conversion.Val(txtLossesOfCrYear.Text);
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[21, (1)].Value = Conversion.Val(Interaction.IIf(dtTaxDetails.Rows[0]["TaxAftRelief"] is DBNull, (object)0, dtTaxDetails.Rows[0]["TaxAftRelief"]));

				long lngTDSTCS = default;

				// Sums the TCS amounts claimed for this assessee and assessment year. Single
				// quotes in the year are doubled so they stay inside the SQL literal.
				TPITRMod1.strsql = "Select sum(AmountClaimed) From TDSDetails Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY='" + Strings.Replace(TPITRMod1.strAY, "'", "''") + "' and TDSTCS='TCS'";
				// The query is run twice, once for the DBNull test and once for the value. A sum
				// over no rows is treated as 0.
				lngTDSTCS = Conversions.ToLong(Interaction.IIf(Information.IsDBNull(Connect.Getsqlvalue(TPITRMod1.strsql)), 0, Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql))));

				// TCS is taken out of the stored combined TDSTCS figure so that TDS and TCS get
				// separate rows. Example: TDSTCS 15000 and TCS 2000 give row 22 = 13000 and row 23
				// = 2000.
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[22, (1)].Value = Conversion.Val(Interaction.IIf(dtTaxDetails.Rows[0]["TDSTCS"] is DBNull, (object)0, dtTaxDetails.Rows[0]["TDSTCS"])) - lngTDSTCS;
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[23, (1)].Value = lngTDSTCS;
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[24, (1)].Value = Conversion.Val(Interaction.IIf(dtTaxDetails.Rows[0]["AdvTaxPaid"] is DBNull, (object)0, dtTaxDetails.Rows[0]["AdvTaxPaid"]));
				// SAPaid is rounded to a whole number and TaxPaidBeforeSA is added to it. Example:
				// 4999.6 becomes 5000, plus 1000 gives 6000.
				lngSIncome = (long)System.Math.Round(Conversion.Val(Interaction.IIf(dtTaxDetails.Rows[0]["SAPaid"] is DBNull, (object)0, dtTaxDetails.Rows[0]["SAPaid"])));
				lngSIncome = Conversions.ToLong(Operators.AddObject(lngSIncome, Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["TaxPaidBeforeSA"].ToString()), 0, Conversion.Val(dtTaxDetails.Rows[0]["TaxPaidBeforeSA"].ToString()))));
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[25, (1)].Value = lngSIncome;
				// The stored net figure is split by its sign: positive goes to payable in row 27
				// and negative to refund in row 28. Zero writes 0 to both. Example: -3500 gives
				// row 27 = 0 and row 28 = -3500.
				double dblTaxOrREfund = Conversion.Val(Interaction.IIf(dtTaxDetails.Rows[0]["TaxOrRefund"] is DBNull, (object)0, dtTaxDetails.Rows[0]["TaxOrRefund"]));
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, (1)].Value = Interaction.IIf(dblTaxOrREfund >= 0, dblTaxOrREfund, 0);
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, (1)].Value = Interaction.IIf(dblTaxOrREfund <= 0, dblTaxOrREfund, 0);
			}

			// Column 2 is overwritten with the stored value whenever stored minus entered is less
			// than 10, so those rows then match. Example: stored 1005 and entered 1000 gives a
			// difference of 5, so column 2 becomes 1005. Stored 1000 and entered 1020 gives -20,
			// which also overwrites. Only a stored value at least 10 above the entered one is left
			// as it is.
			if (Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, (1)].Value) - Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, (2)].Value) < 10)
			{
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, (2)].Value = Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, (1)].Value);
			}

			// Same rule for the refund row. Example: column 1 is -3500 and the entered refund is
			// 3500, giving a difference of -7000, so column 2 becomes -3500.
			if (Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, (1)].Value) - Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, (2)].Value) < 10)
			{
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, (2)].Value = Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, (1)].Value);
			}

			// The loop only sets rows red and never clears a color. It covers rows 0 up to
			// NonEmptyRowCount - 1 and compares the two columns after Val.
			for (short i = 0; i <= My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.NonEmptyRowCount - 1; i++)
			{
				if (Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[i, (1)].Value) != Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[i, (2)].Value))
				{
					My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[i].BackColor = Color.Red;
				}
			}

			// The name label is set before CheckMistakeinITR is called.
			My.MyProject.Forms.frmComputationDetails.lblName.Text = Strings.Trim(txtAssesseeName.Text);
			CheckMistakeinITR();
		}

		/// <summary>
		/// Accepts a TAN of ten characters: four letters, five digits and then a letter. Letter
		/// checks ignore case through UCase. Example: "ABCD12345E" returns true, and "ABCD1234EE"
		/// fails at position 9. Characters after the tenth are not checked.
		/// </summary>
		public bool ValidateTAN(string strTAN)
		{
			bool functionReturnValue = default;
			bool bln = true;
			// An empty string returns false without being checked further.
			if (strTAN == "")
			{
				functionReturnValue = false;
			}
			else
			{
				// The length test uses the trimmed string, but positions are read from the
				// untrimmed one. So " ABCD12345E" passes the length test and then fails at
				// position 1, which is a space.
				if (Strings.Len(Strings.Trim(strTAN)) < 10)
				{
					bln = false;
				}
				else
				{
					int I = 1;
					do
					{
						switch (I)
						{
							case 1:
							case 2:
							case 3:
							case 4:
							case 10:
								{
									// ASCII 65 to 90 is A to Z. An empty branch means the
									// character is valid.
									if (Strings.Asc(Strings.UCase(Strings.Mid(strTAN, I, 1))) >= 65 & Strings.Asc(Strings.UCase(Strings.Mid(strTAN, I, 1))) <= 90)
									{
									}
									else
									{
										bln = false;
										// This break leaves only the switch. The bln test after
										// the switch is what ends the loop at the first bad
										// character.
										break;
									}

									break;
								}

							case 5:
							case 6:
							case 7:
							case 8:
							case 9:
								{
									// IsNumeric is applied to one character at a time, for
									// positions 5 to 9.
									if (Information.IsNumeric(Strings.Mid(strTAN, I, 1)) == false)
									{
										bln = false;
										break;
									}

									break;
								}
						}

						if (bln == false)
						{
							break;
						}

						I++;
					}
					while (!(I > 10));
				}

				// The result is false if the trimmed length is under 10 or any position fails its
				// check, and true otherwise.
				functionReturnValue = bln;
			}

			return functionReturnValue;
		}
	}
}
