using System.Data;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using ElveTra;

namespace ElveTra
{
	public partial class frmITR6U_25 : System.Windows.Forms.Form
	{
		private void FillScheduleBP()
		{
			bool BusType44AIncomeAdd = false;
			double Income44AE, Amt44AE;
			double IncBP44AE, NetProfitLoss;
			double dblBPSubPriorPeriod = 0, dblBPAddPriorPeriod = 0, dblBPDeemedInc2 = 0;
			double dblPriorPeridNet;

			TPITRMod1.strsql = "SELECT * FROM BusinessProfessionDetails WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " AND AY = " + "'" + TPITRMod1.strAY + "'" + " ";
			int SrNo;

			DataTable dtBussProDet;
			DataTable dtBussAddLess;
			DataTable dtBussAdjDetails;

			dtBussProDet = Connect.GetTable(TPITRMod1.strsql);

			TPITRMod1.strsql = "SELECT * FROM BussAddLess WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " AND AY = " + "'" + TPITRMod1.strAY + "'";

			dtBussAddLess = Connect.GetTable(TPITRMod1.strsql);

			TPITRMod1.strsql = "SELECT * FROM BussAdjDetails WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " AND AY = " + "'" + TPITRMod1.strAY + "'";

			dtBussAdjDetails = Connect.GetTable(TPITRMod1.strsql);

			int i = 0;
			double SpeculationIncome = 0;
			double SpecifiedIncome = 0;

			if (dtBussProDet.Rows.Count > 0)
			{
				for (i = 0; (i <= (dtBussProDet.Rows.Count - 1)); i++)
				{
					if (i >= (sprBusinessActivity_Sheet1.RowCount - 1))
					{
						sprBusinessActivity_Sheet1.RowCount = (sprBusinessActivity_Sheet1.RowCount + 1);
					}
					sprBusinessActivity_Sheet1.Cells[i, 0].Text = dtBussProDet.Rows[i]["BusinessCode"].ToString();
					if (Strings.Len(sprBusinessActivity_Sheet1.Cells[i, 0].Text) <= 3)
					{
						sprBusinessActivity_Sheet1.Cells[i, 0].Text = "0" + sprBusinessActivity_Sheet1.Cells[i, 0].Text;
					}
					sprBusinessActivity_Sheet1.Cells[i, 1].Text = dtBussProDet.Rows[i]["BusinessNature"].ToString();

					blnBPSetOff = Conversions.ToBoolean(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtBussProDet.Rows[i]["SetOffFlag"])), false, Conversion.Val(dtBussProDet.Rows[i]["SetOffFlag"].ToString())));

					cboSectionCurrAY.Text = Operators.CompareString(dtBussProDet.Rows[i]["Opting115BA"].ToString(), "False", false) == 0 ? "No" : dtBussProDet.Rows[i]["Opting115BA"].ToString();

					if (Operators.CompareString(cboSectionCurrAY.Text, "", false) == 0 | Operators.CompareString(cboSectionCurrAY.Text, "No", false) == 0)
					{
						cboTurnOver.Text = Operators.CompareString(dtBussProDet.Rows[i]["TotalTurnOver"].ToString(), "True", false) == 0 ? "No" : "Yes";
					}
					else
					{
						cboTurnOver.Text = "";
					}

					if (Operators.CompareString(dtBussProDet.Rows[i]["BusOrProfNature"].ToString(), "Income from Firm", false) == 0 | Operators.CompareString(dtBussProDet.Rows[i]["BusOrProfNature"].ToString(), "Income from LLP", false) == 0)
					{
						if (!TPITRMod1.blnIsMySql)
							TPITRMod1.strsql = "SELECT  sum(convert(bigint,SalaryAllowable)) as SalaryAllowable,sum(convert(bigint,InterestAllowable)) as InterestAllowable, sum(convert(bigint,TotalSalaryInterest)) AS TotalSalaryInterest FROM BussIncomeFromFirm WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " AND AY = " + "'" + TPITRMod1.strAY + "'";
						else
							TPITRMod1.strsql = "SELECT  sum(SalaryAllowable) as SalaryAllowable,sum(InterestAllowable) as InterestAllowable, sum(TotalSalaryInterest) AS TotalSalaryInterest FROM BussIncomeFromFirm WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " AND AY = " + "'" + TPITRMod1.strAY + "'";

						dt1 = new DataTable();
						dt1 = Connect.GetTable(TPITRMod1.strsql);
						if (dt1.Rows.Count > 0)
						{
							sprSchBP_Sheet1.Cells[71, 5].Text = Conversions.ToString(Conversion.Val(dt1.Rows[0]["SalaryAllowable"].ToString()));
							sprSchBP_Sheet1.Cells[74, 5].Text = Conversions.ToString(Conversion.Val(dt1.Rows[0]["InterestAllowable"].ToString()));
						}
					}
				}

				for (int n = (dtBussProDet.Rows.Count - 1), NP = 0; NP <= n; NP += 1)
				{
					if (Operators.CompareString(dtBussProDet.Rows[NP]["BusOrProfNature"].ToString(), "Speculation Business", false) == 0)
					{
						SpeculationIncome = SpeculationIncome + Conversion.Val(dtBussProDet.Rows[NP]["NetProfitLoss"].ToString());
					}
				}

				for (int m = (dtBussProDet.Rows.Count - 1), SP = 0; SP <= m; SP += 1)
				{
					if (Operators.CompareString(dtBussProDet.Rows[SP]["BusOrProfNature"].ToString(), "Specified Business", false) == 0)
					{
						SpecifiedIncome = SpecifiedIncome + Conversion.Val(dtBussProDet.Rows[SP]["NetProfitLoss"].ToString());
					}
				}
				if (SpeculationIncome != 0 | SpecifiedIncome != 0)
				{
					if (Interaction.MsgBox("Whether Net profit or loss from speculative business included in PL(Sl. No. 12b of Schedule Trading Account or Trading-Ind As account", MsgBoxStyle.YesNo, null) == MsgBoxResult.Yes)
					{
						DataRow[] dr = dtBussProDet.Select("BusOrProfNature Not In('Speculation Business','Specified Business')");
						for (int a = 0; a < dr.Length; a++)
						{
							DataRow checkbussproddetrow;
							checkbussproddetrow = dr[a];
							sprSchBP_Sheet1.Cells[1, 5].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[1, 5].Value)) + Conversion.Val(checkbussproddetrow["NetProfitLoss"].ToString()));
						}
						sprSchBP_Sheet1.Cells[2, 5].Text = Conversions.ToString(SpeculationIncome);
						sprSchBP_Sheet1.Cells[3, 5].Text = Conversions.ToString(SpecifiedIncome);

						sprSchBP_Sheet1.Cells[110, 5].Text = Conversions.ToString(SpeculationIncome);
						sprSchBP_Sheet1.Cells[115, 5].Text = Conversions.ToString(SpecifiedIncome);
					}
					else
					{
						for (int n = (dtBussProDet.Rows.Count - 1), l = 0; l <= n; l += 1)
						{
							sprSchBP_Sheet1.Cells[1, 5].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[1, 5].Value)) + Conversion.Val(dtBussProDet.Rows[l]["NetProfitLoss"].ToString()));
						}
					}
				}
				else
				{
					for (int n = (dtBussProDet.Rows.Count - 1), i1 = 0; i1 <= n; i1 += 1)
					{
						sprSchBP_Sheet1.Cells[1, 5].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[1, 5].Value)) + Conversion.Val(dtBussProDet.Rows[i1]["NetProfitLoss"].ToString()));
					}
				}

				NetProfitLoss = 0;

				for (i = 0; i <= (dtBussProDet.Rows.Count - 1); i++)
				{
					if (Operators.CompareString(dtBussProDet.Rows[i]["BusOrProfNature"].ToString(), "Speculation Business", false) != 0 & Operators.CompareString(dtBussProDet.Rows[i]["BusOrProfNature"].ToString(), "Specified Business", false) != 0)
					{
						Amt44AE = 0;

						var BusType44AE = Microsoft.VisualBasic.Strings.Left(dtBussProDet.Rows[i]["Business"].ToString(), 4);

						if (Operators.CompareString(BusType44AE, "44AE", false) == 0)
						{
							if (!TPITRMod1.blnIsMySql)
								TPITRMod1.strsql = "SELECT sum(convert(bigint,Income44AE)) AS Income44AE FROM BussGoodsCarriage WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " AND AY = " + "'" + TPITRMod1.strAY + "'" + " AND BussSrNo = " + dtBussProDet.Rows[i]["SrNo"].ToString();
							else
								TPITRMod1.strsql = "SELECT sum(Income44AE) AS Income44AE FROM BussGoodsCarriage WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " AND AY = " + "'" + TPITRMod1.strAY + "'" + " AND BussSrNo = " + dtBussProDet.Rows[i]["SrNo"].ToString();

							Amt44AE = Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql, null).ToString());
							BusType44AIncomeAdd = true;
						}

						if (BusType44AIncomeAdd)
						{
							Income44AE = 0;
							IncBP44AE = Conversion.Val(dtBussProDet.Rows[i]["NetProfitLoss"].ToString());

							for (int m = (short)(dtBussAddLess.Rows.Count - 1), n = 0; n <= m; n += 1)
							{
								if (Operators.CompareString(dtBussAddLess.Rows[n]["AddLessType"].ToString(), "Add", false) == 0 & Operators.CompareString(dtBussAddLess.Rows[n]["BussSrNo"].ToString(), dtBussProDet.Rows[i]["SrNo"].ToString(), false) == 0)
								{
									Income44AE = Income44AE + Conversion.Val(dtBussAddLess.Rows[n]["AddLessAmt"].ToString());
								}
							}
							for (int m = (short)(dtBussAddLess.Rows.Count - 1), n = 0; n <= m; n += 1)
							{
								if (Operators.CompareString(dtBussAddLess.Rows[n]["AddLessType"].ToString(), "Less", false) == 0 & Operators.CompareString(dtBussAddLess.Rows[n]["BussSrNo"].ToString(), dtBussProDet.Rows[i]["SrNo"].ToString(), false) == 0)
								{
									Income44AE = Income44AE - Conversion.Val(dtBussAddLess.Rows[n]["AddLessAmt"].ToString());
								}
							}

							if (IncBP44AE + Income44AE >= Amt44AE)
							{
								NetProfitLoss = NetProfitLoss + IncBP44AE + Income44AE;
								sprSchBP_Sheet1.Cells[90, 5].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[90, 5].Value)) + (IncBP44AE + Income44AE));
							}
							else
							{
								sprSchBP_Sheet1.Cells[90, 5].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[90, 5].Value)) + Amt44AE);
								NetProfitLoss = NetProfitLoss + IncBP44AE + Income44AE;
							}
						}
						BusType44AIncomeAdd = false;
					}
				}


				sprSchBP_Sheet1.Cells[90, 5].Text = Conversions.ToString(Interaction.IIf(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[90, 5].Value)) < 0, 0, Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[90, 5].Value))));
				sprSchBP_Sheet1.Cells[10, 5].Text = Conversions.ToString(Interaction.IIf(NetProfitLoss < 0, 0, NetProfitLoss));

				if (dtBussAddLess.Rows.Count > 0)
				{
					for (int m = (dtBussAddLess.Rows.Count - 1), n = 0; n <= m; n += 1)
					{
						var strCaseSwitch = dtBussAddLess.Rows[n]["AddLessDesc"].ToString().Trim();
						switch (strCaseSwitch)
						{
							case  "Depreciation debited to P & L A/c":
								{
									sprSchBP_Sheet1.Cells[43, 5].Text = Conversions.ToString(Conversion.Val(dtBussAddLess.Compute("sum(AddLessAmt)", "AddLessDesc = 'Depreciation debited to P & L A/c'").ToString()));
									break;
								}

							case  "Depreciation allowable as per Income Tax act":
								{
									sprSchBP_Sheet1.Cells[45, 5].Text = Conversions.ToString(Conversion.Val(dtBussAddLess.Compute("sum(AddLessAmt)", "AddLessDesc = 'Depreciation allowable as per Income Tax act'").ToString()));
									break;
								}

							case  "Depreciation allowable under section 32(1)(i)(Make your own computation refer Appendix-IA of IT Rules)":
								{
									sprSchBP_Sheet1.Cells[46, 5].Text = Conversions.ToString(Conversion.Val(dtBussAddLess.Compute("sum(AddLessAmt)", "AddLessDesc = 'Depreciation allowable under section 32(1)(i)(Make your own computation refer Appendix-IA of IT Rules)'").ToString()));
									break;
								}

							case  "Income credited to P&L A/c consider under other heads of income":
								{
									sprSchBP_Sheet1.Cells[4, 5].Text = Conversions.ToString(Conversion.Val(dtBussAdjDetails.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='House Property'").ToString()));
									sprSchBP_Sheet1.Cells[5, 5].Text = Conversions.ToString(Conversion.Val(dtBussAdjDetails.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='Capital Gain'").ToString()));

									double decIncDIv = Conversion.Val(dtBussAdjDetails.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='Other Sources - Dividend Income'").ToString());
									dtBP_IncCredited.Clear();
									DataRow dr = dtBP_IncCredited.NewRow();
									dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
									dr["AY"] = TPITRMod1.strAY;
									dr["Description"] = RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[6, 4].Tag);
									dr["col1"] = "Dividend Income";
									dr["col2"] = decIncDIv;
									dtBP_IncCredited.Rows.Add(dr);

									double decIncOth = Conversion.Val(dtBussAdjDetails.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='Other Sources - Other than Dividend Income'").ToString());
									dr = dtBP_IncCredited.NewRow();
									dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
									dr["AY"] = TPITRMod1.strAY;
									dr["Description"] = RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[6, 4].Tag);
									dr["col1"] = "Other than Dividend Income";
									dr["col2"] = decIncOth;
									dtBP_IncCredited.Rows.Add(dr);

									sprSchBP_Sheet1.Cells[6, 5].Value = decIncDIv + decIncOth;//Add DIV & Other than DIV

									sprSchBP_Sheet1.Cells[7, 5].Text = Conversions.ToString(Conversion.Val(dtBussAdjDetails.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='u/s 115BBF'").ToString()));
									sprSchBP_Sheet1.Cells[8, 5].Text = Conversions.ToString(Conversion.Val(dtBussAdjDetails.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='u/s 115BBG'").ToString()));
									sprSchBP_Sheet1.Cells[9, 5].Text = Conversions.ToString(Conversion.Val(dtBussAdjDetails.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='u/s 115BBH'").ToString()));
									break;
								}

							case  "Expenses debited to P&L A/c considered under other heads of income":
								{
									sprSchBP_Sheet1.Cells[33, 5].Text = Conversions.ToString(Conversion.Val(dtBussAdjDetails.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='House Property'").ToString()));
									sprSchBP_Sheet1.Cells[34, 5].Text = Conversions.ToString(Conversion.Val(dtBussAdjDetails.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='Capital Gain'").ToString()));
									sprSchBP_Sheet1.Cells[35, 5].Text = Conversions.ToString(Conversion.Val(dtBussAdjDetails.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='Other Sources'").ToString()));
									sprSchBP_Sheet1.Cells[36, 5].Text = Conversions.ToString(Conversion.Val(dtBussAdjDetails.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='u/s 115BBF'").ToString()));
									sprSchBP_Sheet1.Cells[37, 5].Text = Conversions.ToString(Conversion.Val(dtBussAdjDetails.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='u/s 115BBG'").ToString()));
									sprSchBP_Sheet1.Cells[38, 5].Text = Conversions.ToString(Conversion.Val(dtBussAdjDetails.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='u/s 115BBH'").ToString()));
									break;
								}

							case  "Exempt Income included  in P & L A/c":
								{
									sprSchBP_Sheet1.Cells[28, 5].Text = Conversions.ToString(Conversion.Val(dtBussAdjDetails.Compute("sum(Amount)", "SectionName = 'PL Exempt' AND Description ='Shares of income from firm(s)'").ToString()));
									sprSchBP_Sheet1.Cells[29, 5].Text = Conversions.ToString(Conversion.Val(dtBussAdjDetails.Compute("sum(Amount)", "SectionName = 'PL Exempt' AND Description ='Shares of income from AOP/BOI'").ToString()));
									DataRow[] drnew = dtBussAdjDetails.Select("SectionName = 'PL Exempt' AND Description Not in('Shares of income from firm(s)','Shares of income from AOP/BOI')");
									dtBP_Exempt.Clear();
									foreach (var dr in drnew)
									{
										var dr2 = dtBP_Exempt.NewRow();
										dr2["AssesseeNo"] = TPITRMod1.intAssesseeNo;
										dr2["AY"] = TPITRMod1.strAY;
										dr2["Description"] = RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[30, 3].Tag);
										dr2["col1"] = dr["Description"].ToString();
										dr2["col2"] = Conversion.Val(dr["Amount"].ToString());
										dtBP_Exempt.Rows.Add(dr2);
										sprSchBP_Sheet1.Cells[30, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[30, 5].Value)) + Conversion.Val(dr["Amount"].ToString());
									}
									break;
								}

							case  "Expenses debited to P & L A/c related to exempt income":
								{
									sprSchBP_Sheet1.Cells[39, 5].Text = Conversions.ToString(Conversion.Val(dtBussAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Expenses debited to P & L A/c related to exempt income'").ToString()));
									break;
								}

							case  "Amount debited to P & L A/c to the extent disallowable u/s 36":
								{
									sprSchBP_Sheet1.Cells[49, 5].Text = Conversions.ToString(Conversion.Val(dtBussAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c to the extent disallowable u/s 36'").ToString()));
									break;
								}

							case  "Amount debited to P & L A/c to the extent disallowable u/s 37":
								{
									sprSchBP_Sheet1.Cells[50, 5].Text = Conversions.ToString(Conversion.Val(dtBussAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c to the extent disallowable u/s 37'").ToString()));
									break;
								}

							case  "Amount debited to P & L A/c to the extent disallowable u/s 40":
								{
									sprSchBP_Sheet1.Cells[51, 5].Text = Conversions.ToString(Conversion.Val(dtBussAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c to the extent disallowable u/s 40'").ToString()));
									break;
								}

							case  "Amount debited to P & L A/c to the extent disallowable u/s 40A":
								{
									sprSchBP_Sheet1.Cells[52, 5].Text = Conversions.ToString(Conversion.Val(dtBussAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c to the extent disallowable u/s 40A'").ToString()));
									break;
								}

							case  "Amount debited to P & L A/c disallowable u/s 43B":
								{
									sprSchBP_Sheet1.Cells[53, 5].Text = Conversions.ToString(Conversion.Val(dtBussAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c disallowable u/s 43B'").ToString()));
									break;
								}

							case  "Interest disallowable u/s 23 of the Micro, Small & Medium Ent. Development Act, 2006":
								{
									sprSchBP_Sheet1.Cells[54, 5].Text = Conversions.ToString(Conversion.Val(dtBussAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Interest disallowable u/s 23 of the Micro, Small & Medium Ent. Development Act, 2006'").ToString()));
									break;
								}

							case  "Deemed income u/s 41":
								{
									sprSchBP_Sheet1.Cells[55, 5].Text = Conversions.ToString(Conversion.Val(dtBussAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Deemed income u/s 41'").ToString()));
									sprOI_Sheet1.Cells[108, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[55, 5].Value));
									break;
								}

							case  "Deemed income u/s 33AB/33ABA/33AC/35ABB/72A/80HHD/80-IA":
								{
									DataRow[] dr33ABetc = dtBussAdjDetails.Select("SectionName = '33'");
									foreach (var new_drrow in dr33ABetc)
									{
										string DescVal = new_drrow["Description"].ToString();
										switch (DescVal)
										{
											case  "Deemed Income u/s 32AC":
												{
													sprSchBP_Sheet1.Cells[56, 5].Text = new_drrow["Amount"].ToString();
													dblBPDeemedInc2 += Conversion.Val(new_drrow["Amount"].ToString());
													break;
												}
											case  "Deemed Income u/s 32AD":
												{
													sprSchBP_Sheet1.Cells[57, 5].Text = new_drrow["Amount"].ToString();
													dblBPDeemedInc2 += Conversion.Val(new_drrow["Amount"].ToString());
													break;
												}
											case  "Deemed income u/s 33AB":
												{
													sprSchBP_Sheet1.Cells[58, 5].Text = new_drrow["Amount"].ToString();
													dblBPDeemedInc2 += Conversion.Val(new_drrow["Amount"].ToString());

													sprOI_Sheet1.Cells[105, 4].Value = Conversion.Val(new_drrow["Amount"].ToString());
													break;
												}
											case  "Deemed income u/s 33ABA":
												{
													sprSchBP_Sheet1.Cells[59, 5].Text = new_drrow["Amount"].ToString();
													dblBPDeemedInc2 += Conversion.Val(new_drrow["Amount"].ToString());

													sprOI_Sheet1.Cells[106, 4].Value = Conversion.Val(new_drrow["Amount"].ToString());
													break;
												}
											case  "Deemed income u/s 35ABA":
												{
													sprSchBP_Sheet1.Cells[60, 5].Text = new_drrow["Amount"].ToString();
													dblBPDeemedInc2 += Conversion.Val(new_drrow["Amount"].ToString());
													break;
												}
											case  "Deemed income u/s 35ABB":
												{
													sprSchBP_Sheet1.Cells[61, 5].Text = new_drrow["Amount"].ToString();
													dblBPDeemedInc2 += Conversion.Val(new_drrow["Amount"].ToString());
													break;
												}
											case  "Deemed Income u/s 35AC":
												{
													sprSchBP_Sheet1.Cells[62, 5].Text = new_drrow["Amount"].ToString();
													dblBPDeemedInc2 += Conversion.Val(new_drrow["Amount"].ToString());
													break;
												}
											case  "Deemed Income u/s 40A(3A)":
												{
													sprSchBP_Sheet1.Cells[63, 5].Text = new_drrow["Amount"].ToString();
													dblBPDeemedInc2 += Conversion.Val(new_drrow["Amount"].ToString());
													break;
												}
											case  "Deemed income u/s 33AC":
												{
													sprSchBP_Sheet1.Cells[64, 5].Text = new_drrow["Amount"].ToString();
													dblBPDeemedInc2 += Conversion.Val(new_drrow["Amount"].ToString());

													sprOI_Sheet1.Cells[107, 4].Value = Conversion.Val(new_drrow["Amount"].ToString());
													break;
												}
											case  "Deemed income u/s 72A":
												{
													sprSchBP_Sheet1.Cells[65, 5].Text = new_drrow["Amount"].ToString();
													dblBPDeemedInc2 += Conversion.Val(new_drrow["Amount"].ToString());
													break;
												}
											case  "Deemed income u/s 80HHD":
												{
													sprSchBP_Sheet1.Cells[66, 5].Text = new_drrow["Amount"].ToString();
													dblBPDeemedInc2 += Conversion.Val(new_drrow["Amount"].ToString());
													break;
												}
											case  "Deemed income u/s 80-IA":
												{
													sprSchBP_Sheet1.Cells[67, 5].Text = new_drrow["Amount"].ToString();
													dblBPDeemedInc2 += Conversion.Val(new_drrow["Amount"].ToString());
													break;
												}
										}
									}
									sprSchBP_Sheet1.Cells[68, 5].Text = Conversions.ToString(dblBPDeemedInc2);
									break;
								}

							case  "Deemed income under section 43CA":
								{
									sprSchBP_Sheet1.Cells[69, 5].Text = Conversions.ToString(Conversion.Val(dtBussAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Deemed income under section 43CA'").ToString()));
									break;
								}

							case  "Deduction allowable u/s 32(1)(iii)":
								{
									sprSchBP_Sheet1.Cells[79, 5].Text = Conversions.ToString(Conversion.Val(dtBussAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Deduction allowable u/s 32(1)(iii)'").ToString()));
									break;
								}

							case  "Investment allowance for acquisition and installation of new plant and machinery.[sec32AC]":
								{
									sprSchBP_Sheet1.Cells[81, 5].Text = Conversions.ToString(dtBussAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Investment allowance for acquisition and installation of new plant and machinery.[sec32AC]'"));
									break;
								}

							case  "Deduction u/s 35 in excess of amount debited to P & L A/c":
								{
									sprSchBP_Sheet1.Cells[82, 5].Text = Conversions.ToString(Conversion.Val(dtBussAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Deduction u/s 35 in excess of amount debited to P & L A/c'").ToString()));
									break;
								}

							case  "Amt disallowable u/s 40 in any preceding PY but allowable during PY":
								{
									sprSchBP_Sheet1.Cells[83, 5].Text = Conversions.ToString(Conversion.Val(dtBussAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Amt disallowable u/s 40 in any preceding PY but allowable during PY'").ToString()));

									sprOI_Sheet1.Cells[64, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[83, 5].Value));
									break;
								}

							case  "Amt disallowable u/s 43B in any preceding PY but allowable during PY":
								{
									sprSchBP_Sheet1.Cells[84, 5].Text = Conversions.ToString(Conversion.Val(dtBussAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Amt disallowable u/s 43B in any preceding PY but allowable during PY'").ToString()));
									break;
								}

							case  "Additions in accordance with section 28 to 44DA (Speculative Business)":
								{
									sprSchBP_Sheet1.Cells[111, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[111, 5].Value)) + Conversion.Val(dtBussAddLess.Rows[n]["AddLessAmt"].ToString());
									break;
								}

							case  "Deduction in accordance with section 28 to 44DA (Speculative Business)":
							case  "Deduction In accordance With section 28 To 44DA (Speculative Business)":
								{
									sprSchBP_Sheet1.Cells[112, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[112, 5].Value)) + Conversion.Val(dtBussAddLess.Rows[n]["AddLessAmt"].ToString());
									break;
								}

							case  "Additions in accordance with section 28 to 44DA (Specified Business)":
								{
									sprSchBP_Sheet1.Cells[116, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[116, 5].Value)) + Conversion.Val(dtBussAddLess.Rows[n]["AddLessAmt"].ToString());
									break;
								}

							case  "Deduction in accordance with section 28 to 44DA (Specified Business)":
								{
									sprSchBP_Sheet1.Cells[117, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[117, 5].Value)) + Conversion.Val(dtBussAddLess.Rows[n]["AddLessAmt"].ToString());
									break;
								}

							case  "Decrease in Profit or Increase in Loss on account of ICDS adjustments":
								{
									sprSchBP_Sheet1.Cells[86, 5].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[86, 5].Value)) + Conversion.Val(dtBussAddLess.Rows[n]["AddLessAmt"].ToString()));
									break;
								}

							case  "Decrease in Profit or Increase in Loss because of deviation, method of valuation u/s 145A":
								{
									if (Conversion.Val(dtBussAddLess.Rows[n]["AddLessAmt"].ToString()) > 0)
									{
										sprOI_Sheet1.Cells[7, 4].Text = "Yes";
										sprOI_Sheet1.Cells[9, 4].Text = Conversions.ToString(Conversion.Val(dtBussAddLess.Rows[n]["AddLessAmt"].ToString()));
										sprSchBP_Sheet1.Cells[86, 5].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[86, 5].Value)) + Conversion.Val(dtBussAddLess.Rows[n]["AddLessAmt"].ToString()));
									}
									break;
								}

							case  "Decrease In Profit Or Increase In Loss On account Of ICDS adjustments":
								{
									sprSchBP_Sheet1.Cells[86, 5].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[86, 5].Value)) + Conversion.Val(dtBussAddLess.Rows[n]["AddLessAmt"].ToString()));
									break;
								}

							case  "Increase in Profit or Decrease in Loss on account of ICDS adjustments":
							case  "Increase In Profit Or Decrease In Loss On account Of ICDS adjustments":
								{
									sprSchBP_Sheet1.Cells[77, 5].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[77, 5].Value)) + Conversion.Val(dtBussAddLess.Rows[n]["AddLessAmt"].ToString()));
									break;
								}

							case  "Increase in Profit or Decrease in Loss because of deviation, method of valuation u/s 145A":
								{
									if (Conversion.Val(dtBussAddLess.Rows[n]["AddLessAmt"].ToString()) > 0)
									{
										sprOI_Sheet1.Cells[7, 4].Text = "Yes";
										sprOI_Sheet1.Cells[8, 4].Text = Conversions.ToString(Conversion.Val(dtBussAddLess.Rows[n]["AddLessAmt"].ToString()));
										sprSchBP_Sheet1.Cells[77, 5].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[77, 5].Value)) + Conversion.Val(dtBussAddLess.Rows[n]["AddLessAmt"].ToString()));
									}
									break;
								}

							case  "Expenses debited to P & L A/c related to exempt income and disallowed u/s 14A":
								{
									sprSchBP_Sheet1.Cells[40, 5].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[40, 5].Value)) + Conversion.Val(dtBussAddLess.Rows[n]["AddLessAmt"].ToString()));
									sprOI_Sheet1.Cells[110, 4].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[40, 5].Value)));
									break;
								}

							case  "Income of the prior period credited to the profit and loss account":
								{
									if (Operators.ConditionalCompareObjectEqual(dtBussAddLess.Rows[n]["AddLessType"], "Add", false))
									{
										dblBPAddPriorPeriod = dblBPAddPriorPeriod + Conversion.Val(dtBussAddLess.Rows[n]["AddLessAmt"].ToString());
									}
									else
									{
										dblBPSubPriorPeriod = dblBPSubPriorPeriod + Conversion.Val(dtBussAddLess.Rows[n]["AddLessAmt"].ToString());
									}

									dblPriorPeridNet = dblBPAddPriorPeriod - dblBPSubPriorPeriod;
									sprOI_Sheet1.Cells[109, 4].Text = Conversions.ToString(dblPriorPeridNet);

									break;
								}

							case  "Expenditure of the prior period debited to the profit and loss account":
								{
									if (Operators.ConditionalCompareObjectEqual(dtBussAddLess.Rows[n]["AddLessType"], "Less", false))
									{
										dblBPSubPriorPeriod = dblBPSubPriorPeriod + Conversion.Val(dtBussAddLess.Rows[n]["AddLessAmt"].ToString());
									}
									else
									{
										dblBPAddPriorPeriod = dblBPAddPriorPeriod + Conversion.Val(dtBussAddLess.Rows[n]["AddLessAmt"].ToString());
									}

									dblPriorPeridNet = dblBPAddPriorPeriod - dblBPSubPriorPeriod;
									sprOI_Sheet1.Cells[109, 4].Text = Conversions.ToString(dblPriorPeridNet);

									break;
								}



							default:
								{
									if (Operators.ConditionalCompareObjectEqual(dtBussAddLess.Rows[n]["AddLessType"], "Add", false))
									{
										dblBPAddPriorPeriod = dblBPAddPriorPeriod + Conversion.Val(dtBussAddLess.Rows[n]["AddLessAmt"].ToString());
									}
									else if (Operators.ConditionalCompareObjectEqual(dtBussAddLess.Rows[n]["AddLessType"], "Less", false))
									{
										dblBPSubPriorPeriod = dblBPSubPriorPeriod + Conversion.Val(dtBussAddLess.Rows[n]["AddLessAmt"].ToString());
									}
									break;
								}
						}
					}
					sprSchBP_Sheet1.Cells[70, 5].Text = Conversions.ToString(dblBPAddPriorPeriod);
					sprSchBP_Sheet1.Cells[85, 5].Text = Conversions.ToString(dblBPSubPriorPeriod);
				}

				if (SpeculationIncome != 0 | SpecifiedIncome != 0)
				{
					if (SpeculationIncome < 0)
					{
						sprSchBP_Sheet1.Cells[85, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[85, 5].Text) - SpeculationIncome);
					}
					if (SpecifiedIncome < 0)
					{
						sprSchBP_Sheet1.Cells[85, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[85, 5].Text) - SpecifiedIncome);
					}
					for (int l = (dtBussProDet.Rows.Count - 1), i1 = 0; i1 <= l; i1 += 1)
					{
						if (Operators.ConditionalCompareObjectEqual(dtBussProDet.Rows[i1]["BusOrProfNature"], "Speculation Business", false))
						{
							sprSchBP_Sheet1.Cells[111, 5].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[111, 5].Value)) + Conversion.Val(dtBussAddLess.Compute("sum(AddLessAmt)", "AddLessDesc = 'Any other item or items of addition u/s 28 to 44DA' AND BussSrNo = " + dtBussProDet.Rows[i1]["SrNo"].ToString()).ToString()));
							sprSchBP_Sheet1.Cells[112, 5].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[112, 5].Value)) + Conversion.Val(dtBussAddLess.Compute("sum(AddLessAmt)", "AddLessDesc = 'Deduction in accordance with section 28 to 44DA' AND BussSrNo = " + dtBussProDet.Rows[i1]["SrNo"].ToString()).ToString()));
						}
						else if (Operators.ConditionalCompareObjectEqual(dtBussProDet.Rows[i1]["BusOrProfNature"], "Specified Business", false))
						{
							sprSchBP_Sheet1.Cells[116, 5].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[116, 5].Value)) + Conversion.Val(dtBussAddLess.Compute("sum(AddLessAmt)", "AddLessDesc = 'Any other item or items of addition u/s 28 to 44DA' AND BussSrNo = " + dtBussProDet.Rows[i1]["SrNo"].ToString()).ToString()));
							sprSchBP_Sheet1.Cells[117, 5].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[117, 5].Value)) + Conversion.Val(dtBussAddLess.Compute("sum(AddLessAmt)", "AddLessDesc = 'Deduction in accordance with section 28 to 44DA' AND BussSrNo = " + dtBussProDet.Rows[i1]["SrNo"].ToString()).ToString()));
							sprSchBP_Sheet1.Cells[119, 5].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[119, 5].Value)) + Conversion.Val(dtBussAddLess.Compute("sum(AddLessAmt)", "AddLessDesc = 'Deduction in accordance with section 35AD' AND BussSrNo = " + dtBussProDet.Rows[i1]["SrNo"].ToString()).ToString()));
						}
					}
				}

				sprSchBP_Change(null, null);
			}

			TPITRMod1.strsql = "Select * from BussYesNoDtls where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY=" + "'" + TPITRMod1.strAY + "'";

			dtBussAdjDetails = Connect.GetTable(TPITRMod1.strsql);

			if (dtBussAdjDetails.Rows.Count > 0)
			{
				cboIncDclrdUs.Text = dtBussAdjDetails.Rows[0]["DeemedSecApp"].ToString();
				cboTotalSalesExcOneCr.Text = dtBussAdjDetails.Rows[0]["Exceed1Crore"].ToString();
				cboAgrOFAllAmtsRcvd.Text = dtBussAdjDetails.Rows[0]["AgregateReceive"].ToString();
				cboAgrOFAllPayMade.Text = dtBussAdjDetails.Rows[0]["AgregateExp"].ToString();

				if ((Operators.CompareString(dtBussAdjDetails.Rows[0]["PreAY"].ToString(), TPITRMod1.strAY, false) == 0))
				{
					cboSection115CurrAY.Text = "Yes";
					cboSectionCurrAY.Text = dtBussAdjDetails.Rows[0]["PreAYYN"].ToString();
					txtSection115CurrAYRecNo.Text = dtBussAdjDetails.Rows[0]["Ackno"].ToString();
					mskSection115CurrAYDate.Text = dtBussAdjDetails.Rows[0]["AckDate"].ToString();
					cbo115BA.Text = "NA";
				}
				else
				{
					cbo115BA.Text = dtBussAdjDetails.Rows[0]["PreAYYN"].ToString();
					cboSection115BAnoAY.Text = dtBussAdjDetails.Rows[0]["PreAY"].ToString();


				}

				if (cbo115BA.Text.Contains("115"))
				{
					txtReceiptNo115BA.Text = dtBussAdjDetails.Rows[0]["Ackno"].ToString();
					msk115BAFormFiledDate.Text = dtBussAdjDetails.Rows[0]["AckDate"].ToString();
				}
				else if (Operators.CompareString(cboTurnOver.Text, "No", false) == 0)
				{
					cboSection115CurrAY.Text = "";
					cboSectionCurrAY.Text = "";
				}
				else
				{
					cbo115BA_SelectedIndexChanged(null, null);
				}
			}
			//'@'Fill Other Information
			TPITRMod1.strsql = "SELECT * FROM BussAdjDetails WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " AND AY = " + "'" + TPITRMod1.strAY + "'";

			dtBussAdjDetails = new DataTable();

			dtBussAdjDetails = Connect.GetTable(TPITRMod1.strsql);

			DataRow[] dr37 = dtBussAdjDetails.Select("SectionName = '37'");
			foreach (var new_drrow in dr37)
			{
				string DescVal = new_drrow["Description"].ToString();
				switch (DescVal)
				{
					case  "Expenditure of capital nature":
						{
							sprOI_Sheet1.Cells[42, 4].Value = Conversion.Val(new_drrow["Amount"].ToString());
							break;
						}

					case  "Expenditure of personal nature":
						{
							sprOI_Sheet1.Cells[43, 4].Value = Conversion.Val(new_drrow["Amount"].ToString());
							break;
						}

					case  "Expenditure laid out or expended wholly and exclusively NOT for the purpose of business or profession":
						{
							sprOI_Sheet1.Cells[44, 4].Value = Conversion.Val(new_drrow["Amount"].ToString());
							break;
						}

					case  "Expenditure on advertisement in any souvenir etc. published by political party":
						{
							sprOI_Sheet1.Cells[45, 4].Value = Conversion.Val(new_drrow["Amount"].ToString());
							break;
						}

					case  "Expenditure by way of penalty or fine":
						{
							sprOI_Sheet1.Cells[46, 4].Value = Conversion.Val(new_drrow["Amount"].ToString());
							break;
						}

					case  "Any other penalty or fine":
						{
							sprOI_Sheet1.Cells[47, 4].Value = Conversion.Val(new_drrow["Amount"].ToString());
							break;
						}

					case  "Expenditure incurred for any purpose which is an offence or which is provibited by law":
						{
							sprOI_Sheet1.Cells[48, 4].Value = Conversion.Val(new_drrow["Amount"].ToString());
							break;
						}

					case  "Expenditure incurred on corporate social responsibility (CSR)":
						{
							sprOI_Sheet1.Cells[49, 4].Value = Conversion.Val(new_drrow["Amount"].ToString());
							break;
						}

					case  "Amount of any liability of a contingent nature":
						{
							sprOI_Sheet1.Cells[50, 4].Value = Conversion.Val(new_drrow["Amount"].ToString());
							break;
						}


					case  "Any other amount not allowable u/s 37":
						{
							sprOI_Sheet1.Cells[51, 4].Value = Conversion.Val(new_drrow["Amount"].ToString());
							break;
						}
				}
			}

			DataRow[] dr36 = dtBussAdjDetails.Select("SectionName = '36'");
			foreach (var new_drrow in dr36)
			{
				string DescVal = new_drrow["Description"].ToString();
				switch (DescVal)
				{
					case  "Premium paid for insurance against risk of damage or destruction of stocks or store":
						{
							sprOI_Sheet1.Cells[18, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[18, 4].Value)) + Conversion.Val(new_drrow["Amount"].ToString());
							break;
						}

					case  "Premium paid for insurance on the health of employees":
						{
							sprOI_Sheet1.Cells[19, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[19, 4].Value)) + Conversion.Val(new_drrow["Amount"].ToString());
							break;
						}

					case  "Any sum paid to an employee as bonus or commission where such sum otherwise payable as profits or dividend":
						{
							sprOI_Sheet1.Cells[20, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[20, 4].Value)) + Conversion.Val(new_drrow["Amount"].ToString());
							break;
						}

					case  "Any amount of interest paid in respect of borrowed capital":
						{
							sprOI_Sheet1.Cells[21, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[21, 4].Value)) + Conversion.Val(new_drrow["Amount"].ToString());
							break;
						}


					case  "Amount of discount on zero coupon bond":
						{
							sprOI_Sheet1.Cells[22, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[22, 4].Value)) + Conversion.Val(new_drrow["Amount"].ToString());
							break;
						}

					case  "Amount of contributions to a reconginsed providend fund":
						{
							sprOI_Sheet1.Cells[23, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[23, 4].Value)) + Conversion.Val(new_drrow["Amount"].ToString());
							break;
						}

					case  "Amount of contributions to an approved superannuation fund":
						{
							sprOI_Sheet1.Cells[24, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[24, 4].Value)) + Conversion.Val(new_drrow["Amount"].ToString());
							break;
						}

					case  "Amount of contribution to a pension scheme referred to in section 80CCD":
						{
							sprOI_Sheet1.Cells[25, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[25, 4].Value)) + Conversion.Val(new_drrow["Amount"].ToString());
							break;
						}

					case  "Amount of contributions to an approved graduity":
						{
							sprOI_Sheet1.Cells[26, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[26, 4].Value)) + Conversion.Val(new_drrow["Amount"].ToString());
							break;
						}

					case  "Amount of contributions to any other fund":
						{
							sprOI_Sheet1.Cells[27, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[27, 4].Value)) + Conversion.Val(new_drrow["Amount"].ToString());
							break;
						}

					case  "Any sum received from employee as a contribution to any PF or superannuation fund or any fund setup under ESI act":
						{
							sprOI_Sheet1.Cells[28, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[28, 4].Value)) + Conversion.Val(new_drrow["Amount"].ToString());
							break;
						}

					case  "Amount of bad & doubtful debts":
						{
							sprOI_Sheet1.Cells[29, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[29, 4].Value)) + Conversion.Val(new_drrow["Amount"].ToString());
							break;
						}

					case  "Provision for bad & doubtful debts":
						{
							sprOI_Sheet1.Cells[30, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[30, 4].Value)) + Conversion.Val(new_drrow["Amount"].ToString());
							break;
						}

					case  "Amount transfer to any special reserve":
						{
							sprOI_Sheet1.Cells[31, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[31, 4].Value)) + Conversion.Val(new_drrow["Amount"].ToString());
							break;
						}

					case  "Expenditure for the purpose of promoting family planning amongst employees":
						{
							sprOI_Sheet1.Cells[32, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[32, 4].Value)) + Conversion.Val(new_drrow["Amount"].ToString());
							break;
						}

					case  "Amount of securities transaction paid in respect of transaction in securities if such income is not included in business income":
						{
							sprOI_Sheet1.Cells[33, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[33, 4].Value)) + Conversion.Val(new_drrow["Amount"].ToString());
							break;
						}

					case  "Marked to market loss or other expected loss as computed in accordance with the ICDS notified u/s 145(2)[36(1)(xviii)]":
						{
							sprOI_Sheet1.Cells[34, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[34, 4].Value)) + Conversion.Val(new_drrow["Amount"].ToString());
							break;
						}

					default:
						{
							sprOI_Sheet1.Cells[35, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[35, 4].Value)) + Conversion.Val(new_drrow["Amount"].ToString());
							break;
						}
				}
			}
			DataRow[] dr40 = dtBussAdjDetails.Select("SectionName = '40'");
			foreach (var new_drrow in dr40)
			{
				string DescVal = new_drrow["Description"].ToString();
				switch (DescVal)
				{
					case  "Amount disallowable under section 40 (a)(i), on account of non-compliance with the provisions of Chapter XVII-B":
						{
							sprOI_Sheet1.Cells[54, 4].Value = Conversion.Val(new_drrow["Amount"].ToString());
							break;
						}

					case  "Amount disallowable under section 40(a)(ia) on account of non-compliance with the provisions of Chapter XVII-B":
						{
							sprOI_Sheet1.Cells[55, 4].Value = Conversion.Val(new_drrow["Amount"].ToString());
							break;
						}

					case  "Amount disallowable under section 40 (a)(ib), on account of non-compliance with the provisions of Chapter VIII of the Finance Act, 2016":
						{
							sprOI_Sheet1.Cells[56, 4].Value = Conversion.Val(new_drrow["Amount"].ToString());
							break;
						}

					case  "Amount disallowable under section 40(a)(iii) on account of non-compliance with the provisions of Chapter XVII-B":
						{
							sprOI_Sheet1.Cells[57, 4].Value = Conversion.Val(new_drrow["Amount"].ToString());
							break;
						}


					case  "Amount of tax or rate levied on the basis of profits":
						{
							sprOI_Sheet1.Cells[58, 4].Value = Conversion.Val(new_drrow["Amount"].ToString());
							break;
						}

					case  "Amount paid as wealth tax":
						{
							sprOI_Sheet1.Cells[59, 4].Value = Conversion.Val(new_drrow["Amount"].ToString());
							break;
						}

					case  "Amount paid by way of royalty, license fee, service fee etc. as per section 40(a)(iib)":
						{
							sprOI_Sheet1.Cells[60, 4].Value = Conversion.Val(new_drrow["Amount"].ToString());
							break;
						}

					case  "Amount of interest, salary, bonus, commission or remuneration paid to any partner or member":
						{
							sprOI_Sheet1.Cells[61, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[61, 4].Value)) + Conversion.Val(new_drrow["Amount"].ToString());
							break;
						}

					case  "Any other disallowance":
						{
							sprOI_Sheet1.Cells[62, 4].Value = Conversion.Val(new_drrow["Amount"].ToString());
							break;
						}
				}
			}
			DataRow[] drAll40A = dtBussAdjDetails.Select("SectionName = '40A'");
			foreach (var new_drrow in drAll40A)
			{
				string DescVal = new_drrow["Description"].ToString();
				switch (DescVal)
				{
					case  "Amount paid to persons specified in section 40A(2)(b)":
						{
							sprOI_Sheet1.Cells[66, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[66, 4].Value)) + Conversion.Val(new_drrow["Amount"].ToString());
							break;
						}

					case  "Amount in excess of twenty thousand rupees paid otherwise than by account payee cheque or draft":
						{
							sprOI_Sheet1.Cells[67, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[67, 4].Value)) + Conversion.Val(new_drrow["Amount"].ToString());
							break;
						}

					case  "Provision for payment of gradiuty":
						{
							sprOI_Sheet1.Cells[68, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[68, 4].Value)) + Conversion.Val(new_drrow["Amount"].ToString());
							break;
						}

					case  "Any sum paid as an employer for setting up or as contribution to any fund, trust, company, AOP, or BOI or society or any other institution":
						{
							sprOI_Sheet1.Cells[69, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[69, 4].Value)) + Conversion.Val(new_drrow["Amount"].ToString());
							break;
						}

					case  "Any other disallowance":
						{
							sprOI_Sheet1.Cells[70, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[70, 4].Value)) + Conversion.Val(new_drrow["Amount"].ToString());
							break;
						}
				}
			}
			DataRow[] dr43Allow = dtBussAdjDetails.Select("SectionName = '43B Allowable'");
			foreach (var new_drrow in dr43Allow)
			{
				string DescVal = new_drrow["Description"].ToString();
				switch (DescVal)
				{
					case  "Any sum in the nature of tax, duty, cess or fee under any law":
						{
							sprOI_Sheet1.Cells[73, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[73, 4].Value)) + Conversion.Val(new_drrow["Amount"].ToString());
							break;
						}

					case  "Any sum payable by way of contribution to any provident fund or superannuation fund or gratuity fund or any other fund for the welfare of employees":
						{
							sprOI_Sheet1.Cells[74, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[74, 4].Value)) + Conversion.Val(new_drrow["Amount"].ToString());
							break;
						}

					case  "Any sum payable to an employee as bonus or commission for services rendered":
						{
							sprOI_Sheet1.Cells[75, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[75, 4].Value)) + Conversion.Val(new_drrow["Amount"].ToString());
							break;
						}

					case  "Any sum payable as interest on any loan or borrowing from any public financial institution or a state financial corporation or a state Industrial investment corporation":
						{
							sprOI_Sheet1.Cells[76, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[76, 4].Value)) + Conversion.Val(new_drrow["Amount"].ToString());
							break;
						}

					case  "Any sum payable as interest on any loan or borrowing from such class of non-banking financial companies as may be notified by the Central Government in accordance with the terms and conditions of the agreement governing such loan or borrowing":
						{
							sprOI_Sheet1.Cells[77, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[77, 4].Value)) + Conversion.Val(new_drrow["Amount"].ToString());
							break;
						}

					case  "Any sum payable as interest on any loan or borrowing from any scheduled bank or a cooperative bank other than a primary agricultural credit society or a primary co-operative agricultural and rural development bank":
						{
							sprOI_Sheet1.Cells[78, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[78, 4].Value)) + Conversion.Val(new_drrow["Amount"].ToString());
							break;
						}

					case  "Any sum payable towards leave encashment":
						{
							sprOI_Sheet1.Cells[79, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[79, 4].Value)) + Conversion.Val(new_drrow["Amount"].ToString());
							break;
						}

					case  "Any sum payable to the Indian Railways for the use of railway assets":
						{
							sprOI_Sheet1.Cells[80, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[80, 4].Value)) + Conversion.Val(new_drrow["Amount"].ToString());
							break;
						}

					case  "Any sum payable to a micro or small enterprise beyond the time limit specified in section 15 of the Micro Small and Medium Enterprises Development Act 2006":
						{
							sprOI_Sheet1.Cells[81, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[81, 4].Value)) + Conversion.Val(new_drrow["Amount"].ToString());
							break;
						}
				}
			}
			DataRow[] dr43Dis = dtBussAdjDetails.Select("SectionName = '43B disallowable'");
			foreach (var new_drrow in dr43Dis)
			{
				string DescVal = new_drrow["Description"].ToString();
				switch (DescVal)
				{
					case  "Any sum in the nature of tax, duty, cess or fee under any law":
						{
							sprOI_Sheet1.Cells[84, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[84, 4].Value)) + Conversion.Val(new_drrow["Amount"].ToString());
							break;
						}

					case  "Any sum payable by way of contribution to any provident fund or superannuation fund or graduity fund or any other fund for the welfare of employees":
						{
							sprOI_Sheet1.Cells[85, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[85, 4].Value)) + Conversion.Val(new_drrow["Amount"].ToString());
							break;
						}

					case  "Any sum payable to an employee as bonus or commission for services rendered":
						{
							sprOI_Sheet1.Cells[86, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[86, 4].Value)) + Conversion.Val(new_drrow["Amount"].ToString());
							break;
						}

					case  "Any sum payable as interest on any loan or borrowing from any public financial institution or a state financial corporation or a state Industrial investment corporation":
						{
							sprOI_Sheet1.Cells[87, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[87, 4].Value)) + Conversion.Val(new_drrow["Amount"].ToString());
							break;
						}

					case  "Any sum payable as interest on any loan or borrowing from such class of non-banking financial companies as may be notified by the Central Government in accordance with the terms and conditions of the agreement governing such loan or borrowing":
						{
							sprOI_Sheet1.Cells[88, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[88, 4].Value)) + Conversion.Val(new_drrow["Amount"].ToString());
							break;
						}

					case  "Any sum payable as interest on any loan or borrowing from any scheduled bank or a cooperative bank other than a primary agricultural credit society or a primary co-operative agricultural and rural development bank":
						{
							sprOI_Sheet1.Cells[89, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[89, 4].Value)) + Conversion.Val(new_drrow["Amount"].ToString());
							break;
						}

					case  "Any sum payable towards leave encashment":
						{
							sprOI_Sheet1.Cells[90, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[90, 4].Value)) + Conversion.Val(new_drrow["Amount"].ToString());
							break;
						}

					case  "Any sum payable to the Indian Railways for the use of railway assets":
						{
							sprOI_Sheet1.Cells[91, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[91, 4].Value)) + Conversion.Val(new_drrow["Amount"].ToString());
							break;
						}

					case  "Any sum payable to a micro or small enterprise beyond the time limit specified in section 15 of the Micro Small and Medium Enterprises Development Act 2006":
						{
							sprOI_Sheet1.Cells[92, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[92, 4].Value)) + Conversion.Val(new_drrow["Amount"].ToString());
							break;
						}
				}
			}

			//'Section 10AA
			DataRow[] dr10AA = dtBussAdjDetails.Select("SectionName = '10AA'");
			SrNo = 0;
			foreach (DataRow new_drrow in dr10AA)
			{
				if (SrNo >= sprSch10AA_Sheet1.RowCount)
				{
					sprSch10AA_Sheet1.RowCount = (sprSch10AA_Sheet1.RowCount + 1);
				}
				sprSch10AA_Sheet1.Cells[SrNo, 0].Text = new_drrow["Description"].ToString();
				sprSch10AA_Sheet1.Cells[SrNo, 1].Text = Conversions.ToString(Conversion.Val(new_drrow["Amount"].ToString()));
				SrNo = (SrNo + 1);
			}

			//'Schedule ICDS
			TPITRMod1.strsql = "select * from ScheduleICDS where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY=" + "'" + TPITRMod1.strAY + "'";
			dtBussAdjDetails.Clear();
			dtBussAdjDetails = Connect.GetTable(TPITRMod1.strsql);
			for (i = 0; i <= (dtBussAdjDetails.Rows.Count - 1); i++)
			{
				if (i >= (sprSchICDS_Sheet1.RowCount - 1))
				{
					sprSchICDS_Sheet1.RowCount = (sprSchICDS_Sheet1.RowCount + 1);
				}
				sprSchICDS_Sheet1.Cells[i, 0].Text = dtBussAdjDetails.Rows[i]["ICDSDesc"].ToString();
				sprSchICDS_Sheet1.Cells[i, 1].Text = Conversions.ToString(Conversion.Val(dtBussAdjDetails.Rows[i]["ICDSAmtInc"].ToString()));
				sprSchICDS_Sheet1.Cells[i, 2].Text = Conversions.ToString(Conversion.Val(dtBussAdjDetails.Rows[i]["ICDSAmtDec"].ToString()));
				sprSchICDS_Sheet1.Cells[i, 3].Text = Conversions.ToString(Conversion.Val(dtBussAdjDetails.Rows[i]["ICDSNetEffect"].ToString()));
			}

			dtBussAdjDetails.Clear();
			dtBussAddLess.Clear();
			dtBussAdjDetails.Clear();
			sprSchICDS_Change(null, null);
			sprSchBP_Change(null, null);
			sprSch10AA_Change(RuntimeHelpers.GetObjectValue(new object()), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprSch10AA), 0, 0));
		}
	}
}
