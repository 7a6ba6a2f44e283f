using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR6_26 : global::System.Windows.Forms.Form
	{
		private void btnITRDetails_Click(object sender, EventArgs e)
		{
			grbITRDetails.Visible = false;
			sprITRDetails_Change(null, null);
			string itrDetailsTag = this.ITRDetailsTag;
			switch (itrDetailsTag)
			{
				case "LTCG_Improve":
				{
					checked
					{
						short lastCol = (short)(this.sprLTCGLand_Sheet1.ColumnCount - 1);
						for (short col = 4; col <= lastCol; col += 1)
						{
							double sumCol3 = 0.0;
							double sumCol1 = 0.0;
							short lastDetailRow = (short)(this.sprITRDetails_Sheet1.NonEmptyRowCount - 1);
							for (short row = 0; row <= lastDetailRow; row += 1)
							{
								if (Operators.ConditionalCompareObjectEqual(this.sprITRDetails_Sheet1.Cells[row, 0].Value, col - 3, false))
								{
									sumCol3 += Conversion.Val(this.sprITRDetails_Sheet1.Cells[row, 3].Value);
									sumCol1 += Conversion.Val(this.sprITRDetails_Sheet1.Cells[row, 1].Value);
								}
							}
							this.sprLTCGLand_Sheet1.Cells[8, col].Value = sumCol3;
							if (Information.IsDate(this.sprLTCGLand_Sheet1.Cells[16, col].Text))
							{
								if (DateTime.Compare(Conversions.ToDate(this.sprLTCGLand_Sheet1.Cells[16, col].Text), Conversions.ToDate("23/07/2024")) >= 0)
								{
									this.sprLTCGLand_Sheet1.Cells[8, col].Value = sumCol1;
								}
								else
								{
									this.sprLTCGLand_Sheet1.Cells[8, col].Value = sumCol3;
								}
							}
						}
						this.dtLTCG_Improve.Clear();
						short lastRow = (short)(this.sprITRDetails_Sheet1.NonEmptyRowCount - 1);
						for (short row = 0; row <= lastRow; row += 1)
						{
							DataRow dataRow = this.dtLTCG_Improve.NewRow();
							dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
							dataRow["AY"] = TPITRMod1.strAY;
							dataRow["Description"] = this.ITRDetailsTag;
							dataRow["Col1"] = Conversion.Val(this.sprITRDetails_Sheet1.Cells[row, 0].Value);
							dataRow["Col2"] = Conversion.Val(this.sprITRDetails_Sheet1.Cells[row, 1].Value);
							dataRow["Col3"] = this.sprITRDetails_Sheet1.Cells[row, 2].Text;
							dataRow["Col4"] = Conversion.Val(this.sprITRDetails_Sheet1.Cells[row, 3].Value);
							dataRow["ITRType"] = "ITR-2";
							this.dtLTCG_Improve.Rows.Add(dataRow);
						}
						this.sprLTCGLand_Change(null, null);
					}
					break;
				}
				case "LTCG_Land":
				{
					this.dtLTCG_Land.Clear();
					checked
					{
						int lastRow = this.sprITRDetails_Sheet1.NonEmptyRowCount - 1;
						this.i = 0;
						while (this.i <= lastRow)
						{
							DataRow dataRow = this.dtLTCG_Land.NewRow();
							dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
							dataRow["AY"] = TPITRMod1.strAY;
							dataRow["Description"] = this.ITRDetailsTag;
							dataRow["Col1"] = this.sprITRDetails_Sheet1.Cells[this.i, 0].Text;
							dataRow["Col2"] = this.sprITRDetails_Sheet1.Cells[this.i, 1].Text;
							dataRow["Col3"] = this.sprITRDetails_Sheet1.Cells[this.i, 2].Text;
							dataRow["Col4"] = this.sprITRDetails_Sheet1.Cells[this.i, 3].Text;
							dataRow["Col5"] = this.sprITRDetails_Sheet1.Cells[this.i, 4].Text;
							dataRow["Col6"] = this.sprITRDetails_Sheet1.Cells[this.i, 5].Text;
							dataRow["Col7"] = this.sprITRDetails_Sheet1.Cells[this.i, 6].Text;
							dataRow["Col8"] = this.sprITRDetails_Sheet1.Cells[this.i, 7].Text;
							dataRow["Col9"] = this.sprITRDetails_Sheet1.Cells[this.i, 8].Text;
							dataRow["ITRType"] = "ITR-6";
							this.dtLTCG_Land.Rows.Add(dataRow);
							this.i++;
						}
					}
					break;
				}
				case "STCG_2a":
				{
					this.sprSTCG_Sheet1.Cells[1, 4].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(this.sprITRDetails_Sheet1.Cells[0, 0].Value) > Conversion.Val(this.sprITRDetails_Sheet1.Cells[0, 1].Value), Conversion.Val(this.sprITRDetails_Sheet1.Cells[0, 0].Value), Conversion.Val(this.sprITRDetails_Sheet1.Cells[0, 1].Value)));
					this.dtSTCG_2a.Clear();
					checked
					{
						int lastRow = this.sprITRDetails_Sheet1.NonEmptyRowCount - 1;
						this.i = 0;
						while (this.i <= lastRow)
						{
							DataRow dataRow = this.dtSTCG_2a.NewRow();
							dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
							dataRow["AY"] = TPITRMod1.strAY;
							dataRow["Description"] = this.ITRDetailsTag;
							dataRow["Col1"] = Conversion.Val(this.sprITRDetails_Sheet1.Cells[0, 0].Value);
							this.dblSTCGFMV11UAE2 = Conversion.Val(this.sprITRDetails_Sheet1.Cells[0, 0].Value);
							dataRow["Col2"] = Conversion.Val(this.sprITRDetails_Sheet1.Cells[0, 1].Value);
							this.dblSTCGFMV11UAE3 = Conversion.Val(this.sprITRDetails_Sheet1.Cells[0, 1].Value);
							dataRow["ITRType"] = "ITR-6";
							this.dtSTCG_2a.Rows.Add(dataRow);
							this.i++;
						}
						this.sprSTCG_Change(null, null);
					}
					break;
				}
				case "LTCG_2a":
				{
					this.sprLTCG_Sheet1.Cells[1, 4].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(this.sprITRDetails_Sheet1.Cells[0, 0].Value) > Conversion.Val(this.sprITRDetails_Sheet1.Cells[0, 1].Value), Conversion.Val(this.sprITRDetails_Sheet1.Cells[0, 0].Value), Conversion.Val(this.sprITRDetails_Sheet1.Cells[0, 1].Value)));
					this.dtLTCG_2a.Clear();
					checked
					{
						int lastRow = this.sprITRDetails_Sheet1.NonEmptyRowCount - 1;
						this.i = 0;
						while (this.i <= lastRow)
						{
							DataRow dataRow = this.dtLTCG_2a.NewRow();
							dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
							dataRow["AY"] = TPITRMod1.strAY;
							dataRow["Description"] = this.ITRDetailsTag;
							dataRow["Col1"] = Conversion.Val(this.sprITRDetails_Sheet1.Cells[0, 0].Value);
							this.dblLTCGFMV11UAE2 = Conversion.Val(this.sprITRDetails_Sheet1.Cells[0, 0].Value);
							dataRow["Col2"] = this.sprITRDetails_Sheet1.Cells[0, 1].Text;
							this.dblLTCGFMV11UAE3 = Conversion.Val(this.sprITRDetails_Sheet1.Cells[0, 1].Value);
							dataRow["ITRType"] = "ITR-3";
							this.dtLTCG_2a.Rows.Add(dataRow);
							this.i++;
						}
						this.sprLTCG_Change(null, null);
					}
					break;
				}
				case "LTCG_2dDed":
					this.sprLTCG_Sheet1.Cells[4, 4].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(this.txtITRDetails.Text) > Conversion.Val(this.sprLTCG_Sheet1.Cells[3, 4].Value), Conversion.Val(this.sprLTCG_Sheet1.Cells[3, 4].Value), Conversion.Val(this.txtITRDetails.Text)));
					break;
				case "LTCG_3dDed":
					this.sprLTCG_Sheet1.Cells[14, 4].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(this.txtITRDetails.Text) > Conversion.Val(this.sprLTCG_Sheet1.Cells[13, 4].Value), Conversion.Val(this.sprLTCG_Sheet1.Cells[13, 4].Value), Conversion.Val(this.txtITRDetails.Text)));
					break;
				case "LTCG_4dDed":
					this.sprLTCG_Sheet1.Cells[24, 4].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(this.txtITRDetails.Text) > Conversion.Val(this.sprLTCG_Sheet1.Cells[23, 4].Value), Conversion.Val(this.sprLTCG_Sheet1.Cells[23, 4].Value), Conversion.Val(this.txtITRDetails.Text)));
					break;
				case "LTCG_5eDed":
					this.sprLTCG_Sheet1.Cells[39, 4].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(this.txtITRDetails.Text) > Conversion.Val(this.sprLTCG_Sheet1.Cells[37, 4].Value), Conversion.Val(this.sprLTCG_Sheet1.Cells[37, 4].Value), Conversion.Val(this.txtITRDetails.Text)));
					break;
				case "LTCG_6bDed":
					this.sprLTCG_Sheet1.Cells[43, 4].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(this.txtITRDetails.Text) > Conversion.Val(this.sprLTCG_Sheet1.Cells[42, 4].Value), Conversion.Val(this.sprLTCG_Sheet1.Cells[42, 4].Value), Conversion.Val(this.txtITRDetails.Text)));
					break;
				case "LTCG_7dDed":
					this.sprLTCG_Sheet1.Cells[58, 4].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(this.txtITRDetails.Text) > Conversion.Val(this.sprLTCG_Sheet1.Cells[57, 4].Value), Conversion.Val(this.sprLTCG_Sheet1.Cells[57, 4].Value), Conversion.Val(this.txtITRDetails.Text)));
					break;
				case "LTCG_8eDed":
					this.sprLTCG_Sheet1.Cells[73, 4].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(this.txtITRDetails.Text) > Conversion.Val(this.sprLTCG_Sheet1.Cells[71, 4].Value), Conversion.Val(this.sprLTCG_Sheet1.Cells[71, 4].Value), Conversion.Val(this.txtITRDetails.Text)));
					break;
				case "LTCG_9dDed":
				{
					this.sprLTCG_Sheet1.Cells[103, 4].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(this.txtITRDetails.Text) > Conversion.Val(this.sprLTCG_Sheet1.Cells[103, 4].Value), Conversion.Val(this.sprLTCG_Sheet1.Cells[103, 4].Value), Conversion.Val(this.txtITRDetails.Text)));
					this.dtLTCG_9dDed.Clear();
					checked
					{
						int lastRow = this.sprITRDetails_Sheet1.NonEmptyRowCount - 1;
						this.i = 0;
						while (this.i <= lastRow)
						{
							DataRow dataRow = this.dtLTCG_9dDed.NewRow();
							dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
							dataRow["AY"] = TPITRMod1.strAY;
							dataRow["Description"] = this.ITRDetailsTag;
							dataRow["Col1"] = this.sprITRDetails_Sheet1.Cells[this.i, 0].Text;
							dataRow["Col2"] = Conversion.Val(this.sprITRDetails_Sheet1.Cells[this.i, 1].Text);
							dataRow["ITRType"] = "ITR-6";
							this.dtLTCG_9dDed.Rows.Add(dataRow);
							this.i++;
						}
						this.sprLTCG_Change(null, null);
					}
					break;
				}
				case "LTCG_DeemedInc":
				{
					this.sprLTCG_Sheet1.Cells[108, 4].Value = Conversion.Val(this.txtITRDetails.Text);
					double totalYes = 0.0;
					double totalNo = 0.0;
					this.dtLTCG_DeemedInc.Clear();
					checked
					{
						int lastRow = this.sprITRDetails_Sheet1.NonEmptyRowCount - 1;
						this.i = 0;
						while (this.i <= lastRow)
						{
							DataRow dataRow = this.dtLTCG_DeemedInc.NewRow();
							dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
							dataRow["AY"] = TPITRMod1.strAY;
							dataRow["Description"] = this.ITRDetailsTag;
							dataRow["Col1"] = this.sprITRDetails_Sheet1.Cells[this.i, 0].Text;
							dataRow["Col2"] = this.sprITRDetails_Sheet1.Cells[this.i, 1].Text;
							dataRow["Col3"] = Conversion.Val(this.sprITRDetails_Sheet1.Cells[this.i, 2].Value);
							dataRow["Col4"] = Conversion.Val(this.sprITRDetails_Sheet1.Cells[this.i, 3].Value);
							dataRow["Col5"] = Conversion.Val(this.sprITRDetails_Sheet1.Cells[this.i, 4].Value);
							dataRow["Col6"] = this.sprITRDetails_Sheet1.Cells[this.i, 5].Text;
							if (Operators.CompareString(this.sprITRDetails_Sheet1.Cells[this.i, 5].Text, "Yes", false) == 0)
							{
								totalYes += Conversion.Val(this.sprITRDetails_Sheet1.Cells[this.i, 4].Value);
							}
							else
							{
								totalNo += Conversion.Val(this.sprITRDetails_Sheet1.Cells[this.i, 4].Value);
							}
							dataRow["ITRType"] = "ITR-6";
							this.dtLTCG_DeemedInc.Rows.Add(dataRow);
							this.i++;
						}
					}
					this.sprLTCG_Sheet1.Cells[108, 4].Value = totalYes;
					this.sprLTCG_Sheet1.Cells[108, 5].Value = totalNo;
					break;
				}
				case "LTCG_LandDed":
				{
					checked
					{
						short lastCol = (short)(this.sprLTCGLand_Sheet1.ColumnCount - 1);
						for (short col = 4; col <= lastCol; col += 1)
						{
							FarPoint.Win.Spread.CellType.ButtonCellType buttonCellType = new FarPoint.Win.Spread.CellType.ButtonCellType();
							double total = 0.0;
							short lastDetailRow = (short)(this.sprITRDetails_Sheet1.NonEmptyRowCount - 1);
							for (short row = 0; row <= lastDetailRow; row += 1)
							{
								if (Operators.ConditionalCompareObjectEqual(this.sprITRDetails_Sheet1.Cells[row, 0].Value, col - 3, false))
								{
									total += Conversion.Val(this.sprITRDetails_Sheet1.Cells[row, 2].Value);
								}
							}
							if (total == 0.0)
							{
								buttonCellType.Text = "Details";
								this.sprLTCGLand_Sheet1.Cells[12, col].CellType = buttonCellType;
								this.sprLTCGLand_Sheet1.Cells[12, col].Value = 0;
							}
							else
							{
								buttonCellType.Text = Conversions.ToString(total);
								this.sprLTCGLand_Sheet1.Cells[12, col].CellType = buttonCellType;
								this.sprLTCGLand_Sheet1.Cells[12, col].Value = total;
							}
						}
						this.dtLTCG_LandDed.Clear();
						int lastRow = this.sprITRDetails_Sheet1.NonEmptyRowCount - 1;
						this.i = 0;
						while (this.i <= lastRow)
						{
							DataRow dataRow = this.dtLTCG_LandDed.NewRow();
							dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
							dataRow["AY"] = TPITRMod1.strAY;
							dataRow["Description"] = this.ITRDetailsTag;
							dataRow["Col1"] = this.sprITRDetails_Sheet1.Cells[this.i, 0].Text;
							dataRow["Col2"] = this.sprITRDetails_Sheet1.Cells[this.i, 1].Text;
							dataRow["Col3"] = Conversion.Val(this.sprITRDetails_Sheet1.Cells[this.i, 2].Value);
							dataRow["ITRType"] = "ITR-6";
							this.dtLTCG_LandDed.Rows.Add(dataRow);
							this.i++;
						}
						this.sprLTCGLand_Change(null, null);
					}
					break;
				}
				case "STCG_DeemedCG":
				{
					this.sprSTCG_Sheet1.Cells[52, 4].Value = Conversion.Val(this.txtITRDetails.Text);
					this.dtSTCG_DeemedCG.Clear();
					checked
					{
						int lastRow = this.sprITRDetails_Sheet1.NonEmptyRowCount - 1;
						this.i = 0;
						while (this.i <= lastRow)
						{
							DataRow dataRow = this.dtSTCG_DeemedCG.NewRow();
							dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
							dataRow["AY"] = TPITRMod1.strAY;
							dataRow["Description"] = this.ITRDetailsTag;
							dataRow["Col1"] = this.sprITRDetails_Sheet1.Cells[this.i, 0].Text;
							dataRow["Col2"] = this.sprITRDetails_Sheet1.Cells[this.i, 1].Text;
							dataRow["Col3"] = this.sprITRDetails_Sheet1.Cells[this.i, 2].Text;
							dataRow["Col4"] = Conversion.Val(this.sprITRDetails_Sheet1.Cells[this.i, 3].Text);
							dataRow["Col5"] = Conversion.Val(this.sprITRDetails_Sheet1.Cells[this.i, 4].Text);
							dataRow["ITRType"] = "ITR-6";
							this.dtSTCG_DeemedCG.Rows.Add(dataRow);
							this.i++;
						}
					}
					break;
				}
				case "STCG_6FDed":
				{
					this.sprSTCG_Sheet1.Cells[49, 4].Value = Conversion.Val(this.txtITRDetails.Text);
					this.dtSTCG_6FDed.Clear();
					checked
					{
						int lastRow = this.sprITRDetails_Sheet1.NonEmptyRowCount - 1;
						this.i = 0;
						while (this.i <= lastRow)
						{
							DataRow dataRow = this.dtSTCG_6FDed.NewRow();
							dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
							dataRow["AY"] = TPITRMod1.strAY;
							dataRow["Description"] = this.ITRDetailsTag;
							dataRow["Col1"] = this.sprITRDetails_Sheet1.Cells[this.i, 0].Text;
							dataRow["Col2"] = Conversion.Val(this.sprITRDetails_Sheet1.Cells[this.i, 1].Text);
							dataRow["ITRType"] = "ITR-6";
							this.dtSTCG_6FDed.Rows.Add(dataRow);
							this.i++;
						}
					}
					break;
				}
				case "STCG_Land":
				{
					this.dtSTCG_Land.Clear();
					checked
					{
						int lastRow = this.sprITRDetails_Sheet1.NonEmptyRowCount - 1;
						this.i = 0;
						while (this.i <= lastRow)
						{
							DataRow dataRow = this.dtSTCG_Land.NewRow();
							dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
							dataRow["AY"] = TPITRMod1.strAY;
							dataRow["Description"] = this.ITRDetailsTag;
							dataRow["Col1"] = this.sprITRDetails_Sheet1.Cells[this.i, 0].Text;
							dataRow["Col2"] = this.sprITRDetails_Sheet1.Cells[this.i, 1].Text;
							dataRow["Col3"] = this.sprITRDetails_Sheet1.Cells[this.i, 2].Text;
							dataRow["Col4"] = this.sprITRDetails_Sheet1.Cells[this.i, 3].Text;
							dataRow["Col5"] = this.sprITRDetails_Sheet1.Cells[this.i, 4].Text;
							dataRow["Col6"] = this.sprITRDetails_Sheet1.Cells[this.i, 5].Text;
							dataRow["Col7"] = this.sprITRDetails_Sheet1.Cells[this.i, 6].Text;
							dataRow["Col8"] = this.sprITRDetails_Sheet1.Cells[this.i, 7].Text;
							dataRow["Col9"] = this.sprITRDetails_Sheet1.Cells[this.i, 8].Text;
							dataRow["ITRType"] = "ITR-6";
							this.dtSTCG_Land.Rows.Add(dataRow);
							this.i++;
						}
					}
					break;
				}
				case "STCG_LandDed":
				{
					checked
					{
						short lastCol = (short)(this.sprSTCGLand_Sheet1.ColumnCount - 1);
						for (short col = 4; col <= lastCol; col += 1)
						{
							FarPoint.Win.Spread.CellType.ButtonCellType buttonCellType = new FarPoint.Win.Spread.CellType.ButtonCellType();
							double total = 0.0;
							short lastDetailRow = (short)(this.sprITRDetails_Sheet1.NonEmptyRowCount - 1);
							for (short row = 0; row <= lastDetailRow; row += 1)
							{
								if (Conversion.Val(this.sprITRDetails_Sheet1.Cells[row, 0].Value) == col - 3)
								{
									total += Conversion.Val(this.sprITRDetails_Sheet1.Cells[row, 2].Value);
								}
							}
							if (total == 0.0)
							{
								buttonCellType.Text = "Details";
								this.sprSTCGLand_Sheet1.Cells[11, col].CellType = buttonCellType;
								this.sprSTCGLand_Sheet1.Cells[11, col].Value = 0;
							}
							else
							{
								buttonCellType.Text = Conversions.ToString(total);
								this.sprSTCGLand_Sheet1.Cells[11, col].CellType = buttonCellType;
								this.sprSTCGLand_Sheet1.Cells[11, col].Value = total;
							}
						}
						this.dtSTCG_LandDed.Clear();
						int lastRow = this.sprITRDetails_Sheet1.NonEmptyRowCount - 1;
						this.i = 0;
						while (this.i <= lastRow)
						{
							DataRow dataRow = this.dtSTCG_LandDed.NewRow();
							dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
							dataRow["AY"] = TPITRMod1.strAY;
							dataRow["Description"] = this.ITRDetailsTag;
							dataRow["Col1"] = Conversion.Val(this.sprITRDetails_Sheet1.Cells[this.i, 0].Value);
							dataRow["Col2"] = this.sprITRDetails_Sheet1.Cells[this.i, 1].Text;
							dataRow["Col3"] = Conversion.Val(this.sprITRDetails_Sheet1.Cells[this.i, 2].Value);
							dataRow["ITRType"] = "ITR-6";
							this.dtSTCG_LandDed.Rows.Add(dataRow);
							this.i++;
						}
						this.sprSTCGLand_Change(null, null);
					}
					break;
				}
				case "BS_OthReserve":
				{
					this.sprBalanceSheet_Sheet1.Cells[14, 5].Value = Conversion.Val(this.txtITRDetails.Text);
					this.dtBS_OthReserve.Clear();
					checked
					{
						int lastRow = this.sprITRDetails_Sheet1.NonEmptyRowCount - 1;
						this.i = 0;
						while (this.i <= lastRow)
						{
							DataRow dataRow = this.dtBS_OthReserve.NewRow();
							dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
							dataRow["AY"] = TPITRMod1.strAY;
							dataRow["Description"] = this.ITRDetailsTag;
							dataRow["Col1"] = this.sprITRDetails_Sheet1.Cells[this.i, 0].Text;
							dataRow["Col2"] = Conversion.Val(this.sprITRDetails_Sheet1.Cells[this.i, 1].Text);
							dataRow["ITRType"] = "ITR-6";
							this.dtBS_OthReserve.Rows.Add(dataRow);
							this.i++;
						}
					}
					break;
				}
				case "PL_TR_OOR":
				{
					this.sprTrading_Sheet1.Cells[4, 6].Value = Conversion.Val(this.txtITRDetails.Text);
					this.dtPL_TR_OOR.Clear();
					checked
					{
						int lastRow = this.sprITRDetails_Sheet1.NonEmptyRowCount - 1;
						this.i = 0;
						while (this.i <= lastRow)
						{
							DataRow dataRow = this.dtPL_TR_OOR.NewRow();
							dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
							dataRow["AY"] = TPITRMod1.strAY;
							dataRow["Description"] = this.ITRDetailsTag;
							dataRow["Col1"] = this.sprITRDetails_Sheet1.Cells[this.i, 0].Text;
							dataRow["Col2"] = Conversion.Val(this.sprITRDetails_Sheet1.Cells[this.i, 1].Text);
							dataRow["ITRType"] = "ITR-6";
							this.dtPL_TR_OOR.Rows.Add(dataRow);
							this.i++;
						}
						this.sprTrading_Change(null, null);
					}
					break;
				}
				case "PLIAS_TR_OOR":
				{
					this.spr_Trading_Ind_Sheet1.Cells[4, 5].Value = Conversion.Val(this.txtITRDetails.Text);
					this.dtPLIAS_TR_OOR.Clear();
					checked
					{
						int lastRow = this.sprITRDetails_Sheet1.NonEmptyRowCount - 1;
						this.i = 0;
						while (this.i <= lastRow)
						{
							DataRow dataRow = this.dtPLIAS_TR_OOR.NewRow();
							dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
							dataRow["AY"] = TPITRMod1.strAY;
							dataRow["Description"] = this.ITRDetailsTag;
							dataRow["Col1"] = this.sprITRDetails_Sheet1.Cells[this.i, 0].Text;
							dataRow["Col2"] = Conversion.Val(this.sprITRDetails_Sheet1.Cells[this.i, 1].Text);
							dataRow["ITRType"] = "ITR-6";
							this.dtPLIAS_TR_OOR.Rows.Add(dataRow);
							this.i++;
						}
						this.spr_Trading_Ind_Change(null, null);
					}
					break;
				}
				case "PL_TR_ODE":
				{
					this.sprTrading_Sheet1.Cells[25, 6].Value = Conversion.Val(this.txtITRDetails.Text);
					this.dtPL_TR_ODE.Clear();
					checked
					{
						int lastRow = this.sprITRDetails_Sheet1.NonEmptyRowCount - 1;
						this.i = 0;
						while (this.i <= lastRow)
						{
							DataRow dataRow = this.dtPL_TR_ODE.NewRow();
							dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
							dataRow["AY"] = TPITRMod1.strAY;
							dataRow["Description"] = this.ITRDetailsTag;
							dataRow["Col1"] = this.sprITRDetails_Sheet1.Cells[this.i, 0].Text;
							dataRow["Col2"] = Conversion.Val(this.sprITRDetails_Sheet1.Cells[this.i, 1].Text);
							dataRow["ITRType"] = "ITR-6";
							this.dtPL_TR_ODE.Rows.Add(dataRow);
							this.i++;
						}
						this.sprTrading_Change(null, null);
					}
					break;
				}
				case "PLIAS_TR_ODE":
				{
					this.spr_Trading_Ind_Sheet1.Cells[25, 5].Value = Conversion.Val(this.txtITRDetails.Text);
					this.dtPLIAS_TR_ODE.Clear();
					checked
					{
						int lastRow = this.sprITRDetails_Sheet1.NonEmptyRowCount - 1;
						this.i = 0;
						while (this.i <= lastRow)
						{
							DataRow dataRow = this.dtPLIAS_TR_ODE.NewRow();
							dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
							dataRow["AY"] = TPITRMod1.strAY;
							dataRow["Description"] = this.ITRDetailsTag;
							dataRow["Col1"] = this.sprITRDetails_Sheet1.Cells[this.i, 0].Text;
							dataRow["Col2"] = Conversion.Val(this.sprITRDetails_Sheet1.Cells[this.i, 1].Text);
							dataRow["ITRType"] = "ITR-6";
							this.dtPLIAS_TR_ODE.Rows.Add(dataRow);
							this.i++;
						}
						this.spr_Trading_Ind_Change(null, null);
					}
					break;
				}
				case "PL_AOI":
				{
					this.sprPLAccount_Sheet1.Cells[12, 6].Value = Conversion.Val(this.txtITRDetails.Text);
					this.dtPL_AOI.Clear();
					checked
					{
						int lastRow = this.sprITRDetails_Sheet1.NonEmptyRowCount - 1;
						this.i = 0;
						while (this.i <= lastRow)
						{
							DataRow dataRow = this.dtPL_AOI.NewRow();
							dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
							dataRow["AY"] = TPITRMod1.strAY;
							dataRow["Description"] = this.ITRDetailsTag;
							dataRow["Col1"] = this.sprITRDetails_Sheet1.Cells[this.i, 0].Text;
							dataRow["Col2"] = Conversion.Val(this.sprITRDetails_Sheet1.Cells[this.i, 1].Text);
							dataRow["ITRType"] = "ITR-6";
							this.dtPL_AOI.Rows.Add(dataRow);
							this.i++;
						}
						this.sprPLAccount_Change(null, null);
					}
					break;
				}
				case "PLIAS_AOI":
				{
					this.sprIndPL_Sheet1.Cells[12, 5].Value = Conversion.Val(this.txtITRDetails.Text);
					this.dtPLIAS_AOI.Clear();
					checked
					{
						int lastRow = this.sprITRDetails_Sheet1.NonEmptyRowCount - 1;
						this.i = 0;
						while (this.i <= lastRow)
						{
							DataRow dataRow = this.dtPLIAS_AOI.NewRow();
							dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
							dataRow["AY"] = TPITRMod1.strAY;
							dataRow["Description"] = this.ITRDetailsTag;
							dataRow["Col1"] = this.sprITRDetails_Sheet1.Cells[this.i, 0].Text;
							dataRow["Col2"] = Conversion.Val(this.sprITRDetails_Sheet1.Cells[this.i, 1].Text);
							dataRow["ITRType"] = "ITR-6";
							this.dtPLIAS_AOI.Rows.Add(dataRow);
							this.i++;
						}
						this.sprIndPL_Change(null, null);
					}
					break;
				}
				case "PL_OthEx":
				{
					this.sprPLAccount_Sheet1.Cells[82, 6].Value = Conversion.Val(this.txtITRDetails.Text);
					this.dtPL_OthEx.Clear();
					checked
					{
						int lastRow = this.sprITRDetails_Sheet1.NonEmptyRowCount - 1;
						this.i = 0;
						while (this.i <= lastRow)
						{
							DataRow dataRow = this.dtPL_OthEx.NewRow();
							dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
							dataRow["AY"] = TPITRMod1.strAY;
							dataRow["Description"] = this.ITRDetailsTag;
							dataRow["Col1"] = this.sprITRDetails_Sheet1.Cells[this.i, 0].Text;
							dataRow["Col2"] = Conversion.Val(this.sprITRDetails_Sheet1.Cells[this.i, 1].Text);
							dataRow["ITRType"] = "ITR-6";
							this.dtPL_OthEx.Rows.Add(dataRow);
							this.i++;
						}
						this.sprPLAccount_Change(null, null);
					}
					break;
				}
				case "PLIAS_OthEx":
				{
					this.sprIndPL_Sheet1.Cells[82, 5].Value = Conversion.Val(this.txtITRDetails.Text);
					this.dtPLIAS_OthEx.Clear();
					checked
					{
						int lastRow = this.sprITRDetails_Sheet1.NonEmptyRowCount - 1;
						this.i = 0;
						while (this.i <= lastRow)
						{
							DataRow dataRow = this.dtPLIAS_OthEx.NewRow();
							dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
							dataRow["AY"] = TPITRMod1.strAY;
							dataRow["Description"] = this.ITRDetailsTag;
							dataRow["Col1"] = this.sprITRDetails_Sheet1.Cells[this.i, 0].Text;
							dataRow["Col2"] = Conversion.Val(this.sprITRDetails_Sheet1.Cells[this.i, 1].Text);
							dataRow["ITRType"] = "ITR-6";
							this.dtPLIAS_OthEx.Rows.Add(dataRow);
							this.i++;
						}
						this.sprIndPL_Change(null, null);
					}
					break;
				}
				case "PL_BadD":
				{
					this.sprPLAccount_Sheet1.Cells[83, 6].Value = Conversion.Val(this.txtITRDetails.Text);
					this.dtPL_BadD.Clear();
					checked
					{
						int lastRow = this.sprITRDetails_Sheet1.NonEmptyRowCount - 1;
						this.i = 0;
						while (this.i <= lastRow)
						{
							DataRow dataRow = this.dtPL_BadD.NewRow();
							dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
							dataRow["AY"] = TPITRMod1.strAY;
							dataRow["Description"] = this.ITRDetailsTag;
							dataRow["Col1"] = this.sprITRDetails_Sheet1.Cells[this.i, 0].Text;
							dataRow["Col2"] = Conversion.Val(this.sprITRDetails_Sheet1.Cells[this.i, 1].Text);
							dataRow["ITRType"] = "ITR-6";
							this.dtPL_BadD.Rows.Add(dataRow);
							this.i++;
						}
						this.sprPLAccount_Change(null, null);
					}
					break;
				}
				case "PLIAS_BadD":
				{
					this.sprIndPL_Sheet1.Cells[83, 5].Value = Conversion.Val(this.txtITRDetails.Text);
					this.dtPLIAS_BadD.Clear();
					checked
					{
						int lastRow = this.sprITRDetails_Sheet1.NonEmptyRowCount - 1;
						this.i = 0;
						while (this.i <= lastRow)
						{
							DataRow dataRow = this.dtPLIAS_BadD.NewRow();
							dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
							dataRow["AY"] = TPITRMod1.strAY;
							dataRow["Description"] = this.ITRDetailsTag;
							dataRow["Col1"] = this.sprITRDetails_Sheet1.Cells[this.i, 0].Text;
							dataRow["Col2"] = Conversion.Val(this.sprITRDetails_Sheet1.Cells[this.i, 1].Text);
							dataRow["ITRType"] = "ITR-6";
							this.dtPLIAS_BadD.Rows.Add(dataRow);
							this.i++;
						}
						this.sprIndPL_Change(null, null);
					}
					break;
				}
				case "PL_OthBadD":
				{
					this.sprPLAccount_Sheet1.Cells[84, 6].Value = Conversion.Val(this.txtITRDetails.Text);
					this.dtPL_OthBadD.Clear();
					checked
					{
						int lastRow = this.sprITRDetails_Sheet1.NonEmptyRowCount - 1;
						this.i = 0;
						while (this.i <= lastRow)
						{
							DataRow dataRow = this.dtPL_OthBadD.NewRow();
							dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
							dataRow["AY"] = TPITRMod1.strAY;
							dataRow["Description"] = this.ITRDetailsTag;
							dataRow["Col1"] = this.sprITRDetails_Sheet1.Cells[this.i, 0].Text;
							dataRow["Col2"] = this.sprITRDetails_Sheet1.Cells[this.i, 1].Text;
							dataRow["Col3"] = this.sprITRDetails_Sheet1.Cells[this.i, 2].Text;
							dataRow["Col4"] = this.sprITRDetails_Sheet1.Cells[this.i, 3].Text;
							dataRow["Col5"] = this.sprITRDetails_Sheet1.Cells[this.i, 4].Text;
							dataRow["Col6"] = this.sprITRDetails_Sheet1.Cells[this.i, 5].Text;
							dataRow["Col7"] = this.sprITRDetails_Sheet1.Cells[this.i, 6].Text;
							dataRow["Col8"] = this.sprITRDetails_Sheet1.Cells[this.i, 7].Text;
							dataRow["Col9"] = this.sprITRDetails_Sheet1.Cells[this.i, 8].Text;
							dataRow["Col10"] = Conversion.Val(this.sprITRDetails_Sheet1.Cells[this.i, 9].Value);
							dataRow["ITRType"] = "ITR-6";
							this.dtPL_OthBadD.Rows.Add(dataRow);
							this.i++;
						}
						this.sprPLAccount_Change(null, null);
					}
					break;
				}
				case "PLIAS_OthBadD":
				{
					this.sprIndPL_Sheet1.Cells[84, 5].Value = Conversion.Val(this.txtITRDetails.Text);
					this.dtPLIAS_OthBadD.Clear();
					checked
					{
						int lastRow = this.sprITRDetails_Sheet1.NonEmptyRowCount - 1;
						this.i = 0;
						while (this.i <= lastRow)
						{
							DataRow dataRow = this.dtPLIAS_OthBadD.NewRow();
							dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
							dataRow["AY"] = TPITRMod1.strAY;
							dataRow["Description"] = this.ITRDetailsTag;
							dataRow["Col1"] = this.sprITRDetails_Sheet1.Cells[this.i, 0].Text;
							dataRow["Col2"] = this.sprITRDetails_Sheet1.Cells[this.i, 1].Text;
							dataRow["Col3"] = this.sprITRDetails_Sheet1.Cells[this.i, 2].Text;
							dataRow["Col4"] = this.sprITRDetails_Sheet1.Cells[this.i, 3].Text;
							dataRow["Col5"] = this.sprITRDetails_Sheet1.Cells[this.i, 4].Text;
							dataRow["Col6"] = this.sprITRDetails_Sheet1.Cells[this.i, 5].Text;
							dataRow["Col7"] = this.sprITRDetails_Sheet1.Cells[this.i, 6].Text;
							dataRow["Col8"] = this.sprITRDetails_Sheet1.Cells[this.i, 7].Text;
							dataRow["Col9"] = this.sprITRDetails_Sheet1.Cells[this.i, 8].Text;
							dataRow["Col10"] = Conversion.Val(this.sprITRDetails_Sheet1.Cells[this.i, 9].Text);
							dataRow["ITRType"] = "ITR-6";
							this.dtPLIAS_OthBadD.Rows.Add(dataRow);
							this.i++;
						}
						this.sprIndPL_Change(null, null);
					}
					break;
				}
				case "PL_44AE":
				{
					this.sprPLAccount_Sheet1.Cells[109, 6].Value = Conversion.Val(this.txtITRDetails.Text);
					this.dtPL_44AE.Clear();
					checked
					{
						int lastRow = this.sprITRDetails_Sheet1.NonEmptyRowCount - 1;
						this.i = 0;
						while (this.i <= lastRow)
						{
							DataRow dataRow = this.dtPL_44AE.NewRow();
							dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
							dataRow["AY"] = TPITRMod1.strAY;
							dataRow["Description"] = this.ITRDetailsTag;
							dataRow["Col1"] = this.sprITRDetails_Sheet1.Cells[this.i, 0].Text;
							dataRow["Col2"] = this.sprITRDetails_Sheet1.Cells[this.i, 1].Text;
							dataRow["Col3"] = this.sprITRDetails_Sheet1.Cells[this.i, 2].Text;
							dataRow["Col4"] = Conversion.Val(this.sprITRDetails_Sheet1.Cells[this.i, 3].Text);
							dataRow["Col5"] = this.sprITRDetails_Sheet1.Cells[this.i, 4].Text;
							dataRow["ITRType"] = "ITR-6";
							this.dtPL_44AE.Rows.Add(dataRow);
							this.i++;
						}
						this.sprPLAccount_Change(null, null);
					}
					break;
				}
				case "PLIAS_44AE":
				{
					this.sprIndPL_Sheet1.Cells[127, 5].Value = Conversion.Val(this.txtITRDetails.Text);
					this.dtPLIAS_44AE.Clear();
					checked
					{
						int lastRow = this.sprITRDetails_Sheet1.NonEmptyRowCount - 1;
						this.i = 0;
						while (this.i <= lastRow)
						{
							DataRow dataRow = this.dtPLIAS_44AE.NewRow();
							dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
							dataRow["AY"] = TPITRMod1.strAY;
							dataRow["Description"] = this.ITRDetailsTag;
							dataRow["Col1"] = this.sprITRDetails_Sheet1.Cells[this.i, 0].Text;
							dataRow["Col2"] = this.sprITRDetails_Sheet1.Cells[this.i, 1].Text;
							dataRow["Col3"] = this.sprITRDetails_Sheet1.Cells[this.i, 2].Text;
							dataRow["Col4"] = Conversion.Val(this.sprITRDetails_Sheet1.Cells[this.i, 3].Text);
							dataRow["Col5"] = this.sprITRDetails_Sheet1.Cells[this.i, 4].Text;
							dataRow["ITRType"] = "ITR-6";
							this.dtPLIAS_44AE.Rows.Add(dataRow);
							this.i++;
						}
						this.sprIndPL_Change(null, null);
					}
					break;
				}
				case "PLIAS_ItemsNotRecls":
				{
					this.sprIndPL_Sheet1.Cells[115, 5].Value = Conversion.Val(this.txtITRDetails.Text);
					this.dtPLIAS_ItemsNotRecls.Clear();
					checked
					{
						int lastRow = this.sprITRDetails_Sheet1.NonEmptyRowCount - 1;
						this.i = 0;
						while (this.i <= lastRow)
						{
							DataRow dataRow = this.dtPLIAS_ItemsNotRecls.NewRow();
							dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
							dataRow["AY"] = TPITRMod1.strAY;
							dataRow["Description"] = this.ITRDetailsTag;
							dataRow["Col1"] = this.sprITRDetails_Sheet1.Cells[this.i, 0].Text;
							dataRow["Col2"] = Conversion.Val(this.sprITRDetails_Sheet1.Cells[this.i, 1].Text);
							dataRow["ITRType"] = "ITR-6";
							this.dtPLIAS_ItemsNotRecls.Rows.Add(dataRow);
							this.i++;
						}
						this.sprIndPL_Change(null, null);
					}
					break;
				}
				case "PLIAS_ItemsRecls":
				{
					this.sprIndPL_Sheet1.Cells[123, 5].Value = Conversion.Val(this.txtITRDetails.Text);
					this.dtPLIAS_ItemsRecls.Clear();
					checked
					{
						int lastRow = this.sprITRDetails_Sheet1.NonEmptyRowCount - 1;
						this.i = 0;
						while (this.i <= lastRow)
						{
							DataRow dataRow = this.dtPLIAS_ItemsRecls.NewRow();
							dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
							dataRow["AY"] = TPITRMod1.strAY;
							dataRow["Description"] = this.ITRDetailsTag;
							dataRow["Col1"] = this.sprITRDetails_Sheet1.Cells[this.i, 0].Text;
							dataRow["Col2"] = Conversion.Val(this.sprITRDetails_Sheet1.Cells[this.i, 1].Text);
							dataRow["ITRType"] = "ITR-6";
							this.dtPLIAS_ItemsRecls.Rows.Add(dataRow);
							this.i++;
						}
						this.sprIndPL_Change(null, null);
					}
					break;
				}
				case "BP_Exempt":
				{
					this.sprSchBP_Sheet1.Cells[30, 5].Value = Conversion.Val(this.txtITRDetails.Text);
					this.dtBP_Exempt.Clear();
					checked
					{
						int lastRow = this.sprITRDetails_Sheet1.NonEmptyRowCount - 1;
						this.i = 0;
						while (this.i <= lastRow)
						{
							DataRow dataRow = this.dtBP_Exempt.NewRow();
							dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
							dataRow["AY"] = TPITRMod1.strAY;
							dataRow["Description"] = this.ITRDetailsTag;
							dataRow["Col1"] = this.sprITRDetails_Sheet1.Cells[this.i, 0].Text;
							dataRow["Col2"] = Conversion.Val(this.sprITRDetails_Sheet1.Cells[this.i, 1].Text);
							dataRow["ITRType"] = "ITR-6";
							this.dtBP_Exempt.Rows.Add(dataRow);
							this.i++;
						}
						this.sprSchBP_Change(null, null);
					}
					break;
				}
				case "BP_IncCredited":
				{
					this.sprSchBP_Sheet1.Cells[6, 5].Value = Conversion.Val(this.txtITRDetails.Text);
					this.dtBP_IncCredited.Clear();
					checked
					{
						int lastRow = this.sprITRDetails_Sheet1.NonEmptyRowCount - 1;
						this.i = 0;
						while (this.i <= lastRow)
						{
							DataRow dataRow = this.dtBP_IncCredited.NewRow();
							dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
							dataRow["AY"] = TPITRMod1.strAY;
							dataRow["Description"] = this.ITRDetailsTag;
							dataRow["Col1"] = this.sprITRDetails_Sheet1.Cells[this.i, 0].Text;
							dataRow["Col2"] = Conversion.Val(this.sprITRDetails_Sheet1.Cells[this.i, 1].Text);
							dataRow["ITRType"] = "ITR-6";
							this.dtBP_IncCredited.Rows.Add(dataRow);
							this.i++;
						}
						this.sprSchBP_Change(null, null);
					}
					break;
				}
				case "OL_Sale":
				{
					this.sprOL_Sheet1.Cells[7, 2].Value = Conversion.Val(this.txtITRDetails.Text);
					this.dtOL_Sale.Clear();
					checked
					{
						int lastRow = this.sprITRDetails_Sheet1.NonEmptyRowCount - 1;
						this.i = 0;
						while (this.i <= lastRow)
						{
							DataRow dataRow = this.dtOL_Sale.NewRow();
							dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
							dataRow["AY"] = TPITRMod1.strAY;
							dataRow["Description"] = this.ITRDetailsTag;
							dataRow["Col1"] = this.sprITRDetails_Sheet1.Cells[this.i, 0].Text;
							dataRow["Col2"] = Conversion.Val(this.sprITRDetails_Sheet1.Cells[this.i, 1].Text);
							dataRow["ITRType"] = "ITR-6";
							this.dtOL_Sale.Rows.Add(dataRow);
							this.i++;
						}
						this.sprOL_Change(null, null);
					}
					break;
				}
				case "OL_RecOth":
				{
					this.sprOL_Sheet1.Cells[9, 2].Value = Conversion.Val(this.txtITRDetails.Text);
					this.dtOL_RecOth.Clear();
					checked
					{
						int lastRow = this.sprITRDetails_Sheet1.NonEmptyRowCount - 1;
						this.i = 0;
						while (this.i <= lastRow)
						{
							DataRow dataRow = this.dtOL_RecOth.NewRow();
							dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
							dataRow["AY"] = TPITRMod1.strAY;
							dataRow["Description"] = this.ITRDetailsTag;
							dataRow["Col1"] = this.sprITRDetails_Sheet1.Cells[this.i, 0].Text;
							dataRow["Col2"] = Conversion.Val(this.sprITRDetails_Sheet1.Cells[this.i, 1].Text);
							dataRow["Col3"] = this.sprITRDetails_Sheet1.Cells[this.i, 2].Text;
							dataRow["ITRType"] = "ITR-6";
							this.dtOL_RecOth.Rows.Add(dataRow);
							this.i++;
						}
						this.sprOL_Change(null, null);
					}
					break;
				}
				case "OL_Payment":
				{
					this.sprOL_Sheet1.Cells[17, 2].Value = Conversion.Val(this.txtITRDetails.Text);
					this.dtOL_Payment.Clear();
					checked
					{
						int lastRow = this.sprITRDetails_Sheet1.NonEmptyRowCount - 1;
						this.i = 0;
						while (this.i <= lastRow)
						{
							DataRow dataRow = this.dtOL_Payment.NewRow();
							dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
							dataRow["AY"] = TPITRMod1.strAY;
							dataRow["Description"] = this.ITRDetailsTag;
							dataRow["Col1"] = this.sprITRDetails_Sheet1.Cells[this.i, 0].Text;
							dataRow["Col2"] = Conversion.Val(this.sprITRDetails_Sheet1.Cells[this.i, 1].Text);
							dataRow["ITRType"] = "ITR-6";
							this.dtOL_Payment.Rows.Add(dataRow);
							this.i++;
						}
						this.sprOL_Change(null, null);
					}
					break;
				}
			}
		}
	}
}
