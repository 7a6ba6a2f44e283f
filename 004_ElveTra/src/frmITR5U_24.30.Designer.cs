using System;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR5U_24 : System.Windows.Forms.Form
	{
		private void FillScheduleOS()
		{
			double expenses = 0.0;
			double dblWinIncWithoutCarbonCredit = 0.0;
			double dblUC_RaceHorse = 0.0;
			double dbltransferOfCarbonCreditIncome = 0.0;
			double totDividentIncome = 0.0;
			short intRowOS = 0;

			TPITRMod1.strsql = "select OthIncOthInfo,strOthIncomeSource,OthIncome,OthIncExpenses,OthIncTaxable from OthIncome where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "'  and AY='" + TPITRMod1.strAY.ToString() + "' and MinorNo='0'";
			System.Data.DataTable tb = Connect.GetTable(TPITRMod1.strsql);
			var loopTo = tb.Rows.Count - 1;
			for (i = 0; i <= loopTo; i++)
			{
				string incomeDescFromConfig = Strings.UCase(tb.Rows[i]["strOthIncomeSource"].ToString());
				string otherInfo = tb.Rows[i]["OthIncOthInfo"].ToString();

				if (intRowOS >= sprOSOther_Sheet1.RowCount)
					sprOSOther_Sheet1.RowCount += 1;
				switch (incomeDescFromConfig)
				{
                    case "OTHER DIVIDEND":
					case "DIVIDEND":
					case "DIVIDEND INCOME FROM DOMESTIC COMPANY U/S115BBDA":
						{
							{
								var withBlock = txtDividendOthThan22e;
								withBlock.Text = Conversions.ToString(Conversion.Val(withBlock.Text) + Conversion.Val(tb.Rows[i]["OthIncTaxable"].ToString()));
								expenses = expenses + Conversion.Val(tb.Rows[i]["OthIncExpenses"].ToString());
							}
							totDividentIncome += Conversion.Val(tb.Rows[i]["OthIncTaxable"].ToString());
							break;
						}
					case "PPF INTEREST":
						{
							continue;
						}
					case "INTEREST ON IT REFUND":
						{
							{
								var withBlock1 = this.txtOSTaxRefund;
								withBlock1.Text = Conversions.ToString(Conversion.Val(withBlock1.Text) + Conversion.Val(tb.Rows[i]["OthIncome"].ToString()));
								expenses += Conversion.Val(tb.Rows[i]["OthIncExpenses"].ToString());
							}
							break;
						}
					case "INCOME FROM OWNING RACE HORSES":
						{
							{
								var withBlock2 = this.txtReceiptRaceHorse;
								withBlock2.Text = Conversions.ToString(Conversion.Val(withBlock2.Text) + Conversion.Val(tb.Rows[i]["OthIncome"].ToString()));
							}
							{
								var withBlock3 = this.txtDeductionSec57RaceHorse;
								withBlock3.Text = Conversions.ToString(Conversion.Val(withBlock3.Text) + Conversion.Val(tb.Rows[i]["OthIncExpenses"].ToString()));
							}
							break;
						}
					case "DEEMED INCOME CHARGEABLE TO TAX U/S 59":
						{
							if (Operators.CompareString(otherInfo, "From Owning or Maintaining Race Horses", false) == 0)
							{
								txtOSDed58RaceHor.Text = Conversions.ToString(Conversion.Val(tb.Rows[i]["OthIncome"].ToString()));
							}
							else
							{
								txtOSDed59.Text = Conversions.ToString(Conversion.Val(tb.Rows[i]["OthIncome"].ToString()));
							}

							break;
						}

					case "DEDUCTION NOT ALLOWABLE U/S 58":
						{
							if (Operators.CompareString(otherInfo, "From Owning or Maintaining Race Horses", false) == 0)
							{
								{
									var withBlock7 = this.txtOSDed58RaceHor;
									withBlock7.Text = Conversions.ToString(Conversion.Val(tb.Rows[i]["OthIncome"].ToString()));
								}
							}
							else
							{
								{
									var withBlock8 = this.txtOSDed58;
									withBlock8.Text = Conversions.ToString(Conversion.Val(tb.Rows[i]["OthIncome"].ToString()));
								}
							}

							expenses = expenses + Conversion.Val(tb.Rows[i]["OthIncExpenses"].ToString());
							break;
						}
					case "INCOME FROM PATENT U/S 115BBF":
						{
							dblUC_RaceHorse += Conversion.Val(tb.Rows[i]["OthIncome"].ToString());
							expenses = expenses + Conversion.Val(tb.Rows[i]["OthIncExpenses"].ToString());
							break;
						}

					case "FAMILY PENSION":
						{
							{
								var withBlock10 = this.sprOSOther_Sheet1;
								withBlock10.Cells[intRowOS, 0].Text = incomeDescFromConfig;
								withBlock10.Cells[intRowOS, 1].Value = Conversion.Val(tb.Rows[i]["OthIncome"].ToString());
							}
							intRowOS = (short)(intRowOS + 1);
							expenses = expenses + Conversion.Val(tb.Rows[i]["OthIncome"].ToString()) - Conversion.Val(tb.Rows[i]["OthIncTaxable"].ToString());
							break;
						}
					case "IMMOVABLE PROPERTY RECEIVED FOR INADEQUATE CONSIDERATION":
					case "MONEY OR PROPERTY RECEIVED FOR INADEQUATE / WITHOUT CONSIDERATION SEC.56(2)(X)":
						{
							if (Conversion.Val(tb.Rows[i]["OthIncome"].ToString()) > 0d)
							{
								TPITRMod1.strsql = "Select AssetType,sum(Difference) as Difference from OthIncomeImmovable where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'group by AssetType";
								System.Data.DataTable ImmovDifTable = Connect.GetTable(TPITRMod1.strsql);
								var loopTo1 = (short)(ImmovDifTable.Rows.Count - 1);
								for (var assetInd = 0; assetInd <= loopTo1; assetInd = (short)unchecked(assetInd + 1))
								{
                                    string assetType = ImmovDifTable.Rows[assetInd]["AssetType"].ToString();
									switch (assetType ?? "")
									{
									case "Money":
										{
											txtOSaggrtvaluewithoutcons562x.Text = Conversions.ToString(Conversion.Val(ImmovDifTable.Rows[assetInd]["Difference"].ToString()));
											break;
										}
									case "ImmovableWithoutConsideration":
										{
											txtimmovpropwithoutcons562x.Text = Conversions.ToString(Conversion.Val(ImmovDifTable.Rows[assetInd]["Difference"].ToString()));
											break;
										}

									case "OthWithoutConsideration":
										{
											txtanyotherpropwithoutcons562x.Text = Conversions.ToString(Conversion.Val(ImmovDifTable.Rows[assetInd]["Difference"].ToString()));
											break;
										}

									case "OthInadequateConsideration":
										{
											txtanyotherpropinadeqcons562x.Text = Conversions.ToString(Conversion.Val(ImmovDifTable.Rows[assetInd]["Difference"].ToString()));
											break;
										}
									default:
										{
											txtimmovpropinadeqcons562x.Text = Conversions.ToString(Conversion.Val(ImmovDifTable.Rows[assetInd]["Difference"].ToString()));
											break;
										}
									}
								}
							}

							expenses = expenses + Conversion.Val(tb.Rows[i]["OthIncExpenses"].ToString());
							break;
						}
					case "ANY SPECIFIED SUM RECEIVED BY A UNIT HOLDER FROM A BUSINESS TRUST DURING THE PREVIOUS YEAR REFERRED TO IN SECTION 56(2)(XII)":
						{
							{
								var withBlock13 = this.txtOS562XII;
								withBlock13.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(withBlock13.Text), tb.Rows[i]["OthIncome"]));
							}

							break;
						}

					case "INVESTMENT INCOME U/S 115E(A)":
						{
							dblWinIncWithoutCarbonCredit += Conversion.Val(tb.Rows[i]["OthIncome"].ToString());
							expenses = expenses + Conversion.Val(tb.Rows[i]["OthIncExpenses"].ToString());
							break;
						}

					case "INTEREST FROM COOPERATIVE SOCIETY":
					case "INTEREST ON FIXED DEPOSITES":
					case "INTEREST ON FIXED(TERM) DEPOSITES":
					case "BANK FDR INTEREST":
						{
							{
								var withBlock16 = this.txtOSTermDeposit;
								withBlock16.Text = Conversions.ToString(Conversion.Val(withBlock16.Text) + Conversion.Val(tb.Rows[i]["OthIncome"].ToString()));
								expenses += Conversion.Val(tb.Rows[i]["OthIncExpenses"].ToString());
							}
							break;
						}
					case "BANK SAVING A/C INTEREST":
					case "POST OFFICE INTEREST":
						{
							{
								var withBlock14 = this.txtOSbnksaving;
								withBlock14.Text = Conversions.ToString(Conversion.Val(withBlock14.Text) + Conversion.Val(tb.Rows[i]["OthIncome"].ToString()));
								expenses += Conversion.Val(tb.Rows[i]["OthIncExpenses"].ToString());
							}

							break;
						}
					case "INCOME FROM TRANSFER OF CARBON CREDITS U/S 115BBG":
						{
							dbltransferOfCarbonCreditIncome += Conversion.Val(tb.Rows[i]["OthIncome"].ToString());
							expenses = expenses + Conversion.Val(tb.Rows[i]["OthIncExpenses"].ToString());
							break;
						}
					case "DEEMED INCOME U/S 115BBE":
						{
							switch (otherInfo ?? "")
							{
								case "Cash credits u/s 68":
									{
										{
											var withBlock31 = this.txtOS68;
											withBlock31.Text = Conversions.ToString(Conversion.Val(tb.Rows[i]["OthIncTaxable"].ToString()));
										}

										break;
									}

								case "Unexplained investments u/s 69":
									{
										{
											var withBlock32 = this.txtOS69;
											withBlock32.Text = Conversions.ToString(Conversion.Val(tb.Rows[i]["OthIncTaxable"].ToString()));
										}

										break;
									}

								case "Unexplained money etc. u/s 69A":
									{
										{
											var withBlock33 = this.txtOS69A;
											withBlock33.Text = Conversions.ToString(Conversion.Val(tb.Rows[i]["OthIncTaxable"].ToString()));
										}

										break;
									}

								case "Undisclosed investments etc. u/s 69B":
									{
										{
											var withBlock34 = this.txtOS69B;
											withBlock34.Text = Conversions.ToString(Conversion.Val(tb.Rows[i]["OthIncTaxable"].ToString()));
										}

										break;
									}

								case "Unexplained expenditurte etc. u/s 69C":
									{
										{
											var withBlock35 = this.txtOS69C;
											withBlock35.Text = Conversions.ToString(Conversion.Val(tb.Rows[i]["OthIncTaxable"].ToString()));
										}

										break;
									}

								case "Amount borrowed or repaid on hundi u/s 69D":
									{
										{
											var withBlock36 = this.txtOS69D;
											withBlock36.Text = Conversions.ToString(Conversion.Val(tb.Rows[i]["OthIncTaxable"].ToString()));
										}

										break;
									}
							}

							expenses = expenses + Conversion.Val(tb.Rows[i]["OthIncExpenses"].ToString());
							break;
						}
					case "PASS THROUGH INCOME IN THE NATURE OF OTHER SOURCES":
						{

							// Pass Through income
							if (Strings.UCase(otherInfo).Contains("EXEMPT"))
							{
								continue;
							}
							else
							{
								{
									var withBlock37 = this.txtOSPassInc;
									withBlock37.Text = Conversions.ToString(Conversion.Val(withBlock37.Text) + Conversion.Val(tb.Rows[i]["OthIncome"].ToString()));
								}

							}

							break;
						}

					case "WINNINGS FROM ONLINE GAMES TAXABLE U/S 115BBJ":
						{
							{
								var withBlock38 = this.txtWinningfromgame115BBJ;
								withBlock38.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(withBlock38.Text), tb.Rows[i]["OthIncome"]));
								string monthsInDtOfReceipt = tb.Rows[i]["OthIncOthInfo"].ToString();
								switch (monthsInDtOfReceipt ?? "")
								{
									case "Up to 15/6":
										{
											sprOSAccruDtls_Sheet1.Cells[1, 1].Text = Conversions.ToString(Conversion.Val(tb.Rows[i]["OthIncome"].ToString()));
											break;
										}
									case "From 16/6 to 15/9":
										{
											sprOSAccruDtls_Sheet1.Cells[1, 2].Text = Conversions.ToString(Conversion.Val(tb.Rows[i]["OthIncome"].ToString()));
											break;
										}
									case "From 16/9 to 15/12":
										{
											sprOSAccruDtls_Sheet1.Cells[1, 3].Text = Conversions.ToString(Conversion.Val(tb.Rows[i]["OthIncome"].ToString()));
											break;
										}
									case "From 16/12 to 15/3":
										{
											sprOSAccruDtls_Sheet1.Cells[1, 4].Text = Conversions.ToString(Conversion.Val(tb.Rows[i]["OthIncome"].ToString()));
											break;
										}
									case "From 16/3 to 31/3":
										{
											sprOSAccruDtls_Sheet1.Cells[1, 5].Text = Conversions.ToString(Conversion.Val(tb.Rows[i]["OthIncome"].ToString()));
											break;
										}
								}
							}

							break;
						}

					case "DIVIDEND INCOME FROM GDR PURCHASED IN FOREIGN CURRENCY-RESIDENT U/S 115ACA(1)(A)":
                    case "DIVIDENDS IN CASE OF NON-RESIDENTS U/S 115A(1)(A)(I)":
					case "INCOME (BEING DIVIDEND) RECEIVED BY AN FII IN RESPECT OF SECURITIES (OTHER THAN UNITS REFERRED TO IN SECTION 115AB) U/S 115AD(1)(I)":
					case "INCOME BY WAY OF DIVIDEND ON GDRS PURCHASED IN FOREIGN CURRENCY - NON-RESIDENT U/S 115AC(1)(B)":
					case "DIVIDEND IN THE CASE OF NON-RESIDENT RECEIVED FROM A UNIT IN AN INTERNATIONAL FINANCIAL SERVICES CENTRE U/S 115A(1)(A)(A)":
						{
                            string monthsInDtOfReceipt = "";
							int accrualRow = 0;
							switch (incomeDescFromConfig)
							{
								case "DIVIDENDS IN CASE OF NON-RESIDENTS U/S 115A(1)(A)(I)":
									{
										dblDividentNonRes += Conversion.Val(tb.Rows[i]["OthIncome"].ToString());
                                        monthsInDtOfReceipt = tb.Rows[i]["OthIncOthInfo"].ToString();
										accrualRow = 3;
                                        break;
									}

								case "DIVIDEND IN THE CASE OF NON-RESIDENT RECEIVED FROM A UNIT IN AN INTERNATIONAL FINANCIAL SERVICES CENTRE U/S 115A(1)(A)(A)":
									{
										dblDividendIncome115A1AA += Conversion.Val(tb.Rows[i]["OthIncome"].ToString());

										break;
									}

								case "INCOME (BEING DIVIDEND) RECEIVED BY AN FII IN RESPECT OF SECURITIES (OTHER THAN UNITS REFERRED TO IN SECTION 115AB) U/S 115AD(1)(I)":
									{
										dblDividendIncome115AD1I += Conversion.Val(tb.Rows[i]["OthIncome"].ToString());
                                        monthsInDtOfReceipt = tb.Rows[i]["OthIncOthInfo"].ToString();
										accrualRow = 6;
                                        break;
									}

								case "INCOME BY WAY OF DIVIDEND ON GDRS PURCHASED IN FOREIGN CURRENCY - NON-RESIDENT U/S 115AC(1)(B)":
									{
										dblDividendIncome115AC1B += Conversion.Val(tb.Rows[i]["OthIncome"].ToString());
                                        monthsInDtOfReceipt = tb.Rows[i]["OthIncOthInfo"].ToString();
										accrualRow = 5;
                                        break;
									}

								case "DIVIDEND INCOME FROM GDR PURCHASED IN FOREIGN CURRENCY-RESIDENT U/S 115ACA(1)(A)":
									{
										dblDividendIncome115ACA1A += Conversion.Val(tb.Rows[i]["OthIncome"].ToString());

										break;
									}
							}

							switch (monthsInDtOfReceipt ?? "")
							{
								case "Up to 15/6":
									{
										sprOSAccruDtls_Sheet1.Cells[accrualRow, 1].Text = Conversions.ToString(Conversion.Val(tb.Rows[i]["OthIncome"].ToString()));
										break;
									}
								case "From 16/6 to 15/9":
									{
										sprOSAccruDtls_Sheet1.Cells[accrualRow, 2].Text = Conversions.ToString(Conversion.Val(tb.Rows[i]["OthIncome"].ToString()));
										break;
									}
								case "From 16/9 to 15/12":
									{
										sprOSAccruDtls_Sheet1.Cells[accrualRow, 3].Text = Conversions.ToString(Conversion.Val(tb.Rows[i]["OthIncome"].ToString()));
										break;
									}
								case "From 16/12 to 15/3":
									{
										sprOSAccruDtls_Sheet1.Cells[accrualRow, 4].Text = Conversions.ToString(Conversion.Val(tb.Rows[i]["OthIncome"].ToString()));
										break;
									}
								case "From 16/3 to 31/3":
									{
										sprOSAccruDtls_Sheet1.Cells[accrualRow, 5].Text = Conversions.ToString(Conversion.Val(tb.Rows[i]["OthIncome"].ToString()));
										break;
									}
							}

							break;
						}

					default:
						{
							if (!(incomeDescFromConfig.Contains("ACCRUED INTEREST ON SUKANYA SAMRIDHI ACCOUNT") || incomeDescFromConfig.Contains("ALLOWANCES (SALARY) RECEIVED BY MEMBER OF PARLIAMENT") || Strings.UCase(otherInfo).Contains("EXEMPT") == true))
							{
								if (incomeDescFromConfig.Contains("INTEREST"))
								{
									{
										var withBlock42 = this.txtOSotherinterest;
										withBlock42.Text = Conversions.ToString(Conversion.Val(withBlock42.Text) + Conversion.Val(tb.Rows[i]["OthIncome"].ToString()));
										expenses += Conversion.Val(tb.Rows[i]["OthIncExpenses"].ToString());
									}
								}
								else if (incomeDescFromConfig.Contains("RENT"))
								{
									{
										var withBlock43 = this.txtRentalIncome;
										withBlock43.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(withBlock43.Text), tb.Rows[i]["OthIncome"]));
										expenses = Conversions.ToDouble(Operators.AddObject(expenses, tb.Rows[i]["OthIncExpenses"]));
									}
								}
								else if (incomeDescFromConfig.Contains("WINNINGS"))
								{
									{
										var withBlock44 = this.txtWinningFromLotteries;
										withBlock44.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(withBlock44.Text), tb.Rows[i]["OthIncome"]));
										string dt = tb.Rows[i]["OthIncOthInfo"].ToString();
										switch (dt ?? "")
										{
											case "Up to 15/6":
												{
													sprOSAccruDtls_Sheet1.Cells[0, 1].Text = Conversions.ToString(Conversion.Val(tb.Rows[i]["OthIncome"].ToString()));
													break;
												}
											case "From 16/6 to 15/9":
												{
													sprOSAccruDtls_Sheet1.Cells[0, 2].Text = Conversions.ToString(Conversion.Val(tb.Rows[i]["OthIncome"].ToString()));
													break;
												}
											case "From 16/9 to 15/12":
												{
													sprOSAccruDtls_Sheet1.Cells[0, 3].Text = Conversions.ToString(Conversion.Val(tb.Rows[i]["OthIncome"].ToString()));
													break;
												}
											case "From 16/12 to 15/3":
												{
													sprOSAccruDtls_Sheet1.Cells[0, 4].Text = Conversions.ToString(Conversion.Val(tb.Rows[i]["OthIncome"].ToString()));
													break;
												}
											case "From 16/3 to 31/3":
												{
													sprOSAccruDtls_Sheet1.Cells[0, 5].Text = Conversions.ToString(Conversion.Val(tb.Rows[i]["OthIncome"].ToString()));
													break;
												}
										}
									}

								}
								else if (Conversion.Val(tb.Rows[i]["OthIncTaxable"].ToString()) != 0d & Strings.UCase(otherInfo).Contains("EXEMPT") == false)
								{
									// other Sources Table
									{
										var withBlock47 = this.sprOSOther_Sheet1;
										withBlock47.Cells[intRowOS, 0].Text = incomeDescFromConfig;
										withBlock47.Cells[intRowOS, 1].Value = Conversion.Val(tb.Rows[i]["OthIncome"].ToString());
									}
									intRowOS = (short)(intRowOS + 1);
									expenses += Conversion.Val(tb.Rows[i]["OthIncExpenses"].ToString());
								}
							}

							break;
						}
				}
			}
			TPITRMod1.strsql = "select ExpenseDescription,Amount from OthIncomeCommonExpenses where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "'  and AY='" + TPITRMod1.strAY.ToString() + "'";
			tb = new System.Data.DataTable();
			tb = Connect.GetTable(TPITRMod1.strsql);
			var loopTo2 = tb.Rows.Count - 1;
			for (i = 0; i <= loopTo2; i++)
			{
				string expNameDesc = Conversions.ToString(tb.Rows[i]["ExpenseDescription"]);
				if (Operators.CompareString(expNameDesc, "Depreciation", false) == 0)
				{
					txtDepreciationSec57.Text = Conversions.ToString(Conversion.Val(txtDepreciationSec57.Text) + Conversion.Val(tb.Rows[i]["Amount"].ToString()));
				}
				else
				{
					expenses = Conversions.ToDouble(Operators.AddObject(expenses, tb.Rows[i]["Amount"]));
				}
			}

			j = 0;

			if (dblWinIncWithoutCarbonCredit > 0d)
			{
				if (j >= sprOSSI_Sheet1.RowCount - 1)
					sprOSSI_Sheet1.RowCount += 1;
				{
					var withBlock75 = this.sprOSSI_Sheet1;
					withBlock75.Cells[j, 0].Value = "5Ea";
					withBlock75.Cells[j, 1].Value = dblWinIncWithoutCarbonCredit;
				}
				j = j + 1;
			}

			if (dbltransferOfCarbonCreditIncome > 0d)
			{
				if (j >= sprOSSI_Sheet1.RowCount - 1)
					sprOSSI_Sheet1.RowCount += 1;
				{
					var withBlock76 = this.sprOSSI_Sheet1;
					withBlock76.Cells[j, 0].Value = "5BBG";
					withBlock76.Cells[j, 1].Value = dbltransferOfCarbonCreditIncome;
				}
				j = j + 1;
			}

			if (dblUC_RaceHorse > 0d)
			{
				if (j >= sprOSSI_Sheet1.RowCount - 1)
					sprOSSI_Sheet1.RowCount += 1;
				{
					var withBlock77 = this.sprOSSI_Sheet1;
					withBlock77.Cells[j, 0].Text = "5BBF";
					withBlock77.Cells[j, 1].Value = dblUC_RaceHorse;
				}
				j = j + 1;
			}

			this.txtExpensesSec57.Text = Conversions.ToString(expenses);
			sprOSOther_Change(null, null);
			sprOSSI_Change(null, null);

			if (totDividentIncome > 0d)
			{
				TPITRMod1.strsql = "select * from OSDividendIncDtls where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "' order by RowNo";
				tb = new System.Data.DataTable();
				tb = Connect.GetTable(TPITRMod1.strsql);
				var loopTo7 = tb.Rows.Count - 1;
				DateTime dividentDate = new DateTime();
				for (i = 0; i <= loopTo7; i++)
				{
					if (Information.IsDate(tb.Rows[i]["DividentDate"].ToString()) == true)
					{
						dividentDate = DateAndTime.DateValue(Strings.Format(Convert.ToDateTime(tb.Rows[i]["DividentDate"].ToString()), "dd/MM/yyyy"));
					}

					if (DateTime.Compare(dividentDate, Conversions.ToDate("16/06/" + Strings.Left(TPITRMod1.strFY, 4))) < 0)
					{
						sprOSAccruDtls_Sheet1.Cells[2, 1].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[2, 1].Value)) + Conversion.Val(tb.Rows[i]["DividentInc"].ToString()));
					}
					else if (DateTime.Compare(dividentDate, Conversions.ToDate("16/09/" + Strings.Left(TPITRMod1.strFY, 4))) < 0)
					{
						sprOSAccruDtls_Sheet1.Cells[2, 2].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[2, 2].Value)) + Conversion.Val(tb.Rows[i]["DividentInc"].ToString()));
					}
					else if (DateTime.Compare(dividentDate, Conversions.ToDate("16/12/" + Strings.Left(TPITRMod1.strFY, 4))) < 0)
					{
						sprOSAccruDtls_Sheet1.Cells[2, 3].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[2, 3].Value)) + Conversion.Val(tb.Rows[i]["DividentInc"].ToString()));
					}
					else if (DateTime.Compare(dividentDate, Conversions.ToDate("16/03/" + Conversions.ToString(Conversion.Val(Conversions.ToDouble(Strings.Left(TPITRMod1.strFY, 4)) + 1d)))) < 0)
					{
						sprOSAccruDtls_Sheet1.Cells[2, 4].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[2, 4].Value)) + Conversion.Val(tb.Rows[i]["DividentInc"].ToString()));
					}
					else if (DateTime.Compare(dividentDate, Conversions.ToDate("31/03/" + Conversions.ToString(Conversion.Val(Conversions.ToDouble(Strings.Left(TPITRMod1.strFY, 4)) + 1d)))) <= 0)
					{
						sprOSAccruDtls_Sheet1.Cells[2, 5].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[2, 5].Value)) + Conversion.Val(tb.Rows[i]["DividentInc"].ToString()));
					}
				}

				var loopTo8 = 1;
				{
					var withBlock81 = this.sprOSAccruDtls_Sheet1;
					for (i = 5; i >= loopTo8; i--)
					{
						if (Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock81.Cells[2, i].Value)) > 0d & totDividentIncome > 0d)
						{
							if (totDividentIncome > Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock81.Cells[2, i].Value)))
							{
								totDividentIncome -= Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock81.Cells[2, i].Value));
							}
							else
							{
								withBlock81.Cells[2, i].Value = totDividentIncome;
								totDividentIncome = 0d;
							}
						}
						else
						{
							withBlock81.Cells[2, i].Value = 0;
						}
					}
				}
			}

			short rowNo = 0;
            if (dblDividentNonRes != 0d)
			{
				if (rowNo >= sprOSSI_Sheet1.RowCount - 1)
					sprOSSI_Sheet1.RowCount += 1;
				{
					var withBlock83 = this.sprOSSI_Sheet1;
					withBlock83.Cells[rowNo, 0].Value = "5A1ai";
					withBlock83.Cells[rowNo, 1].Value = dblDividentNonRes;
				}
				rowNo = (short)(rowNo + 1);
			}

			if (dblDividendIncome115A1AA > 0d)
			{
				if (rowNo >= sprOSSI_Sheet1.RowCount - 1)
					sprOSSI_Sheet1.RowCount += 1;
				{
					var withBlock84 = this.sprOSSI_Sheet1;
					withBlock84.Cells[rowNo, 0].Value = "5A1aA";
					withBlock84.Cells[rowNo, 1].Value = dblDividendIncome115A1AA;
				}
				rowNo = (short)(rowNo + 1);
			}

			if (dblDividendIncome115AC1B > 0d)
			{
				if (rowNo >= sprOSSI_Sheet1.RowCount - 1)
					sprOSSI_Sheet1.RowCount += 1;
				{
					var withBlock85 = this.sprOSSI_Sheet1;
					withBlock85.Cells[rowNo, 0].Value = "5AC1abD";
					withBlock85.Cells[rowNo, 1].Value = dblDividendIncome115AC1B;
				}
				rowNo = (short)(rowNo + 1);
			}

			if (dblDividendIncome115AD1I > 0d)
			{
				if (rowNo >= sprOSSI_Sheet1.RowCount - 1)
					sprOSSI_Sheet1.RowCount += 1;
				{
					var withBlock86 = this.sprOSSI_Sheet1;
					withBlock86.Cells[rowNo, 0].Value = "5AD1iDiv";
					withBlock86.Cells[rowNo, 1].Value = dblDividendIncome115AD1I;
				}
				rowNo = (short)(rowNo + 1);
			}
		}
	}
}
