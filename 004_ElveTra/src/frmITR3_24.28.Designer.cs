using System;

namespace ElveTra
{
    public partial class frmITR3_24 : System.Windows.Forms.Form
    {
        private void ITRDetailsSheet()
        {
            string[] arrSec;
            var txt = new FarPoint.Win.Spread.CellType.TextCellType();
            var num = new FarPoint.Win.Spread.CellType.NumberCellType();
            num.MaximumValue = Convert.ToDouble("999999999999");
            num.MinimumValue = Convert.ToDouble("-999999999999");
            num.DecimalPlaces = 0;
            sprITRDetails_Sheet1.Columns.Count = 2;
            switch (ITRDetailsTag ?? "")
            {
                case "Sal_89A":
                    {
                        sprITRDetails_Sheet1.Columns.Count = 3;
                        grbITRDetails.Text = "Retirement benefit in notified country u/s 89A";
                        sprITRDetails_Sheet1.Columns[0].Label = "Employer No.";
                        sprITRDetails_Sheet1.Columns[0].CellType = num;
                        sprITRDetails_Sheet1.Columns[1].Label = "Country";
                        var cb = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
                        cb.Items = clsITRItems.arr89ACountryList;
                        sprITRDetails_Sheet1.Columns[1].CellType = cb;
                        sprITRDetails_Sheet1.Columns[2].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[2].CellType = num;
                        grbITRDetails.Size = new System.Drawing.Size(540, 196);
                        grbITRDetails.Location = new System.Drawing.Point(391, 221);
                        break;
                    }

                case "ESOP":
                    {
                        sprITRDetails_Sheet1.Columns.Count = 3;
                        grbITRDetails.Text = "Tax Attributed Details";
                        sprITRDetails_Sheet1.Columns[0].Label = "Employee Sr.No";
                        sprITRDetails_Sheet1.Columns[0].CellType = num;
                        sprITRDetails_Sheet1.Columns[1].Label = "Date";
                        var ct = new FarPoint.Win.Spread.CellType.MaskCellType();
                        ct.Mask = "##/##/####";
                        sprITRDetails_Sheet1.Columns[1].CellType = ct;
                        sprITRDetails_Sheet1.Columns[2].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[2].CellType = num;
                        grbITRDetails.Size = new System.Drawing.Size(540, 196);
                        grbITRDetails.Location = new System.Drawing.Point(391, 221);
                        break;
                    }

                case "LTCG_Improve":
                    {
                        var ct = new FarPoint.Win.Spread.CellType.MaskCellType();
                        ct.Mask = "####-##";
                        grbITRDetails.Text = "LTCG Improvement Details";
                        sprITRDetails_Sheet1.Columns.Count = 4;
                        sprITRDetails_Sheet1.Columns[0].Label = "Property No.";
                        sprITRDetails_Sheet1.Columns[1].Label = "Improvement Cost";
                        sprITRDetails_Sheet1.Columns[1].CellType = num;
                        sprITRDetails_Sheet1.Columns[2].Label = "Improvement F.Y.";
                        sprITRDetails_Sheet1.Columns[2].CellType = ct;
                        sprITRDetails_Sheet1.Columns[3].Label = "Cost Of Improvement Index";
                        sprITRDetails_Sheet1.Columns[3].CellType = num;
                        sprITRDetails_Sheet1.Columns[3].Width = 100f;
                        grbITRDetails.Size = new System.Drawing.Size(540, 196);
                        grbITRDetails.Location = new System.Drawing.Point(391, 221);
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
                        switch (ITRDetailsTag ?? "")
                        {
                            case "LTCG_2dDed":
                                {
                                    arrSec = new[] { "54EC", "54EE", "54F" };
                                    grbITRDetails.Text = "Deduction Details of LTCG Sr No.2d";
                                    break;
                                }

                            case "LTCG_3dDed":
                                {
                                    arrSec = new[] { "54EE", "54F" };
                                    grbITRDetails.Text = "Deduction Details of LTCG Sr No. 3d";
                                    break;
                                }

                            case "LTCG_4dDed":
                                {
                                    arrSec = new[] { "54EE", "54F" };
                                    grbITRDetails.Text = "Deduction Details of LTCG Sr No.4d";
                                    break;
                                }

                            case "LTCG_5eDed":
                                {
                                    arrSec = new[] { "54EE", "54F" };
                                    grbITRDetails.Text = "Deduction Details of LTCG Sr No.5e";
                                    break;
                                }

                            case "LTCG_6bDed":
                                {
                                    arrSec = new[] { "54EE", "54F" };
                                    grbITRDetails.Text = "Deduction Details of LTCG Sr No.6d";
                                    break;
                                }

                            case "LTCG_7dDed":
                                {
                                    arrSec = new[] { "54EE", "54F" };
                                    grbITRDetails.Text = "Deduction Details of LTCG Sr No.7d";
                                    break;
                                }

                            case "LTCG_8eDed":
                                {
                                    arrSec = new[] { "54EE", "54F" };
                                    grbITRDetails.Text = "Deduction Details of LTCG Sr No.8e";
                                    break;
                                }

                            case "LTCG_10dDed":
                                {
                                    arrSec = new[] { "54D", "54EE", "54F", "54G", "54GA" };
                                    grbITRDetails.Text = "Deduction Details of LTCG Sr No.10d";
                                    break;
                                }

                            default:
                                {
                                    arrSec = null;
                                    break;
                                }
                        }

                        var ct = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
                        ct.Items = arrSec;
                        sprITRDetails_Sheet1.Columns[0].CellType = ct;
                        sprITRDetails_Sheet1.Columns[0].Width = 100f;
                        sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[1].CellType = num;
                        sprITRDetails_Sheet1.Columns[1].Width = 100f;
                        grbITRDetails.Size = new System.Drawing.Size(540, 196);
                        grbITRDetails.Location = new System.Drawing.Point(391, 221);
                        break;
                    }

                case "LTCG_DeemedInc":
                    {
                        sprITRDetails_Sheet1.Columns.Count = 5;
                        grbITRDetails.Text = "STCG Immovable property Details";
                        sprITRDetails_Sheet1.Columns[0].Label = "Previous year in which asset transferred";
                        string[] arrPreFY = new[] { "2020-21", "2021-22", "2022-23", "2023-24" };
                        var cmbPreFY = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
                        cmbPreFY.Items = arrPreFY;
                        sprITRDetails_Sheet1.Columns[0].CellType = cmbPreFY;
                        sprITRDetails_Sheet1.Columns[0].Width = 120f;
                        sprITRDetails_Sheet1.Columns[1].Label = "Section under which deduction claimed in that year";
                        string[] arr = new[] { "54", "54B", "54D", "54F", "54G", "54GA" };
                        var cmb = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
                        cmb.Items = arr;
                        sprITRDetails_Sheet1.Columns[1].CellType = cmb;
                        sprITRDetails_Sheet1.Columns[1].Width = 150f;
                        string[] arrNewFY = new[] { "2020", "2021", "2022", "2023" };
                        var cmbNewFY = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
                        cmbNewFY.Items = arrNewFY;
                        sprITRDetails_Sheet1.Columns[2].Label = "Year in which New asset acquired/constructed";
                        sprITRDetails_Sheet1.Columns[2].CellType = cmbNewFY;
                        sprITRDetails_Sheet1.Columns[2].Width = 150f;
                        sprITRDetails_Sheet1.Columns[3].Label = "Amount utilised for New Asset out of Capital Gains account";
                        sprITRDetails_Sheet1.Columns[3].CellType = num;
                        sprITRDetails_Sheet1.Columns[3].Width = 190f;
                        sprITRDetails_Sheet1.Columns[4].Label = "Amount Not used for New asset Or remained unutilized in Capital gains account (X)";
                        sprITRDetails_Sheet1.Columns[4].CellType = num;
                        sprITRDetails_Sheet1.Columns[4].Width = 170f;
                        grbITRDetails.Size = new System.Drawing.Size(840, 196);
                        grbITRDetails.Location = new System.Drawing.Point(391, 221);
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
                        grbITRDetails.Size = new System.Drawing.Size(440, 196);
                        sprITRDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 40f;
                        break;
                    }

                case "LTCG_Land":
                    {
                        var cbState = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
                        cbState.Items = TPITRMod1.arrStateList;
                        cbState.MaxDrop = 10;
                        cbState.ListOffset = 0;
                        cbState.ListWidth = 0;
                        cbState.Editable = true;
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
                        sprITRDetails_Sheet1.Columns[8].CellType = cbState;
                        sprITRDetails_Sheet1.Columns[8].Width = 100f;
                        grbITRDetails.Size = new System.Drawing.Size(940, 196);
                        grbITRDetails.Location = new System.Drawing.Point(391, 221);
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
                        string[] arr = new[] { "54", "54B", "54D", "54EC", "54F", "54G", "54GA" };
                        var cmb = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
                        cmb.Items = arr;
                        sprITRDetails_Sheet1.Columns[1].CellType = cmb;
                        sprITRDetails_Sheet1.Columns[1].Width = 100f;
                        sprITRDetails_Sheet1.Columns[2].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[2].CellType = num;
                        sprITRDetails_Sheet1.Columns[2].Width = 100f;
                        grbITRDetails.Size = new System.Drawing.Size(540, 196);
                        grbITRDetails.Location = new System.Drawing.Point(391, 221);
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
                        string[] arr = new[] { "54B", "54G", "54GA" };
                        var cmb = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
                        cmb.Items = arr;
                        sprITRDetails_Sheet1.Columns[1].CellType = cmb;
                        sprITRDetails_Sheet1.Columns[1].Width = 150f;
                        sprITRDetails_Sheet1.Columns[2].Label = "Year in which New asset acquired/constructed";
                        sprITRDetails_Sheet1.Columns[2].CellType = txt;
                        sprITRDetails_Sheet1.Columns[2].Width = 150f;
                        sprITRDetails_Sheet1.Columns[3].Label = "Amount utilised for New Asset out of Capital Gains account";
                        sprITRDetails_Sheet1.Columns[3].CellType = num;
                        sprITRDetails_Sheet1.Columns[3].Width = 190f;
                        sprITRDetails_Sheet1.Columns[4].Label = "Amount Not used for New asset Or remained unutilized in Capital gains account (X)";
                        sprITRDetails_Sheet1.Columns[4].CellType = num;
                        sprITRDetails_Sheet1.Columns[4].Width = 170f;
                        grbITRDetails.Size = new System.Drawing.Size(840, 250);
                        grbITRDetails.Location = new System.Drawing.Point(391, 221);
                        sprITRDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 40f;
                        break;
                    }

                case "STCG_6FDed":
                    {
                        grbITRDetails.Text = "Deduction Details of STCG Sr No.6F";
                        sprITRDetails_Sheet1.Columns[0].Label = "Section";
                        string[] arrDed6F = new[] { "54D", "54G", "54GA" };
                        var ct = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
                        ct.Items = arrDed6F;
                        sprITRDetails_Sheet1.Columns[0].CellType = ct;
                        sprITRDetails_Sheet1.Columns[0].Width = 100f;
                        sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[1].CellType = num;
                        sprITRDetails_Sheet1.Columns[1].Width = 100f;
                        grbITRDetails.Size = new System.Drawing.Size(540, 196);
                        grbITRDetails.Location = new System.Drawing.Point(391, 221);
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
                        string[] arr = new[] { "54B", "54G", "54GA" };
                        var cmb = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
                        cmb.Items = arr;
                        sprITRDetails_Sheet1.Columns[1].CellType = cmb;
                        sprITRDetails_Sheet1.Columns[1].Width = 100f;
                        sprITRDetails_Sheet1.Columns[2].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[2].CellType = num;
                        sprITRDetails_Sheet1.Columns[2].Width = 100f;
                        grbITRDetails.Size = new System.Drawing.Size(540, 196);
                        grbITRDetails.Location = new System.Drawing.Point(391, 221);
                        break;
                    }

                case "STCG_Land":
                    {
                        var cbState = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
                        cbState.Items = TPITRMod1.arrStateList;
                        cbState.MaxDrop = 10;
                        cbState.ListOffset = 0;
                        cbState.ListWidth = 0;
                        cbState.Editable = true;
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
                        sprITRDetails_Sheet1.Columns[8].CellType = cbState;
                        sprITRDetails_Sheet1.Columns[8].Width = 100f;
                        grbITRDetails.Size = new System.Drawing.Size(840, 196);
                        grbITRDetails.Location = new System.Drawing.Point(391, 221);
                        break;
                    }

                case "PL_TR_OOR":
                    {
                        grbITRDetails.Text = "Other operating revenues (specify nature And amount)";
                        sprITRDetails_Sheet1.Columns[0].Label = "Nature";
                        sprITRDetails_Sheet1.Columns[0].CellType = txt;
                        sprITRDetails_Sheet1.Columns[0].Width = 200f;
                        sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[1].CellType = num;
                        grbITRDetails.Size = new System.Drawing.Size(540, 196);
                        grbITRDetails.Location = new System.Drawing.Point(391, 221);
                        break;
                    }

                case "PL_TR_ODE":
                    {
                        grbITRDetails.Text = "Other direct expenses (specify nature And amount)";
                        sprITRDetails_Sheet1.Columns[0].Label = "Nature";
                        sprITRDetails_Sheet1.Columns[0].CellType = txt;
                        sprITRDetails_Sheet1.Columns[0].Width = 200f;
                        sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[1].CellType = num;
                        grbITRDetails.Size = new System.Drawing.Size(540, 196);
                        grbITRDetails.Location = new System.Drawing.Point(391, 221);
                        break;
                    }

                case "PL_AOI":
                    {
                        grbITRDetails.Text = "Any Other Income (specify nature And amount)";
                        sprITRDetails_Sheet1.Columns[0].Label = "Nature";
                        sprITRDetails_Sheet1.Columns[0].CellType = txt;
                        sprITRDetails_Sheet1.Columns[0].Width = 200f;
                        sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[1].CellType = num;
                        grbITRDetails.Size = new System.Drawing.Size(540, 196);
                        grbITRDetails.Location = new System.Drawing.Point(391, 221);
                        break;
                    }

                case "PL_OthEx":
                    {
                        grbITRDetails.Text = "Other Expenses (specify nature And amount)";
                        sprITRDetails_Sheet1.Columns[0].Label = "Nature";
                        sprITRDetails_Sheet1.Columns[0].CellType = txt;
                        sprITRDetails_Sheet1.Columns[0].Width = 200f;
                        sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[1].CellType = num;
                        grbITRDetails.Size = new System.Drawing.Size(540, 196);
                        grbITRDetails.Location = new System.Drawing.Point(391, 221);
                        break;
                    }

                case "PL_BadD":
                    {
                        sprITRDetails_Sheet1.Columns.Count = 3;
                        grbITRDetails.Text = "Bad Debts (specify PAN And amount)";
                        sprITRDetails_Sheet1.Columns[0].Label = "PAN";
                        sprITRDetails_Sheet1.Columns[0].CellType = txt;
                        sprITRDetails_Sheet1.Columns[0].Width = 100f;
                        sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[1].CellType = num;
                        sprITRDetails_Sheet1.Columns[2].Width = 200f;
                        sprITRDetails_Sheet1.Columns[2].Label = "Aadhar No.";
                        sprITRDetails_Sheet1.Columns[2].CellType = txt;
                        grbITRDetails.Size = new System.Drawing.Size(570, 196);
                        grbITRDetails.Location = new System.Drawing.Point(391, 221);
                        break;
                    }

                case "PL_OthBadD":
                    {
                        sprITRDetails_Sheet1.Columns.Count = 10;
                        grbITRDetails.Text = "Others (more than Rs. 1 lakh) where PAN Is Not available";
                        sprITRDetails_Sheet1.Columns[0].Label = "Name";
                        sprITRDetails_Sheet1.Columns[0].CellType = txt;
                        sprITRDetails_Sheet1.Columns[0].Width = 100f;
                        sprITRDetails_Sheet1.Columns[1].Label = "Flat/Door/Block No.";
                        sprITRDetails_Sheet1.Columns[1].CellType = txt;
                        sprITRDetails_Sheet1.Columns[1].Width = 150f;
                        sprITRDetails_Sheet1.Columns[2].Label = "Name of Premises/Building/VIllage";
                        sprITRDetails_Sheet1.Columns[2].CellType = txt;
                        sprITRDetails_Sheet1.Columns[2].Width = 150f;
                        sprITRDetails_Sheet1.Columns[3].Label = "Road/Street/Post Office";
                        sprITRDetails_Sheet1.Columns[3].CellType = txt;
                        sprITRDetails_Sheet1.Columns[3].Width = 100f;
                        sprITRDetails_Sheet1.Columns[4].Label = "Area/Locality";
                        sprITRDetails_Sheet1.Columns[4].CellType = txt;
                        sprITRDetails_Sheet1.Columns[4].Width = 100f;
                        sprITRDetails_Sheet1.Columns[5].Label = "Town/City/District";
                        sprITRDetails_Sheet1.Columns[5].CellType = txt;
                        sprITRDetails_Sheet1.Columns[5].Width = 100f;
                        sprITRDetails_Sheet1.Columns[6].Label = "State";
                        var cb = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
                        cb.Items = TPITRMod1.arrStateList;
                        cb.MaxDrop = 10;
                        cb.ListOffset = 0;
                        cb.ListWidth = 0;
                        cb.Editable = true;
                        sprITRDetails_Sheet1.Columns[6].CellType = cb;
                        sprITRDetails_Sheet1.Columns[6].Width = 100f;
                        sprITRDetails_Sheet1.Columns[7].Label = "Country";
                        var cb2 = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
                        cb2.Items = TPITRMod1.arrCountryList;
                        cb2.MaxDrop = 10;
                        cb2.ListOffset = 0;
                        cb2.ListWidth = 0;
                        cb2.Editable = true;
                        sprITRDetails_Sheet1.Columns[7].CellType = cb2;
                        sprITRDetails_Sheet1.Columns[7].Width = 100f;
                        sprITRDetails_Sheet1.Columns[8].Label = "PIN";
                        sprITRDetails_Sheet1.Columns[8].CellType = txt;
                        sprITRDetails_Sheet1.Columns[8].Width = 50f;
                        sprITRDetails_Sheet1.Columns[9].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[9].CellType = num;
                        grbITRDetails.Size = new System.Drawing.Size(912, 193);
                        grbITRDetails.Location = new System.Drawing.Point(391, 221);
                        sprITRDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 40f;
                        break;
                    }

                case "PL_44AE":
                    {
                        sprITRDetails_Sheet1.Columns.Count = 5;
                        grbITRDetails.Text = "COMPUTATION OF PRESUMPTIVE INCOME FROM GOODS CARRIAGES u/s 44AE";
                        sprITRDetails_Sheet1.Columns[0].Label = "Registration No of Goods";
                        sprITRDetails_Sheet1.Columns[0].CellType = txt;
                        sprITRDetails_Sheet1.Columns[0].Width = 100f;
                        sprITRDetails_Sheet1.Columns[1].Label = "Whether owned/leased/hired";
                        string[] arr = new[] { "OWN", "LEASE", "HIRED" };
                        var cmb = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
                        cmb.Items = arr;
                        sprITRDetails_Sheet1.Columns[1].CellType = cmb;
                        sprITRDetails_Sheet1.Columns[1].Width = 100f;
                        sprITRDetails_Sheet1.Columns[2].Label = "Tonnage capacity of goods carriage  (in MT)";
                        sprITRDetails_Sheet1.Columns[2].CellType = num;
                        sprITRDetails_Sheet1.Columns[2].Width = 110f;
                        sprITRDetails_Sheet1.Columns[3].Label = "Number of months for which goods carriage was owned/ leased/hired by assesse";
                        sprITRDetails_Sheet1.Columns[3].CellType = num;
                        sprITRDetails_Sheet1.Columns[3].Width = 180f;
                        sprITRDetails_Sheet1.Columns[4].Label = "Presumptive income u/s 44AE for the goods carriage (Computed @ Rs.1000 per ton per month in case tonnage exceeds 12MT, Or else @ Rs.7500 per month) Or the amount claimed to have been actually earned, whichever Is higher";
                        sprITRDetails_Sheet1.Columns[4].CellType = num;
                        sprITRDetails_Sheet1.Columns[4].Width = 370f;
                        grbITRDetails.Size = new System.Drawing.Size(912, 193);
                        grbITRDetails.Location = new System.Drawing.Point(391, 221);
                        sprITRDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 60f;
                        break;
                    }

                case "BP_Exempt":
                    {
                        grbITRDetails.Text = "Any Other Exempt Income (specify nature And amount)";
                        sprITRDetails_Sheet1.Columns[0].Label = "Nature";
                        sprITRDetails_Sheet1.Columns[0].CellType = txt;
                        sprITRDetails_Sheet1.Columns[0].Width = 200f;
                        sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[1].CellType = num;
                        grbITRDetails.Size = new System.Drawing.Size(540, 196);
                        grbITRDetails.Location = new System.Drawing.Point(391, 221);
                        break;
                    }

                case "BP_IncCredited":
                    {
                        grbITRDetails.Text = "Income Creadited to Other Sources";
                        sprITRDetails_Sheet1.RowCount = 2;
                        sprITRDetails_Sheet1.Columns[0].Label = "Nature";
                        sprITRDetails_Sheet1.Columns[0].Locked = true;
                        sprITRDetails_Sheet1.Columns[0].Width = 200f;
                        sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[1].CellType = num;
                        sprITRDetails_Sheet1.Cells[0, 0].Text = "Dividend Income";
                        sprITRDetails_Sheet1.Cells[1, 0].Text = "Other than Dividend Income";
                        grbITRDetails.Size = new System.Drawing.Size(540, 196);
                        grbITRDetails.Location = new System.Drawing.Point(391, 221);
                        break;
                    }
            }

            sprITRDetails.Width = grbITRDetails.Width - 10;
            ITRDetailsLoad();
        }
    }
}
