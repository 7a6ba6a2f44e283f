using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR6_25 : System.Windows.Forms.Form
    {
        private void ITRDetailsSheet()
        {
            string[] arrSection = null;

            FarPoint.Win.Spread.CellType.TextCellType objTextCellType = new FarPoint.Win.Spread.CellType.TextCellType();

            FarPoint.Win.Spread.CellType.NumberCellType objTextMoney = new FarPoint.Win.Spread.CellType.NumberCellType();

            objTextMoney.MaximumValue = Conversions.ToDouble("999999999999");
            objTextMoney.MinimumValue = Conversions.ToDouble("-999999999999");
            objTextMoney.DecimalPlaces = 0;
            sprITRDetails_Sheet1.Columns.Count = 2;
            switch (ITRDetailsTag ?? "")
            {
                case "LTCG_2dDed":
                case "LTCG_3dDed":
                case "LTCG_4dDed":
                case "LTCG_5eDed":
                case "LTCG_6bDed":
                case "LTCG_7dDed":
                case "LTCG_8eDed":
                case "LTCG_9dDed":
                    {
                        {
                            var withBlock = sprITRDetails_Sheet1;
                            withBlock.Columns.Count = 2;
                            withBlock.Columns[0].Label = "Section";

                            FarPoint.Win.Spread.CellType.ComboBoxCellType objComboCellType;
                            switch (ITRDetailsTag ?? "")
                            {
                                case "LTCG_2dDed":
                                    {
                                        arrSection = new[] { "54EC", "54EE" };
                                        grbITRDetails.Text = "Deduction Details of LTCG Sr No.2d";
                                        break;
                                    }

                                case "LTCG_3dDed":
                                    {
                                        arrSection = new[] { "54EE", "54F" };
                                        grbITRDetails.Text = "Deduction Details of LTCG Sr No. 3d";
                                        break;
                                    }

                                case "LTCG_4dDed":
                                    {
                                        arrSection = new[] { "54EE", "54F" };
                                        grbITRDetails.Text = "Deduction Details of LTCG Sr No.4d";
                                        break;
                                    }

                                case "LTCG_5eDed":
                                    {
                                        arrSection = new[] { "54EE", "54F" };
                                        grbITRDetails.Text = "Deduction Details of LTCG Sr No.5e";
                                        break;
                                    }

                                case "LTCG_6bDed":
                                    {
                                        arrSection = new[] { "54EE", "54F" };
                                        grbITRDetails.Text = "Deduction Details of LTCG Sr No.6d";
                                        break;
                                    }

                                case "LTCG_7dDed":
                                    {
                                        arrSection = new[] { "54EE", "54F" };
                                        grbITRDetails.Text = "Deduction Details of LTCG Sr No.7d";
                                        break;
                                    }

                                case "LTCG_8eDed":
                                    {
                                        arrSection = new[] { "54EE", "54F" };
                                        grbITRDetails.Text = "Deduction Details of LTCG Sr No.8e";
                                        break;
                                    }

                                case "LTCG_9dDed":
                                    {
                                        arrSection = new[] { "54D", "54EE", "54G", "54GA" };
                                        grbITRDetails.Text = "Deduction Details of LTCG Sr No.9d";
                                        break;
                                    }
                            }

                            objComboCellType = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
                            objComboCellType.Items = arrSection;
                            withBlock.Columns[0].CellType = objComboCellType;
                            withBlock.Columns[0].Width = 100f;
                            withBlock.Columns[1].Label = "Amount";
                            withBlock.Columns[1].CellType = objTextMoney;
                            withBlock.Columns[1].Width = 100f;
                            grbITRDetails.Size = new System.Drawing.Size(540, 196);
                            grbITRDetails.Location = new System.Drawing.Point(391, 221);
                            break;
                        }
                    }

                case "LTCG_Improve":
                    {
                        var objMaskCellType = new FarPoint.Win.Spread.CellType.MaskCellType();
                        objMaskCellType.Mask = "####-##";
                        grbITRDetails.Text = "LTCG Improvement Details";
                        {
                            var withBlock1 = sprITRDetails_Sheet1;
                            withBlock1.Columns.Count = 4;
                            withBlock1.Columns[0].Label = "Property No.";
                            withBlock1.Columns[1].Label = "Improvement Cost";
                            withBlock1.Columns[1].CellType = objTextMoney;
                            withBlock1.Columns[2].Label = "Improvement F.Y.";
                            withBlock1.Columns[2].CellType = objMaskCellType;
                            withBlock1.Columns[3].Label = "Cost Of Improvement Index";
                            withBlock1.Columns[3].CellType = objTextMoney;
                            withBlock1.Columns[3].Width = 100f;
                            grbITRDetails.Size = new System.Drawing.Size(540, 196);
                            grbITRDetails.Location = new System.Drawing.Point(391, 221);
                            break;
                        }
                    }

                case "LTCG_10dDed":
                    {
                        {
                            var withBlock2 = sprITRDetails_Sheet1;
                            withBlock2.Columns.Count = 2;
                            grbITRDetails.Text = "Deduction Details";
                            withBlock2.Columns[0].Label = "Section of LTCG Sr No.10d";
                            string[] arrSection4 = { "54D", "54F", "54G", "54GA" };
                            var objComboCellType = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
                            objComboCellType.Items = arrSection4;
                            withBlock2.Columns[0].CellType = objComboCellType;
                            withBlock2.Columns[0].Width = 100f;
                            withBlock2.Columns[1].Label = "Amount";
                            withBlock2.Columns[1].CellType = objTextMoney;
                            withBlock2.Columns[1].Width = 100f;
                            grbITRDetails.Size = new System.Drawing.Size(540, 196);
                            grbITRDetails.Location = new System.Drawing.Point(391, 221);
                            break;
                        }
                    }

                case "LTCG_DeemedInc":
                    {
                        {
                            var withBlock3 = sprITRDetails_Sheet1;
                            withBlock3.Columns.Count = 6;
                            grbITRDetails.Text = "LTCG Deemed Details";
                            withBlock3.Columns[0].Label = "Previous year in which asset transferred";
                            withBlock3.Columns[0].CellType = objTextCellType;
                            withBlock3.Columns[0].Width = 120f;
                            withBlock3.Columns[1].Label = "Section under which deduction claimed in that year";
                            string[] ArrTextType = { "54", "54D", "54F", "54G", "54GA" };
                            var objComboCellType = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
                            objComboCellType.Items = ArrTextType;
                            withBlock3.Columns[1].CellType = objComboCellType;
                            withBlock3.Columns[1].Width = 150f;
                            withBlock3.Columns[2].Label = "Year in which new asset acquired/constructed";
                            withBlock3.Columns[2].CellType = objTextCellType;
                            withBlock3.Columns[2].Width = 150f;
                            withBlock3.Columns[3].Label = "Amount utilised for New Asset out of Capital Gains account";
                            withBlock3.Columns[3].CellType = objTextMoney;
                            withBlock3.Columns[3].Width = 190f;
                            withBlock3.Columns[4].Label = "Amount not used for new asset or remained unutilized in Capital gains account (X)";
                            withBlock3.Columns[4].CellType = objTextMoney;
                            withBlock3.Columns[4].Width = 170f;
                            withBlock3.Columns[5].Label = "Whether date of limitation / withdrawal was before 23rd July 2024";
                            ArrTextType = new[] { "Yes", "No" };
                            objComboCellType = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
                            objComboCellType.Items = ArrTextType;
                            withBlock3.Columns[5].CellType = objComboCellType;
                            withBlock3.Columns[5].Width = 15f;
                            grbITRDetails.Size = new System.Drawing.Size(840, 196);
                            grbITRDetails.Location = new System.Drawing.Point(391, 221);
                            withBlock3.ColumnHeader.Rows.Get(0).Height = 40f;
                            break;
                        }
                    }

                case "STCG_2a": 
                case "LTCG_2a":
                    {
                        {
                            var withBlock4 = sprITRDetails_Sheet1;
                            withBlock4.ColumnCount = 2;
                            withBlock4.RowCount = 1;
                            grbITRDetails.Text = "From slump sale";
                            withBlock4.Columns[0].Label = "Fair market value as per Rule 11UAE(2)";
                            withBlock4.Columns[0].CellType = objTextMoney;
                            withBlock4.Columns[0].Width = 120f;
                            withBlock4.Columns[1].Label = "Fair market value as per Rule 11UAE(3)";
                            withBlock4.Columns[1].CellType = objTextMoney;
                            withBlock4.Columns[1].Width = 120f;
                            grbITRDetails.Size = new System.Drawing.Size(440, 196);
                            withBlock4.ColumnHeader.Rows.Get(0).Height = 40f;
                            break;
                        }
                    }

                case "LTCG_Land":
                    {
                        var objStateType = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
                        objStateType.Items = TPITRMod1.arrStateList;
                        objStateType.MaxDrop = 10;
                        objStateType.ListOffset = 0;
                        objStateType.ListWidth = 0;
                        objStateType.Editable = true;
                        sprITRDetails_Sheet1.Columns.Count = 9;
                        grbITRDetails.Text = "LTCG Immovable property Details";
                        sprITRDetails_Sheet1.Columns[0].Label = "Property No. (1,2,3..)";
                        sprITRDetails_Sheet1.Columns[0].CellType = objTextCellType;
                        sprITRDetails_Sheet1.Columns[0].Width = 100f;
                        sprITRDetails_Sheet1.Columns[1].Label = "Name of Buyer";
                        sprITRDetails_Sheet1.Columns[1].CellType = objTextCellType;
                        sprITRDetails_Sheet1.Columns[1].Width = 100f;
                        sprITRDetails_Sheet1.Columns[2].Label = "PAN of Buyer";
                        sprITRDetails_Sheet1.Columns[2].CellType = objTextCellType;
                        sprITRDetails_Sheet1.Columns[2].Width = 100f;
                        sprITRDetails_Sheet1.Columns[3].Label = "Aadhaar of Buyer";
                        sprITRDetails_Sheet1.Columns[3].CellType = objTextCellType;
                        sprITRDetails_Sheet1.Columns[3].Width = 100f;
                        sprITRDetails_Sheet1.Columns[4].Label = "Percentage share";
                        sprITRDetails_Sheet1.Columns[4].CellType = objTextMoney;
                        sprITRDetails_Sheet1.Columns[4].Width = 100f;
                        sprITRDetails_Sheet1.Columns[5].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[5].CellType = objTextMoney;
                        sprITRDetails_Sheet1.Columns[5].Width = 100f;
                        sprITRDetails_Sheet1.Columns[6].Label = "Address of Property";
                        sprITRDetails_Sheet1.Columns[6].CellType = objTextCellType;
                        sprITRDetails_Sheet1.Columns[6].Width = 150f;
                        sprITRDetails_Sheet1.Columns[7].Label = "PinCode";
                        sprITRDetails_Sheet1.Columns[7].CellType = objTextCellType;
                        sprITRDetails_Sheet1.Columns[7].Width = 100f;
                        sprITRDetails_Sheet1.Columns[8].Label = "State";
                        sprITRDetails_Sheet1.Columns[8].CellType = objStateType;
                        sprITRDetails_Sheet1.Columns[8].Width = 100f;
                        grbITRDetails.Size = new System.Drawing.Size(840, 196);
                        grbITRDetails.Location = new System.Drawing.Point(391, 221);
                        break;
                    }

                case "LTCG_LandDed":
                    {
                        {
                            var withBlock5 = sprITRDetails_Sheet1;
                            withBlock5.Columns.Count = 3;
                            grbITRDetails.Text = "Deduction Details";
                            withBlock5.Columns[0].Label = "PropertyNo";
                            withBlock5.Columns[0].CellType = objTextMoney;
                            withBlock5.Columns[1].Width = 50f;
                            withBlock5.Columns[1].Label = "Section";
                            string[] arrSection1 = { "54D", "54EC", "54G", "54GA" };
                            var objComboCellType = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
                            objComboCellType.Items = arrSection1;
                            withBlock5.Columns[1].CellType = objComboCellType;
                            withBlock5.Columns[1].Width = 100f;
                            withBlock5.Columns[2].Label = "Amount";
                            withBlock5.Columns[2].CellType = objTextMoney;
                            withBlock5.Columns[2].Width = 100f;
                            grbITRDetails.Size = new System.Drawing.Size(540, 196);
                            grbITRDetails.Location = new System.Drawing.Point(391, 221);
                            break;
                        }
                    }

                case "STCG_DeemedCG":
                    {
                        {
                            var withBlock6 = sprITRDetails_Sheet1;
                            withBlock6.Columns.Count = 5;
                            grbITRDetails.Text = "STCG Immovable property Details";
                            withBlock6.Columns[0].Label = "Previous year in which asset transferred";
                            withBlock6.Columns[0].CellType = objTextCellType;
                            withBlock6.Columns[0].Width = 120f;
                            withBlock6.Columns[1].Label = "Section under which deduction claimed in that year";
                            string[] ArrTextType1 = { "54D", "54G", "54GA" };
                            var objComboCellType1 = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
                            objComboCellType1.Items = ArrTextType1;
                            withBlock6.Columns[1].CellType = objComboCellType1;
                            withBlock6.Columns[1].Width = 150f;
                            withBlock6.Columns[2].Label = "Year in which new asset acquired/constructed";
                            withBlock6.Columns[2].CellType = objTextCellType;
                            withBlock6.Columns[2].Width = 150f;
                            withBlock6.Columns[3].Label = "Amount utilised for New Asset out of Capital Gains account";
                            withBlock6.Columns[3].CellType = objTextMoney;
                            withBlock6.Columns[3].Width = 190f;
                            withBlock6.Columns[4].Label = "Amount not used for new asset or remained unutilized in Capital gains account (X)";
                            withBlock6.Columns[4].CellType = objTextMoney;
                            withBlock6.Columns[4].Width = 170f;
                            grbITRDetails.Size = new System.Drawing.Size(840, 196);
                            grbITRDetails.Location = new System.Drawing.Point(391, 221);
                            withBlock6.ColumnHeader.Rows.Get(0).Height = 40f;
                            break;
                        }
                    }

                case "STCG_6FDed":
                    {
                        {
                            var withBlock7 = sprITRDetails_Sheet1;
                            grbITRDetails.Text = "Deduction Details of STCG Sr No.6F";
                            withBlock7.Columns[0].Label = "Section";
                            string[] arrSection2 = { "54D", "54G", "54GA" };
                            var objComboCellType = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
                            objComboCellType.Items = arrSection2;
                            withBlock7.Columns[0].CellType = objComboCellType;
                            withBlock7.Columns[0].Width = 100f;
                            withBlock7.Columns[1].Label = "Amount";
                            withBlock7.Columns[1].CellType = objTextMoney;
                            withBlock7.Columns[1].Width = 100f;
                            grbITRDetails.Size = new System.Drawing.Size(540, 196);
                            grbITRDetails.Location = new System.Drawing.Point(391, 221);
                            break;
                        }
                    }

                case "STCG_LandDed":
                    {
                        {
                            var withBlock8 = sprITRDetails_Sheet1;
                            withBlock8.Columns.Count = 3;
                            grbITRDetails.Text = "Deduction Details of STCG Sr No.3d";
                            withBlock8.Columns[0].Label = "PropertyNo";
                            withBlock8.Columns[0].CellType = objTextMoney;
                            withBlock8.Columns[1].Width = 50f;
                            withBlock8.Columns[1].Label = "Section";
                            string[] arrSection3 = { "54D", "54G", "54GA" };
                            var objComboCellType = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
                            objComboCellType.Items = arrSection3;
                            withBlock8.Columns[1].CellType = objComboCellType;
                            withBlock8.Columns[1].Width = 100f;
                            withBlock8.Columns[2].Label = "Amount";
                            withBlock8.Columns[2].CellType = objTextMoney;
                            withBlock8.Columns[2].Width = 100f;
                            grbITRDetails.Size = new System.Drawing.Size(540, 196);
                            grbITRDetails.Location = new System.Drawing.Point(391, 221);
                            break;
                        }
                    }

                case "STCG_Land":
                    {
                        var objStateType = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
                        objStateType.Items = TPITRMod1.arrStateList;
                        objStateType.MaxDrop = 10;
                        objStateType.ListOffset = 0;
                        objStateType.ListWidth = 0;
                        objStateType.Editable = true;
                        sprITRDetails_Sheet1.Columns.Count = 9;
                        grbITRDetails.Text = "STCG Immovable property Details";
                        sprITRDetails_Sheet1.Columns[0].Label = "Property No. (1,2,3..)";
                        sprITRDetails_Sheet1.Columns[0].CellType = objTextCellType;
                        sprITRDetails_Sheet1.Columns[0].Width = 100f;
                        sprITRDetails_Sheet1.Columns[1].Label = "Name of Buyer";
                        sprITRDetails_Sheet1.Columns[1].CellType = objTextCellType;
                        sprITRDetails_Sheet1.Columns[1].Width = 100f;
                        sprITRDetails_Sheet1.Columns[2].Label = "PAN of Buyer";
                        sprITRDetails_Sheet1.Columns[2].CellType = objTextCellType;
                        sprITRDetails_Sheet1.Columns[2].Width = 100f;
                        sprITRDetails_Sheet1.Columns[3].Label = "Aadhaar of Buyer";
                        sprITRDetails_Sheet1.Columns[3].CellType = objTextCellType;
                        sprITRDetails_Sheet1.Columns[3].Width = 100f;
                        sprITRDetails_Sheet1.Columns[4].Label = "Percentage share";
                        sprITRDetails_Sheet1.Columns[4].CellType = objTextMoney;
                        sprITRDetails_Sheet1.Columns[4].Width = 100f;
                        sprITRDetails_Sheet1.Columns[5].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[5].CellType = objTextMoney;
                        sprITRDetails_Sheet1.Columns[5].Width = 100f;
                        sprITRDetails_Sheet1.Columns[6].Label = "Address of Property";
                        sprITRDetails_Sheet1.Columns[6].CellType = objTextCellType;
                        sprITRDetails_Sheet1.Columns[6].Width = 150f;
                        sprITRDetails_Sheet1.Columns[7].Label = "PinCode";
                        sprITRDetails_Sheet1.Columns[7].CellType = objTextCellType;
                        sprITRDetails_Sheet1.Columns[7].Width = 100f;
                        sprITRDetails_Sheet1.Columns[8].Label = "State";
                        sprITRDetails_Sheet1.Columns[8].CellType = objStateType;
                        sprITRDetails_Sheet1.Columns[8].Width = 100f;
                        grbITRDetails.Size = new System.Drawing.Size(840, 196);
                        grbITRDetails.Location = new System.Drawing.Point(391, 221);
                        break;
                    }

                case "BS_OthReserve":
                    {
                        {
                            var withBlock9 = sprITRDetails_Sheet1;
                            grbITRDetails.Text = "Other revenues (specify nature and amount)";
                            withBlock9.Columns[0].Label = "Nature";
                            withBlock9.Columns[0].CellType = objTextCellType;
                            withBlock9.Columns[0].Width = 200f;
                            withBlock9.Columns[1].Label = "Amount";
                            withBlock9.Columns[1].CellType = objTextMoney;
                            grbITRDetails.Size = new System.Drawing.Size(540, 196);
                            grbITRDetails.Location = new System.Drawing.Point(391, 221);
                            break;
                        }
                    }

                case "PL_TR_OOR":
                case "PLIAS_TR_OOR":
                    {
                        {
                            var withBlock10 = sprITRDetails_Sheet1;
                            grbITRDetails.Text = "Other operating revenues (specify nature and amount)";
                            withBlock10.Columns[0].Label = "Nature";
                            withBlock10.Columns[0].CellType = objTextCellType;
                            withBlock10.Columns[0].Width = 200f;
                            withBlock10.Columns[1].Label = "Amount";
                            withBlock10.Columns[1].CellType = objTextMoney;
                            grbITRDetails.Size = new System.Drawing.Size(540, 196);
                            grbITRDetails.Location = new System.Drawing.Point(391, 221);
                            break;
                        }
                    }

                case "PL_TR_ODE":
                case "PLIAS_TR_ODE":
                    {
                        {
                            var withBlock11 = sprITRDetails_Sheet1;
                            grbITRDetails.Text = "Other direct expenses (specify nature and amount)";
                            withBlock11.Columns[0].Label = "Nature";
                            withBlock11.Columns[0].CellType = objTextCellType;
                            withBlock11.Columns[0].Width = 200f;
                            withBlock11.Columns[1].Label = "Amount";
                            withBlock11.Columns[1].CellType = objTextMoney;
                            grbITRDetails.Size = new System.Drawing.Size(540, 196);
                            grbITRDetails.Location = new System.Drawing.Point(391, 221);
                            break;
                        }
                    }

                case "PL_AOI":
                case "PLIAS_AOI":
                    {
                        {
                            var withBlock12 = sprITRDetails_Sheet1;
                            grbITRDetails.Text = "Any Other Income (specify nature and amount)";
                            withBlock12.Columns[0].Label = "Nature";
                            withBlock12.Columns[0].CellType = objTextCellType;
                            withBlock12.Columns[0].Width = 200f;
                            withBlock12.Columns[1].Label = "Amount";
                            withBlock12.Columns[1].CellType = objTextMoney;
                            grbITRDetails.Size = new System.Drawing.Size(540, 196);
                            grbITRDetails.Location = new System.Drawing.Point(391, 221);
                            break;
                        }
                    }

                case "PL_OthEx":
                case "PLIAS_OthEx":
                    {
                        {
                            var withBlock13 = sprITRDetails_Sheet1;
                            grbITRDetails.Text = "Other Expenses (specify nature and amount)";
                            withBlock13.Columns[0].Label = "Nature";
                            withBlock13.Columns[0].CellType = objTextCellType;
                            withBlock13.Columns[0].Width = 200f;
                            withBlock13.Columns[1].Label = "Amount";
                            withBlock13.Columns[1].CellType = objTextMoney;
                            grbITRDetails.Size = new System.Drawing.Size(540, 196);
                            grbITRDetails.Location = new System.Drawing.Point(391, 221);
                            break;
                        }
                    }

                case "PLIAS_ItemsRecls":
                case "PLIAS_ItemsNotRecls":
                    {
                        {
                            var withBlock14 = sprITRDetails_Sheet1;
                            grbITRDetails.Text = "Other (specify nature and amount)";
                            withBlock14.Columns[0].Label = "Nature";
                            withBlock14.Columns[0].CellType = objTextCellType;
                            withBlock14.Columns[0].Width = 200f;
                            withBlock14.Columns[1].Label = "Amount";
                            withBlock14.Columns[1].CellType = objTextMoney;
                            grbITRDetails.Size = new System.Drawing.Size(540, 196);
                            grbITRDetails.Location = new System.Drawing.Point(391, 221);
                            break;
                        }
                    }

                case "PL_BadD":
                case "PLIAS_BadD":
                    {
                        {
                            var withBlock15 = sprITRDetails_Sheet1;
                            grbITRDetails.Text = "Bad Debts (specify PAN and amount)";
                            withBlock15.Columns[0].Label = "PAN";
                            withBlock15.Columns[0].CellType = objTextCellType;
                            withBlock15.Columns[0].Width = 200f;
                            withBlock15.Columns[1].Label = "Amount";
                            withBlock15.Columns[1].CellType = objTextMoney;
                            grbITRDetails.Size = new System.Drawing.Size(540, 196);
                            grbITRDetails.Location = new System.Drawing.Point(391, 221);
                            break;
                        }
                    }

                case "PL_OthBadD":
                case "PLIAS_OthBadD":
                    {
                        {
                            var withBlock16 = sprITRDetails_Sheet1;
                            withBlock16.Columns.Count = 10;
                            grbITRDetails.Text = "Others (more than Rs. 1 lakh) where PAN is not available";
                            withBlock16.Columns[0].Label = "Name";
                            withBlock16.Columns[0].CellType = objTextCellType;
                            withBlock16.Columns[0].Width = 100f;
                            withBlock16.Columns[1].Label = "Flat/Door/Block No.";
                            withBlock16.Columns[1].CellType = objTextCellType;
                            withBlock16.Columns[1].Width = 150f;
                            withBlock16.Columns[2].Label = "Name of Premises/Building/VIllage";
                            withBlock16.Columns[2].CellType = objTextCellType;
                            withBlock16.Columns[2].Width = 150f;
                            withBlock16.Columns[3].Label = "Road/Street/Post Office";
                            withBlock16.Columns[3].CellType = objTextCellType;
                            withBlock16.Columns[3].Width = 100f;
                            withBlock16.Columns[4].Label = "Area/Locality";
                            withBlock16.Columns[4].CellType = objTextCellType;
                            withBlock16.Columns[4].Width = 100f;
                            withBlock16.Columns[5].Label = "Town/City/District";
                            withBlock16.Columns[5].CellType = objTextCellType;
                            withBlock16.Columns[5].Width = 100f;
                            withBlock16.Columns[6].Label = "State";
                            var objStateType = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
                            objStateType.Items = TPITRMod1.arrStateList;
                            objStateType.MaxDrop = 10;
                            objStateType.ListOffset = 0;
                            objStateType.ListWidth = 0;
                            objStateType.Editable = true;
                            withBlock16.Columns[6].CellType = objStateType;
                            withBlock16.Columns[6].Width = 100f;
                            withBlock16.Columns[7].Label = "Country";
                            objStateType = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
                            objStateType.Items = TPITRMod1.arrCountryList;
                            objStateType.MaxDrop = 10;
                            objStateType.ListOffset = 0;
                            objStateType.ListWidth = 0;
                            objStateType.Editable = true;
                            withBlock16.Columns[7].CellType = objStateType;
                            withBlock16.Columns[7].Width = 100f;
                            withBlock16.Columns[8].Label = "PIN";
                            withBlock16.Columns[8].CellType = objTextCellType;
                            withBlock16.Columns[8].Width = 50f;
                            withBlock16.Columns[9].Label = "Amount";
                            withBlock16.Columns[9].CellType = objTextMoney;
                            grbITRDetails.Size = new System.Drawing.Size(912, 193);
                            grbITRDetails.Location = new System.Drawing.Point(391, 221);
                            withBlock16.ColumnHeader.Rows.Get(0).Height = 40f;
                            break;
                        }
                    }

                case "PL_44AE":
                case "PLIAS_44AE":
                    {
                        {
                            var withBlock17 = sprITRDetails_Sheet1;
                            withBlock17.Columns.Count = 5;
                            grbITRDetails.Text = "COMPUTATION OF PRESUMPTIVE INCOME FROM GOODS CARRIAGES u/s 44AE";
                            withBlock17.Columns[0].Label = "Registration No of Goods";
                            withBlock17.Columns[0].CellType = objTextCellType;
                            withBlock17.Columns[0].Width = 100f;
                            withBlock17.Columns[1].Label = "Whether owned/leased/hired";
                            string[] ArrTextType3 = { "OWN", "LEASE", "HIRED" };
                            var objComboCellType = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
                            objComboCellType.Items = ArrTextType3;
                            withBlock17.Columns[1].CellType = objComboCellType;
                            withBlock17.Columns[1].Width = 100f;
                            withBlock17.Columns[2].Label = "Tonnage capacity of goods carriage  (in MT)";
                            withBlock17.Columns[2].CellType = objTextMoney;
                            withBlock17.Columns[2].Width = 110f;
                            withBlock17.Columns[3].Label = "Number of months for which goods carriage was owned/ leased/hired by assesse";
                            withBlock17.Columns[3].CellType = objTextMoney;
                            withBlock17.Columns[3].Width = 180f;
                            withBlock17.Columns[4].Label = "Presumptive income u/s 44AE for the goods carriage (Computed @ Rs.1000 per ton per month in case tonnage exceeds 12MT, or else @ Rs.7500 per month) or the amount claimed to have been actually earned, whichever is higher";
                            withBlock17.Columns[4].CellType = objTextMoney;
                            withBlock17.Columns[4].Width = 370f;
                            grbITRDetails.Size = new System.Drawing.Size(912, 193);
                            grbITRDetails.Location = new System.Drawing.Point(391, 221);
                            withBlock17.ColumnHeader.Rows.Get(0).Height = 60f;
                            break;
                        }
                    }

                case "BP_Exempt":
                    {
                        {
                            var withBlock18 = sprITRDetails_Sheet1;
                            grbITRDetails.Text = "Any Other Exempt Income (specify nature and amount)";
                            withBlock18.Columns[0].Label = "Nature";
                            withBlock18.Columns[0].CellType = objTextCellType;
                            withBlock18.Columns[0].Width = 200f;
                            withBlock18.Columns[1].Label = "Amount";
                            withBlock18.Columns[1].CellType = objTextMoney;
                            grbITRDetails.Size = new System.Drawing.Size(540, 196);
                            grbITRDetails.Location = new System.Drawing.Point(391, 221);
                            break;
                        }
                    }

                case "BP_IncCredited":
                    {
                        {
                            var withBlock19 = sprITRDetails_Sheet1;
                            grbITRDetails.Text = "Income Creadited to Other Sources";
                            withBlock19.RowCount = 2;
                            withBlock19.Columns[0].Label = "Nature";
                            withBlock19.Columns[0].Locked = true;
                            withBlock19.Columns[0].Width = 200f;
                            withBlock19.Columns[1].Label = "Amount";
                            withBlock19.Columns[1].CellType = objTextMoney;
                            withBlock19.Cells[0, 0].Text = "Dividend Income";
                            withBlock19.Cells[1, 0].Text = "Other than Dividend Income";
                            grbITRDetails.Size = new System.Drawing.Size(540, 196);
                            grbITRDetails.Location = new System.Drawing.Point(391, 221);
                            break;
                        }
                    }

                case "OL_Sale":
                    {
                        {
                            var withBlock20 = sprITRDetails_Sheet1;
                            grbITRDetails.Text = "Sale of Asset (specify nature and amount)";
                            withBlock20.Columns[0].Label = "Nature";
                            withBlock20.Columns[0].CellType = objTextCellType;
                            withBlock20.Columns[0].Width = 200f;
                            withBlock20.Columns[1].Label = "Amount";
                            withBlock20.Columns[1].CellType = objTextMoney;
                            grbITRDetails.Size = new System.Drawing.Size(540, 196);
                            grbITRDetails.Location = new System.Drawing.Point(391, 221);
                            break;
                        }
                    }

                case "OL_RecOth":
                    {
                        {
                            var withBlock21 = sprITRDetails_Sheet1;
                            grbITRDetails.Text = "Other Receipts (specify nature and amount)";
                            withBlock21.Columns.Count = 3;
                            withBlock21.Columns[0].Label = "Nature";
                            withBlock21.Columns[0].CellType = objTextCellType;
                            withBlock21.Columns[0].Width = 200f;
                            withBlock21.Columns[1].Label = "Amount";
                            withBlock21.Columns[1].CellType = objTextMoney;
                            withBlock21.Columns[2].Label = "Whether R:Revenue/C:Capital";
                            string[] ArrTextType = { "R", "C" };
                            var objComboCellType = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
                            objComboCellType.Items = ArrTextType;
                            withBlock21.Columns[2].CellType = objComboCellType;
                            grbITRDetails.Size = new System.Drawing.Size(540, 196);
                            grbITRDetails.Location = new System.Drawing.Point(391, 221);
                            break;
                        }
                    }

                case "OL_Payment":
                    {
                        {
                            var withBlock22 = sprITRDetails_Sheet1;
                            grbITRDetails.Text = "Other Payments (specify nature and amount)";
                            withBlock22.Columns[0].Label = "Nature";
                            withBlock22.Columns[0].CellType = objTextCellType;
                            withBlock22.Columns[0].Width = 200f;
                            withBlock22.Columns[1].Label = "Amount";
                            withBlock22.Columns[1].CellType = objTextMoney;
                            grbITRDetails.Size = new System.Drawing.Size(540, 196);
                            grbITRDetails.Location = new System.Drawing.Point(391, 221);
                            break;
                        }
                    }
            }

            sprITRDetails.Width = Conversions.ToInteger(grbITRDetails.Width - 10d);
            ITRDetailsLoad();
        }
    }
}
