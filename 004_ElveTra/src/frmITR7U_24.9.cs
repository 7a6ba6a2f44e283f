/*
 * A tax-return entry form keeps a set of working DataTables and a grid of year labels, checks what
 * the user entered, and writes text into other grids and forms. The constructor wires the
 * FormClosing, KeyDown and Load handlers, then allocates every table and list before
 * InitializeComponent runs, so none of these fields is null once the form exists.
 * CheckMistakeinITR reads combo boxes, text boxes and spreadsheet grids. It builds one advisory
 * message whose content depends on the section the return is furnished under and the exemption
 * claimed. It then places that message on the computation-details form. WriteErrorFile puts
 * validation text into a grid row and adds a row once that grid reaches 50 rows.
 */
using System;
using System.Data;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using FarPoint.Win.Spread;
namespace ElveTra
{
	public partial class frmITR7U_24 : System.Windows.Forms.Form
	{
		/// <summary>
		/// Multi-column combo cell type, created in the constructor; it is not configured anywhere
		/// in this code.
		/// </summary>
		private FarPoint.Win.Spread.CellType.MultiColumnComboBoxCellType mcbBusinessCode;
		private DataTable dtTaxDetails;
		private DataTable dtAssesseeInfo;
		short intM;
		bool blnNonAck;
		/// <summary>
		/// The DataTables from here down, and the two above, start empty in the constructor; none
		/// of them is filled or read in the code shown here.
		/// </summary>
		private DataTable dtER_Expenses;
		private DataTable dtER_OthInc;
		private DataTable dtEC_CapitalExp;
		private DataTable dtEC_OthInc;
		private DataTable dtAI_OthInc;

		private DataTable dtBS_OthRes;
		private DataTable dtSTCG_LandDed;
		private DataTable dtSTCG_Land;
		private DataTable dtSTCG_2a;
		private DataTable dtLTCG_2a;
		private DataTable dtLTCG_10dDed;
		private DataTable dtLTCG_2dDed;
		private DataTable dtLTCG_DeemedInc;
		private DataTable dtLTCG_Improve;
		private DataTable dtLTCG_Land;
		private DataTable dtLTCG_LandDed;
		private DataTable dtSTCG_6FDed;
		private DataTable dtSTCG_DeemedCG;
		private DataTable dtBP_IncCredited;
		private DataTable dtBP_Exempt;
		private DataTable dtBP_Expendebited;
		/// <summary>
		/// Untyped list, created empty in the constructor.
		/// </summary>
		private System.Collections.ArrayList ArrPartBT1AppItem;
		/// <summary>
		/// Sets the grid to 7 rows and writes six financial-year labels into column 0, from row 5
		/// up to row 0, counting back from the year before the assessment year; row 6 is left
		/// untouched. Example: strAY "2024-25" gives 2023, so row 5 is "2023-24", row 4 "2022-23",
		/// and so on down to row 0 "2018-19".
		/// </summary>
		private void CreateRow_ScheduleI()
		{

			sprAmtAccumulatedDetail_Sheet1.RowCount = 7;
			int intNextYear;
			int intRow;
			{
				// Val reads the leading number in the first four characters, so a blank or
				// non-numeric strAY gives 0 and the labels start from -1. Math.Round has no effect
				// on a whole number; it is there only to allow the Int32 conversion.
				int intYear = Convert.ToInt32(Math.Round(Conversion.Val(Strings.Left(TPITRMod1.strAY, 4)) - 1d));
				intNextYear = intYear + 1;
				intRow = 5;
				do
				{
					// Str puts a leading space before non-negative numbers, and Trim removes it.
					// Right(…, 2) keeps the last two digits of the next year, e.g. " 2024" becomes
					// "24", so the label reads "2023-24".
					sprAmtAccumulatedDetail_Sheet1.Cells[intRow, (0)].Text = Strings.Trim(Conversion.Str(intYear) + "-" + Strings.Right(Conversion.Str(intNextYear), 2));
					intYear += -1;
					intNextYear += -1;
					intRow += -1;
				}
				while (intRow >= 0);
			}

		}


		/// <summary>
		/// Handlers are attached and fields allocated before InitializeComponent, so the tables
		/// already exist when the designer code runs and when Load fires later.
		/// </summary>
		public frmITR7U_24()
		{
			FormClosing += new System.Windows.Forms.FormClosingEventHandler(frmITR7_FormClosing);
			KeyDown += new System.Windows.Forms.KeyEventHandler(frmITR7_KeyDown);
			Load += new System.EventHandler(frmITR7_Load);

			mcbBusinessCode = new FarPoint.Win.Spread.CellType.MultiColumnComboBoxCellType();
			dtTaxDetails = new System.Data.DataTable();
			dtAssesseeInfo = new System.Data.DataTable();
			intM = 0;
			blnNonAck = false;
			dtER_Expenses = new System.Data.DataTable();
			dtER_OthInc = new System.Data.DataTable();
			dtEC_CapitalExp = new System.Data.DataTable();
			dtEC_OthInc = new System.Data.DataTable();
			dtAI_OthInc = new System.Data.DataTable();
			dtBS_OthRes = new System.Data.DataTable();
			dtSTCG_LandDed = new System.Data.DataTable();
			dtSTCG_Land = new System.Data.DataTable();
			dtSTCG_2a = new System.Data.DataTable();
			dtLTCG_2a = new System.Data.DataTable();
			dtLTCG_10dDed = new System.Data.DataTable();
			dtLTCG_2dDed = new System.Data.DataTable();
			dtLTCG_DeemedInc = new System.Data.DataTable();
			dtLTCG_Improve = new System.Data.DataTable();
			dtLTCG_Land = new System.Data.DataTable();
			dtLTCG_LandDed = new System.Data.DataTable();
			dtSTCG_6FDed = new System.Data.DataTable();
			dtSTCG_DeemedCG = new System.Data.DataTable();
			dtBP_IncCredited = new System.Data.DataTable();
			dtBP_Exempt = new System.Data.DataTable();
			dtBP_Expendebited = new System.Data.DataTable();
			ArrPartBT1AppItem = new System.Collections.ArrayList();
			InitializeComponent();
		}

		/// <summary>
		/// Builds one message from the form's current entries and places it on the
		/// computation-details form; nothing is returned. Two general checks come first, then a
		/// fixed header line, then a switch on the return-furnished section. Any combo text not
		/// listed in the cases adds nothing beyond the header.
		/// </summary>
		private void CheckMistakeinITR()
		{
			string strMSG = "";
			// Val gives 0 for empty or non-numeric text, so a blank voluntary-contribution total
			// also produces this message.
			if (Conversion.Val(txtTotalContriFund.Text) == 0d)
			{
				strMSG = strMSG + "\r\n" + "It is mandatory to Fill Schedule VC (Voluntary Contributions ) " + "\r\n";
			}

			// The non-short-circuit & evaluates all three tests. The message needs the return type
			// to be exactly "Original" (a case-sensitive comparison), a return code beginning
			// "12-", and a 234F fee that parses to zero.
			if (Operators.CompareString(cboReturnType.Text, "Original", false) == 0 & cboReturnCode.Text.StartsWith("12-") & Conversion.Val(txtInt234F.Text) == 0d)
			{
				strMSG = strMSG + " * Return Filed after due date and Fee u/s 234F is not paid." + "\r\n";
			}

			// Appended in every case, so the label never receives an empty string.
			strMSG = strMSG + " Avoid common mistakes mention below if available otherwise skip those.- " + "\r\n" + "\r\n";
			// A null combo text becomes "", which matches no case and leaves only the general
			// lines.
			switch (cboReturnFurnished.Text ?? "")
			{
				case "139-4A":
					{
						// Any exemption text other than exactly "11:Section 11" triggers this
						// line, including an empty selection.
						if (Operators.CompareString(cboSecExemptionClaimed.Text, "11:Section 11", false) != 0)
						{
							strMSG = strMSG + " #. If Return Furnished u/s 139-4A then exemption claimed u/s 11 Applicable." + Constants.vbCr + Constants.vbLf;
						}

						var blnFlag = default(bool);
						short ctr;
						// loopTo becomes -1 when the grid has no non-empty rows, so the loop is
						// skipped and blnFlag stays false. Convert.ToInt16 throws
						// OverflowException if the row count ever exceeds 32767.
						var loopTo = Convert.ToInt16(sprRegApprUnderITADtls_Sheet1.NonEmptyRowCount - 1);
						for (ctr = 0; ctr <= loopTo; ctr = Convert.ToInt16(unchecked(ctr + 1)))
						{
							// Matches only the exact text "12A/12AA" in column 0 of any non-empty
							// row; one match is enough to set the flag.
							if (Operators.CompareString(sprRegApprUnderITADtls_Sheet1.Cells[ctr, 0].Text, "12A/12AA", false) == 0)
							{
								blnFlag = true;
							}
						}

						if (blnFlag == false)
						{
							strMSG = strMSG + "#. Registration or Approval is required u/s 12/12AA and fill the details in Details of registration under Income Tax Act in Part A General." + Constants.vbCr + Constants.vbLf;
						}

						// The non-short-circuit | means a zero in either total adds the line.
						if (Conversion.Val(txtSchAITotal.Text) == 0d | Conversion.Val(txtTotalContriFund.Text) == 0d)
						{
							strMSG = strMSG + "#. Offer the contribution and income in schedule VC and AI." + Constants.vbCr + Constants.vbLf;
						}

						strMSG = strMSG + "#. If Any other taxable income is required to offer in schedule HP, BP, CG and OS." + Constants.vbCr + Constants.vbLf;

						// This last line has no trailing line break, so it ends the message.
						strMSG = strMSG + "#. If Audit report is required to furnish Form 10B Along with return of income within the due date.";
						break;
					}

				// Only the 13A and 13B exemptions are handled here; any other selection under
				// 139-4B adds no lines.
				case "139-4B":
					{
						switch (cboSecExemptionClaimed.Text ?? "")
						{
							case "13A:Section 13A":
								{
									// Checks only that the other-law registration grid has at
									// least one non-empty row, not what that row contains.
									if (sprRegApprUnderOthITADtls_Sheet1.NonEmptyRowCount == 0)
									{
										strMSG = strMSG + "#. Registration or approval is required under any law other than Income Tax Act if applicable." + Constants.vbCr + Constants.vbLf;
									}

									strMSG = strMSG + "#. Offer the contribution or income in schedule VC, HP, CG and OS." + Constants.vbCr + Constants.vbLf;
									if (Conversion.Val(txtIncChrgbleUS13A.Text) == 0d)
									{
										strMSG = strMSG + "#. If Assessee claiming exemption u/s 13A is required to fill the amount of exemption in point 12a of schedule part BTI.." + Constants.vbCr + Constants.vbLf;
									}

									strMSG = strMSG + "#. If Business income is not eligible for exemption so assessee is required to offer the income in schedule BP";

									break;
								}

							case "13B:Section 13B":
								{
									if (sprRegApprUnderOthITADtls_Sheet1.NonEmptyRowCount == 0)
									{
										strMSG = strMSG + "#. Registration or approval is required under any law other than Income Tax Act if applicable." + Constants.vbCr + Constants.vbLf;
									}

									strMSG = strMSG + "#. Offer the contribution in schedule VC and claim exemption in point 12b of schedule part BTI." + Constants.vbCr + Constants.vbLf;
									if (Conversion.Val(txtIncChrgbleUS13A.Text) == 0d)
									{
										strMSG = strMSG + "#. Assessee claiming exemption u/s 13A is required to fill the amount of exemption in point 12a of schedule part BTI.." + Constants.vbCr + Constants.vbLf;
									}

									strMSG = strMSG + "#. If Business income is not eligible for exemption so assessee is required to offer the income in schedule BP" + Constants.vbCr + Constants.vbLf;
									strMSG = strMSG + "#. Audit report is required to furnish Form 10BC to the Jurisdictional Commissioner within the due date.";
									break;
								}
						}

						break;
					}

				// After the inner switch, the empty-selection check at the end of this case still
				// runs, so a blank exemption combo gives exactly one hint.
				case "139-4C":
					{
						switch (cboSecExemptionClaimed.Text ?? "")
						{
							case "23CIV:Section 10(23C)(iv)":
							case "23CV:Section 10(23C)(v)":
							case "23CVI:Section 10(23C)(vi)":
							case "23CVIA:Section 10(23C)(via)":
								{
									// One flag is shared by the four sub-switches that follow.
									// Each of those switches acts only on its own exact combo
									// text, so at most one search loop runs per call.
									var blnFlag = default(bool);
									switch (cboSecExemptionClaimed.Text ?? "")
									{
										case "23CIV:Section 10(23C)(iv)":
											{
												{
													// Looks for "10(23C)(iv)" in column 0 of the Income
													// Tax Act registration grid; the three following
													// blocks do the same for (v), (vi) and (via).
													var loopTo = Convert.ToInt16(sprRegApprUnderITADtls_Sheet1.NonEmptyRowCount - 1);
													for (var xCtr = (short)0; xCtr <= loopTo; xCtr = Convert.ToInt16(unchecked(xCtr + 1)))
													{
														if (Operators.CompareString(sprRegApprUnderITADtls_Sheet1.Cells[xCtr, 0].Text, "10(23C)(iv)", false) == 0)
														{
															blnFlag = true;
														}
													}
												}

												if (blnFlag == false)
												{
													strMSG = strMSG + "#. Registration or Approval is required u/s 10(23C)(iv) and fill the details in Details of registration under Income Tax Act in Part A General." + Constants.vbCr + Constants.vbLf;
												}

												break;
											}
									}

									switch (cboSecExemptionClaimed.Text ?? "")
									{
										case "23CV:Section 10(23C)(v)":
											{
												{
													var loopTo = Convert.ToInt16(sprRegApprUnderITADtls_Sheet1.NonEmptyRowCount - 1);
													for (var xCtr = (short)0; xCtr <= loopTo; xCtr = Convert.ToInt16(unchecked(xCtr + 1)))
													{
														if (Operators.CompareString(sprRegApprUnderITADtls_Sheet1.Cells[xCtr, 0].Text, "10(23C)(v)", false) == 0)
														{
															blnFlag = true;
														}
													}
												}

												if (blnFlag == false)
												{
													strMSG = strMSG + "#. Registration or Approval is required u/s 10(23C)(v) and fill the details in Details of registration under Income Tax Act in Part A General." + Constants.vbCr + Constants.vbLf;
												}

												break;
											}
									}

									switch (cboSecExemptionClaimed.Text ?? "")
									{
										case "23CVI:Section 10(23C)(vi)":
											{
												{
													var loopTo = Convert.ToInt16(sprRegApprUnderITADtls_Sheet1.NonEmptyRowCount - 1);
													for (var xCtr = (short)0; xCtr <= loopTo; xCtr = Convert.ToInt16(unchecked(xCtr + 1)))
													{
														if (Operators.CompareString(sprRegApprUnderITADtls_Sheet1.Cells[xCtr, 0].Text, "10(23C)(vi)", false) == 0)
														{
															blnFlag = true;
														}
													}
												}

												if (blnFlag == false)
												{
													strMSG = strMSG + "#. Registration or Approval is required u/s 10(23C)(vi) and fill the details in Details of registration under Income Tax Act in Part A General." + Constants.vbCr + Constants.vbLf;
												}

												break;
											}
									}

									switch (cboSecExemptionClaimed.Text ?? "")
									{
										case "23CVIA:Section 10(23C)(via)":
											{
												{
													var loopTo = Convert.ToInt16(sprRegApprUnderITADtls_Sheet1.NonEmptyRowCount - 1);
													for (var xCtr = (short)0; xCtr <= loopTo; xCtr = Convert.ToInt16(unchecked(xCtr + 1)))
													{
														if (Operators.CompareString(sprRegApprUnderITADtls_Sheet1.Cells[xCtr, 0].Text, "10(23C)(via)", false) == 0)
														{
															blnFlag = true;
														}
													}
												}

												if (blnFlag == false)
												{
													strMSG = strMSG + "#. Registration or Approval is required u/s 10(23C)(via)) and fill the details in Details of registration under Income Tax Act in Part A General." + Constants.vbCr + Constants.vbLf;
												}

												break;
											}
									}

									// The same VC/AI total test as in the 139-4A case; either
									// total being zero triggers it.
									if (Conversion.Val(txtSchAITotal.Text) == 0d | Conversion.Val(txtTotalContriFund.Text) == 0d)
									{
										strMSG = strMSG + "#. Offer the contribution and income in schedule VC and AI." + Constants.vbCr + Constants.vbLf;
									}

									strMSG = strMSG + "#. Amount applied for charitable purpose is required to fill schedule ER, EC." + Constants.vbCr + Constants.vbLf;
									strMSG = strMSG + "#. Any other taxable income is required to offer in schedule HP, BP, CG and OS." + Constants.vbCr + Constants.vbLf;
									strMSG = strMSG + "#. Audit report is required to furnish Form 10BB Along with return of income within the due date.";
									break;
								}

							case "23CIIIAB:Section 10(23C)(iiiab)":
							case "23CIIIAC:Section 10(23C)(iiiac)":
								{
									{
										// Registration under another law is only checked for at
										// least one non-empty row.
										if (sprRegApprUnderOthITADtls_Sheet1.NonEmptyRowCount == 0)
										{
											strMSG = strMSG + "#. Registration or approval is required under any law other than Income Tax Act if applicable." + Constants.vbCr + Constants.vbLf;
										}

										// Triggers when the AI total is zero or the IE-3 grid has
										// no non-empty rows.
										if (Conversion.Val(txtSchAITotal.Text) == 0d | sprSchduleIE3_Sheet1.NonEmptyRowCount == 0)
										{
											strMSG = strMSG + "#. Offer the contribution and income in schedule VC and IE-3." + Constants.vbCr + Constants.vbLf;
										}

										var blnFlag = default(bool);
										// Searches the exemption grid, column 0, for either
										// "10(23C)(iiiac)" or "10(23C)(iiiab)"; finding one in any
										// row suppresses the point 9 message.
										var loopTo = Convert.ToInt16(sprExmptIncomeUS1023C_Sheet1.NonEmptyRowCount - 1);
										for (var ctr = (short)0; ctr <= loopTo; ctr = Convert.ToInt16(unchecked(ctr + 1)))
										{
											if (Operators.CompareString(sprExmptIncomeUS1023C_Sheet1.Cells[ctr, 0].Text, "10(23C)(iiiac)", false) == 0 | Operators.CompareString(sprExmptIncomeUS1023C_Sheet1.Cells[ctr, 0].Text, "10(23C)(iiiab)", false) == 0)
											{
												blnFlag = true;
											}
										}

										if (blnFlag == false)
										{
											strMSG = strMSG + "#. Assessee claiming exemption u/s " + cboSecExemptionClaimed.Text + " is required to fill the amount of exemption in point 9 of schedule part BTI.." + Constants.vbCr + Constants.vbLf;
										}

										if (sprSchduleIE3_Sheet1.NonEmptyRowCount == 0)
										{
											strMSG = strMSG + "#. Gross receipts to be filled in Schedule IE-3." + Constants.vbCr + Constants.vbLf;
										}

										// Both conditions must hold: no government grant amount
										// and an empty IE-3 grid.
										if (Conversion.Val(txtGrantsReceivedFormGovt.Text) == 0d & sprSchduleIE3_Sheet1.NonEmptyRowCount == 0)
										{
											strMSG = strMSG + "#. Grants received from Government to be filled in Schedule VC and in Schedule IE-3." + Constants.vbCr + Constants.vbLf;
										}

										strMSG = strMSG + "#. Any other taxable income is required to offer in schedule HP, BP, CG and OS." + Constants.vbCr + Constants.vbLf;

										break;
									}
								}

							case "23CIIIAD:Section 10(23C)(iiiad)":
							case "23CIIIAE:Section 10(23C)(iiiae)":
								{
										if (sprRegApprUnderOthITADtls_Sheet1.NonEmptyRowCount == 0)
										{
											strMSG = strMSG + "#. Registration or approval is required under any law other than Income Tax Act if applicable." + Constants.vbCr + Constants.vbLf;
										}

										// Either a zero AI total or an empty IE-4 grid adds the
										// line.
										if (Conversion.Val(txtSchAITotal.Text) == 0d | sprSchduleIE4_Sheet1.NonEmptyRowCount == 0)
										{
											strMSG = strMSG + "#. Offer the contribution and income in schedule VC and IE-4." + Constants.vbCr + Constants.vbLf;
										}

										// Gross receipts are summed from column 8 of the IE-4
										// rows. Each zero row adds its own copy of the IE-4
										// message, so three zero rows give three identical lines.
										double dblTotInc = 0;
										{
											var loopTo = Convert.ToInt16(sprSchduleIE4_Sheet1.NonEmptyRowCount - 1);
											for (var xCtr = (short)0; xCtr <= loopTo; xCtr = Convert.ToInt16(unchecked(xCtr + 1)))
											{
												if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchduleIE4_Sheet1.Cells[xCtr, 8].Value)) == 0d)
												{
													strMSG = strMSG + "#. Gross receipts to be filled in Schedule IE-4." + Constants.vbCr + Constants.vbLf;
												}
												else
												{
													dblTotInc += Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchduleIE4_Sheet1.Cells[xCtr, 8].Value));
												}
											}
										}

										// The comparison is strict. Example: rows of 6,000,000 and
										// 4,500,000 sum to 10,500,000 and add the message; a total
										// of exactly 10,000,001 does not.
										if (dblTotInc > 10000001d)
										{
											strMSG = strMSG + "#. Assessee having a gross receipts is more than 1 crore then institution is not eligible to claim exemption u/s 10(23C) (iiiad)/(iiiae)." + Constants.vbCr + Constants.vbLf;
										}

										bool blnFlag = false;
										{
											var loopTo = Convert.ToInt16(sprExmptIncomeUS1023C_Sheet1.NonEmptyRowCount - 1);
											for (var xCtr = (short)0; xCtr <= loopTo; xCtr = Convert.ToInt16(unchecked(xCtr + 1)))
											{
												if (Operators.CompareString(sprExmptIncomeUS1023C_Sheet1.Cells[xCtr, 0].Text, "10(23C)(iiiac)", false) == 0 | Operators.CompareString(sprExmptIncomeUS1023C_Sheet1.Cells[xCtr, 0].Text, "10(23C)(iiiab)", false) == 0)
												{
													blnFlag = true;
												}
											}
										}

										if (blnFlag == false)
										{
											strMSG = strMSG + "#. Assessee claiming exemption u/s " + cboSecExemptionClaimed.Text + " is required to fill the amount of exemption in point 9 of schedule part BTI.." + Constants.vbCr + Constants.vbLf;
										}

										strMSG = strMSG + "#. Any other taxable income is required to offer in schedule HP, BP, CG and OS." + Constants.vbCr + Constants.vbLf;

										break;
									}

							case "21:Section(10(21))":
							case "22B:Section 10(22B)":
							case "23B:Section 10(23B)":
							case "23D:Section 10(23D)":
							case "23DA:Section 10(23DA)":
							case "23EC:Section 10(23EC)":
							case "23ED:Section 10(23ED)":
							case "23EE:Section 10(23EE)":
							case "29A:Section 10(29A)":
							case "26:Section(10(46))":
							case "47:Section(10(47))":
								{
									// As in the other exemption cases, this only tests whether the
									// other-law registration grid has any non-empty row.
									if (sprRegApprUnderOthITADtls_Sheet1.NonEmptyRowCount == 0)
									{
										strMSG = strMSG + "#. Registration or approval is required under any law other than Income Tax Act if applicable." + Constants.vbCr + Constants.vbLf;
									}

									// A zero in any one of the four amounts (AI total, voluntary
									// contributions, application towards objects, accumulation)
									// adds the VC/IE-1 line.
									if (Conversion.Val(txtSchAITotal.Text) == 0d | Conversion.Val(txtTotRcptVoluntaryContr.Text) == 0d | Conversion.Val(txtAppIncTwrdsObjInstn.Text) == 0d | Conversion.Val(txtAccmltnOfInc.Text) == 0d)
									{
										strMSG = strMSG + "#. Offer the contribution and income in schedule VC and IE-1." + Constants.vbCr + Constants.vbLf;
									}

									// The message is added only when both exemption amounts,
									// 10(23C) and 10(21), parse to zero.
									if (Conversion.Val(txtExmptIncomeUS1023C.Text) == 0d & Conversion.Val(txtExmpIncomeUS1021.Text) == 0d)
									{
										strMSG = strMSG + "#. Enter the amount of exemption in point 8 and 9 of schedule part BTI" + Constants.vbCr + Constants.vbLf;
									}

									strMSG = strMSG + "#. Any other taxable income is required to offer in schedule HP, BP, CG and OS." + Constants.vbCr + Constants.vbLf;

									break;
								}

							case "23AAA:Section 10((23AAA)":
								{
										// Any non-empty row in the Income Tax Act registration
										// grid counts here; its text is not compared.
										if (sprRegApprUnderITADtls_Sheet1.NonEmptyRowCount == 0)
										{
											strMSG = strMSG + "#. Registration or Approval is required u/s 10(23AAA) and fill the details in Details of registration under Income Tax Act in Part A General." + Constants.vbCr + Constants.vbLf;
										}

										if (Conversion.Val(txtSchAITotal.Text) == 0d | Conversion.Val(txtTotRcptVoluntaryContr.Text) == 0d | Conversion.Val(txtAppIncTwrdsObjInstn.Text) == 0d | Conversion.Val(txtAccmltnOfInc.Text) == 0d)
										{
											strMSG = strMSG + "#. Offer the contribution and income in schedule VC and IE-1." + Constants.vbCr + Constants.vbLf;
										}

										{
											var loopTo = Convert.ToInt16(sprExmpIncomeUS1021_Sheet1.NonEmptyRowCount - 1);
											for (var xCtr = (short)0; xCtr <= loopTo; xCtr = Convert.ToInt16(unchecked(xCtr + 1)))
											{
												if (Operators.CompareString(sprExmpIncomeUS1021_Sheet1.Cells[xCtr, 0].Text, "10(23AAA)", false) == 0)
												{
													strMSG = strMSG + "#. Enter the amount of exemption in point 8 of schedule part BTI." + Constants.vbCr + Constants.vbLf;
												}
											}
										}

										// Tests only the 10(21) exemption amount, unlike the
										// multi-section case above, which also accepts a 10(23C)
										// amount.
										if (Conversion.Val(txtExmpIncomeUS1021.Text) == 0d)
										{
											strMSG = strMSG + "#. Enter the amount of exemption in point 8 and 9 of schedule part BTI." + Constants.vbCr + Constants.vbLf;
										}

										strMSG = strMSG + "#. Any other taxable income is required to offer in schedule HP, BP, CG and OS." + Constants.vbCr + Constants.vbLf;
										break;
									}
							}

							// This runs for every 139-4C return and adds the hint only when no
							// exemption is selected. A null combo text compares equal to "" here
							// as well.
							if (Operators.CompareString(cboSecExemptionClaimed.Text, "", false) == 0)
							{
								strMSG = strMSG + " #. If Return Furnished u/s 139-4C then exemption claimed u/s 10 Applicable." + Constants.vbCr + Constants.vbLf;
							}

							break;
						}
			}

			// Replaces whatever text the label held before; the label is reached through the
			// project's default instance of that form.
			ElveTra.My.MyProject.Forms.frmComputationDetails.lblOthMsg.Text = strMSG;
		}

		/// <summary>
		/// Writes strText into column 0 of row IntRowNum. While the sheet has fewer than 50 rows,
		/// its size does not change and the caller must pass a row that already exists. From 50
		/// rows on, each call first adds one row. Example: at 50 rows, a call with row 50 grows the
		/// sheet to 51 rows, so that row exists before it is written.
		/// </summary>
		private void WriteErrorFile(int IntRowNum, string strText)
		{

			if (sprValidation_Sheet1.RowCount >= 50)
			{
				FarPoint.Win.Spread.SheetView sheet = sprValidation_Sheet1;
				sheet.RowCount = sheet.RowCount + 1;
			}

			sprValidation_Sheet1.Cells[IntRowNum, 0].Text = strText;
		}
	}
}
