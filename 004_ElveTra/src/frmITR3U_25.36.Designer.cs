#pragma warning disable CS1591

using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR3U_25 : System.Windows.Forms.Form
	{
		private void btnITRDetails_Click(object sender, System.EventArgs e)
		{
			grbITRDetails.Visible = false;
			sprITRDetails_Change(null, null);
			string strTag = ITRDetailsTag;
			switch (strTag)
			{
				case "LTCG_Improve":
                    {
                        for (short c = 4, loopTo = Conversions.ToShort(sprLTCGLand_Sheet1.ColumnCount - 1); c <= loopTo; c += 1)
                        {
                            double SaleValue = 0, PuchaseValue = 0;
                            for (short j = 0, loopTo1 = Conversions.ToShort(sprITRDetails_Sheet1.NonEmptyRowCount - 1); j <= loopTo1; j += 1)
                            {
                                if (Operators.ConditionalCompareObjectEqual(sprITRDetails_Sheet1.Cells[j, 0].Value, c - 3, false))
                                {
                                    SaleValue += Conversion.Val(sprITRDetails_Sheet1.Cells[j, 1].Value);
                                    PuchaseValue += Conversion.Val(sprITRDetails_Sheet1.Cells[j, 3].Value);
                                }
                            }
                            if (Information.IsDate(sprLTCGLand_Sheet1.Cells[22, c].Text) & Information.IsDate(sprLTCGLand_Sheet1.Cells[23, c].Text))
                            {
                                if (DateTime.Compare(Conversions.ToDate(sprLTCGLand_Sheet1.Cells[22, c].Text), Conversions.ToDate("23/07/2024")) < 0 & DateTime.Compare(Conversions.ToDate(sprLTCGLand_Sheet1.Cells[23, c].Text), Conversions.ToDate("23/07/2024")) >= 0)
                                    sprLTCGLand_Sheet1.Cells[8, c].Value = SaleValue;
                                else
                                    sprLTCGLand_Sheet1.Cells[8, c].Value = PuchaseValue;
                            }
                        }
                        dtLTCG_Improve.Clear();
                        for (short i = 0, loopTo2 = Conversions.ToShort(sprITRDetails_Sheet1.NonEmptyRowCount - 1); i <= loopTo2; i += 1)
                        {
                            var objNewRow = dtLTCG_Improve.NewRow();
                            objNewRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            objNewRow["AY"] = TPITRMod1.strAY;
                            objNewRow["Description"] = ITRDetailsTag;
                            objNewRow["Col1"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 0].Value);
                            objNewRow["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Value);
                            objNewRow["Col3"] = sprITRDetails_Sheet1.Cells[i, 2].Text;
                            objNewRow["Col4"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 3].Value);
                            objNewRow["ITRType"] = "ITR-3";
                            dtLTCG_Improve.Rows.Add(objNewRow);
                        }
                        sprLTCGLand_Change(null, null);
                        break;
                    }

				case "ESOP":
                    {
                        dtESOP.Clear();
                        for (short i = 0, loopTo3 = Conversions.ToShort(sprITRDetails_Sheet1.NonEmptyRowCount - 1); i <= loopTo3; i += 1)
                        {
                            var objNewRow = dtESOP.NewRow();
                            objNewRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            objNewRow["AY"] = TPITRMod1.strAY;
                            objNewRow["Description"] = ITRDetailsTag;
                            objNewRow["Col1"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 0].Value);
                            objNewRow["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
                            objNewRow["Col3"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 2].Value);
                            objNewRow["ITRType"] = "ITR-3";
                            dtESOP.Rows.Add(objNewRow);
                        }

                        break;
                    }

				case "Sal_89A":
                    {
                        dtSal_89A.Clear();
                        for (short i = 0, loopTo4 = Conversions.ToShort(sprSalary_Sheet1.NonEmptyRowCount - 1); i <= loopTo4; i += 1)
                            sprSalary_Sheet1.Cells[i, 8].Value = 0;
                        for (short i = 0, loopTo5 = Conversions.ToShort(sprITRDetails_Sheet1.NonEmptyRowCount - 1); i <= loopTo5; i += 1)
                        {
                            var objNewRow = dtSal_89A.NewRow();
                            objNewRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            objNewRow["AY"] = TPITRMod1.strAY;
                            objNewRow["Description"] = ITRDetailsTag;
                            objNewRow["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            objNewRow["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
                            objNewRow["Col3"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 2].Value);
                            objNewRow["ITRType"] = "ITR-3";
                            dtSal_89A.Rows.Add(objNewRow);
                        }

                        for (short i = 0, loopTo6 = Conversions.ToShort(sprSalary_Sheet1.NonEmptyRowCount - 1); i <= loopTo6; i += 1)
                        {
                            for (short j = 0, loopTo7 = Conversions.ToShort(sprITRDetails_Sheet1.NonEmptyRowCount - 1); j <= loopTo7; j += 1)
                            {
                                if (i + 1 == Conversion.Val(sprITRDetails_Sheet1.Cells[j, 0].Value))
                                    sprSalary_Sheet1.Cells[i, 8].Value = Conversion.Val(sprSalary_Sheet1.Cells[i, 8].Value) + Conversion.Val(sprITRDetails_Sheet1.Cells[j, 2].Value);
                            }
                        }

                        sprSalary_Change(null, null);
                        break;
                    }

				case "LTCG_Land":
                    {
                        dtLTCG_Land.Clear();
                        int loopTo8 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo8; i++)
                        {
                            var objNewRow = dtLTCG_Land.NewRow();
                            objNewRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            objNewRow["AY"] = TPITRMod1.strAY;
                            objNewRow["Description"] = ITRDetailsTag;
                            objNewRow["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            objNewRow["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
                            objNewRow["Col3"] = sprITRDetails_Sheet1.Cells[i, 2].Text;
                            objNewRow["Col4"] = sprITRDetails_Sheet1.Cells[i, 3].Text;
                            objNewRow["Col5"] = sprITRDetails_Sheet1.Cells[i, 4].Text;
                            objNewRow["Col6"] = sprITRDetails_Sheet1.Cells[i, 5].Text;
                            objNewRow["Col7"] = sprITRDetails_Sheet1.Cells[i, 6].Text;
                            objNewRow["Col8"] = sprITRDetails_Sheet1.Cells[i, 7].Text;
                            objNewRow["Col9"] = sprITRDetails_Sheet1.Cells[i, 8].Text;
                            objNewRow["ITRType"] = "ITR-3";
                            dtLTCG_Land.Rows.Add(objNewRow);
                        }

                        break;
                    }

				case "LTCG_2a":
                    {
                        sprLTCG_Sheet1.Cells[1, 4].Value = Interaction.IIf(Conversion.Val(sprITRDetails_Sheet1.Cells[0, 0].Value) > Conversion.Val(sprITRDetails_Sheet1.Cells[0, 1].Value), Conversion.Val(sprITRDetails_Sheet1.Cells[0, 0].Value), Conversion.Val(sprITRDetails_Sheet1.Cells[0, 1].Value));
                        dtLTCG_2a.Clear();
                        int loopTo9 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo9; i++)
                        {
                            var objNewRow = dtLTCG_2a.NewRow();
                            objNewRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            objNewRow["AY"] = TPITRMod1.strAY;
                            objNewRow["Description"] = ITRDetailsTag;
                            objNewRow["Col1"] = Conversion.Val(sprITRDetails_Sheet1.Cells[0, 0].Value);
                            objNewRow["Col2"] = sprITRDetails_Sheet1.Cells[0, 1].Text;
                            objNewRow["ITRType"] = "ITR-3";
                            dtLTCG_2a.Rows.Add(objNewRow);
                        }

                        sprLTCG_Change(null, null);
                        break;
                    }

				case "LTCG_2dDed":
                    {
                        if (Conversion.Val(sprLTCG_Sheet1.Cells[3, 4].Value) > Conversion.Val(sprLTCG_Sheet1.Cells[3, 5].Value))
                        {
                            sprLTCG_Sheet1.Cells[4, 4].Value = Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(sprLTCG_Sheet1.Cells[3, 4].Value), Conversion.Val(sprLTCG_Sheet1.Cells[3, 4].Value), Conversion.Val(txtITRDetails.Text));
                        }
                        else
                        {
                            sprLTCG_Sheet1.Cells[4, 5].Value = Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(sprLTCG_Sheet1.Cells[3, 5].Value), Conversion.Val(sprLTCG_Sheet1.Cells[3, 5].Value), Conversion.Val(txtITRDetails.Text));
                        }

                        dtLTCG_2dDed.Clear();
                        int loopTo10 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo10; i++)
                        {
                            var objNewRow = dtLTCG_2dDed.NewRow();
                            objNewRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            objNewRow["AY"] = TPITRMod1.strAY;
                            objNewRow["Description"] = ITRDetailsTag;
                            objNewRow["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            objNewRow["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Value);
                            objNewRow["ITRType"] = "ITR-3";
                            dtLTCG_2dDed.Rows.Add(objNewRow);
                        }

                        break;
                    }

				case "LTCG_3dDed":
                    {
                        sprLTCG_Sheet1.Cells[14, 4].Value = Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(sprLTCG_Sheet1.Cells[13, 4].Value), Conversion.Val(sprLTCG_Sheet1.Cells[13, 4].Value), Conversion.Val(txtITRDetails.Text));
                        break;
                    }

				case "LTCG_4dDed":
                    {
                        sprLTCG_Sheet1.Cells[24, 4].Value = Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(sprLTCG_Sheet1.Cells[23, 4].Value), Conversion.Val(sprLTCG_Sheet1.Cells[23, 4].Value), Conversion.Val(txtITRDetails.Text));
                        break;
                    }

				case "LTCG_5eDed":
                    {
                        sprLTCG_Sheet1.Cells[39, 4].Value = Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(sprLTCG_Sheet1.Cells[37, 4].Value), Conversion.Val(sprLTCG_Sheet1.Cells[37, 4].Value), Conversion.Val(txtITRDetails.Text));
                        break;
                    }

				case "LTCG_6bDed":
                    {
                        sprLTCG_Sheet1.Cells[43, 4].Value = Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(sprLTCG_Sheet1.Cells[42, 4].Value), Conversion.Val(sprLTCG_Sheet1.Cells[42, 4].Value), Conversion.Val(txtITRDetails.Text));
                        break;
                    }

				case "LTCG_7dDed":
                    {
                        sprLTCG_Sheet1.Cells[58, 4].Value = Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(sprLTCG_Sheet1.Cells[57, 4].Value), Conversion.Val(sprLTCG_Sheet1.Cells[57, 4].Value), Conversion.Val(txtITRDetails.Text));
                        break;
                    }

				case "LTCG_8eDed":
                    {
                        sprLTCG_Sheet1.Cells[73, 4].Value = Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(sprLTCG_Sheet1.Cells[71, 4].Value), Conversion.Val(sprLTCG_Sheet1.Cells[71, 4].Value), Conversion.Val(txtITRDetails.Text));
                        break;
                    }

				case "LTCG_10dDed":
                    {
                        sprLTCG_Sheet1.Cells[95, 4].Value = Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(sprLTCG_Sheet1.Cells[94, 4].Value), Conversion.Val(sprLTCG_Sheet1.Cells[94, 4].Value), Conversion.Val(txtITRDetails.Text));
                        dtLTCG_10dDed.Clear();
                        int loopTo11 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo11; i++)
                        {
                            var objNewRow = dtLTCG_10dDed.NewRow();
                            objNewRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            objNewRow["AY"] = TPITRMod1.strAY;
                            objNewRow["Description"] = ITRDetailsTag;
                            objNewRow["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            objNewRow["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            objNewRow["ITRType"] = "ITR-3";
                            dtLTCG_10dDed.Rows.Add(objNewRow);
                        }

                        sprLTCG_Change(null, null);
                        break;
                    }

				case "LTCG_DeemedInc":
                    {
                        sprLTCG_Sheet1.Cells[152, 4].Value = Conversion.Val(txtITRDetails.Text);
                        dtLTCG_DeemedInc.Clear();
                        int loopTo12 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo12; i++)
                        {
                            var objNewRow = dtLTCG_DeemedInc.NewRow();
                            objNewRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            objNewRow["AY"] = TPITRMod1.strAY;
                            objNewRow["Description"] = ITRDetailsTag;
                            objNewRow["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            objNewRow["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
                            objNewRow["Col3"] = sprITRDetails_Sheet1.Cells[i, 2].Value;
                            objNewRow["Col4"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 3].Value);
                            objNewRow["Col5"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 4].Value);
                            objNewRow["Col6"] = sprITRDetails_Sheet1.Cells[i, 5].Text;
                            objNewRow["ITRType"] = "ITR-3";
                            dtLTCG_DeemedInc.Rows.Add(objNewRow);
                        }

                        break;
                    }

				case "LTCG_LandDed":
                    {
                        for (short c = 4, loopTo13 = Conversions.ToShort(sprLTCGLand_Sheet1.ColumnCount - 1); c <= loopTo13; c += 1)
                        {
                            var HRefCell = new FarPoint.Win.Spread.CellType.ButtonCellType();
                            double SaleValue = 0d;
                            for (short j = 0, loopTo14 = Conversions.ToShort(sprITRDetails_Sheet1.NonEmptyRowCount - 1); j <= loopTo14; j += 1)
                            {
                                if (Operators.ConditionalCompareObjectEqual(sprITRDetails_Sheet1.Cells[j, 0].Value, c - 3, false))
                                    SaleValue += Conversion.Val(sprITRDetails_Sheet1.Cells[j, 2].Value);
                            }

                            if (SaleValue == 0d)
                            {
                                HRefCell.Text = "Details";
                                sprLTCGLand_Sheet1.Cells[14, c].CellType = HRefCell;
                                sprLTCGLand_Sheet1.Cells[14, c].Value = 0;
                            }
                            else
                            {
                                HRefCell.Text = Conversions.ToString(SaleValue);
                                sprLTCGLand_Sheet1.Cells[14, c].CellType = HRefCell;
                                sprLTCGLand_Sheet1.Cells[14, c].Value = SaleValue;
                            }
                        }

                        dtLTCG_LandDed.Clear();
                        int loopTo15 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo15; i++)
                        {
                            var objNewRow = dtLTCG_LandDed.NewRow();
                            objNewRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            objNewRow["AY"] = TPITRMod1.strAY;
                            objNewRow["Description"] = ITRDetailsTag;
                            objNewRow["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            objNewRow["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
                            objNewRow["Col3"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 2].Value);
                            objNewRow["ITRType"] = "ITR-3";
                            dtLTCG_LandDed.Rows.Add(objNewRow);
                        }

                        sprLTCGLand_Change(null, null);
                        break;
                    }

				case "STCG_DeemedCG":
                    {
                        var HRefCell = new FarPoint.Win.Spread.CellType.ButtonCellType();
                        if (Conversion.Val(txtITRDetails.Text) == 0d)
                        {
                            HRefCell.Text = "Details";
                            sprSTCG_Sheet1.Cells[52, 4].CellType = HRefCell;
                            sprSTCG_Sheet1.Cells[52, 4].Value = 0;
                        }
                        else
                        {
                            HRefCell.Text = Conversions.ToString(Conversion.Val(txtITRDetails.Text));
                            sprSTCG_Sheet1.Cells[52, 4].CellType = HRefCell;
                            sprSTCG_Sheet1.Cells[52, 4].Value = Conversion.Val(txtITRDetails.Text);
                        }

                        dtSTCG_DeemedCG.Clear();
                        int loopTo16 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo16; i++)
                        {
                            var objNewRow = dtSTCG_DeemedCG.NewRow();
                            objNewRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            objNewRow["AY"] = TPITRMod1.strAY;
                            objNewRow["Description"] = ITRDetailsTag;
                            objNewRow["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            objNewRow["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
                            objNewRow["Col3"] = sprITRDetails_Sheet1.Cells[i, 2].Text;
                            objNewRow["Col4"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 3].Text);
                            objNewRow["Col5"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 4].Text);
                            objNewRow["ITRType"] = "ITR-3";
                            dtSTCG_DeemedCG.Rows.Add(objNewRow);
                        }

                        break;
                    }

				case "STCG_6FDed":
                    {
                        var HRefCell = new FarPoint.Win.Spread.CellType.ButtonCellType();
                        if (Conversion.Val(txtITRDetails.Text) == 0d)
                        {
                            HRefCell.Text = "Details";
                            sprSTCG_Sheet1.Cells[49, 4].CellType = HRefCell;
                            sprSTCG_Sheet1.Cells[49, 4].Value = 0;
                        }
                        else
                        {
                            HRefCell.Text = Conversions.ToString(Conversion.Val(txtITRDetails.Text));
                            sprSTCG_Sheet1.Cells[49, 4].CellType = HRefCell;
                            sprSTCG_Sheet1.Cells[49, 4].Value = Conversion.Val(txtITRDetails.Text);
                        }

                        dtSTCG_6FDed.Clear();
                        int loopTo17 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo17; i++)
                        {
                            var objNewRow = dtSTCG_6FDed.NewRow();
                            objNewRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            objNewRow["AY"] = TPITRMod1.strAY;
                            objNewRow["Description"] = ITRDetailsTag;
                            objNewRow["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            objNewRow["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            objNewRow["ITRType"] = "ITR-3";
                            dtSTCG_6FDed.Rows.Add(objNewRow);
                        }

                        break;
                    }

				case "STCG_Land":
                    {
                        dtSTCG_Land.Clear();
                        int loopTo18 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo18; i++)
                        {
                            var objNewRow = dtSTCG_Land.NewRow();
                            objNewRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            objNewRow["AY"] = TPITRMod1.strAY;
                            objNewRow["Description"] = ITRDetailsTag;
                            objNewRow["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            objNewRow["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
                            objNewRow["Col3"] = sprITRDetails_Sheet1.Cells[i, 2].Text;
                            objNewRow["Col4"] = sprITRDetails_Sheet1.Cells[i, 3].Text;
                            objNewRow["Col5"] = sprITRDetails_Sheet1.Cells[i, 4].Text;
                            objNewRow["Col6"] = sprITRDetails_Sheet1.Cells[i, 5].Text;
                            objNewRow["Col7"] = sprITRDetails_Sheet1.Cells[i, 6].Text;
                            objNewRow["Col8"] = sprITRDetails_Sheet1.Cells[i, 7].Text;
                            objNewRow["Col9"] = sprITRDetails_Sheet1.Cells[i, 8].Text;
                            objNewRow["ITRType"] = "ITR-3";
                            dtSTCG_Land.Rows.Add(objNewRow);
                        }

                        break;
                    }

				case "STCG_LandDed":
                    {
                        for (short c = 4, loopTo19 = Conversions.ToShort(sprSTCGLand_Sheet1.ColumnCount - 1); c <= loopTo19; c += 1)
                        {
                            var HRefCell = new FarPoint.Win.Spread.CellType.ButtonCellType();
                            double SaleValue = 0d;
                            for (short j = 0, loopTo20 = Conversions.ToShort(sprITRDetails_Sheet1.NonEmptyRowCount - 1); j <= loopTo20; j += 1)
                            {
                                if (Conversion.Val(sprITRDetails_Sheet1.Cells[j, 0].Value) == (double)(c - 3))
                                    SaleValue += Conversion.Val(sprITRDetails_Sheet1.Cells[j, 2].Value);
                            }

                            if (SaleValue == 0d)
                            {
                                HRefCell.Text = "Details";
                                sprSTCGLand_Sheet1.Cells[11, c].CellType = HRefCell;
                                sprSTCGLand_Sheet1.Cells[11, c].Value = 0;
                            }
                            else
                            {
                                HRefCell.Text = Conversions.ToString(SaleValue);
                                sprSTCGLand_Sheet1.Cells[11, c].CellType = HRefCell;
                                sprSTCGLand_Sheet1.Cells[11, c].Value = SaleValue;
                            }
                        }

                        dtSTCG_LandDed.Clear();
                        int loopTo21 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo21; i++)
                        {
                            var objNewRow = dtSTCG_LandDed.NewRow();
                            objNewRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            objNewRow["AY"] = TPITRMod1.strAY;
                            objNewRow["Description"] = ITRDetailsTag;
                            objNewRow["Col1"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 0].Value);
                            objNewRow["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
                            objNewRow["Col3"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 2].Value);
                            objNewRow["ITRType"] = "ITR-3";
                            dtSTCG_LandDed.Rows.Add(objNewRow);
                        }

                        sprSTCGLand_Change(null, null);
                        break;
                    }

				case "STCG_2a":
                    {
                        sprSTCG_Sheet1.Cells[1, 4].Value = Interaction.IIf(Conversion.Val(sprITRDetails_Sheet1.Cells[0, 0].Value) > Conversion.Val(sprITRDetails_Sheet1.Cells[0, 1].Value), Conversion.Val(sprITRDetails_Sheet1.Cells[0, 0].Value), Conversion.Val(sprITRDetails_Sheet1.Cells[0, 1].Value));
                        dtSTCG_2a.Clear();
                        int loopTo22 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo22; i++)
                        {
                            var objNewRow = dtSTCG_2a.NewRow();
                            objNewRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            objNewRow["AY"] = TPITRMod1.strAY;
                            objNewRow["Description"] = ITRDetailsTag;
                            objNewRow["Col1"] = Conversion.Val(sprITRDetails_Sheet1.Cells[0, 0].Value);
                            objNewRow["Col2"] = sprITRDetails_Sheet1.Cells[0, 1].Text;
                            objNewRow["ITRType"] = "ITR-3";
                            dtSTCG_2a.Rows.Add(objNewRow);
                        }

                        sprSTCG_Change(null, null);
                        break;
                    }

				case "PL_TR_OOR":
                    {
                        sprTrading_Sheet1.Cells[4, 6].Value = Conversion.Val(txtITRDetails.Text);
                        dtPL_TR_OOR.Clear();
                        int loopTo23 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo23; i++)
                        {
                            var objNewRow = dtPL_TR_OOR.NewRow();
                            objNewRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            objNewRow["AY"] = TPITRMod1.strAY;
                            objNewRow["Description"] = ITRDetailsTag;
                            objNewRow["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            objNewRow["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            objNewRow["ITRType"] = "ITR-3";
                            dtPL_TR_OOR.Rows.Add(objNewRow);
                        }

                        sprTrading_Change(null, null);
                        break;
                    }

				case "PL_TR_ODE":
                    {
                        sprTrading_Sheet1.Cells[25, 6].Value = Conversion.Val(txtITRDetails.Text);
                        dtPL_TR_ODE.Clear();
                        int loopTo24 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo24; i++)
                        {
                            var objNewRow = dtPL_TR_ODE.NewRow();
                            objNewRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            objNewRow["AY"] = TPITRMod1.strAY;
                            objNewRow["Description"] = ITRDetailsTag;
                            objNewRow["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            objNewRow["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            objNewRow["ITRType"] = "ITR-3";
                            dtPL_TR_ODE.Rows.Add(objNewRow);
                        }

                        sprTrading_Change(null, null);
                        break;
                    }

				case "PL_AOI":
                    {
                        sprPLAccount_Sheet1.Cells[12, 6].Value = Conversion.Val(txtITRDetails.Text);
                        dtPL_AOI.Clear();
                        int loopTo25 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo25; i++)
                        {
                            var objNewRow = dtPL_AOI.NewRow();
                            objNewRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            objNewRow["AY"] = TPITRMod1.strAY;
                            objNewRow["Description"] = ITRDetailsTag;
                            objNewRow["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            objNewRow["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            objNewRow["ITRType"] = "ITR-3";
                            dtPL_AOI.Rows.Add(objNewRow);
                        }

                        sprPLAccount_Change(null, null);
                        break;
                    }

				case "PL_OthEx":
                    {
                        sprPLAccount_Sheet1.Cells[82, 6].Value = Conversion.Val(txtITRDetails.Text);
                        dtPL_OthEx.Clear();
                        int loopTo26 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo26; i++)
                        {
                            if (Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Value) != 0d)
                            {
                                var objNewRow = dtPL_OthEx.NewRow();
                                objNewRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                objNewRow["AY"] = TPITRMod1.strAY;
                                objNewRow["Description"] = ITRDetailsTag;
                                objNewRow["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                                objNewRow["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Value);
                                objNewRow["ITRType"] = "ITR-3";
                                dtPL_OthEx.Rows.Add(objNewRow);
                            }
                        }

                        sprPLAccount_Change(null, null);
                        break;
                    }

				case "PL_BadD":
                    {
                        sprPLAccount_Sheet1.Cells[83, 6].Value = Conversion.Val(txtITRDetails.Text);
                        dtPL_BadD.Clear();
                        int loopTo27 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo27; i++)
                        {
                            var objNewRow = dtPL_BadD.NewRow();
                            objNewRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            objNewRow["AY"] = TPITRMod1.strAY;
                            objNewRow["Description"] = ITRDetailsTag;
                            objNewRow["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            objNewRow["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            objNewRow["Col3"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 2].Text);
                            objNewRow["ITRType"] = "ITR-3";
                            dtPL_BadD.Rows.Add(objNewRow);
                        }

                        sprPLAccount_Change(null, null);
                        break;
                    }

				case "PL_OthBadD":
                    {
                        sprPLAccount_Sheet1.Cells[84, 6].Value = Conversion.Val(txtITRDetails.Text);
                        dtPL_OthBadD.Clear();
                        int loopTo28 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo28; i++)
                        {
                            var objNewRow = dtPL_OthBadD.NewRow();
                            objNewRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            objNewRow["AY"] = TPITRMod1.strAY;
                            objNewRow["Description"] = ITRDetailsTag;
                            objNewRow["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            objNewRow["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
                            objNewRow["Col3"] = sprITRDetails_Sheet1.Cells[i, 2].Text;
                            objNewRow["Col4"] = sprITRDetails_Sheet1.Cells[i, 3].Text;
                            objNewRow["Col5"] = sprITRDetails_Sheet1.Cells[i, 4].Text;
                            objNewRow["Col6"] = sprITRDetails_Sheet1.Cells[i, 5].Text;
                            objNewRow["Col7"] = sprITRDetails_Sheet1.Cells[i, 6].Text;
                            objNewRow["Col8"] = sprITRDetails_Sheet1.Cells[i, 7].Text;
                            objNewRow["Col9"] = sprITRDetails_Sheet1.Cells[i, 8].Text;
                            objNewRow["Col10"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 9].Text);
                            objNewRow["ITRType"] = "ITR-3";
                            dtPL_OthBadD.Rows.Add(objNewRow);
                        }

                        sprPLAccount_Change(null, null);
                        break;
                    }

				case "PL_44AE":
                    {
                        sprPLAccount_Sheet1.Cells[118, 6].Value = Conversion.Val(txtITRDetails.Text);
                        dtPL_44AE.Clear();
                        int loopTo29 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo29; i++)
                        {
                            var objNewRow = dtPL_44AE.NewRow();
                            objNewRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            objNewRow["AY"] = TPITRMod1.strAY;
                            objNewRow["Description"] = ITRDetailsTag;
                            objNewRow["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            objNewRow["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
                            objNewRow["Col3"] = sprITRDetails_Sheet1.Cells[i, 2].Text;
                            objNewRow["Col4"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 3].Text);
                            objNewRow["Col5"] = sprITRDetails_Sheet1.Cells[i, 4].Text;
                            objNewRow["ITRType"] = "ITR-3";
                            dtPL_44AE.Rows.Add(objNewRow);
                        }

                        sprPLAccount_Change(null, null);
                        break;
                    }

				case "BP_Exempt":
                    {
                        sprSchBP_Sheet1.Cells[28, 5].Value = Conversion.Val(txtITRDetails.Text);
                        dtBP_Exempt.Clear();
                        int loopTo30 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo30; i++)
                        {
                            var objNewRow = dtBP_Exempt.NewRow();
                            objNewRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            objNewRow["AY"] = TPITRMod1.strAY;
                            objNewRow["Description"] = ITRDetailsTag;
                            objNewRow["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            objNewRow["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            objNewRow["ITRType"] = "ITR-3";
                            dtBP_Exempt.Rows.Add(objNewRow);
                        }

                        sprSchBP_Change(null, null);
                        break;
                    }

				case "BP_IncCredited":
                    {
                        sprITRDetails_Sheet1.Columns[0].Locked = false;
                        sprSchBP_Sheet1.Cells[7, 5].Value = Conversion.Val(txtITRDetails.Text);
                        dtBP_IncCredited.Clear();
                        int loopTo31 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo31; i++)
                        {
                            var objNewRow = dtBP_IncCredited.NewRow();
                            objNewRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            objNewRow["AY"] = TPITRMod1.strAY;
                            objNewRow["Description"] = ITRDetailsTag;
                            objNewRow["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            objNewRow["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            objNewRow["ITRType"] = "ITR-3";
                            dtBP_IncCredited.Rows.Add(objNewRow);
                        }

                        sprSchBP_Change(null, null);
                        break;
                    }
			}
		}
	}
}

#pragma warning restore CS1591
