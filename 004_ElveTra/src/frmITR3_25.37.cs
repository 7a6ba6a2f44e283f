/*
 * Sets up one shared grid, sprITRDetails, and its group box, grbITRDetails, for whichever detail
 * schedule ITRDetailsTag names, then calls ITRDetailsLoad. Each switch case picks a column count,
 * and for each column a header label, a cell type (whole-number field, text, digit mask or
 * drop-down list) and sometimes a width. It then sets the frame's caption and size. All cases
 * share one numeric cell type and put the frame at the same screen position. The grid's final
 * width comes from the frame width, so the frame must be sized before ITRDetailsLoad runs.
 */
using System.Data;
using System.Drawing;
using System.Windows.Forms;
using System.Xml.Serialization;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocToPDFConverter;
using Word = Microsoft.Office.Interop.Word;
using Syncfusion.Pdf.Security;

namespace ElveTra
{
    public partial class frmITR3_25 : Form
    {
        /// <summary>
        /// Reshapes the single reusable detail grid for the current ITRDetailsTag, so one group box
        /// can serve many schedules. The method only assigns the properties each case lists. Any
        /// label, cell type, width or row count a case leaves out is not reset here and keeps
        /// whatever the sheet already held. After the switch it fits the grid to the frame and
        /// hands over to ITRDetailsLoad.
        /// </summary>
        private void ITRDetailsSheet()
        {
            // Stays null unless one of the LTCG deduction tags reaches the inner switch. Only that
            // branch reads it, to fill the section drop-down.
            string[] LTCGCodes = null;
            // Set Cell type for Alphanumeric and numeric
            TextCellType TextTypeCell = new TextCellType();
            // One instance is assigned to every amount-style column in every case, so a change to
            // its limits or decimals changes all of those columns at once.
            NumberCellType NumericTypeCell = new NumberCellType();
            NumericTypeCell.MaximumValue = Conversions.ToDouble("999999999999");
            NumericTypeCell.MinimumValue = Conversions.ToDouble("-999999999999");
            // Zero decimal places means every column using this type takes whole numbers only.
            // This includes counts, employer numbers, property numbers and percentage share.
            NumericTypeCell.DecimalPlaces = 0;
            // This is the baseline layout. Cases that never set a count, such as the nature/amount
            // schedules, BP_IncCredited and STCG_6FDed, rely on it and work on exactly columns 0
            // and 1.
            sprITRDetails_Sheet1.Columns.Count = 2;

            // A null tag is turned into an empty string, which matches no case. The sheet is then
            // left at two columns with its previous labels and frame size, and still goes through
            // the width fit and ITRDetailsLoad below.
            switch (ITRDetailsTag ?? "")
            {
                // Three columns: an employer number, a country from a fixed list, and an amount.
                case "Sal_89A":
                    {
                        {
                            // Set width of datagridview required for displaying data columns
                            sprITRDetails_Sheet1.Columns.Count = 3;

                            grbITRDetails.Text = "Retirement benefit in notified country u/s 89A";
                            sprITRDetails_Sheet1.Columns[0].Label = "Employer No.";
                            // The employer number reuses the shared numeric type, so it takes the
                            // same twelve-digit whole-number range as the amounts.
                            sprITRDetails_Sheet1.Columns[0].CellType = NumericTypeCell;
                            sprITRDetails_Sheet1.Columns[1].Label = "Country";
                            var gridCboCountry = new ComboBoxCellType();
                            // Country choices come from clsITRItems.arr89ACountryList. This is a
                            // different list from the TPITRMod1.arrCountryList used by the
                            // bad-debt address grid further down.
                            gridCboCountry.Items = clsITRItems.arr89ACountryList;
                            sprITRDetails_Sheet1.Columns[1].CellType = gridCboCountry;
                            sprITRDetails_Sheet1.Columns[2].Label = "Amount";
                            sprITRDetails_Sheet1.Columns[2].CellType = NumericTypeCell;

                            // Resize Frame
                            grbITRDetails.Size = new Size(540, 196);
                            // Every case puts the frame at this same point. Only its size changes
                            // between schedules.
                            grbITRDetails.Location = new Point(391, 221);
                            break;
                        }
                    }

                // Three columns: employee serial number, a masked date, and the amount.
                case "ESOP":
                    {
                        // Set width of datagridview required for displaying data columns
                        sprITRDetails_Sheet1.Columns.Count = 3;

                        grbITRDetails.Text = "Tax Attributed Details";
                        sprITRDetails_Sheet1.Columns[0].Label = "Employee Sr.No";
                        sprITRDetails_Sheet1.Columns[0].CellType = NumericTypeCell;
                        sprITRDetails_Sheet1.Columns[1].Label = "Date";
                        // The mask takes eight digits shaped as two, two and four with slashes
                        // between, for example 15/08/2023. It does not check that the date is
                        // real.
                        var dgvCboBoxDate = new MaskCellType();
                        dgvCboBoxDate.Mask = "##/##/####";
                        sprITRDetails_Sheet1.Columns[1].CellType = dgvCboBoxDate;
                        sprITRDetails_Sheet1.Columns[2].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[2].CellType = NumericTypeCell;

                        // Resize Frame
                        grbITRDetails.Size = new Size(540, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        break;
                    }

                // Four columns: property number, cost without indexation, the financial year of
                // improvement and cost with indexation. Column 0 gets a label here but no cell
                // type of its own.
                case "LTCG_Improve":
                    {
                        var dgvCboBoxDate = new MaskCellType();
                        // Year-range mask of four digits, a dash and two digits. Typing 202324
                        // shows as 2023-24.
                        dgvCboBoxDate.Mask = "####-##";
                        grbITRDetails.Text = "LTCG Improvement Details";
                        sprITRDetails_Sheet1.Columns.Count = 4;
                        sprITRDetails_Sheet1.Columns[0].Label = "Property No.";
                        sprITRDetails_Sheet1.Columns[1].Label = "Improvement Cost Without Indexation";
                        sprITRDetails_Sheet1.Columns[1].CellType = NumericTypeCell;
                        sprITRDetails_Sheet1.Columns[2].Label = "Improvement F.Y.";
                        sprITRDetails_Sheet1.Columns[2].CellType = dgvCboBoxDate;
                        sprITRDetails_Sheet1.Columns[3].Label = "Cost Of Improvement With Indexation";
                        sprITRDetails_Sheet1.Columns[3].CellType = NumericTypeCell;
                        // Only the last column gets a set width, because its label is the longest
                        // of the four.
                        sprITRDetails_Sheet1.Columns[3].Width = 100;

                        // Resize Frame
                        grbITRDetails.Size = new Size(540, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        // Raises the frame above sibling controls. Only this case and the
                        // slump-sale case do so.
                        grbITRDetails.BringToFront();
                        break;
                    }

                // These eight deduction tags share one two-column layout, section and amount. They
                // differ only in the section codes offered and the caption.
                case "LTCG_2dDed":
                case "LTCG_3dDed":
                case "LTCG_4dDed":
                case "LTCG_5eDed":
                case "LTCG_6bDed":
                case "LTCG_7dDed":
                case "LTCG_8eDed":
                case "LTCG_10dDed":
                    {
                        {
                            // Set width of datagridview required for displaying data columns
                            sprITRDetails_Sheet1.Columns.Count = 2;
                            sprITRDetails_Sheet1.Columns[0].Label = "Section";
                            // Tests the same tag a second time to choose the section list. Each of
                            // the eight outer tags has its own inner case, so LTCGCodes is always
                            // filled before the drop-down is built. A tag added to the outer list
                            // without a matching inner case would leave the drop-down with a null
                            // item list.
                            switch (ITRDetailsTag ?? "")
                            {
                                case "LTCG_2dDed":
                                    {
                                        {
                                            // Sr No. 2d is the only single-item deduction that
                                            // also offers 54EC, giving three choices.
                                            LTCGCodes = new[] { "54EC", "54EE", "54F" };
                                            grbITRDetails.Text = "Deduction Details of LTCG Sr No.2d";
                                            break;
                                        }
                                    }

                                case "LTCG_3dDed":
                                    {
                                        {
                                            // Tags 3d through 8e all offer the same two sections,
                                            // 54EE and 54F. Each keeps its own case only so it can
                                            // show its own caption.
                                            LTCGCodes = new[] { "54EE", "54F" };
                                            grbITRDetails.Text = "Deduction Details of LTCG Sr No. 3d";
                                            break;
                                        }
                                    }

                                case "LTCG_4dDed":
                                    {
                                        {
                                            LTCGCodes = new[] { "54EE", "54F" };
                                            grbITRDetails.Text = "Deduction Details of LTCG Sr No.4d";
                                            break;
                                        }
                                    }

                                case "LTCG_5eDed":
                                    {
                                        {
                                            LTCGCodes = new[] { "54EE", "54F" };
                                            grbITRDetails.Text = "Deduction Details of LTCG Sr No.5e";
                                            break;
                                        }
                                    }

                                case "LTCG_6bDed":
                                    {
                                        {
                                            LTCGCodes = new[] { "54EE", "54F" };
                                            grbITRDetails.Text = "Deduction Details of LTCG Sr No.6d";
                                            break;
                                        }
                                    }

                                case "LTCG_7dDed":
                                    {
                                        {
                                            LTCGCodes = new[] { "54EE", "54F" };
                                            grbITRDetails.Text = "Deduction Details of LTCG Sr No.7d";
                                            break;
                                        }
                                    }

                                case "LTCG_8eDed":
                                    {
                                        {
                                            LTCGCodes = new[] { "54EE", "54F" };
                                            grbITRDetails.Text = "Deduction Details of LTCG Sr No.8e";
                                            break;
                                        }
                                    }

                                case "LTCG_10dDed":
                                    {
                                        // Sr No. 10d has the widest list, five sections.
                                        LTCGCodes = new[] { "54D", "54EE", "54F", "54G", "54GA" };
                                        grbITRDetails.Text = "Deduction Details of LTCG Sr No.10d";
                                    }

                                    // The break sits outside this case's braces, unlike the
                                    // sibling cases, but it still leaves only the inner switch.
                                    // Control then carries on to build the shared drop-down.
                                    break;
                            }

                            var gridCboSec = new ComboBoxCellType();
                            // Whatever list the inner switch chose becomes the drop-down's item
                            // list for column 0 of every row.
                            gridCboSec.Items = LTCGCodes;
                            sprITRDetails_Sheet1.Columns[0].CellType = gridCboSec;
                            sprITRDetails_Sheet1.Columns[0].Width = 100;
                            sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                            sprITRDetails_Sheet1.Columns[1].CellType = NumericTypeCell;
                            sprITRDetails_Sheet1.Columns[1].Width = 100;

                            // Resize Frame
                            grbITRDetails.Size = new Size(540, 196);
                            grbITRDetails.Location = new Point(391, 221);
                            break;
                        }
                    }

                // Six columns recording an earlier year's capital-gains deduction: the transfer
                // year, the section, the acquisition year, amounts used and unused, and a yes/no
                // flag on the limitation date.
                case "LTCG_DeemedInc":
                    {
                        {
                            // Set width of datagridview required for displaying data columns
                            sprITRDetails_Sheet1.Columns.Count = 6;

                            // Set Column caption
                            grbITRDetails.Text = "LTCG - Deemed CG Details";
                            sprITRDetails_Sheet1.Columns[0].Label = "Previous year in which asset transferred";
                            // The transfer years are a fixed set of four. Any other year can only
                            // be offered by editing this array.
                            var arrayTemp = new[] { "2020-21", "2021-22", "2022-23", "2023-24" };
                            var gridCboSec = new ComboBoxCellType();
                            gridCboSec.Items = arrayTemp;
                            sprITRDetails_Sheet1.Columns[0].CellType = gridCboSec;
                            sprITRDetails_Sheet1.Columns[0].Width = 120;
                            sprITRDetails_Sheet1.Columns[1].Label = "Section under which deduction claimed in that year";
                            // The section choices here add 54 and 54B, which the plain LTCG
                            // deduction lists above do not offer.
                            arrayTemp = new[] { "54", "54B", "54D", "54F", "54G", "54GA" };
                            gridCboSec = new ComboBoxCellType();
                            gridCboSec.Items = arrayTemp;
                            sprITRDetails_Sheet1.Columns[1].CellType = gridCboSec;
                            sprITRDetails_Sheet1.Columns[1].Width = 150;
                            // The acquisition years run 2020 to 2024 as plain four-digit years,
                            // not as year ranges like column 0.
                            arrayTemp = new[] { "2020", "2021", "2022", "2023", "2024" };
                            gridCboSec = new ComboBoxCellType();
                            gridCboSec.Items = arrayTemp;
                            sprITRDetails_Sheet1.Columns[2].Label = "Year in which New asset acquired/constructed";
                            sprITRDetails_Sheet1.Columns[2].CellType = gridCboSec;
                            sprITRDetails_Sheet1.Columns[2].Width = 150;
                            sprITRDetails_Sheet1.Columns[3].Label = "Amount utilised for New Asset out of Capital Gains account";
                            sprITRDetails_Sheet1.Columns[3].CellType = NumericTypeCell;
                            sprITRDetails_Sheet1.Columns[3].Width = 190;
                            sprITRDetails_Sheet1.Columns[4].Label = "Amount Not used for New asset Or remained unutilized in Capital gains account (X)";
                            sprITRDetails_Sheet1.Columns[4].CellType = NumericTypeCell;
                            sprITRDetails_Sheet1.Columns[4].Width = 170;
                            // A two-value drop-down, so the answer can only be one of the listed
                            // strings.
                            sprITRDetails_Sheet1.Columns[5].Label = "Whether date of limitation / withdrawal was before 23rd July 2024";
                            arrayTemp = new[] { "Yes", "No" };
                            gridCboSec = new ComboBoxCellType();
                            gridCboSec.Items = arrayTemp;
                            sprITRDetails_Sheet1.Columns[5].CellType = gridCboSec;
                            sprITRDetails_Sheet1.Columns[5].Width = 150;

                            // Resize Frame
                            grbITRDetails.Size = new Size(840, 196);
                            grbITRDetails.Location = new Point(391, 221);
                            // Raises the header row to 40 so the long labels have room for more
                            // than one text line.
                            sprITRDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 40;
                            break;
                        }
                    }

                // The slump-sale tags, short-term and long-term, share one layout: two
                // fair-market-value amounts on a single row.
                case "STCG_2a":
                case "LTCG_2a":
                    {
                        {
                            // Set width of datagridview required for displaying data columns
                            sprITRDetails_Sheet1.ColumnCount = 2;
                            // Fixes the grid at one row. Apart from BP_IncCredited, this is the
                            // only case that sets a row count, so every other case keeps the rows
                            // it already had.
                            sprITRDetails_Sheet1.RowCount = 1;

                            // Set Column caption
                            grbITRDetails.Text = "From slump sale";
                            // Both columns use the shared whole-number type and are sized alike at
                            // 120.
                            sprITRDetails_Sheet1.Columns[0].Label = "Fair market value as per Rule 11UAE(2)";
                            sprITRDetails_Sheet1.Columns[0].CellType = NumericTypeCell;
                            sprITRDetails_Sheet1.Columns[0].Width = 120;
                            sprITRDetails_Sheet1.Columns[1].Label = "Fair market value as per Rule 11UAE(3)";
                            sprITRDetails_Sheet1.Columns[1].CellType = NumericTypeCell;
                            sprITRDetails_Sheet1.Columns[1].Width = 120;

                            // Resize Frame
                            grbITRDetails.Size = new Size(440, 196);
                            // Raises the frame here too. The 440 width set just above is the
                            // narrowest frame of any case.
                            grbITRDetails.BringToFront();
                            grbITRDetails.Location = new Point(391, 221);
                            sprITRDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 40;
                            break;
                        }
                    }

                // Nine columns of buyer and property details for a long-term sale of immovable
                // property. The last column is a state drop-down.
                case "LTCG_Land":
                    {
                        {
                            var gridCboState = new ComboBoxCellType();
                            // State names come from TPITRMod1.arrStateList. The same list is used
                            // by the STCG property grid and the bad-debt address grid.
                            gridCboState.Items = TPITRMod1.arrStateList;
                            // The open list shows at most ten entries at a time, so the full state
                            // list scrolls.
                            gridCboState.MaxDrop = 10;
                            gridCboState.ListOffset = 0;
                            gridCboState.ListWidth = 0;
                            // Editable lets the user type into the state cell instead of only
                            // picking from the list.
                            gridCboState.Editable = true;
                            // Set width of datagridview required for displaying data columns
                            sprITRDetails_Sheet1.Columns.Count = 9;

                            // Set Column caption
                            grbITRDetails.Text = "LTCG Immovable property Details";
                            // The property number here is free text, while the deduction grids
                            // that refer back to properties take a whole number.
                            sprITRDetails_Sheet1.Columns[0].Label = "Property No. (1,2,3..)";
                            sprITRDetails_Sheet1.Columns[0].CellType = TextTypeCell;
                            sprITRDetails_Sheet1.Columns[0].Width = 100;
                            sprITRDetails_Sheet1.Columns[1].Label = "Name of Buyer";
                            sprITRDetails_Sheet1.Columns[1].CellType = TextTypeCell;
                            sprITRDetails_Sheet1.Columns[1].Width = 100;
                            sprITRDetails_Sheet1.Columns[2].Label = "PAN of Buyer";
                            sprITRDetails_Sheet1.Columns[2].CellType = TextTypeCell;
                            sprITRDetails_Sheet1.Columns[2].Width = 100;
                            sprITRDetails_Sheet1.Columns[3].Label = "Aadhar of Buyer";
                            sprITRDetails_Sheet1.Columns[3].CellType = TextTypeCell;
                            sprITRDetails_Sheet1.Columns[3].Width = 100;
                            // Percentage share uses the shared whole-number type, so it takes
                            // whole percentages only.
                            sprITRDetails_Sheet1.Columns[4].Label = "Percentage share";
                            sprITRDetails_Sheet1.Columns[4].CellType = NumericTypeCell;
                            sprITRDetails_Sheet1.Columns[4].Width = 100;
                            sprITRDetails_Sheet1.Columns[5].Label = "Amount";
                            sprITRDetails_Sheet1.Columns[5].CellType = NumericTypeCell;
                            sprITRDetails_Sheet1.Columns[5].Width = 100;
                            sprITRDetails_Sheet1.Columns[6].Label = "Address of Property";
                            sprITRDetails_Sheet1.Columns[6].CellType = TextTypeCell;
                            sprITRDetails_Sheet1.Columns[6].Width = 150;
                            sprITRDetails_Sheet1.Columns[7].Label = "PinCode";
                            sprITRDetails_Sheet1.Columns[7].CellType = TextTypeCell;
                            sprITRDetails_Sheet1.Columns[7].Width = 100;
                            sprITRDetails_Sheet1.Columns[8].Label = "State";
                            sprITRDetails_Sheet1.Columns[8].CellType = gridCboState;
                            sprITRDetails_Sheet1.Columns[8].Width = 100;

                            // Resize Frame
                            grbITRDetails.Size = new Size(940, 196);
                            // This case's frame is the widest of all at 940, because it holds nine
                            // columns. The grid becomes 930 wide.
                            grbITRDetails.Location = new Point(391, 221);
                            break;
                        }
                    }

                // Three columns linking a deduction to a property: property number, section and
                // amount.
                case "LTCG_LandDed":
                    {
                        {
                            // Set width of datagridview required for displaying data columns
                            sprITRDetails_Sheet1.Columns.Count = 3;

                            // Set Column caption
                            grbITRDetails.Text = "Deduction Details";
                            sprITRDetails_Sheet1.Columns[0].Label = "PropertyNo";
                            sprITRDetails_Sheet1.Columns[0].CellType = NumericTypeCell;
                            sprITRDetails_Sheet1.Columns[1].Width = 50;
                            sprITRDetails_Sheet1.Columns[1].Label = "Section";
                            var gridCboSec = new ComboBoxCellType();
                            // The property deduction list has seven sections. It is the only list
                            // here that offers both 54 and 54EC.
                            string[] lstLTCGLandCode = { "54", "54B", "54D", "54EC", "54F", "54G", "54GA" };
                            gridCboSec.Items = lstLTCGLandCode;
                            sprITRDetails_Sheet1.Columns[1].CellType = gridCboSec;
                            // This 100 is the width column 1 ends up with.
                            sprITRDetails_Sheet1.Columns[1].Width = 100;
                            sprITRDetails_Sheet1.Columns[2].Label = "Amount";
                            sprITRDetails_Sheet1.Columns[2].CellType = NumericTypeCell;
                            sprITRDetails_Sheet1.Columns[2].Width = 100;

                            // Resize Frame
                            grbITRDetails.Size = new Size(540, 196);
                            grbITRDetails.Location = new Point(391, 221);
                            break;
                        }
                    }

                // Five columns. It matches the long-term deemed-gain layout but has no yes/no
                // column.
                case "STCG_DeemedCG":
                    {
                        {
                            // Set width of datagridview required for displaying data columns
                            sprITRDetails_Sheet1.Columns.Count = 5;

                            // Set Column caption
                            grbITRDetails.Text = "STCG Deemed Income Details";
                            sprITRDetails_Sheet1.Columns[0].Label = "Previous year in which asset transferred";
                            // The years here are free-text cells, not fixed drop-downs as in the
                            // long-term version. So any text is accepted for the transfer year
                            // and, further down, the acquisition year.
                            sprITRDetails_Sheet1.Columns[0].CellType = TextTypeCell;
                            sprITRDetails_Sheet1.Columns[0].Width = 120;
                            sprITRDetails_Sheet1.Columns[1].Label = "Section under which deduction claimed in that year";
                            // The short-term deemed gain offers only three sections: 54B, 54G and
                            // 54GA.
                            var arrayTemp = new[] { "54B", "54G", "54GA" };
                            var gridCboSec = new ComboBoxCellType();
                            gridCboSec.Items = arrayTemp;
                            sprITRDetails_Sheet1.Columns[1].CellType = gridCboSec;
                            sprITRDetails_Sheet1.Columns[1].Width = 150;
                            sprITRDetails_Sheet1.Columns[2].Label = "Year in which New asset acquired/constructed";
                            sprITRDetails_Sheet1.Columns[2].CellType = TextTypeCell;
                            sprITRDetails_Sheet1.Columns[2].Width = 150;
                            sprITRDetails_Sheet1.Columns[3].Label = "Amount utilised for New Asset out of Capital Gains account";
                            sprITRDetails_Sheet1.Columns[3].CellType = NumericTypeCell;
                            sprITRDetails_Sheet1.Columns[3].Width = 190;
                            sprITRDetails_Sheet1.Columns[4].Label = "Amount Not used for New asset Or remained unutilized in Capital gains account (X)";
                            sprITRDetails_Sheet1.Columns[4].CellType = NumericTypeCell;
                            sprITRDetails_Sheet1.Columns[4].Width = 170;

                            // Resize Frame
                            grbITRDetails.Size = new Size(840, 250);
                            // The frame is taller here, 250 against the usual 196, while the
                            // header row is raised to 40.
                            grbITRDetails.Location = new Point(391, 221);
                            sprITRDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 40;
                            break;
                        }
                    }

                // Sets no column count, so it uses the two baseline columns for section and
                // amount.
                case "STCG_6FDed":
                    {
                        {
                            // Set Column caption
                            grbITRDetails.Text = "Deduction Details of STCG Sr No.6F";
                            sprITRDetails_Sheet1.Columns[0].Label = "Section";
                            var gridCboSec = new ComboBoxCellType();
                            // The same three sections as the short-term deemed-gain grid, but with
                            // 54D in place of 54B.
                            string[] lstLTCGLandCode = { "54D", "54G", "54GA" };
                            gridCboSec.Items = lstLTCGLandCode;
                            sprITRDetails_Sheet1.Columns[0].CellType = gridCboSec;
                            sprITRDetails_Sheet1.Columns[0].Width = 100;
                            sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                            sprITRDetails_Sheet1.Columns[1].CellType = NumericTypeCell;
                            sprITRDetails_Sheet1.Columns[1].Width = 100;

                            // Resize Frame
                            grbITRDetails.Size = new Size(540, 196);
                            grbITRDetails.Location = new Point(391, 221);
                            break;
                        }
                    }

                // Same three-column property, section and amount shape as the long-term property
                // deductions. The list is cut to 54B, 54G and 54GA.
                case "STCG_LandDed":
                    {
                        {
                            // Set width of datagridview required for displaying data columns
                            sprITRDetails_Sheet1.Columns.Count = 3;

                            // Set Column caption
                            grbITRDetails.Text = "Deduction Details of STCG Sr No.3d";
                            sprITRDetails_Sheet1.Columns[0].Label = "PropertyNo";
                            sprITRDetails_Sheet1.Columns[0].CellType = NumericTypeCell;
                            sprITRDetails_Sheet1.Columns[1].Width = 50;
                            sprITRDetails_Sheet1.Columns[1].Label = "Section";
                            var gridCboSec = new ComboBoxCellType();
                            string[] lstLTCGLandCode = { "54B", "54G", "54GA" };
                            gridCboSec.Items = lstLTCGLandCode;
                            sprITRDetails_Sheet1.Columns[1].CellType = gridCboSec;
                            sprITRDetails_Sheet1.Columns[1].Width = 100;
                            sprITRDetails_Sheet1.Columns[2].Label = "Amount";
                            sprITRDetails_Sheet1.Columns[2].CellType = NumericTypeCell;
                            sprITRDetails_Sheet1.Columns[2].Width = 100;

                            // Resize Frame
                            grbITRDetails.Size = new Size(540, 196);
                            grbITRDetails.Location = new Point(391, 221);
                            break;
                        }
                    }

                // A copy of the long-term immovable-property layout, with a state drop-down built
                // the same way. Only the caption and the frame width differ.
                case "STCG_Land":
                    {
                        {
                            var gridCboState = new ComboBoxCellType();
                            gridCboState.Items = TPITRMod1.arrStateList;
                            gridCboState.MaxDrop = 10;
                            gridCboState.ListOffset = 0;
                            gridCboState.ListWidth = 0;
                            gridCboState.Editable = true;
                            // Set width of datagridview required for displaying data columns
                            sprITRDetails_Sheet1.Columns.Count = 9;

                            // Set Column caption
                            grbITRDetails.Text = "STCG Immovable property Details";
                            sprITRDetails_Sheet1.Columns[0].Label = "Property No. (1,2,3..)";
                            sprITRDetails_Sheet1.Columns[0].CellType = TextTypeCell;
                            sprITRDetails_Sheet1.Columns[0].Width = 100;
                            sprITRDetails_Sheet1.Columns[1].Label = "Name of Buyer";
                            sprITRDetails_Sheet1.Columns[1].CellType = TextTypeCell;
                            sprITRDetails_Sheet1.Columns[1].Width = 100;
                            sprITRDetails_Sheet1.Columns[2].Label = "PAN of Buyer";
                            sprITRDetails_Sheet1.Columns[2].CellType = TextTypeCell;
                            sprITRDetails_Sheet1.Columns[2].Width = 100;
                            sprITRDetails_Sheet1.Columns[3].Label = "Aadhar of Buyer";
                            sprITRDetails_Sheet1.Columns[3].CellType = TextTypeCell;
                            sprITRDetails_Sheet1.Columns[3].Width = 100;
                            sprITRDetails_Sheet1.Columns[4].Label = "Percentage share";
                            sprITRDetails_Sheet1.Columns[4].CellType = NumericTypeCell;
                            sprITRDetails_Sheet1.Columns[4].Width = 100;
                            sprITRDetails_Sheet1.Columns[5].Label = "Amount";
                            sprITRDetails_Sheet1.Columns[5].CellType = NumericTypeCell;
                            sprITRDetails_Sheet1.Columns[5].Width = 100;
                            sprITRDetails_Sheet1.Columns[6].Label = "Address of Property";
                            sprITRDetails_Sheet1.Columns[6].CellType = TextTypeCell;
                            sprITRDetails_Sheet1.Columns[6].Width = 150;
                            sprITRDetails_Sheet1.Columns[7].Label = "PinCode";
                            sprITRDetails_Sheet1.Columns[7].CellType = TextTypeCell;
                            sprITRDetails_Sheet1.Columns[7].Width = 100;
                            sprITRDetails_Sheet1.Columns[8].Label = "State";
                            sprITRDetails_Sheet1.Columns[8].CellType = gridCboState;
                            sprITRDetails_Sheet1.Columns[8].Width = 100;

                            // Resize Frame
                            grbITRDetails.Size = new Size(840, 196);
                            // This frame is 840 wide, not the 940 used for the matching long-term
                            // grid, although both have the same nine columns.
                            grbITRDetails.Location = new Point(391, 221);
                            break;
                        }
                    }

                // The first of five nature-and-amount schedules. The others are PL_TR_ODE, PL_AOI,
                // PL_OthEx and BP_Exempt. All use the two baseline columns, a 200-wide text column
                // and a numeric amount.
                case "PL_TR_OOR":
                    {
                        {
                            // Set Width of datagridview required for displaying data columns
                            grbITRDetails.Text = "Other operating revenues (specify nature And amount)";
                            sprITRDetails_Sheet1.Columns[0].Label = "Nature";
                            sprITRDetails_Sheet1.Columns[0].CellType = TextTypeCell;
                            sprITRDetails_Sheet1.Columns[0].Width = 200;
                            sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                            // The amount column's width is not set here, so it keeps whatever
                            // width the sheet already had.
                            sprITRDetails_Sheet1.Columns[1].CellType = NumericTypeCell;

                            // Resize Frame
                            grbITRDetails.Size = new Size(540, 196);
                            grbITRDetails.Location = new Point(391, 221);
                            break;
                        }
                    }

                // Same two-column nature-and-amount layout, for other direct expenses.
                case "PL_TR_ODE":
                    {
                        // Set Width of datagridview required for displaying data columns
                        grbITRDetails.Text = "Other direct expenses (specify nature And amount)";
                        sprITRDetails_Sheet1.Columns[0].Label = "Nature";
                        sprITRDetails_Sheet1.Columns[0].CellType = TextTypeCell;
                        sprITRDetails_Sheet1.Columns[0].Width = 200;
                        sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[1].CellType = NumericTypeCell;

                        // Resize Frame
                        grbITRDetails.Size = new Size(540, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        break;
                    }

                // Same two-column nature-and-amount layout, for any other income.
                case "PL_AOI":
                    {
                        // Set Width of datagridview required for displaying data columns
                        grbITRDetails.Text = "Any Other Income (specify nature And amount)";
                        sprITRDetails_Sheet1.Columns[0].Label = "Nature";
                        sprITRDetails_Sheet1.Columns[0].CellType = TextTypeCell;
                        sprITRDetails_Sheet1.Columns[0].Width = 200;
                        sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[1].CellType = NumericTypeCell;

                        // Resize Frame
                        grbITRDetails.Size = new Size(540, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        break;
                    }

                // Same two-column nature-and-amount layout, for other expenses.
                case "PL_OthEx":
                    {
                        // Set Width of datagridview required for displaying data columns
                        grbITRDetails.Text = "Other Expenses (specify nature And amount)";
                        sprITRDetails_Sheet1.Columns[0].Label = "Nature";
                        sprITRDetails_Sheet1.Columns[0].CellType = TextTypeCell;
                        sprITRDetails_Sheet1.Columns[0].Width = 200;
                        sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[1].CellType = NumericTypeCell;

                        // Resize Frame
                        grbITRDetails.Size = new Size(540, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        break;
                    }

                // Three columns: PAN, amount, and an Aadhaar number for debtors identified that
                // way.
                case "PL_BadD":
                    {
                        {
                            // Set Width of datagridview required for displaying data columns
                            sprITRDetails_Sheet1.Columns.Count = 3;

                            // Set Column caption
                            grbITRDetails.Text = "Bad Debts (specify PAN And amount)";
                            sprITRDetails_Sheet1.Columns[0].Label = "PAN";
                            sprITRDetails_Sheet1.Columns[0].CellType = TextTypeCell;
                            sprITRDetails_Sheet1.Columns[0].Width = 100;
                            sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                            sprITRDetails_Sheet1.Columns[1].CellType = NumericTypeCell;
                            // The 200 width goes to the Aadhaar column, column 2. The amount
                            // column, column 1, gets no width in this case.
                            sprITRDetails_Sheet1.Columns[2].Width = 200;
                            sprITRDetails_Sheet1.Columns[2].Label = "Aadhar No.";
                            sprITRDetails_Sheet1.Columns[2].CellType = TextTypeCell;

                            // Resize Frame
                            grbITRDetails.Size = new Size(570, 196);
                            grbITRDetails.Location = new Point(391, 221);
                            break;
                        }
                    }

                // Ten columns holding a full postal address, a state and a country, and an amount,
                // for debtors without a PAN. Both drop-downs are built first so they can be
                // assigned to their columns below.
                case "PL_OthBadD":
                    {
                        {
                            var gridCboState = new ComboBoxCellType();
                            gridCboState.Items = TPITRMod1.arrStateList;
                            gridCboState.MaxDrop = 10;
                            gridCboState.ListOffset = 0;
                            gridCboState.ListWidth = 0;
                            gridCboState.Editable = true;
                            var gridCboCountry = new ComboBoxCellType();
                            // Country names come from TPITRMod1.arrCountryList. Like the state
                            // list, this drop-down also allows typed entries.
                            gridCboCountry.Items = TPITRMod1.arrCountryList;
                            gridCboCountry.MaxDrop = 10;
                            gridCboCountry.ListOffset = 0;
                            gridCboCountry.ListWidth = 0;
                            gridCboCountry.Editable = true;
                            // Set Width of datagridview required for displaying data columns
                            sprITRDetails_Sheet1.Columns.Count = 10;

                            // Set Column caption
                            grbITRDetails.Text = "Others (more than Rs. 1 lakh) where PAN Is Not available";
                            // Columns 0 to 5 are free-text name and address lines, with widths of
                            // 100 or 150.
                            sprITRDetails_Sheet1.Columns[0].Label = "Name";
                            sprITRDetails_Sheet1.Columns[0].CellType = TextTypeCell;
                            sprITRDetails_Sheet1.Columns[0].Width = 100;
                            sprITRDetails_Sheet1.Columns[1].Label = "Flat/Door/Block No.";
                            sprITRDetails_Sheet1.Columns[1].CellType = TextTypeCell;
                            sprITRDetails_Sheet1.Columns[1].Width = 150;
                            sprITRDetails_Sheet1.Columns[2].Label = "Name of Premises/Building/VIllage";
                            sprITRDetails_Sheet1.Columns[2].CellType = TextTypeCell;
                            sprITRDetails_Sheet1.Columns[2].Width = 150;
                            sprITRDetails_Sheet1.Columns[3].Label = "Road/Street/Post Office";
                            sprITRDetails_Sheet1.Columns[3].CellType = TextTypeCell;
                            sprITRDetails_Sheet1.Columns[3].Width = 100;
                            sprITRDetails_Sheet1.Columns[4].Label = "Area/Locality";
                            sprITRDetails_Sheet1.Columns[4].CellType = TextTypeCell;
                            sprITRDetails_Sheet1.Columns[4].Width = 100;
                            sprITRDetails_Sheet1.Columns[5].Label = "Town/City/District";
                            sprITRDetails_Sheet1.Columns[5].CellType = TextTypeCell;
                            sprITRDetails_Sheet1.Columns[5].Width = 100;
                            sprITRDetails_Sheet1.Columns[6].Label = "State";
                            sprITRDetails_Sheet1.Columns[6].CellType = gridCboState;
                            sprITRDetails_Sheet1.Columns[6].Width = 100;
                            sprITRDetails_Sheet1.Columns[7].Label = "Country";
                            sprITRDetails_Sheet1.Columns[7].CellType = gridCboCountry;
                            sprITRDetails_Sheet1.Columns[7].Width = 100;
                            // PIN is free text at width 50, so its length and digits are not
                            // checked by the cell type.
                            sprITRDetails_Sheet1.Columns[8].Label = "PIN";
                            sprITRDetails_Sheet1.Columns[8].CellType = TextTypeCell;
                            sprITRDetails_Sheet1.Columns[8].Width = 50;
                            // The amount column has no width set, so it keeps the sheet's earlier
                            // width.
                            sprITRDetails_Sheet1.Columns[9].Label = "Amount";
                            sprITRDetails_Sheet1.Columns[9].CellType = NumericTypeCell;

                            // Resize Frame
                            grbITRDetails.Size = new Size(912, 193);
                            // The 912 by 193 frame is the same as the goods-carriage case,
                            // slightly shorter than the usual 196.
                            grbITRDetails.Location = new Point(391, 221);
                            // Raises the header to 40 so the long address labels fit.
                            sprITRDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 40;
                            break;
                        }
                    }

                // Five columns, one row per goods carriage: registration, ownership mode, tonnage,
                // months held, and the presumptive income figure.
                case "PL_44AE":
                    {
                        {
                            // Set width of datagridview required for displaying data columns
                            sprITRDetails_Sheet1.Columns.Count = 5;

                            // Set Column caption
                            grbITRDetails.Text = "COMPUTATION OF PRESUMPTIVE INCOME FROM GOODS CARRIAGES u/s 44AE";
                            sprITRDetails_Sheet1.Columns[0].Label = "Registration No of Goods";
                            sprITRDetails_Sheet1.Columns[0].CellType = TextTypeCell;
                            sprITRDetails_Sheet1.Columns[0].Width = 100;
                            sprITRDetails_Sheet1.Columns[1].Label = "Whether owned/leased/hired";
                            // Ownership mode is limited to these three upper-case values.
                            var arrayTemp = new[] { "OWN", "LEASE", "HIRED" };
                            var gridCboSec = new ComboBoxCellType();
                            gridCboSec.Items = arrayTemp;
                            sprITRDetails_Sheet1.Columns[1].CellType = gridCboSec;
                            sprITRDetails_Sheet1.Columns[1].Width = 100;
                            sprITRDetails_Sheet1.Columns[2].Label = "Tonnage capacity of goods carriage  (in MT)";
                            // Tonnage uses the shared whole-number type, so fractional tonnes
                            // cannot be entered.
                            sprITRDetails_Sheet1.Columns[2].CellType = NumericTypeCell;
                            sprITRDetails_Sheet1.Columns[2].Width = 110;
                            sprITRDetails_Sheet1.Columns[3].Label = "Number of months for which goods carriage was owned/ leased/hired by assesse";
                            sprITRDetails_Sheet1.Columns[3].CellType = NumericTypeCell;
                            sprITRDetails_Sheet1.Columns[3].Width = 180;
                            // The label describes the rule, but the cell is a plain number entry
                            // and this method computes nothing. By the label, a 15 MT vehicle held
                            // 12 months gives 1000 × 15 × 12 = 180,000. One of 12 MT or less held
                            // 12 months gives 7500 × 12 = 90,000.
                            sprITRDetails_Sheet1.Columns[4].Label = "Presumptive income u/s 44AE for the goods carriage (Computed @ Rs.1000 per ton per month in case tonnage exceeds 12MT, Or else @ Rs.7500 per month) Or the amount claimed to have been actually earned, whichever Is higher";
                            sprITRDetails_Sheet1.Columns[4].CellType = NumericTypeCell;
                            sprITRDetails_Sheet1.Columns[4].Width = 370;

                            // Resize Frame
                            grbITRDetails.Size = new Size(912, 193);
                            grbITRDetails.Location = new Point(391, 221);
                            // Raises the header to 60, the tallest here, because column 4's label
                            // is very long even at width 370.
                            sprITRDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 60;
                            break;
                        }
                    }

                // Same two-column nature-and-amount layout, for other exempt income.
                case "BP_Exempt":
                    {
                        // Set width of datagridview required for displaying data columns
                        grbITRDetails.Text = "Any Other Exempt Income (specify nature And amount)";
                        sprITRDetails_Sheet1.Columns[0].Label = "Nature";
                        sprITRDetails_Sheet1.Columns[0].CellType = TextTypeCell;
                        sprITRDetails_Sheet1.Columns[0].Width = 200;
                        sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[1].CellType = NumericTypeCell;

                        // Resize Frame
                        grbITRDetails.Size = new Size(540, 196);
                        grbITRDetails.Location = new Point(391, 221);
                        break;
                    }

                // A fixed two-row grid whose row captions are filled in here, so the user types
                // only the amounts.
                case "BP_IncCredited":
                    {
                        {
                            // Set width of datagridview required for displaying data columns
                            grbITRDetails.Text = "Income Creadited to Other Sources";
                            // Exactly two rows, one for each caption set below.
                            sprITRDetails_Sheet1.RowCount = 2;

                            // Set Column caption
                            sprITRDetails_Sheet1.Columns[0].Label = "Nature";
                            // Locking column 0 keeps the two prefilled captions from being edited.
                            // Its cell type is not set here, so it keeps the sheet's earlier one.
                            sprITRDetails_Sheet1.Columns[0].Locked = true;
                            sprITRDetails_Sheet1.Columns[0].Width = 200;
                            sprITRDetails_Sheet1.Columns[1].Label = "Amount";
                            sprITRDetails_Sheet1.Columns[1].CellType = NumericTypeCell;
                            // These captions are written straight into the cells, so
                            // ITRDetailsLoad runs after they are already in place.
                            sprITRDetails_Sheet1.Cells[0, 0].Text = "Dividend Income";
                            sprITRDetails_Sheet1.Cells[1, 0].Text = "Other than Dividend Income";

                            // Resize Frame
                            grbITRDetails.Size = new Size(540, 196);
                            grbITRDetails.Location = new Point(391, 221);
                            break;
                        }
                    }
            }

            // Fits the grid inside its frame with a 10-pixel margin. A 540 frame gives a 530 grid,
            // and the 940 property frame gives 930. This must come after the switch, which sets
            // the frame width.
            sprITRDetails.Width = grbITRDetails.Width - 10;
            // Called last, once the columns, cell types and frame size are final for this tag.
            ITRDetailsLoad();
        }
    }
}
