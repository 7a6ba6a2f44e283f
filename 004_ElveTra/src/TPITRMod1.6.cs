/*
 * Helpers for FarPoint spread grids and message boxes, built mostly from lookup tables that
 * convert between the display labels users pick in grid cells and short numeric string codes. Each
 * Int/Text pair of converters is meant to be used together: the Int form turns a chosen label into
 * a code, and the matching Text form turns a stored code back into a label. Set80ComboCellTypeText
 * fills combo cells with label lists, several of which are the exact strings those converters
 * accept. The PopulateAYInBFLosses methods read the class's shared strAY field, so it must be set
 * before they run, and DeleteColums writes the shared sprSpreadSheet field. The remaining members
 * print the active sheet and show Yes/No, information and error dialogs titled with the product
 * name.
 */
using System;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.Model;
using System.Linq;
using Microsoft.VisualBasic;

namespace ElveTra
{
    static partial class TPITRMod1
    {
        /// <summary>
        /// Converts both ways with one switch: a unit name gives its three-digit code, and a code
        /// gives its unit name. For example "Ton" gives "109", and "109" gives "Ton" again. Any
        /// input that matches no case, including null, which Convert.ToString turns into an empty
        /// string, returns "". Matching is exact and case-sensitive, apart from the one extra
        /// spelling handled below.
        /// </summary>
        public static string GetSetCode(object Code)
        {
            string strCode = "";
            // Name-to-code cases come first and code-to-name cases follow, so a single call works
            // in either direction without being told which one.
            switch (Convert.ToString(Code))
            {
                case "Gms":
                    strCode = "101";
                    break;
                case "Kilograms":
                    strCode = "102";
                    break;
                case "Liter":
                    strCode = "103";
                    break;
                case "Kiloliter":
                    strCode = "104";
                    break;
                case "Meter":
                    strCode = "105";
                    break;
                case "Kilometer":
                    strCode = "106";
                    break;
                case "Numbers":
                    strCode = "107";
                    break;
                case "Quintal":
                    strCode = "108";
                    break;
                case "Ton":
                    strCode = "109";
                    break;
                case "Pound":
                    strCode = "110";
                    break;
                case "Milligrams":
                    strCode = "111";
                    break;
                case "Carat":
                    strCode = "112";
                    break;
                // Both spellings give "113", but "113" always converts back to the lower-case
                // "Numbers(1000s)". The other spelling therefore does not survive a round trip.
                case "Numbers(1000s)":
                case "Numbers(1000S)":
                    strCode = "113";
                    break;
                case "Kwatt":
                    strCode = "114";
                    break;
                case "Mwatt":
                    strCode = "115";
                    break;
                case "Inch":
                    strCode = "116";
                    break;
                case "Feet":
                    strCode = "117";
                    break;
                case "Sqft":
                    strCode = "118";
                    break;
                case "Acre":
                    strCode = "119";
                    break;
                case "Cubicft":
                    strCode = "120";
                    break;
                case "Sqmeter":
                    strCode = "121";
                    break;
                case "Cubicmeter":
                    strCode = "122";
                    break;
                // "Residual" and "Other" share code "999", and "999" converts back only to
                // "Residual". A value saved as "Other" comes back as "Residual".
                case "Residual":
                    strCode = "999";
                    break;
                case "Other":
                    strCode = "999";
                    break;
                case "101":
                    strCode = "Gms";
                    break;
                case "102":
                    strCode = "Kilograms";
                    break;
                case "103":
                    strCode = "Liter";
                    break;
                case "104":
                    strCode = "Kiloliter";
                    break;
                case "105":
                    strCode = "Meter";
                    break;
                case "106":
                    strCode = "Kilometer";
                    break;
                case "107":
                    strCode = "Numbers";
                    break;
                case "108":
                    strCode = "Quintal";
                    break;
                case "109":
                    strCode = "Ton";
                    break;
                case "110":
                    strCode = "Pound";
                    break;
                case "111":
                    strCode = "Milligrams";
                    break;
                case "112":
                    strCode = "Carat";
                    break;
                case "113":
                    strCode = "Numbers(1000s)";
                    break;
                case "114":
                    strCode = "Kwatt";
                    break;
                case "115":
                    strCode = "Mwatt";
                    break;
                case "116":
                    strCode = "Inch";
                    break;
                case "117":
                    strCode = "Feet";
                    break;
                case "118":
                    strCode = "Sqft";
                    break;
                case "119":
                    strCode = "Acre";
                    break;
                case "120":
                    strCode = "Cubicft";
                    break;
                case "121":
                    strCode = "Sqmeter";
                    break;
                case "122":
                    strCode = "Cubicmeter";
                    break;
                case "999":
                    strCode = "Residual";
                    break;
            }
            return strCode;
        }
        /// <summary>
        /// Writes assessment-year labels into column 0 of rows 7 down to 0, counting back one year
        /// per row, then writes a current-year label into row 10. Rows 8 and 9 are left unchanged.
        /// </summary>
        public static void PopulateAYInBFLosses(ref FarPoint.Win.Spread.SheetView Spread)
        {
            int i;
            int j;
            int k;

            // Takes the number before the first hyphen of strAY and subtracts one. For strAY
            // "2024-25", Val gives 2024, so j is 2023 and k is 2024. If that part has no leading
            // digits, Val returns 0 and the labels count back from -1.
            j = Convert.ToInt32(Math.Round(Conversion.Val(strAY.Split('-').ElementAt(0)) - 1));
            k = j + 1;
            // Runs from the bottom row upward, so row 7 gets the latest year and row 0 the
            // earliest. For "2024-25" the rows run from 2023-24 at row 7 down to 2016-17 at row 0.
            for (i = 7; i >= 0; i += -1)
            {
                // Conversion.Str puts a leading space before non-negative numbers, so the cell
                // reads " 2023-24". Strings.Right keeps the last two characters of the following
                // year.
                Spread.Cells[i, 0].Text = Conversion.Str(j) + "-" + Strings.Right(Conversion.Str(k), 2);
                j -= 1;
                k -= 1;
            }
            // Uses strAY exactly as stored, with no leading space. For "2024-25" the cell reads
            // "2024-25 Current Year Losses".
            Spread.Cells[10, 0].Text = strAY.ToString() + " Current Year Losses";
        }
        /// <summary>
        /// Works like PopulateAYInBFLosses, but fills nine prior years in rows 8 to 0 and puts the
        /// label, ending in " Current Year", in row 11.
        /// </summary>
        public static void PopulateAYInBFLosses19(ref FarPoint.Win.Spread.SheetView Spread)
        {
            int i;
            int j;
            int k;

            j = Convert.ToInt32(Math.Round(Conversion.Val(strAY.Split('-').ElementAt(0)) - 1));
            k = j + 1;
            // For strAY "2024-25", row 8 gets " 2023-24" and row 0 gets " 2015-16".
            for (i = 8; i >= 0; i += -1)
            {
                Spread.Cells[i, 0].Text = Conversion.Str(j) + "-" + Strings.Right(Conversion.Str(k), 2);
                j -= 1;
                k -= 1;
            }
            Spread.Cells[11, 0].Text = strAY.ToString() + " Current Year";
        }
        /// <summary>
        /// Works like PopulateAYInBFLosses, but fills twelve prior years in rows 11 to 0 and puts
        /// the current-year label in row 14.
        /// </summary>
        public static void PopulateAYInBFLosses21(ref FarPoint.Win.Spread.SheetView Spread)
        {
            int i;
            int j;
            int k;

            j = Convert.ToInt32(Math.Round(Conversion.Val(strAY.Split('-').ElementAt(0)) - 1));
            k = j + 1;
            // For strAY "2024-25", row 11 gets " 2023-24" and row 0 gets " 2012-13". Rows 12 and
            // 13 are not written.
            for (i = 11; i >= 0; i += -1)
            {
                Spread.Cells[i, 0].Text = Conversion.Str(j) + "-" + Strings.Right(Conversion.Str(k), 2);
                j -= 1;
                k -= 1;
            }
            Spread.Cells[14, 0].Text = strAY.ToString() + " Current Year";
        }
        /// <summary>
        /// Works like PopulateAYInBFLosses, but fills eleven prior years in rows 10 to 0 and puts
        /// the current-year label in row 13.
        /// </summary>
        public static void PopulateAYInBFLosses20(ref FarPoint.Win.Spread.SheetView Spread)
        {
            int i;
            int j;
            int k;

            j = Convert.ToInt32(Math.Round(Conversion.Val(strAY.Split('-').ElementAt(0)) - 1));
            k = j + 1;
            // For strAY "2024-25", row 10 gets " 2023-24" and row 0 gets " 2013-14".
            for (i = 10; i >= 0; i += -1)
            {
                Spread.Cells[i, 0].Text = Conversion.Str(j) + "-" + Strings.Right(Conversion.Str(k), 2);
                j -= 1;
                k -= 1;
            }
            Spread.Cells[13, 0].Text = strAY.ToString() + " Current Year";
        }
        /// <summary>
        /// Prints the active sheet of the given spread control with a preview and a print dialog,
        /// after setting its margins, header, footer and display options.
        /// </summary>
        public static void PrintSpreadSheet(System.Windows.Forms.Control sprActiveCintrol, string strSheetHeader, string strSheetFooter)
        {
            // The cast throws if the control is not an FpSpread, so callers must pass a spread
            // control.
            var sprArgv = ((FarPoint.Win.Spread.FpSpread)sprActiveCintrol);
            FarPoint.Win.Spread.SheetView oSpread = new SheetView();
            oSpread = sprArgv.ActiveSheet;
            // Changes the live sheet, so its row headers stay hidden on screen after printing as
            // well.
            oSpread.RowHeaderColumnCount = 0;
            // The name comparison is case-sensitive. Only the control named exactly
            // "sprComputationReport" gets the wider left margin of 150, and every other control
            // gets 50.
            if (string.Compare(sprActiveCintrol.Name, "sprComputationReport", false) == 0)
            {
                oSpread.PrintInfo.Margin.Left = 150;
            }
            else
            {
                oSpread.PrintInfo.Margin.Left = 50;
            }
            oSpread.PrintInfo.Margin.Top = 60;
            oSpread.PrintInfo.Header = strSheetHeader;
            oSpread.PrintInfo.Footer = strSheetFooter;
            // With both preview and the print dialog enabled, the user sees the output and can
            // cancel before anything is printed.
            oSpread.PrintInfo.Preview = true;
            oSpread.PrintInfo.ShowPrintDialog = true;
            oSpread.PrintInfo.ShowShadows = false;
            oSpread.PrintInfo.ShowGrid = true;
            oSpread.PrintInfo.ShowColor = false;
            oSpread.PrintInfo.JobName = "GalreRen IT";
            // Prints by index the same active sheet whose PrintInfo was just set.
            sprArgv.PrintSheet(sprArgv.ActiveSheetIndex);
        }
        /// <summary>
        /// Shows a Yes/No question box titled with the product name. It returns Yes only when the
        /// user clicks Yes, and No in every other case.
        /// </summary>
        public static DialogResult ShowDialogMSG(string strMessage)
        {
            DialogResult ShowDialogMSGRet = default;
            if (MessageBox.Show(strMessage, Application.ProductName.ToString(), MessageBoxButtons.YesNo, MessageBoxIcon.Question)== DialogResult.Yes)
            {
                ShowDialogMSGRet = DialogResult.Yes;
            }
            else
            {
                ShowDialogMSGRet = DialogResult.No;
            }
            return ShowDialogMSGRet;
        }
        public static void ShowMessage(string strMessage)
        {
            System.Windows.Forms.MessageBox.Show(strMessage, Application.ProductName.ToString(), MessageBoxButtons.OK, MessageBoxIcon.Information);
        }
        /// <summary>
        /// Shows an error box titled with the product name.
        /// </summary>
        public static void ShowErrorMessage(string strMessage)
        {
            // Only an exactly empty string is replaced with the default text. A null message is
            // not equal to "" under string.Compare, so it is passed through unchanged.
            if (string.Compare(strMessage, "", false) == 0)
            {
                strMessage = "Json file Not Saved Properly. Please check Data again or Contact to GalreRen Support 000-0000000.";
            }
            MessageBox.Show(strMessage, Application.ProductName.ToString(), MessageBoxButtons.OK, MessageBoxIcon.Hand);
        }
        /// <summary>
        /// Turns one of seven exact, case-sensitive labels into "1" to "7". get80DUserTypeText
        /// reverses this for those seven codes.
        /// </summary>
        public static string get80DUserTypeInt(string strText)
        {
            string tmpget80DUserTypeInt;
            switch (strText)
            {
                case "Self and Family":
                    {
                        tmpget80DUserTypeInt = "1";
                        break;
                    }

                case "Self(Senior citizen) and Family":
                    {
                        tmpget80DUserTypeInt = "2";
                        break;
                    }

                case "Parents":
                    {
                        tmpget80DUserTypeInt = "3";
                        break;
                    }

                case "Parents(Senior citizen)":
                    {
                        tmpget80DUserTypeInt = "4";
                        break;
                    }

                case "Self and Family including Parents":
                    {
                        tmpget80DUserTypeInt = "5";
                        break;
                    }

                case "Self and Family including Senior Citizen Parents":
                    {
                        tmpget80DUserTypeInt = "6";
                        break;
                    }

                case "Self (Senior Citizen) and Family including Senior Citizen Parents":
                    {
                        tmpget80DUserTypeInt = "7";
                        break;
                    }

                // Any other label, including null, gives "8". get80DUserTypeText has no label for
                // "8" and returns "".
                default:
                    {
                        tmpget80DUserTypeInt = "8";
                        break;
                    }
            }
            return tmpget80DUserTypeInt;
        }
        /// <summary>
        /// Reverses get80DUserTypeInt, so "1" to "7" give back the same seven labels.
        /// </summary>
        public static string get80DUserTypeText(string strText)
        {
            string tmpget80DUserTypeText;
            switch (strText)
            {
                case "1":
                    {
                        tmpget80DUserTypeText = "Self and Family";
                        break;
                    }

                case "2":
                    {
                        tmpget80DUserTypeText = "Self(Senior citizen) and Family";
                        break;
                    }

                case "3":
                    {
                        tmpget80DUserTypeText = "Parents";
                        break;
                    }

                case "4":
                    {
                        tmpget80DUserTypeText = "Parents(Senior citizen)";
                        break;
                    }

                case "5":
                    {
                        tmpget80DUserTypeText = "Self and Family including Parents";
                        break;
                    }

                case "6":
                    {
                        tmpget80DUserTypeText = "Self and Family including Senior Citizen Parents";
                        break;
                    }

                case "7":
                    {
                        tmpget80DUserTypeText = "Self (Senior Citizen) and Family including Senior Citizen Parents";
                        break;
                    }

                // Unknown codes give an empty string rather than a label, so callers can test for
                // "".
                default:
                    {
                        tmpget80DUserTypeText = "";
                        break;
                    }
            }
            return tmpget80DUserTypeText;
        }
        /// <summary>
        /// Turns the two dependent-disability labels into "1" and "2". Anything else gives "0",
        /// which get80DDUserTypeText turns into "".
        /// </summary>
        public static string get80DDUserTypeInt(string strText)
        {
            string tmpget80DDUserTypeInt;
            switch (strText)
            {
                case "Dependent person with Disability":
                    {
                        tmpget80DDUserTypeInt = "1";
                        break;
                    }

                case "Dependent person with Severe Disability":
                    {
                        tmpget80DDUserTypeInt = "2";
                        break;
                    }

                default:
                    {
                        tmpget80DDUserTypeInt = "0";
                        break;
                    }
            }
            return tmpget80DDUserTypeInt;
        }
        /// <summary>
        /// Reverses get80DDUserTypeInt. Only "1" and "2" give labels, and every other code gives
        /// "".
        /// </summary>
        public static string get80DDUserTypeText(string strText)
        {
            string tmpget80DDUserTypeText;
            switch (strText)
            {
                case "1":
                    {
                        tmpget80DDUserTypeText = "Dependent person with Disability";
                        break;
                    }

                case "2":
                    {
                        tmpget80DDUserTypeText = "Dependent person with Severe Disability";
                        break;
                    }

                default:
                    {
                        tmpget80DDUserTypeText = "";
                        break;
                    }
            }
            return tmpget80DDUserTypeText;
        }
        /// <summary>
        /// Turns three labels into "1" to "3". There is no default case, so any other input returns
        /// null rather than a code string.
        /// </summary>
        public static string get80DMedicalExpenditureUserTypeInt(string strText)
        {
            string tmpget80DMedicalExpenditureUserTypeInt = default;
            switch (strText)
            {
                case "Self and Family (including senior and very senior citizen)":
                    {
                        tmpget80DMedicalExpenditureUserTypeInt = "1";
                        break;
                    }

                case "Parents (including senior and very senior citizen)":
                    {
                        tmpget80DMedicalExpenditureUserTypeInt = "2";
                        break;
                    }

                case "Self and Family including parents (including senior and very senior citizen)":
                    {
                        tmpget80DMedicalExpenditureUserTypeInt = "3";
                        break;
                    }
            }
            // The variable starts at default, so it holds null when no case matched.
            return tmpget80DMedicalExpenditureUserTypeInt;
        }
        /// <summary>
        /// Turns three labels into "1" to "3". The comparison is case-sensitive, so "Self and
        /// Family" with a capital F does not match the first case.
        /// </summary>
        public static string get80DPreventiveHealthCheckUpUserTypeInt(string strText)
        {
            string tmpget80DPreventiveHealthCheckUpUserTypeInt;
            switch (strText)
            {
                case "Self and family":
                    {
                        tmpget80DPreventiveHealthCheckUpUserTypeInt = "1";
                        break;
                    }

                case "Parent":
                    {
                        tmpget80DPreventiveHealthCheckUpUserTypeInt = "2";
                        break;
                    }

                case "Self and family and Parents":
                    {
                        tmpget80DPreventiveHealthCheckUpUserTypeInt = "3";
                        break;
                    }

                // Unmatched labels also give "3", so they cannot be told apart from an explicit
                // choice of the third label.
                default:
                    {
                        tmpget80DPreventiveHealthCheckUpUserTypeInt = "3";
                        break;
                    }
            }
            return tmpget80DPreventiveHealthCheckUpUserTypeInt;
        }

        /// <summary>
        /// Turns three labels into "1" to "3". Any other input gives "0", which
        /// get80DDBUserTypeText turns into "".
        /// </summary>
        public static string get80DDBUserTypeInt(string strText)
        {
            string tmpget80DDBUserTypeInt;
            switch (strText)
            {

                case "Self or dependent":
                    {
                        tmpget80DDBUserTypeInt = "1";
                        break;
                    }
                case "Senior Citizen - Self or dependent":
                    {
                        tmpget80DDBUserTypeInt = "2";
                        break;
                    }

                case "Super Senior Citizen - Self or dependent":
                    {
                        tmpget80DDBUserTypeInt = "3";
                        break;
                    }

                default:
                    {
                        tmpget80DDBUserTypeInt = "0";
                        break;
                    }
            }
            return tmpget80DDBUserTypeInt;
        }
        /// <summary>
        /// Reverses get80DDBUserTypeInt for "1" to "3". Every other code gives "".
        /// </summary>
        public static string get80DDBUserTypeText(string strText)
        {
            string tmpget80DDBUserTypeText;
            switch (strText)
            {
                case "1":
                    {
                        tmpget80DDBUserTypeText = "Self or dependent";
                        break;
                    }

                case "2":
                    {
                        tmpget80DDBUserTypeText = "Senior Citizen - Self or dependent";
                        break;
                    }

                case "3":
                    {
                        tmpget80DDBUserTypeText = "Super Senior Citizen - Self or dependent";
                        break;
                    }

                default:
                    {
                        tmpget80DDBUserTypeText = "";
                        break;
                    }
            }
            return tmpget80DDBUserTypeText;
        }
        /// <summary>
        /// Turns "Self with disability" into "1". Both "Self with severe disability" and any
        /// unrecognised label give "2".
        /// </summary>
        public static string get80UUserTypeInt(string strText)
        {
            string tmpget80UUserTypeInt;
            switch (strText)
            {
                case "Self with disability":
                    {
                        tmpget80UUserTypeInt = "1";
                        break;
                    }

                case "Self with severe disability":
                    {
                        tmpget80UUserTypeInt = "2";
                        break;
                    }

                // Because of this default, an empty or unknown value reads back through
                // get80UUserTypeText as "Self with severe disability".
                default:
                    {
                        tmpget80UUserTypeInt = "2";
                        break;
                    }
            }
            return tmpget80UUserTypeInt;
        }
        /// <summary>
        /// Reverses get80UUserTypeInt for "1" and "2". Every other code gives "".
        /// </summary>
        public static string get80UUserTypeText(string strText)
        {
            string tmpget80UUserTypeText;
            switch (strText)
            {
                case "1":
                    {
                        tmpget80UUserTypeText = "Self with disability";
                        break;
                    }

                case "2":
                    {
                        tmpget80UUserTypeText = "Self with severe disability";
                        break;
                    }

                default:
                    {
                        tmpget80UUserTypeText = "";
                        break;
                    }
            }
            return tmpget80UUserTypeText;
        }
        /// <summary>
        /// "1" and "2" give their own labels, and every other code, including "3", "" and null,
        /// falls to the default.
        /// </summary>
        public static string get80DMedicalExpenditureUserTypeText(string strText)
        {
            string tmpget80DMedicalExpenditureUserTypeText;
            switch (strText)
            {
                case "1":
                    {
                        tmpget80DMedicalExpenditureUserTypeText = "Self and Family (including senior and very senior citizen)";
                        break;
                    }

                case "2":
                    {
                        tmpget80DMedicalExpenditureUserTypeText = "Parents (including senior and very senior citizen)";
                        break;
                    }

                // The third label doubles as the fallback, so an unknown code still shows a label.
                // This matches get80DMedicalExpenditureUserTypeInt's "3" when converted back.
                default:
                    {
                        tmpget80DMedicalExpenditureUserTypeText = "Self and Family including parents (including senior and very senior citizen)";
                        break;
                    }
            }
            return tmpget80DMedicalExpenditureUserTypeText;
        }
        /// <summary>
        /// "1" and "2" map to their labels, and every other code gives the combined label. That
        /// mirrors get80DPreventiveHealthCheckUpUserTypeInt, which also defaults to "3".
        /// </summary>
        public static string get80DPreventiveHealthCheckUpUserTypeText(string strText)
        {
            string tmpget80DPreventiveHealthCheckUpUserTypeText;
            switch (strText)
            {
                case "1":
                    {
                        tmpget80DPreventiveHealthCheckUpUserTypeText = "Self and family";
                        break;
                    }

                case "2":
                    {
                        tmpget80DPreventiveHealthCheckUpUserTypeText = "Parent";
                        break;
                    }

                default:
                    {
                        tmpget80DPreventiveHealthCheckUpUserTypeText = "Self and family and Parents";
                        break;
                    }
            }
            return tmpget80DPreventiveHealthCheckUpUserTypeText;
        }
        /// <summary>
        /// Turns cell (i, 3), or cell (i, 1) for "89A", into a drop-down list chosen by the section
        /// key strSec. An unknown key leaves the cell's type unchanged.
        /// </summary>
        public static void Set80ComboCellTypeText(string strSec, short i, ref FarPoint.Win.Spread.SheetView Spread)
        {
            FarPoint.Win.Spread.CellType.ComboBoxCellType ocboTemp = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
            // Each call builds a new ComboBoxCellType, so every configured cell has its own
            // instance. Changing one cell's list does not affect another's.
            ocboTemp.ListWidth = 0;
            ocboTemp.MaxDrop = 15;
            ocboTemp.Editable = false;
            // Editable is false, so users can only pick listed entries and cannot type free text.
            // At most 15 entries show before the list scrolls.
            switch (strSec)
            {
                case "80U":
                    {
                        ocboTemp.Items = new string[] { "Self with disability", "Self with severe disability" };
                        Spread.Cells[i, 3].CellType = ocboTemp;
                        break;
                    }

                // These seven entries are the exact strings get80DUserTypeInt accepts, so a picked
                // entry converts to codes "1" to "7".
                case "80D":
                    {
                        ocboTemp.Items = new string[] { "Self and Family", "Self(Senior citizen) and Family", "Parents", "Parents(Senior citizen)", "Self and Family including Parents", "Self and Family including Senior Citizen Parents", "Self (Senior Citizen) and Family including Senior Citizen Parents" };
                        Spread.Cells[i, 3].CellType = ocboTemp;
                        break;
                    }

                case "80DD":
                    {
                        ocboTemp.Items = new string[] { "Dependent person with Disability", "Dependent person with Severe Disability" };
                        Spread.Cells[i, 3].CellType = ocboTemp;
                        break;
                    }

                case "80DDB":
                    {
                        ocboTemp.Items = new string[] { "Self or dependent", "Senior Citizen - Self or dependent" };
                        Spread.Cells[i, 3].CellType = ocboTemp;
                        break;
                    }

                case "80DHealthInsurancePremium":
                    {
                        ocboTemp.Items = new string[] { "Self and Family", "Self (Senior citizen) and Family", "Parents", "Parents (Senior citizen)", "Self and Family including Parents", "Self and Family including Senior Citizen Parents", "Self (Senior Citizen) and Family including Senior Citizen Parents" };
                        Spread.Cells[i, 3].CellType = ocboTemp;
                        break;
                    }

                case "80DMedicalExpenditure":
                    {
                        ocboTemp.Items = new string[] { "Self(Senior citizen) and family", "Parents(Senior citizen)", "Self(Senior citizen) and family (Senior citizen) including senior citizen parents" };
                        Spread.Cells[i, 3].CellType = ocboTemp;
                        break;
                    }

                case "80DPreventiveHealthCheckUp":
                    {
                        ocboTemp.Items = new string[] { "Self and Family", "Parent", "Self and Family and Parents" };
                        Spread.Cells[i, 3].CellType = ocboTemp;
                        break;
                    }

                // This is the only case that targets column 1 instead of column 3.
                case "89A":
                    {
                        ocboTemp.Items = new string[] {"US-United States", "UK-United Kingdom", "CA-Canada"};
                        Spread.Cells[i, 1].CellType = ocboTemp;
                        break;
                    }
            }
        }
        /// <summary>
        /// Removes columns from the active sheet of the spread's active workbook after a Yes/No
        /// confirmation, then clears the selection.
        /// </summary>
        public static void DeleteColums(Control crActiveControl)
        {
            // Stores the sheet in the shared sprSpreadSheet field, replacing whatever sheet it
            // held before this call.
            sprSpreadSheet = ((FarPoint.Win.Spread.FpSpread)crActiveControl).GetRootWorkbook().GetActiveWorkbook().GetSheetView();
            {
                CellRange r;
                // Uses the first selected block when one exists. Only selection index 0 is read,
                // so any other selected blocks are ignored.
                if (sprSpreadSheet.IsBlockSelected)
                {
                    r = sprSpreadSheet.GetSelection(0);
                }
                else
                {
                    // With no block selected, a 1-by-1 range at the active cell stands in for the
                    // selection, so ColumnCount is 1.
                    r = new CellRange(sprSpreadSheet.ActiveRowIndex, sprSpreadSheet.ActiveColumnIndex, 1, 1);
                }
                // The prompt appears only when the range spans at least one column. DefaultButton2
                // makes No the default, so pressing Enter keeps the columns.
                if (r.ColumnCount > 0 && Interaction.MsgBox("Remove selected columns ?", MsgBoxStyle.YesNo | MsgBoxStyle.Question | MsgBoxStyle.DefaultButton2) == MsgBoxResult.Yes)
                {
                    // Removes as many columns as the range spans, starting at the active column
                    // index rather than at the range's first column.
                    sprSpreadSheet.RemoveColumns(sprSpreadSheet.ActiveColumnIndex, r.ColumnCount);
                }
                // Runs whether or not columns were removed, so the selection is always cleared.
                sprSpreadSheet.ClearSelection();
            }
        }
    }
}
