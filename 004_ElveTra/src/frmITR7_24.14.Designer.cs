using System;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread.Model;
using Microsoft.VisualBasic.CompilerServices;
using System.Data;
using System.Drawing;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR7_24 : System.Windows.Forms.Form
    {
        private void ITRDetailsSheet()
        {
            string[] ay = null;
            var txt = new TextCellType();
            var num = new NumberCellType();
            num.DecimalPlaces = 0;
            sprITRDetails_Sheet1.Columns.Count = 2;
            grbITRDetails.Size = new Size(Conversions.ToInteger("540"), Conversions.ToInteger("196"));
            grbITRDetails.Location = new Point(Conversions.ToInteger("391"), Conversions.ToInteger("221"));
            grbITRDetails.Visible = true;
            switch (ITRDetailsTag)
            {
                case "ER_Expenses":
                    {
                        grbITRDetails.Text = "Other Expenses";
                        sprITRDetails_Sheet1.Columns[0].Label = "Nature of Income";
                        sprITRDetails_Sheet1.Columns[0].Width = 250f;
                        sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[1].Width = 150f;
                        break;
                    }

                case "ER_OthInc":
                    {
                        grbITRDetails.Text = "Other Income";
                        sprITRDetails_Sheet1.Columns.Count = 3;
                        sprITRDetails_Sheet1.Columns[0].Label = "Nature of Income";
                        sprITRDetails_Sheet1.Columns[0].Width = 100f;
                        sprITRDetails_Sheet1.Columns[1].Label = "Revenue";
                        sprITRDetails_Sheet1.Columns[1].CellType = num;
                        sprITRDetails_Sheet1.Columns[1].Width = 100f;
                        sprITRDetails_Sheet1.Columns[2].Label = "Capital";
                        sprITRDetails_Sheet1.Columns[2].CellType = num;
                        sprITRDetails_Sheet1.Columns[2].Width = 100f;
                        break;
                    }

                case "EC_CapitalExp":
                    {
                        grbITRDetails.Text = "Other capital expenses";
                        sprITRDetails_Sheet1.Columns[0].Label = "Nature of Income";
                        sprITRDetails_Sheet1.Columns[0].Width = 250f;
                        sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[1].Width = 150f;
                        break;
                    }

                case "EC_OthInc":
                    {
                        grbITRDetails.Text = "Any Other";
                        sprITRDetails_Sheet1.Columns[0].Label = "Nature of Income";
                        sprITRDetails_Sheet1.Columns[0].Width = 250f;
                        sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[1].Width = 150f;
                        break;
                    }

                case "AI_OthInc":
                case "BS_OthRes":
                    {
                        grbITRDetails.Text = "Any Other";
                        sprITRDetails_Sheet1.Columns[0].Label = "Nature of Income";
                        sprITRDetails_Sheet1.Columns[0].Width = 250f;
                        sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[1].Width = 150f;
                        break;
                    }

                case "BP_Exempt":
                    {
                        grbITRDetails.Text = "Business Exempt";
                        sprITRDetails_Sheet1.Columns[0].Label = "Nature of Income";
                        sprITRDetails_Sheet1.Columns[0].Width = 250f;
                        sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[1].Width = 150f;
                        break;
                    }

                case "BP_IncCredited":
                    {
                        grbITRDetails.Text = "Income Credited";
                        sprITRDetails_Sheet1.Columns[0].Label = "Nature of Income";
                        sprITRDetails_Sheet1.Columns[0].Width = 250f;
                        sprITRDetails_Sheet1.RowCount = 6;
                        sprITRDetails_Sheet1.Cells[0, 0].Text = "House Property";
                        sprITRDetails_Sheet1.Cells[1, 0].Text = "Capital Gains";
                        sprITRDetails_Sheet1.Cells[2, 0].Text = "Other Sources";
                        sprITRDetails_Sheet1.Cells[3, 0].Text = "Dividend";
                        sprITRDetails_Sheet1.Cells[4, 0].Text = "OtherThan Dividend";
                        sprITRDetails_Sheet1.Cells[5, 0].Text = "US 115BBH net of  Cost of Acquisition";
                        sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[1].Width = 150f;
                        break;
                    }

                case "BP_Expendebited":
                    {
                        grbITRDetails.Text = "Income Debited";
                        sprITRDetails_Sheet1.Columns[0].Label = "Nature of Income";
                        sprITRDetails_Sheet1.Columns[0].Width = 250f;
                        sprITRDetails_Sheet1.RowCount = 4;
                        sprITRDetails_Sheet1.Cells[0, 0].Text = "House Property";
                        sprITRDetails_Sheet1.Cells[1, 0].Text = "Capital Gains";
                        sprITRDetails_Sheet1.Cells[2, 0].Text = "Other Sources";
                        sprITRDetails_Sheet1.Cells[3, 0].Text = "US 115BBH other than Cost of Acquisition";
                        sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[1].Width = 150f;
                        break;
                    }

                case "STCG_DeemedCG":
                    {
                        sprITRDetails_Sheet1.Columns.Count = 5;
                        grbITRDetails.Text = "STCG Deemed Income Details";
                        sprITRDetails_Sheet1.Columns[0].Label = "Previous year in which asset transferred";
                        sprITRDetails_Sheet1.Columns[0].CellType = txt;
                        sprITRDetails_Sheet1.Columns[0].Width = 120f;
                        sprITRDetails_Sheet1.Columns[1].Label = "Section under which deduction claimed in that year";
                        string[] strSec = new[] { "54B", "54D", "54G", "54GA" };
                        ComboBoxCellType s1 = new ComboBoxCellType();
                        s1.Items = strSec;
                        sprITRDetails_Sheet1.Columns[1].CellType = s1;
                        sprITRDetails_Sheet1.Columns[1].Width = 150f;
                        sprITRDetails_Sheet1.Columns[2].Label = "Year in which new asset acquired/constructed";
                        sprITRDetails_Sheet1.Columns[2].CellType = txt;
                        sprITRDetails_Sheet1.Columns[2].Width = 150f;
                        sprITRDetails_Sheet1.Columns[3].Label = "Amount utilised for New Asset out of Capital Gains account";
                        sprITRDetails_Sheet1.Columns[3].CellType = num;
                        sprITRDetails_Sheet1.Columns[3].Width = 190f;
                        sprITRDetails_Sheet1.Columns[4].Label = "Amount not used for new asset or remained unutilized in Capital gains account (X)";
                        sprITRDetails_Sheet1.Columns[4].CellType = num;
                        sprITRDetails_Sheet1.Columns[4].Width = 170f;
                        grbITRDetails.Size = new Size(Conversions.ToInteger("840"), Conversions.ToInteger("250"));
                        grbITRDetails.Location = new Point(Conversions.ToInteger("391"), Conversions.ToInteger("221"));
                        sprITRDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 40f;
                        break;
                    }

                case "STCG_6FDed":
                    {
                        grbITRDetails.Text = "Deduction Details of STCG Sr No.6F";
                        sprITRDetails_Sheet1.Columns[0].Label = "Section";
                        string[] strSec = new[] { "54D", "54G", "54GA" };
                        ComboBoxCellType s1 = new ComboBoxCellType();
                        s1.Items = strSec;
                        sprITRDetails_Sheet1.Columns[0].CellType = s1;
                        sprITRDetails_Sheet1.Columns[0].Width = 100f;
                        sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[1].CellType = num;
                        sprITRDetails_Sheet1.Columns[1].Width = 100f;
                        grbITRDetails.Size = new Size(Conversions.ToInteger("540"), Conversions.ToInteger("196"));
                        grbITRDetails.Location = new Point(Conversions.ToInteger("391"), Conversions.ToInteger("221"));
                        break;
                    }
                case "STCG_LandDed":
                    {
                        sprITRDetails_Sheet1.Columns.Count = 3;
                        grbITRDetails.Text = "Deduction Details of STCG Sr No.3d";
                        sprITRDetails_Sheet1.Columns[0].Label = "PropertyNo";
                        sprITRDetails_Sheet1.Columns[0].CellType = num;
                        sprITRDetails_Sheet1.Columns[1].Width = 50f;
                        sprITRDetails_Sheet1.Columns[1].Label = "Section";
                        string[] strSec = new[] { "54D", "54G", "54GA" };
                        ComboBoxCellType s1 = new ComboBoxCellType();
                        s1.Items = strSec;
                        sprITRDetails_Sheet1.Columns[1].CellType = s1;
                        sprITRDetails_Sheet1.Columns[1].Width = 100f;
                        sprITRDetails_Sheet1.Columns[2].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[2].CellType = num;
                        sprITRDetails_Sheet1.Columns[2].Width = 100f;
                        grbITRDetails.Size = new Size(Conversions.ToInteger("540"), Conversions.ToInteger("196"));
                        grbITRDetails.Location = new Point(Conversions.ToInteger("391"), Conversions.ToInteger("221"));
                        break;
                    }

                case "STCG_Land":
                    {
                        var cmbState = new ComboBoxCellType();
                        cmbState.Items = TPITRMod1.arrStateList;
                        cmbState.MaxDrop = 10;
                        cmbState.ListOffset = 0;
                        cmbState.ListWidth = 0;
                        cmbState.Editable = true;
                        sprITRDetails_Sheet1.Columns.Count = 9;
                        grbITRDetails.Text = "STCG Immovable property Details";
                        sprITRDetails_Sheet1.Columns[0].Label = "Property No. (1,2,3..)";
                        sprITRDetails_Sheet1.Columns[0].CellType = txt;
                        sprITRDetails_Sheet1.Columns[0].Width = 100f;
                        sprITRDetails_Sheet1.Columns[1].Label = "Name of Buyer";
                        sprITRDetails_Sheet1.Columns[1].CellType = txt;
                        sprITRDetails_Sheet1.Columns[1].Width = 100f;
                        sprITRDetails_Sheet1.Columns[2].Label = "PAN of Buyer";
                        sprITRDetails_Sheet1.Columns[2].CellType = txt;
                        sprITRDetails_Sheet1.Columns[2].Width = 100f;
                        sprITRDetails_Sheet1.Columns[3].Label = "Aadhar of Buyer";
                        sprITRDetails_Sheet1.Columns[3].CellType = txt;
                        sprITRDetails_Sheet1.Columns[3].Width = 100f;
                        sprITRDetails_Sheet1.Columns[4].Label = "Percentage share";
                        sprITRDetails_Sheet1.Columns[4].CellType = num;
                        sprITRDetails_Sheet1.Columns[4].Width = 100f;
                        sprITRDetails_Sheet1.Columns[5].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[5].CellType = num;
                        sprITRDetails_Sheet1.Columns[5].Width = 100f;
                        sprITRDetails_Sheet1.Columns[6].Label = "Address of Property";
                        sprITRDetails_Sheet1.Columns[6].CellType = txt;
                        sprITRDetails_Sheet1.Columns[6].Width = 150f;
                        sprITRDetails_Sheet1.Columns[7].Label = "PinCode";
                        sprITRDetails_Sheet1.Columns[7].CellType = txt;
                        sprITRDetails_Sheet1.Columns[7].Width = 100f;
                        sprITRDetails_Sheet1.Columns[8].Label = "State";
                        sprITRDetails_Sheet1.Columns[8].CellType = cmbState;
                        sprITRDetails_Sheet1.Columns[8].Width = 100f;
                        grbITRDetails.Size = new Size(Conversions.ToInteger("840"), Conversions.ToInteger("196"));
                        grbITRDetails.Location = new Point(Conversions.ToInteger("391"), Conversions.ToInteger("221"));
                        break;
                    }
                case "LTCG_Improve":
                    {
                        var mask = new MaskCellType();
                        mask.Mask = "####-##";
                        grbITRDetails.Text = "LTCG Improvement Details";
                        sprITRDetails_Sheet1.Columns.Count = 4;
                        sprITRDetails_Sheet1.Columns[0].Label = "Property No.";
                        sprITRDetails_Sheet1.Columns[1].Label = "Improvement Cost";
                        sprITRDetails_Sheet1.Columns[1].CellType = num;
                        sprITRDetails_Sheet1.Columns[2].Label = "Improvement F.Y.";
                        sprITRDetails_Sheet1.Columns[2].CellType = mask;
                        sprITRDetails_Sheet1.Columns[3].Label = "Cost Of Improvement Index";
                        sprITRDetails_Sheet1.Columns[3].CellType = num;
                        sprITRDetails_Sheet1.Columns[3].Width = 100f;
                        grbITRDetails.Size = new Size(Conversions.ToInteger("540"), Conversions.ToInteger("196"));
                        grbITRDetails.Location = new Point(Conversions.ToInteger("391"), Conversions.ToInteger("221"));
                        break;
                    }

                case "LTCG_2dDed":
                case "LTCG_3dDed":
                case "LTCG_4dDed":
                case "LTCG_5eDed":
                case "LTCG_6bDed":
                case "LTCG_7dDed":
                case "LTCG_8eDed":
                case "LTCG_10dDed":
                    {
                        sprITRDetails_Sheet1.Columns.Count = 2;
                        sprITRDetails_Sheet1.Columns[0].Label = "Section";
                        switch (ITRDetailsTag)
                        {
                            case "LTCG_2dDed":
                                {
                                    ay = new[] { "54EC", "54EE", "54F" };
                                    grbITRDetails.Text = "Deduction Details of LTCG Sr No.2d";
                                    break;
                                }

                            case "LTCG_3dDed":
                                {
                                    ay = new[] { "54EE", "54F" };
                                    grbITRDetails.Text = "Deduction Details of LTCG Sr No. 3d";
                                    break;
                                }

                            case "LTCG_4dDed":
                                {
                                    ay = new[] { "54EE", "54F" };
                                    grbITRDetails.Text = "Deduction Details of LTCG Sr No.4d";
                                    break;
                                }

                            case "LTCG_5eDed":
                                {
                                    ay = new[] { "54EE", "54F" };
                                    grbITRDetails.Text = "Deduction Details of LTCG Sr No.5e";
                                    break;
                                }

                            case "LTCG_6bDed":
                                {
                                    ay = new[] { "54EE", "54F" };
                                    grbITRDetails.Text = "Deduction Details of LTCG Sr No.6d";
                                    break;
                                }

                            case "LTCG_7dDed":
                                {
                                    ay = new[] { "54EE", "54F" };
                                    grbITRDetails.Text = "Deduction Details of LTCG Sr No.7d";
                                    break;
                                }

                            case "LTCG_8eDed":
                                {
                                    ay = new[] { "54EE", "54F" };
                                    grbITRDetails.Text = "Deduction Details of LTCG Sr No.8e";
                                    break;
                                }
                            case "LTCG_10dDed":
                                {
                                    ay = new[] { "54D", "54G", "54GA" };
                                    grbITRDetails.Text = "Deduction Details of LTCG Sr No.10d";
                                    break;
                                }
                        }
                        var strSec = new ComboBoxCellType();
                        strSec.Items = ay;
                        sprITRDetails_Sheet1.Columns[0].CellType = strSec;
                        sprITRDetails_Sheet1.Columns[0].Width = 100f;
                        sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[1].CellType = num;
                        sprITRDetails_Sheet1.Columns[1].Width = 100f;
                        grbITRDetails.Size = new Size(Conversions.ToInteger("540"), Conversions.ToInteger("196"));
                        grbITRDetails.Location = new Point(Conversions.ToInteger("391"), Conversions.ToInteger("221"));
                        break;
                    }

                case "LTCG_DeemedInc":
                    {
                        sprITRDetails_Sheet1.Columns.Count = 5;
                        grbITRDetails.Text = "STCG Immovable property Details";
                        sprITRDetails_Sheet1.Columns[0].Label = "Previous year in which asset transferred";
                        string[] strSec = new[] { "2017-18", "2018-19" };
                        ComboBoxCellType s1 = new ComboBoxCellType();
                        s1.Items = strSec;
                        sprITRDetails_Sheet1.Columns[0].CellType = s1;
                        sprITRDetails_Sheet1.Columns[0].Width = 120f;
                        sprITRDetails_Sheet1.Columns[1].Label = "Section under which deduction claimed in that year";
                        var strSec1 = new[] { "54", "54B", "54D", "54F", "54G", "54GA" };
                        var s2 = new ComboBoxCellType();
                        s2.Items = strSec1;
                        sprITRDetails_Sheet1.Columns[1].CellType = s2;
                        sprITRDetails_Sheet1.Columns[1].Width = 150f;
                        var strSec2 = new[] { "2018-19", "2019-20", "2020-21" };
                        var s3 = new ComboBoxCellType();
                        s3.Items = strSec2;
                        sprITRDetails_Sheet1.Columns[2].Label = "Year in which new asset acquired/constructed";
                        sprITRDetails_Sheet1.Columns[2].CellType = s3;
                        sprITRDetails_Sheet1.Columns[2].Width = 150f;
                        sprITRDetails_Sheet1.Columns[3].Label = "Amount utilised for New Asset out of Capital Gains account";
                        sprITRDetails_Sheet1.Columns[3].CellType = num;
                        sprITRDetails_Sheet1.Columns[3].Width = 190f;
                        sprITRDetails_Sheet1.Columns[4].Label = "Amount not used for new asset or remained unutilized in Capital gains account (X)";
                        sprITRDetails_Sheet1.Columns[4].CellType = num;
                        sprITRDetails_Sheet1.Columns[4].Width = 170f;
                        grbITRDetails.Size = new Size(Conversions.ToInteger("840"), Conversions.ToInteger("196"));
                        grbITRDetails.Location = new Point(Conversions.ToInteger("391"), Conversions.ToInteger("221"));
                        sprITRDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 40f;
                        break;
                    }

                case "STCG_2a":
                case "LTCG_2a":
                    {
                        sprITRDetails_Sheet1.ColumnCount = 2;
                        sprITRDetails_Sheet1.RowCount = 1;
                        grbITRDetails.Text = "From slump sale";
                        sprITRDetails_Sheet1.Columns[0].Label = "Fair market value as per Rule 11UAE(2)";
                        sprITRDetails_Sheet1.Columns[0].CellType = num;
                        sprITRDetails_Sheet1.Columns[0].Width = 120f;
                        sprITRDetails_Sheet1.Columns[1].Label = "Fair market value as per Rule 11UAE(3)";
                        sprITRDetails_Sheet1.Columns[1].CellType = num;
                        sprITRDetails_Sheet1.Columns[1].Width = 120f;
                        grbITRDetails.Size = new Size(Conversions.ToInteger("440"), Conversions.ToInteger("196"));
                        sprITRDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 40f;
                        break;
                    }

                case "LTCG_Land":
                    {
                        var cmbState = new ComboBoxCellType();
                        cmbState.Items = TPITRMod1.arrStateList;
                        cmbState.MaxDrop = 10;
                        cmbState.ListOffset = 0;
                        cmbState.ListWidth = 0;
                        cmbState.Editable = true;
                        sprITRDetails_Sheet1.Columns.Count = 9;
                        grbITRDetails.Text = "LTCG Immovable property Details";
                        sprITRDetails_Sheet1.Columns[0].Label = "Property No. (1,2,3..)";
                        sprITRDetails_Sheet1.Columns[0].CellType = txt;
                        sprITRDetails_Sheet1.Columns[0].Width = 100f;
                        sprITRDetails_Sheet1.Columns[1].Label = "Name of Buyer";
                        sprITRDetails_Sheet1.Columns[1].CellType = txt;
                        sprITRDetails_Sheet1.Columns[1].Width = 100f;
                        sprITRDetails_Sheet1.Columns[2].Label = "PAN of Buyer";
                        sprITRDetails_Sheet1.Columns[2].CellType = txt;
                        sprITRDetails_Sheet1.Columns[2].Width = 100f;
                        sprITRDetails_Sheet1.Columns[3].Label = "Aadhar of Buyer";
                        sprITRDetails_Sheet1.Columns[3].CellType = txt;
                        sprITRDetails_Sheet1.Columns[3].Width = 100f;
                        sprITRDetails_Sheet1.Columns[4].Label = "Percentage share";
                        sprITRDetails_Sheet1.Columns[4].CellType = num;
                        sprITRDetails_Sheet1.Columns[4].Width = 100f;
                        sprITRDetails_Sheet1.Columns[5].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[5].CellType = num;
                        sprITRDetails_Sheet1.Columns[5].Width = 100f;
                        sprITRDetails_Sheet1.Columns[6].Label = "Address of Property";
                        sprITRDetails_Sheet1.Columns[6].CellType = txt;
                        sprITRDetails_Sheet1.Columns[6].Width = 150f;
                        sprITRDetails_Sheet1.Columns[7].Label = "PinCode";
                        sprITRDetails_Sheet1.Columns[7].CellType = txt;
                        sprITRDetails_Sheet1.Columns[7].Width = 100f;
                        sprITRDetails_Sheet1.Columns[8].Label = "State";
                        sprITRDetails_Sheet1.Columns[8].CellType = cmbState;
                        sprITRDetails_Sheet1.Columns[8].Width = 100f;
                        grbITRDetails.Size = new Size(Conversions.ToInteger("940"), Conversions.ToInteger("196"));
                        grbITRDetails.Location = new Point(Conversions.ToInteger("391"), Conversions.ToInteger("221"));
                        break;
                    }

                case "LTCG_LandDed":
                    {
                        sprITRDetails_Sheet1.Columns.Count = 3;
                        grbITRDetails.Text = "Deduction Details";
                        sprITRDetails_Sheet1.Columns[0].Label = "PropertyNo";
                        sprITRDetails_Sheet1.Columns[0].CellType = num;
                        sprITRDetails_Sheet1.Columns[1].Width = 50f;
                        sprITRDetails_Sheet1.Columns[1].Label = "Section";
                        string[] strSec = new[] { "54D", "54EC", "54G", "54GA" };
                        ComboBoxCellType s1 = new ComboBoxCellType();
                        s1.Items = strSec;
                        sprITRDetails_Sheet1.Columns[1].CellType = s1;
                        sprITRDetails_Sheet1.Columns[1].Width = 100f;
                        sprITRDetails_Sheet1.Columns[2].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[2].CellType = num;
                        sprITRDetails_Sheet1.Columns[2].Width = 100f;
                        grbITRDetails.Size = new Size(Conversions.ToInteger("540"), Conversions.ToInteger("196"));
                        grbITRDetails.Location = new Point(Conversions.ToInteger("391"), Conversions.ToInteger("221"));
                        break;
                    }
            }

            sprITRDetails.Width = grbITRDetails.Width - 10;
            ITRDetailsLoad();
        }
    }
}
