using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR6_26 : System.Windows.Forms.Form
	{
		private void FillScheduleBP()
		{
			double Profit44AE = 0.0;
			double ProfitSp = 0.0;
			bool MYes = false;
			double AmtDr = 0.0;
			double AmtCR = 0.0;
			double AddDes33 = 0.0;
			string strAYSql = (TPITRMod1.strAY ?? "").Replace("'", "''");

			TPITRMod1.strsql = "SELECT * FROM BusinessProfessionDetails WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " AND AY = '" + strAYSql + "' ";

			System.Data.DataTable dtusec = Connect.GetTable(TPITRMod1.strsql);


			TPITRMod1.strsql = "SELECT * FROM BussAddLess WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " AND AY = '" + strAYSql + "'";
			System.Data.DataTable dtBAddLess = Connect.GetTable(TPITRMod1.strsql);

			TPITRMod1.strsql = "SELECT * FROM BussAdjDetails WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " AND AY = '" + strAYSql + "'";
			var dtBAdjDetails = Connect.GetTable(TPITRMod1.strsql);

			int j = 0;
			FarPoint.Win.Spread.SheetView SheetView;
			if ((dtusec.Rows.Count > 0))
			{
				for (int i = 0, loopTo = dtusec.Rows.Count - 1; i <= loopTo; i++)
				{
					if ((i >= sprBusinessActivity_Sheet1.RowCount - 1))
					{
						SheetView = sprBusinessActivity_Sheet1;
						SheetView.RowCount = SheetView.RowCount + 1;
					}
					sprBusinessActivity_Sheet1.Cells[i, 0].Text = dtusec.Rows[i]["BusinessCode"].ToString();
					if (Strings.Len(sprBusinessActivity_Sheet1.Cells[i, 0].Text) <= 3)
					{
						sprBusinessActivity_Sheet1.Cells[i, 0].Text = "0" + sprBusinessActivity_Sheet1.Cells[i, 0].Text;
					}
					sprBusinessActivity_Sheet1.Cells[i, 1].Text = dtusec.Rows[i]["BusinessNature"].ToString();
					blnBPSetOff = Conversions.ToBoolean(Interaction.IIf(Information.IsDBNull(dtusec.Rows[i]["SetOffFlag"]), false, Conversion.Val(dtusec.Rows[i]["SetOffFlag"].ToString())));
					cboSectionCurrAY.Text = (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(dtusec.Rows[i]["Opting115BA"].ToString(), "False", false) == 0) ? "No" : dtusec.Rows[i]["Opting115BA"].ToString();
					if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(cboSectionCurrAY.Text, "", false) == 0 | Microsoft.VisualBasic.CompilerServices.Operators.CompareString(cboSectionCurrAY.Text, "No", false) == 0)
					{
						cboTurnOver.Text = (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(dtusec.Rows[i]["TotalTurnOver"].ToString(), "True", false) == 0) ? "No" : "Yes";
					}
					else
					{
						cboTurnOver.Text = "";
					}
					if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(dtusec.Rows[i]["BusOrProfNature"].ToString(), "Income from Firm", false) == 0 | Microsoft.VisualBasic.CompilerServices.Operators.CompareString(dtusec.Rows[i]["BusOrProfNature"].ToString(), "Income from LLP", false) == 0)
					{
						if (! TPITRMod1.blnIsMySql)
							TPITRMod1.strsql = "SELECT  sum(convert(bigint,SalaryAllowable)) as SalaryAllowable,sum(convert(bigint,InterestAllowable)) as InterestAllowable, sum(convert(bigint,TotalSalaryInterest)) AS TotalSalaryInterest FROM BussIncomeFromFirm WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " AND AY = '" + strAYSql + "'";
						else
							TPITRMod1.strsql = "SELECT  sum(SalaryAllowable) as SalaryAllowable,sum(InterestAllowable) as InterestAllowable, sum(TotalSalaryInterest) AS TotalSalaryInterest FROM BussIncomeFromFirm WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " AND AY = '" + strAYSql + "'";
						dt1 = new System.Data.DataTable();
						dt1 = Connect.GetTable(TPITRMod1.strsql);
						if ((dt1.Rows.Count > 0))
						{
							sprSchBP_Sheet1.Cells[71, 5].Text = Conversions.ToString(Conversion.Val(dt1.Rows[0]["SalaryAllowable"].ToString()));
							sprSchBP_Sheet1.Cells[74, 5].Text = Conversions.ToString(Conversion.Val(dt1.Rows[0]["InterestAllowable"].ToString()));
						}
					}
				}
				for (int i = 0, loopTo1 = dtusec.Rows.Count - 1; i <= loopTo1; i++)
				{
					if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(dtusec.Rows[i]["BusOrProfNature"].ToString(), "Speculation Business", false) == 0)
					{
						ProfitSp += Conversion.Val(dtusec.Rows[i]["NetProfitLoss"].ToString());
					}
				}
				for (int i = 0, loopTo2 = dtusec.Rows.Count - 1; i <= loopTo2; i++)
				{
					if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(dtusec.Rows[i]["BusOrProfNature"].ToString(), "Specified Business", false) == 0)
					{
						Profit44AE += Conversion.Val(dtusec.Rows[i]["NetProfitLoss"].ToString());
					}
				}
				if ((ProfitSp != 0.0) | (Profit44AE != 0.0))
				{
					if (Interaction.MsgBox("Whether Net profit or loss from speculative business included in PL(Sl. No. 12b of Schedule Trading Account or Trading-Ind As account", MsgBoxStyle.YesNo, null) == MsgBoxResult.Yes)
					{
						for (int i = 0, loopTo3 = dtusec.Rows.Count - 1; i <= loopTo3; i++)
							sprSchBP_Sheet1.Cells[1, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[1, 5].Value) + Conversion.Val(dtusec.Rows[i]["NetProfitLoss"].ToString()));
						sprSchBP_Sheet1.Cells[2, 5].Text = Conversions.ToString(ProfitSp);
						sprSchBP_Sheet1.Cells[3, 5].Text = Conversions.ToString(Profit44AE);
						sprSchBP_Sheet1.Cells[110, 5].Text = sprSchBP_Sheet1.Cells[2, 5].Text;
						sprSchBP_Sheet1.Cells[115, 5].Text = sprSchBP_Sheet1.Cells[3, 5].Text;
					}
					else
					{
						var rowBussinessNature = dtusec.Select("BusOrProfNature Not In('Speculation Business','Specified Business')", "");
						for (int i = 0, loopTo4 = rowBussinessNature.Length - 1; i <= loopTo4; i++)
						{
							System.Data.DataRow RBNature = rowBussinessNature[i];
							sprSchBP_Sheet1.Cells[1, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[1, 5].Value) + Conversion.Val(RBNature["NetProfitLoss"].ToString()));
						}
						sprSchBP_Sheet1.Cells[2, 5].Text = Conversions.ToString(ProfitSp);
						sprSchBP_Sheet1.Cells[3, 5].Text = Conversions.ToString(Profit44AE);
						sprSchBP_Sheet1.Cells[110, 5].Text = Conversions.ToString(ProfitSp);
						sprSchBP_Sheet1.Cells[115, 5].Text = Conversions.ToString(Profit44AE);
					}
				}
				else
				{
					for (int i = 0, loopTo5 = dtusec.Rows.Count - 1; i <= loopTo5; i++)
						sprSchBP_Sheet1.Cells[1, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[1, 5].Value) + Conversion.Val(dtusec.Rows[i]["NetProfitLoss"].ToString()));
				}
				double NetProfit44AE = 0.0;
				// AddLess Grid
				for (int i = 0, loopTo6 = dtusec.Rows.Count - 1; i <= loopTo6; i++)
				{
					if ((Microsoft.VisualBasic.CompilerServices.Operators.CompareString(dtusec.Rows[i]["BusOrProfNature"].ToString(), "Speculation Business", false) != 0) & (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(dtusec.Rows[i]["BusOrProfNature"].ToString(), "Specified Business", false) != 0))
					{
						var sectionName1 = "";
						double IncAs44AE = 0.0;
						sectionName1 = Strings.Left(dtusec.Rows[i]["Business"].ToString(), 4);
						if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(sectionName1, "44AE", false) == 0)
						{
							if (! TPITRMod1.blnIsMySql)
								TPITRMod1.strsql = "SELECT sum(convert(bigint,Income44AE)) AS Income44AE FROM BussGoodsCarriage WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " AND AY = '" + strAYSql + "' AND BussSrNo = " + dtusec.Rows[i]["SrNo"];
							else
								TPITRMod1.strsql = "SELECT sum(Income44AE) AS Income44AE FROM BussGoodsCarriage WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " AND AY = '" + strAYSql + "' AND BussSrNo = " + dtusec.Rows[i]["SrNo"];
							IncAs44AE = Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString());
							MYes = true;
						}
						if (MYes)
						{
							double FisURes = 0.0;
							double ProLo = Conversion.Val(dtusec.Rows[i]["NetProfitLoss"].ToString());
							for (short I = 0, loopTo7 = (short)(dtBAddLess.Rows.Count - 1); I <= loopTo7; I = (short)unchecked(I + 1))
							{
								if ((Microsoft.VisualBasic.CompilerServices.Operators.CompareString(dtBAddLess.Rows[I]["AddLessType"].ToString(), "Add", false) == 0) & (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(dtBAddLess.Rows[I]["BussSrNo"].ToString(), dtusec.Rows[i]["SrNo"].ToString(), false) == 0))
									FisURes += Conversion.Val(dtBAddLess.Rows[I]["AddLessAmt"].ToString());
							}
							for (short I = 0, loopTo8 = (short)(dtBAddLess.Rows.Count - 1); I <= loopTo8; I = (short)unchecked(I + 1))
							{
								if ((Microsoft.VisualBasic.CompilerServices.Operators.CompareString(dtBAddLess.Rows[I]["AddLessType"].ToString(), "Less", false) == 0) & (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(dtBAddLess.Rows[I]["BussSrNo"].ToString(), dtusec.Rows[i]["SrNo"].ToString(), false) == 0))
									FisURes += Conversion.Val(dtBAddLess.Rows[I]["AddLessAmt"].ToString());
							}
							if (ProLo + FisURes >= IncAs44AE)
							{
								NetProfit44AE = NetProfit44AE + ProLo + FisURes;
								sprSchBP_Sheet1.Cells[90, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[90, 5].Value) + (ProLo + FisURes));
							}
							else
							{
								sprSchBP_Sheet1.Cells[90, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[90, 5].Value) + IncAs44AE);
								NetProfit44AE += ProLo + FisURes;
							}
						}
						MYes = false;
					}
				}
				sprSchBP_Sheet1.Cells[90, 5].Text = Conversions.ToString(Interaction.IIf(Conversion.Val(sprSchBP_Sheet1.Cells[90, 5].Value) < 0, 0, Conversion.Val(sprSchBP_Sheet1.Cells[90, 5].Value)));
				sprSchBP_Sheet1.Cells[10, 5].Text = Conversions.ToString(Interaction.IIf(NetProfit44AE < 0, 0, NetProfit44AE));
				// AddLess Grid
				if ((dtBAddLess.Rows.Count > 0))
				{
					for (int k = 0, loopTo9 = dtBAddLess.Rows.Count - 1; k <= loopTo9; k++)
					{
						string SectionDes = dtBAddLess.Rows[k]["AddLessDesc"].ToString().Trim();
						switch (SectionDes)
						{
							case "Depreciation debited to P & L A/c":
								{
									sprSchBP_Sheet1.Cells[43, 5].Text = Conversions.ToString(Conversion.Val(dtBAddLess.Compute("sum(AddLessAmt)", "AddLessDesc = 'Depreciation debited to P & L A/c'").ToString()));
									break;
								}
							case "Depreciation allowable as per Income Tax act":
								{
									sprSchBP_Sheet1.Cells[45, 5].Text = Conversions.ToString(Conversion.Val(dtBAddLess.Compute("sum(AddLessAmt)", "AddLessDesc = 'Depreciation allowable as per Income Tax act'").ToString()));
									break;
								}
							case "Depreciation allowable under section 32(1)(i)(Make your own computation refer Appendix-IA of IT Rules)":
								{
									sprSchBP_Sheet1.Cells[46, 5].Text = Conversions.ToString(Conversion.Val(dtBAddLess.Compute("sum(AddLessAmt)", "AddLessDesc = 'Depreciation allowable under section 32(1)(i)(Make your own computation refer Appendix-IA of IT Rules)'").ToString()));
									break;
								}
							case "Income credited to P&L A/c consider under other heads of income":
								{
									sprSchBP_Sheet1.Cells[4, 5].Text = Conversions.ToString(Conversion.Val(dtBAdjDetails.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='House Property'").ToString()));
									sprSchBP_Sheet1.Cells[5, 5].Text = Conversions.ToString(Conversion.Val(dtBAdjDetails.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='Capital Gain'").ToString()));
									double OthersDividend = Conversion.Val(dtBAdjDetails.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='Other Sources - Dividend Income'").ToString());
									dtBP_IncCredited.Clear();
									var dr45 = dtBP_IncCredited.NewRow();
									dr45["AssesseeNo"] = TPITRMod1.intAssesseeNo;
									dr45["AY"] = TPITRMod1.strAY;
									dr45["Description"] = sprSchBP_Sheet1.Cells[6, 4].Tag;
									dr45["col1"] = "Dividend Income";
									dr45["col2"] = OthersDividend;
									dtBP_IncCredited.Rows.Add(dr45);
									double OtherSourceOther = Conversion.Val(dtBAdjDetails.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='Other Sources - Other than Dividend Income'").ToString());
									var dr46 = dtBP_IncCredited.NewRow();
									dr46["AssesseeNo"] = TPITRMod1.intAssesseeNo;
									dr46["AY"] = TPITRMod1.strAY;
									dr46["Description"] = sprSchBP_Sheet1.Cells[6, 4].Tag;
									dr46["col1"] = "Other than Dividend Income";
									dr46["col2"] = OtherSourceOther;
									dtBP_IncCredited.Rows.Add(dr46);
									sprSchBP_Sheet1.Cells[6, 5].Value = OthersDividend + OtherSourceOther;
									sprSchBP_Sheet1.Cells[7, 5].Text = Conversions.ToString(Conversion.Val(dtBAdjDetails.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='u/s 115BBF'").ToString()));
									sprSchBP_Sheet1.Cells[8, 5].Text = Conversions.ToString(Conversion.Val(dtBAdjDetails.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='u/s 115BBG'").ToString()));
									sprSchBP_Sheet1.Cells[9, 5].Text = Conversions.ToString(Conversion.Val(dtBAdjDetails.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='u/s 115BBH'").ToString()));
									break;
								}
							case "Expenses debited to P&L A/c considered under other heads of income":
								{
									sprSchBP_Sheet1.Cells[33, 5].Text = Conversions.ToString(Conversion.Val(dtBAdjDetails.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='House Property'").ToString()));
									sprSchBP_Sheet1.Cells[34, 5].Text = Conversions.ToString(Conversion.Val(dtBAdjDetails.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='Capital Gain'").ToString()));
									sprSchBP_Sheet1.Cells[35, 5].Text = Conversions.ToString(Conversion.Val(dtBAdjDetails.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='Other Sources'").ToString()));
									sprSchBP_Sheet1.Cells[36, 5].Text = Conversions.ToString(Conversion.Val(dtBAdjDetails.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='u/s 115BBF'").ToString()));
									sprSchBP_Sheet1.Cells[37, 5].Text = Conversions.ToString(Conversion.Val(dtBAdjDetails.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='u/s 115BBG'").ToString()));
									sprSchBP_Sheet1.Cells[38, 5].Text = Conversions.ToString(Conversion.Val(dtBAdjDetails.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='u/s 115BBH'").ToString()));
									break;
								}
							case "Exempt Income included  in P & L A/c":
								{
									sprSchBP_Sheet1.Cells[28, 5].Text = Conversions.ToString(Conversion.Val(dtBAdjDetails.Compute("sum(Amount)", "SectionName = 'PL Exempt' AND Description ='Shares of income from firm(s)'").ToString()));
									sprSchBP_Sheet1.Cells[29, 5].Text = Conversions.ToString(Conversion.Val(dtBAdjDetails.Compute("sum(Amount)", "SectionName = 'PL Exempt' AND Description ='Shares of income from AOP/BOI'").ToString()));
									var rowExempt = dtBAdjDetails.Select("SectionName = 'PL Exempt' AND Description Not in('Shares of income from firm(s)','Shares of income from AOP/BOI')", "");
									dtBP_Exempt.Clear();
									foreach (System.Data.DataRow rexempt in rowExempt)
									{
										var dr48 = dtBP_Exempt.NewRow();
										dr48["AssesseeNo"] = TPITRMod1.intAssesseeNo;
										dr48["AY"] = TPITRMod1.strAY;
										dr48["Description"] = sprSchBP_Sheet1.Cells[30, 3].Tag;
										dr48["col1"] = rexempt["Description"].ToString();
										dr48["col2"] = Conversion.Val(rexempt["Amount"].ToString());
										dtBP_Exempt.Rows.Add(dr48);
										sprSchBP_Sheet1.Cells[30, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[30, 5].Value) + Conversion.Val(rexempt["Amount"].ToString());
									}
									break;
								}
							case "Expenses debited to P & L A/c related to exempt income":
								{
									sprSchBP_Sheet1.Cells[39, 5].Text = Conversions.ToString(Conversion.Val(dtBAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Expenses debited to P & L A/c related to exempt income'").ToString()));
									break;
								}
							case "Amount debited to P & L A/c to the extent disallowable u/s 36":
								{
									sprSchBP_Sheet1.Cells[49, 5].Text = Conversions.ToString(Conversion.Val(dtBAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c to the extent disallowable u/s 36'").ToString()));
									break;
								}
							case "Amount debited to P & L A/c to the extent disallowable u/s 37":
								{
									sprSchBP_Sheet1.Cells[50, 5].Text = Conversions.ToString(Conversion.Val(dtBAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c to the extent disallowable u/s 37'").ToString()));
									break;
								}
							case "Amount debited to P & L A/c to the extent disallowable u/s 40":
								{
									sprSchBP_Sheet1.Cells[51, 5].Text = Conversions.ToString(Conversion.Val(dtBAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c to the extent disallowable u/s 40'").ToString()));
									break;
								}
							case "Amount debited to P & L A/c to the extent disallowable u/s 40A":
								{
									sprSchBP_Sheet1.Cells[52, 5].Text = Conversions.ToString(Conversion.Val(dtBAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c to the extent disallowable u/s 40A'").ToString()));
									break;
								}
							case "Amount debited to P & L A/c disallowable u/s 43B":
								{
									sprSchBP_Sheet1.Cells[53, 5].Text = Conversions.ToString(Conversion.Val(dtBAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c disallowable u/s 43B'").ToString()));
									break;
								}
							case "Interest disallowable u/s 23 of the Micro, Small & Medium Ent. Development Act, 2006":
								{
									sprSchBP_Sheet1.Cells[54, 5].Text = Conversions.ToString(Conversion.Val(dtBAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Interest disallowable u/s 23 of the Micro, Small & Medium Ent. Development Act, 2006'").ToString()));
									break;
								}
							case "Deemed income u/s 41":
								{
									sprSchBP_Sheet1.Cells[55, 5].Text = Conversions.ToString(Conversion.Val(dtBAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Deemed income u/s 41'").ToString()));
									sprOI_Sheet1.Cells[108, 4].Value = Conversion.Val(sprSchBP_Sheet1.Cells[55, 5].Value);
									break;
								}
							case "Deemed income u/s 33AB/33ABA/33AC/35ABB/72A/80HHD/80-IA":
								{
									var rowDeemed33 = dtBAdjDetails.Select("SectionName = '33'", "");
									foreach (System.Data.DataRow RDeemed33 in rowDeemed33)
									{
										switch (RDeemed33["Description"].ToString())
										{
											case "Deemed Income u/s 32AC":
												{
													sprSchBP_Sheet1.Cells[56, 5].Text = RDeemed33["Amount"].ToString();
													AddDes33 += Conversion.Val(RDeemed33["Amount"].ToString());
													break;
												}
											case "Deemed Income u/s 32AD":
												{
													sprSchBP_Sheet1.Cells[57, 5].Text = RDeemed33["Amount"].ToString();
													AddDes33 += Conversion.Val(RDeemed33["Amount"].ToString());
													break;
												}
											case "Deemed income u/s 33AB":
												{
													sprSchBP_Sheet1.Cells[58, 5].Text = RDeemed33["Amount"].ToString();
													AddDes33 += Conversion.Val(RDeemed33["Amount"].ToString());
													sprOI_Sheet1.Cells[105, 4].Value = Conversion.Val(RDeemed33["Amount"].ToString());
													break;
												}
											case "Deemed income u/s 33ABA":
												{
													sprSchBP_Sheet1.Cells[59, 5].Text = RDeemed33["Amount"].ToString();
													AddDes33 += Conversion.Val(RDeemed33["Amount"].ToString());
													sprOI_Sheet1.Cells[106, 4].Value = Conversion.Val(RDeemed33["Amount"].ToString());
													break;
												}
											case "Deemed income u/s 35ABA":
												{
													sprSchBP_Sheet1.Cells[60, 5].Text = RDeemed33["Amount"].ToString();
													AddDes33 += Conversion.Val(RDeemed33["Amount"].ToString());
													break;
												}
											case "Deemed income u/s 35ABB":
												{
													sprSchBP_Sheet1.Cells[61, 5].Text = RDeemed33["Amount"].ToString();
													AddDes33 += Conversion.Val(RDeemed33["Amount"].ToString());
													break;
												}
											case "Deemed Income u/s 35AC":
												{
													sprSchBP_Sheet1.Cells[62, 5].Text = RDeemed33["Amount"].ToString();
													AddDes33 += Conversion.Val(RDeemed33["Amount"].ToString());
													break;
												}
											case "Deemed Income u/s 40A(3A)":
												{
													sprSchBP_Sheet1.Cells[63, 5].Text = RDeemed33["Amount"].ToString();
													AddDes33 += Conversion.Val(RDeemed33["Amount"].ToString());
													break;
												}
											case "Deemed income u/s 33AC":
												{
													sprSchBP_Sheet1.Cells[64, 5].Text = RDeemed33["Amount"].ToString();
													AddDes33 += Conversion.Val(RDeemed33["Amount"].ToString());
													sprOI_Sheet1.Cells[107, 4].Value = Conversion.Val(RDeemed33["Amount"].ToString());
													break;
												}
											case "Deemed income u/s 72A":
												{
													sprSchBP_Sheet1.Cells[65, 5].Text = RDeemed33["Amount"].ToString();
													AddDes33 += Conversion.Val(RDeemed33["Amount"].ToString());
													break;
												}
											case "Deemed income u/s 80HHD":
												{
													sprSchBP_Sheet1.Cells[66, 5].Text = RDeemed33["Amount"].ToString();
													AddDes33 += Conversion.Val(RDeemed33["Amount"].ToString());
													break;
												}
											case "Deemed income u/s 80-IA":
												{
													sprSchBP_Sheet1.Cells[67, 5].Text = RDeemed33["Amount"].ToString();
													AddDes33 += Conversion.Val(RDeemed33["Amount"].ToString());
													break;
												}
										}
									}

									sprSchBP_Sheet1.Cells[68, 5].Text = Conversions.ToString(AddDes33);
									break;
								}
							case "Deemed income under section 43CA":
								{
									sprSchBP_Sheet1.Cells[69, 5].Text = Conversions.ToString(Conversion.Val(dtBAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Deemed income under section 43CA'").ToString()));
									break;
								}
							case "Deduction allowable u/s 32(1)(iii)":
								{
									sprSchBP_Sheet1.Cells[79, 5].Text = Conversions.ToString(Conversion.Val(dtBAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Deduction allowable u/s 32(1)(iii)'").ToString()));
									break;
								}
							case "Investment allowance for acquisition and installation of new plant and machinery.[sec32AC]":
								{
									sprSchBP_Sheet1.Cells[81, 5].Text = Conversions.ToString(dtBAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Investment allowance for acquisition and installation of new plant and machinery.[sec32AC]'"));
									break;
								}
							case "Deduction u/s 35 in excess of amount debited to P & L A/c":
								{
									sprSchBP_Sheet1.Cells[82, 5].Text = Conversions.ToString(Conversion.Val(dtBAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Deduction u/s 35 in excess of amount debited to P & L A/c'").ToString()));
									break;
								}
							case "Amt disallowable u/s 40 in any preceding PY but allowable during PY":
								{
									sprSchBP_Sheet1.Cells[83, 5].Text = Conversions.ToString(Conversion.Val(dtBAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Amt disallowable u/s 40 in any preceding PY but allowable during PY'").ToString()));
									sprOI_Sheet1.Cells[64, 4].Value = Conversion.Val(sprSchBP_Sheet1.Cells[83, 5].Value);
									break;
								}
							case "Amt disallowable u/s 43B in any preceding PY but allowable during PY":
								{
									sprSchBP_Sheet1.Cells[84, 5].Text = Conversions.ToString(Conversion.Val(dtBAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Amt disallowable u/s 43B in any preceding PY but allowable during PY'").ToString()));
									break;
								}
							case "Additions in accordance with section 28 to 44DA (Speculative Business)":
								{
									sprSchBP_Sheet1.Cells[111, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[111, 5].Value) + Conversion.Val(dtBAddLess.Rows[k]["AddLessAmt"].ToString());
									break;
								}
							case "Deduction In accordance With section 28 To 44DA (Speculative Business)":
							case "Deduction in accordance with section 28 to 44DA (Speculative Business)":
								{
									{
										var withBlock = sprSchBP_Sheet1;
										withBlock.Cells[112, 5].Value = Conversion.Val(withBlock.Cells[112, 5].Value) + Conversion.Val(dtBAddLess.Rows[k]["AddLessAmt"].ToString());
									}

									break;
								}
							case "Additions in accordance with section 28 to 44DA (Specified Business)":
								{
									sprSchBP_Sheet1.Cells[116, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[116, 5].Value) + Conversion.Val(dtBAddLess.Rows[k]["AddLessAmt"].ToString());
									break;
								}
							case "Deduction in accordance with section 28 to 44DA (Specified Business)":
								{
									sprSchBP_Sheet1.Cells[117, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[117, 5].Value) + Conversion.Val(dtBAddLess.Rows[k]["AddLessAmt"].ToString());
									break;
								}
							case "Decrease in Profit or Increase in Loss on account of ICDS adjustments":
							case "Decrease In Profit Or Increase In Loss On account Of ICDS adjustments":
								{
									sprSchBP_Sheet1.Cells[86, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[86, 5].Value) + Conversion.Val(dtBAddLess.Rows[k]["AddLessAmt"].ToString()));
									break;
								}
							case "Decrease in Profit or Increase in Loss because of deviation, method of valuation u/s 145A":
								{
									if (Conversion.Val(dtBAddLess.Rows[k]["AddLessAmt"].ToString()) > 0.0)
									{
										sprOI_Sheet1.Cells[7, 4].Text = "Yes";
										sprOI_Sheet1.Cells[9, 4].Text = Conversions.ToString(Conversion.Val(dtBAddLess.Rows[k]["AddLessAmt"].ToString()));
										sprSchBP_Sheet1.Cells[86, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[86, 5].Value) + Conversion.Val(dtBAddLess.Rows[k]["AddLessAmt"].ToString()));
									}

									break;
								}
							case "Increase in Profit or Decrease in Loss on account of ICDS adjustments":
							case "Increase In Profit Or Decrease In Loss On account Of ICDS adjustments":
								{
									sprSchBP_Sheet1.Cells[77, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[77, 5].Value) + Conversion.Val(dtBAddLess.Rows[k]["AddLessAmt"].ToString()));
									break;
								}
							case "Increase in Profit or Decrease in Loss because of deviation, method of valuation u/s 145A":
								{
									if (Conversion.Val(dtBAddLess.Rows[k]["AddLessAmt"].ToString()) > 0.0)
									{
										sprOI_Sheet1.Cells[7, 4].Text = "Yes";
										sprOI_Sheet1.Cells[8, 4].Text = Conversions.ToString(Conversion.Val(dtBAddLess.Rows[k]["AddLessAmt"].ToString()));
										sprSchBP_Sheet1.Cells[77, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[77, 5].Value) + Conversion.Val(dtBAddLess.Rows[k]["AddLessAmt"].ToString()));
									}

									break;
								}
							case "Expenses debited to P & L A/c related to exempt income and disallowed u/s 14A":
								{
									sprSchBP_Sheet1.Cells[40, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[40, 5].Value) + Conversion.Val(dtBAddLess.Rows[k]["AddLessAmt"].ToString()));
									sprOI_Sheet1.Cells[110, 4].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[40, 5].Value));
									break;
								}
							case "Income of the prior period credited to the profit and loss account":
								{
									if (Operators.ConditionalCompareObjectEqual(dtBAddLess.Rows[k]["AddLessType"], "Add", false))
									{
										AmtDr += Conversion.Val(dtBAddLess.Rows[k]["AddLessAmt"].ToString());
									}
									else
									{
										AmtCR += Conversion.Val(dtBAddLess.Rows[k]["AddLessAmt"].ToString());
									}
									double PriorPeriodIncome = AmtDr - AmtCR;
									sprOI_Sheet1.Cells[109, 4].Text = Conversions.ToString(PriorPeriodIncome);
									break;
								}
							case "Expenditure of the prior period debited to the profit and loss account":
								{
									if (Operators.ConditionalCompareObjectEqual(dtBAddLess.Rows[k]["AddLessType"], "Less", false))
									{
										AmtCR += Conversion.Val(dtBAddLess.Rows[k]["AddLessAmt"].ToString());
									}
									else
									{
										AmtDr += Conversion.Val(dtBAddLess.Rows[k]["AddLessAmt"].ToString());
									}
									double PriorPeriodIncome = AmtDr - AmtCR;
									sprOI_Sheet1.Cells[109, 4].Text = Conversions.ToString(PriorPeriodIncome);
									break;
								}

							default:
								{
									if (Operators.ConditionalCompareObjectEqual(dtBAddLess.Rows[k]["AddLessType"], "Add", false))
									{
										AmtDr += Conversion.Val(dtBAddLess.Rows[k]["AddLessAmt"].ToString());
									}
									else if (Operators.ConditionalCompareObjectEqual(dtBAddLess.Rows[k]["AddLessType"], "Less", false))
									{
										AmtCR += Conversion.Val(dtBAddLess.Rows[k]["AddLessAmt"].ToString());
									}

									break;
								}
						}
					}
					sprSchBP_Sheet1.Cells[70, 5].Text = Conversions.ToString(AmtDr);
					sprSchBP_Sheet1.Cells[85, 5].Text = Conversions.ToString(AmtCR);
				}
				if ((Profit44AE != 0.0) | (ProfitSp != 0.0))
				{
					if (Profit44AE < 0.0)
					{
						sprSchBP_Sheet1.Cells[85, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[85, 5].Text) - Profit44AE);
					}
					if (ProfitSp < 0.0)
					{
						sprSchBP_Sheet1.Cells[85, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[85, 5].Text) - ProfitSp);
					}
					// Business Wise Addition
					for (int i = 0, loopTo10 = dtusec.Rows.Count - 1; i <= loopTo10; i++)
					{
						if (Operators.ConditionalCompareObjectEqual(dtusec.Rows[i]["BusOrProfNature"], "Speculation Business", false))
						{
							sprSchBP_Sheet1.Cells[111, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[111, 5].Value) + Conversion.Val(dtBAddLess.Compute("sum(AddLessAmt)", "AddLessDesc = 'Any other item or items of addition u/s 28 to 44DA' AND BussSrNo = " + dtusec.Rows[i]["SrNo"].ToString()).ToString()));
							sprSchBP_Sheet1.Cells[112, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[112, 5].Value) + Conversion.Val(dtBAddLess.Compute("sum(AddLessAmt)", "AddLessDesc = 'Deduction in accordance with section 28 to 44DA' AND BussSrNo = " + dtusec.Rows[i]["SrNo"].ToString()).ToString()));
						}
						else if (Operators.ConditionalCompareObjectEqual(dtusec.Rows[i]["BusOrProfNature"], "Specified Business", false))
						{
							sprSchBP_Sheet1.Cells[116, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[116, 5].Value) + Conversion.Val(dtBAddLess.Compute("sum(AddLessAmt)", "AddLessDesc = 'Any other item or items of addition u/s 28 to 44DA' AND BussSrNo = " + dtusec.Rows[i]["SrNo"].ToString()).ToString()));
							sprSchBP_Sheet1.Cells[117, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[117, 5].Value) + Conversion.Val(dtBAddLess.Compute("sum(AddLessAmt)", "AddLessDesc = 'Deduction in accordance with section 28 to 44DA' AND BussSrNo = " + dtusec.Rows[i]["SrNo"].ToString()).ToString()));
							sprSchBP_Sheet1.Cells[119, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[119, 5].Value) + Conversion.Val(dtBAddLess.Compute("sum(AddLessAmt)", "AddLessDesc = 'Deduction in accordance with section 35AD' AND BussSrNo = " + dtusec.Rows[i]["SrNo"].ToString()).ToString()));
						}
					}
				}
				sprSchBP_Change(null, null);
			}

			TPITRMod1.strsql = "Select * from BussYesNoDtls where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAYSql + "'";
			System.Data.DataTable dtInsYND = Connect.GetTable(TPITRMod1.strsql);
			if ((dtInsYND.Rows.Count > 0))
			{
				cboIncDclrdUs.Text = dtInsYND.Rows[0]["DeemedSecApp"].ToString();
				cboTotalSalesExcOneCr.Text = dtInsYND.Rows[0]["Exceed1Crore"].ToString();
				cboAgrOFAllAmtsRcvd.Text = dtInsYND.Rows[0]["AgregateReceive"].ToString();
				cboAgrOFAllPayMade.Text = dtInsYND.Rows[0]["AgregateExp"].ToString();
				string sectionCurrAY = cboSectionCurrAY.Text;
				if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(dtInsYND.Rows[0]["PreAY"].ToString(), TPITRMod1.strAY, false) == 0)
				{
					cboSection115CurrAY.Text = "Yes";
					cboSectionCurrAY.Text = dtInsYND.Rows[0]["PreAYYN"].ToString();
					txtSection115CurrAYRecNo.Text = dtInsYND.Rows[0]["Ackno"].ToString();
					mskSection115CurrAYDate.Text = dtInsYND.Rows[0]["AckDate"].ToString();
					cbo115BA.Text = "NA";
				}
				else
				{
					cbo115BA.Text = dtInsYND.Rows[0]["PreAYYN"].ToString();
					cboSection115BAnoAY.Text = dtInsYND.Rows[0]["PreAY"].ToString();
				}
				if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(cbo115BA.Text, "NA", false) == 0)
				{
					cboSection115CurrAY.Text = "No";
				}
				if (cbo115BA.Text.Contains("115"))
				{
					txtReceiptNo115BA.Text = dtInsYND.Rows[0]["Ackno"].ToString();
					msk115BAFormFiledDate.Text = dtInsYND.Rows[0]["AckDate"].ToString();
				}
				else if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(cboTurnOver.Text, "No", false) == 0)
				{
					cboSection115CurrAY.Text = "No";
					cboSectionCurrAY.Text = "";
				}
				else if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(cboTurnOver.Text, "Yes", false) == 0)
				{
					cboSection115CurrAY.Text = "No";
					cboSectionCurrAY.Text = "";
				}
				else
				{
					cbo115BA_SelectedIndexChanged(null, null);
					cboSectionCurrAY.Text = sectionCurrAY;
					sectionCurrAY = "";
					cboSection115CurrAY.Text = "Yes";
					txtSection115CurrAYRecNo.Text = dtInsYND.Rows[0]["Ackno"].ToString();
					mskSection115CurrAYDate.Text = dtInsYND.Rows[0]["AckDate"].ToString();
				}
			}



			TPITRMod1.strsql = "SELECT * FROM BussAdjDetails WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " AND AY = '" + strAYSql + "'";
			dtBAdjDetails = new System.Data.DataTable();
			dtBAdjDetails = Connect.GetTable(TPITRMod1.strsql);

			// Expenditure not Allowable U/Sec 37
			var dt37 = dtBAdjDetails.Select("SectionName = '37'", "");
			foreach (System.Data.DataRow RDes37 in dt37)
			{
				switch (RDes37["Description"].ToString())
				{
					case "Expenditure of capital nature":
						{
							sprOI_Sheet1.Cells[42, 4].Value = Conversion.Val(RDes37["Amount"].ToString());
							break;
						}
					case "Expenditure of personal nature":
						{
							sprOI_Sheet1.Cells[43, 4].Value = Conversion.Val(RDes37["Amount"].ToString());
							break;
						}
					case "Expenditure laid out or expended wholly and exclusively NOT for the purpose of business or profession":
						{
							sprOI_Sheet1.Cells[44, 4].Value = Conversion.Val(RDes37["Amount"].ToString());
							break;
						}
					case "Expenditure on advertisement in any souvenir etc. published by political party":
						{
							sprOI_Sheet1.Cells[45, 4].Value = Conversion.Val(RDes37["Amount"].ToString());
							break;
						}
					case "Expenditure by way of penalty or fine":
						{
							sprOI_Sheet1.Cells[46, 4].Value = Conversion.Val(RDes37["Amount"].ToString());
							break;
						}
					case "Any other penalty or fine":
						{
							sprOI_Sheet1.Cells[47, 4].Value = Conversion.Val(RDes37["Amount"].ToString());
							break;
						}
					case "Expenditure incurred for any purpose which is an offence or which is provibited by law":
						{
							sprOI_Sheet1.Cells[48, 4].Value = Conversion.Val(RDes37["Amount"].ToString());
							break;
						}
					case "Expenditure incurred on corporate social responsibility (CSR)":
						{
							sprOI_Sheet1.Cells[49, 4].Value = Conversion.Val(RDes37["Amount"].ToString());
							break;
						}
					case "Amount of any liability of a contingent nature":
						{
							sprOI_Sheet1.Cells[50, 4].Value = Conversion.Val(RDes37["Amount"].ToString());
							break;
						}
					case "Any other amount not allowable u/s 37":
						{
							sprOI_Sheet1.Cells[51, 4].Value = Conversion.Val(RDes37["Amount"].ToString());
							break;
						}
				}
			}
			// U/sec 36/etc
			var rowAllowable = dtBAdjDetails.Select("SectionName = '36'", "");
			foreach (System.Data.DataRow RAllowable in rowAllowable)
			{
				switch (RAllowable["Description"].ToString())
				{
					case "Premium paid for insurance against risk of damage or destruction of stocks or store":
						{
							sprOI_Sheet1.Cells[18, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[18, 4].Value) + Conversion.Val(RAllowable["Amount"].ToString());
							break;
						}
					case "Premium paid for insurance on the health of employees":
						{
							sprOI_Sheet1.Cells[19, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[19, 4].Value) + Conversion.Val(RAllowable["Amount"].ToString());
							break;
						}
					case "Any sum paid to an employee as bonus or commission where such sum otherwise payable as profits or dividend":
						{
							sprOI_Sheet1.Cells[20, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[20, 4].Value) + Conversion.Val(RAllowable["Amount"].ToString());
							break;
						}
					case "Any amount of interest paid in respect of borrowed capital":
						{
							sprOI_Sheet1.Cells[21, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[21, 4].Value) + Conversion.Val(RAllowable["Amount"].ToString());
							break;
						}
					case "Amount of discount on zero coupon bond":
						{
							sprOI_Sheet1.Cells[22, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[22, 4].Value) + Conversion.Val(RAllowable["Amount"].ToString());
							break;
						}
					case "Amount of contributions to a reconginsed providend fund":
						{
							sprOI_Sheet1.Cells[23, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[23, 4].Value) + Conversion.Val(RAllowable["Amount"].ToString());
							break;
						}
					case "Amount of contributions to an approved superannuation fund":
						{
							sprOI_Sheet1.Cells[24, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[24, 4].Value) + Conversion.Val(RAllowable["Amount"].ToString());
							break;
						}
					case "Amount of contribution to a pension scheme referred to in section 80CCD":
						{
							sprOI_Sheet1.Cells[25, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[25, 4].Value) + Conversion.Val(RAllowable["Amount"].ToString());
							break;
						}
					case "Amount of contributions to an approved graduity":
						{
							sprOI_Sheet1.Cells[26, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[26, 4].Value) + Conversion.Val(RAllowable["Amount"].ToString());
							break;
						}
					case "Amount of contributions to any other fund":
						{
							sprOI_Sheet1.Cells[27, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[27, 4].Value) + Conversion.Val(RAllowable["Amount"].ToString());
							break;
						}
					case "Any sum received from employee as a contribution to any PF or superannuation fund or any fund setup under ESI act":
						{
							sprOI_Sheet1.Cells[28, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[28, 4].Value) + Conversion.Val(RAllowable["Amount"].ToString());
							break;
						}
					case "Amount of bad & doubtful debts":
						{
							sprOI_Sheet1.Cells[29, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[29, 4].Value) + Conversion.Val(RAllowable["Amount"].ToString());
							break;
						}
					case "Provision for bad & doubtful debts":
						{
							sprOI_Sheet1.Cells[30, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[30, 4].Value) + Conversion.Val(RAllowable["Amount"].ToString());
							break;
						}
					case "Amount transfer to any special reserve":
						{
							sprOI_Sheet1.Cells[31, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[31, 4].Value) + Conversion.Val(RAllowable["Amount"].ToString());
							break;
						}
					case "Expenditure for the purpose of promoting family planning amongst employees":
						{
							sprOI_Sheet1.Cells[32, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[32, 4].Value) + Conversion.Val(RAllowable["Amount"].ToString());
							break;
						}
					case "Amount of securities transaction paid in respect of transaction in securities if such income is not included in business income":
						{
							sprOI_Sheet1.Cells[33, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[33, 4].Value) + Conversion.Val(RAllowable["Amount"].ToString());
							break;
						}
					case "Marked to market loss or other expected loss as computed in accordance with the ICDS notified u/s 145(2)[36(1)(xviii)]":
						{
							sprOI_Sheet1.Cells[34, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[34, 4].Value) + Conversion.Val(RAllowable["Amount"].ToString());
							break;
						}

					default:
						{
							sprOI_Sheet1.Cells[35, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[35, 4].Value) + Conversion.Val(RAllowable["Amount"].ToString());
							break;
						}
				}
			}
			// Section 40
			var rowDisallowlow = dtBAdjDetails.Select("SectionName = '40'", "");
			foreach (System.Data.DataRow Rdis in rowDisallowlow)
			{
				switch (Rdis["Description"].ToString())
				{
					case "Amount disallowable under section 40 (a)(i), on account of non-compliance with the provisions of Chapter XVII-B":
						{
							sprOI_Sheet1.Cells[54, 4].Value = Conversion.Val(Rdis["Amount"].ToString());
							break;
						}
					case "Amount disallowable under section 40(a)(ia) on account of non-compliance with the provisions of Chapter XVII-B":
						{
							sprOI_Sheet1.Cells[55, 4].Value = Conversion.Val(Rdis["Amount"].ToString());
							break;
						}
					case "Amount disallowable under section 40 (a)(ib), on account of non-compliance with the provisions of Chapter VIII of the Finance Act, 2016":
						{
							sprOI_Sheet1.Cells[56, 4].Value = Conversion.Val(Rdis["Amount"].ToString());
							break;
						}
					case "Amount disallowable under section 40(a)(iii) on account of non-compliance with the provisions of Chapter XVII-B":
						{
							sprOI_Sheet1.Cells[57, 4].Value = Conversion.Val(Rdis["Amount"].ToString());
							break;
						}
					case "Amount of tax or rate levied on the basis of profits":
						{
							sprOI_Sheet1.Cells[58, 4].Value = Conversion.Val(Rdis["Amount"].ToString());
							break;
						}
					case "Amount paid as wealth tax":
						{
							sprOI_Sheet1.Cells[59, 4].Value = Conversion.Val(Rdis["Amount"].ToString());
							break;
						}
					case "Amount paid by way of royalty, license fee, service fee etc. as per section 40(a)(iib)":
						{
							sprOI_Sheet1.Cells[60, 4].Value = Conversion.Val(Rdis["Amount"].ToString());
							break;
						}
					case "Amount of interest, salary, bonus, commission or remuneration paid to any partner or member":
						{
							sprOI_Sheet1.Cells[61, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[61, 4].Value) + Conversion.Val(Rdis["Amount"].ToString());
							break;
						}
					case "Any other disallowance":
						{
							sprOI_Sheet1.Cells[62, 4].Value = Conversion.Val(Rdis["Amount"].ToString());
							break;
						}
				}
			}
			//sec40A
			var rowDisallowlow40A = dtBAdjDetails.Select("SectionName = '40A'", "");
			foreach (System.Data.DataRow Rdis40A in rowDisallowlow40A)
			{
				switch (Rdis40A["Description"].ToString())
				{
					case "Amount paid to persons specified in section 40A(2)(b)":
						{
							sprOI_Sheet1.Cells[66, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[66, 4].Value) + Conversion.Val(Rdis40A["Amount"].ToString());
							break;
						}
					case "Amount in excess of twenty thousand rupees paid otherwise than by account payee cheque or draft":
						{
							sprOI_Sheet1.Cells[67, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[67, 4].Value) + Conversion.Val(Rdis40A["Amount"].ToString());
							break;
						}
					case "Provision for payment of gradiuty":
						{
							sprOI_Sheet1.Cells[68, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[68, 4].Value) + Conversion.Val(Rdis40A["Amount"].ToString());
							break;
						}
					case "Any sum paid as an employer for setting up or as contribution to any fund, trust, company, AOP, or BOI or society or any other institution":
						{
							sprOI_Sheet1.Cells[69, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[69, 4].Value) + Conversion.Val(Rdis40A["Amount"].ToString());
							break;
						}
					case "Any other disallowance":
						{
							sprOI_Sheet1.Cells[70, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[70, 4].Value) + Conversion.Val(Rdis40A["Amount"].ToString());
							break;
						}
				}
			}
			// 43B Allowable
			var rowAllowable43 = dtBAdjDetails.Select("SectionName = '43B Allowable'", "");
			foreach (System.Data.DataRow RAllowable43 in rowAllowable43)
			{
				switch (RAllowable43["Description"].ToString())
				{
					case "Any sum in the nature of tax, duty, cess or fee under any law":
						{
							sprOI_Sheet1.Cells[73, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[73, 4].Value) + Conversion.Val(RAllowable43["Amount"].ToString());
							break;
						}
					case "Any sum payable by way of contribution to any provident fund or superannuation fund or gratuity fund or any other fund for the welfare of employees":
						{
							sprOI_Sheet1.Cells[74, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[74, 4].Value) + Conversion.Val(RAllowable43["Amount"].ToString());
							break;
						}
					case "Any sum payable to an employee as bonus or commission for services rendered":
						{
							sprOI_Sheet1.Cells[75, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[75, 4].Value) + Conversion.Val(RAllowable43["Amount"].ToString());
							break;
						}
					case "Any sum payable as interest on any loan or borrowing from any public financial institution or a state financial corporation or a state Industrial investment corporation":
						{
							sprOI_Sheet1.Cells[76, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[76, 4].Value) + Conversion.Val(RAllowable43["Amount"].ToString());
							break;
						}
					case "Any sum payable as interest on any loan or borrowing from such class of non-banking financial companies as may be notified by the Central Government in accordance with the terms and conditions of the agreement governing such loan or borrowing":
						{
							sprOI_Sheet1.Cells[77, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[77, 4].Value) + Conversion.Val(RAllowable43["Amount"].ToString());
							break;
						}
					case "Any sum payable as interest on any loan or borrowing from any scheduled bank or a cooperative bank other than a primary agricultural credit society or a primary co-operative agricultural and rural development bank":
						{
							sprOI_Sheet1.Cells[78, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[78, 4].Value) + Conversion.Val(RAllowable43["Amount"].ToString());
							break;
						}
					case "Any sum payable towards leave encashment":
						{
							sprOI_Sheet1.Cells[79, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[79, 4].Value) + Conversion.Val(RAllowable43["Amount"].ToString());
							break;
						}
					case "Any sum payable to the Indian Railways for the use of railway assets":
						{
							sprOI_Sheet1.Cells[80, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[80, 4].Value) + Conversion.Val(RAllowable43["Amount"].ToString());
							break;
						}
					case "Any sum payable to a micro or small enterprise beyond the time limit specified in section 15 of the Micro Small and Medium Enterprises Development Act 2006":
						{
							sprOI_Sheet1.Cells[81, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[81, 4].Value) + Conversion.Val(RAllowable43["Amount"].ToString());
							break;
						}
				}
			}
			// 43B Disallowable
			var rowDisallowlow43 = dtBAdjDetails.Select("SectionName = '43B disallowable'", "");
			foreach (System.Data.DataRow Rdis43 in rowDisallowlow43)
			{
				switch (Rdis43["Description"].ToString())
				{
					case "Any sum in the nature of tax, duty, cess or fee under any law":
						{
							sprOI_Sheet1.Cells[84, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[84, 4].Value) + Conversion.Val(Rdis43["Amount"].ToString());
							break;
						}
					case "Any sum payable by way of contribution to any provident fund or superannuation fund or graduity fund or any other fund for the welfare of employees":
						{
							sprOI_Sheet1.Cells[85, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[85, 4].Value) + Conversion.Val(Rdis43["Amount"].ToString());
							break;
						}
					case "Any sum payable to an employee as bonus or commission for services rendered":
						{
							sprOI_Sheet1.Cells[86, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[86, 4].Value) + Conversion.Val(Rdis43["Amount"].ToString());
							break;
						}
					case "Any sum payable as interest on any loan or borrowing from any public financial institution or a state financial corporation or a state Industrial investment corporation":
						{
							sprOI_Sheet1.Cells[87, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[87, 4].Value) + Conversion.Val(Rdis43["Amount"].ToString());
							break;
						}
					case "Any sum payable as interest on any loan or borrowing from such class of non-banking financial companies as may be notified by the Central Government in accordance with the terms and conditions of the agreement governing such loan or borrowing":
						{
							sprOI_Sheet1.Cells[88, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[88, 4].Value) + Conversion.Val(Rdis43["Amount"].ToString());
							break;
						}
					case "Any sum payable as interest on any loan or borrowing from any scheduled bank or a cooperative bank other than a primary agricultural credit society or a primary co-operative agricultural and rural development bank":
						{
							sprOI_Sheet1.Cells[89, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[89, 4].Value) + Conversion.Val(Rdis43["Amount"].ToString());
							break;
						}
					case "Any sum payable towards leave encashment":
						{
							sprOI_Sheet1.Cells[90, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[90, 4].Value) + Conversion.Val(Rdis43["Amount"].ToString());
							break;
						}
					case "Any sum payable to the Indian Railways for the use of railway assets":
						{
							sprOI_Sheet1.Cells[91, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[91, 4].Value) + Conversion.Val(Rdis43["Amount"].ToString());
							break;
						}
					case "Any sum payable to a micro or small enterprise beyond the time limit specified in section 15 of the Micro Small and Medium Enterprises Development Act 2006":
						{
							sprOI_Sheet1.Cells[92, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[92, 4].Value) + Conversion.Val(Rdis43["Amount"].ToString());
							break;
						}
				}
			}
			var Rows10AA = dtBAdjDetails.Select("SectionName = '10AA'", "");
			j = 0;
			foreach (System.Data.DataRow R10AA in Rows10AA)
			{
				if ((j >= sprSch10AA_Sheet1.RowCount))
				{
					SheetView = sprSch10AA_Sheet1;
					SheetView.RowCount = SheetView.RowCount + 1;
				}
				sprSch10AA_Sheet1.Cells[j, 0].Text = R10AA["Description"].ToString();
				sprSch10AA_Sheet1.Cells[j, 1].Text = Conversions.ToString(Conversion.Val(R10AA["Amount"].ToString()));
				j = j + 1;
			}
			// Sch ICDS
			TPITRMod1.strsql = "select * from ScheduleICDS where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAYSql + "'";
			dtBAdjDetails.Clear();
			dtBAdjDetails = Connect.GetTable(TPITRMod1.strsql);
			for (int i = 0, loopTo11 = dtBAdjDetails.Rows.Count - 1; i <= loopTo11; i++)
			{
				if ((i >= sprSchICDS_Sheet1.RowCount - 1))
				{
					SheetView = sprSchICDS_Sheet1;
					SheetView.RowCount = SheetView.RowCount + 1;
				}
				sprSchICDS_Sheet1.Cells[i, 0].Text = dtBAdjDetails.Rows[i]["ICDSDesc"].ToString();
				sprSchICDS_Sheet1.Cells[i, 1].Text = Conversions.ToString(Conversion.Val(dtBAdjDetails.Rows[i]["ICDSAmtInc"].ToString()));
				sprSchICDS_Sheet1.Cells[i, 2].Text = Conversions.ToString(Conversion.Val(dtBAdjDetails.Rows[i]["ICDSAmtDec"].ToString()));
				sprSchICDS_Sheet1.Cells[i, 3].Text = Conversions.ToString(Conversion.Val(dtBAdjDetails.Rows[i]["ICDSNetEffect"].ToString()));
			}

			dtBAdjDetails.Clear();
			dtBAddLess.Clear();
			dtBAdjDetails.Clear();
			sprSchICDS_Change(null, null);
			sprSchBP_Change(null, null);
			sprSch10AA_Change(new object(), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprSch10AA), 0, 0));
		}
	}
}
