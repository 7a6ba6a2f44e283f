/*
 * Converts between two-digit state codes and state names, and provides form helpers and a
 * character-shifting string transform. DecodeState and EncodeState are inverse lookups. Every name
 * DecodeState returns, once upper-cased, is a spelling EncodeState accepts, so a decoded code
 * encodes back to itself. EncodeState also accepts alternate spellings, and each set of alternates
 * collapses onto one code. SetTextBoxFont and ClearControlText take any object exposing a Controls
 * collection through late binding, and act only on its direct children. EncryptString keeps no
 * state and calls nothing else in the class.
 */
using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;
using MySql.Data.MySqlClient;
using System.Drawing;

namespace ElveTra
{
    internal static partial class TPITRMod1
    {

        /// <summary>
        /// Maps a two-digit code string to a state name by exact match, returning "" for anything
        /// unlisted. Because the match is exact, "9" or " 09" fall to the default rather than
        /// giving "DELHI". Example: "19" yields "MAHARASHTRA".
        /// </summary>
        public static string DecodeState(string strStateCode)
        {
            string DecodeState = default;
            // A null code becomes "" here, so the switch reaches the default branch instead of
            // failing.
            switch (strStateCode ?? "")
            {
                case "01":
                    {
                        // This name and "Ladakh" for "37" are in mixed case, unlike the rest.
                        // EncodeState upper-cases its input, so both still encode back to "01" and
                        // "37".
                        DecodeState = "Andmaan And Nicobar Island";
                        break;
                    }
                case "02":
                    {
                        DecodeState = "ANDHRA PRADESH";
                        break;
                    }
                case "03":
                    {
                        DecodeState = "ARUNACHAL PRADESH";
                        break;
                    }
                case "04":
                    {
                        DecodeState = "ASSAM";
                        break;
                    }
                case "05":
                    {
                        DecodeState = "BIHAR";
                        break;
                    }
                case "06":
                    {
                        DecodeState = "CHANDIGARH";
                        break;
                    }
                case "07":
                    {
                        DecodeState = "DADRA AND NAGAR HAVELI";
                        break;
                    }
                case "08":
                    {
                        DecodeState = "DAMAN AND DIU";
                        break;
                    }
                case "09":
                    {
                        DecodeState = "DELHI";
                        break;
                    }
                case "10":
                    {
                        DecodeState = "GOA";
                        break;
                    }
                case "11":
                    {
                        DecodeState = "GUJARAT";
                        break;
                    }
                case "12":
                    {
                        DecodeState = "HARYANA";
                        break;
                    }
                case "13":
                    {
                        DecodeState = "HIMACHAL PRADESH";
                        break;
                    }
                case "14":
                    {
                        DecodeState = "JAMMU AND KASHMIR";
                        break;
                    }
                case "15":
                    {
                        DecodeState = "KARNATAKA";
                        break;
                    }
                case "16":
                    {
                        DecodeState = "KERALA";
                        break;
                    }
                case "17":
                    {
                        DecodeState = "LAKHSWADEEP";
                        break;
                    }
                case "18":
                    {
                        DecodeState = "MADHYA PRADESH";
                        break;
                    }
                case "19":
                    {
                        DecodeState = "MAHARASHTRA";
                        break;
                    }
                case "20":
                    {
                        DecodeState = "MANIPUR";
                        break;
                    }
                case "21":
                    {
                        DecodeState = "MEGHALAYA";
                        break;
                    }
                case "22":
                    {
                        DecodeState = "MIZORAM";
                        break;
                    }
                case "23":
                    {
                        DecodeState = "NAGALAND";
                        break;
                    }
                case "24":
                    {
                        DecodeState = "ORISSA";
                        break;
                    }
                case "25":
                    {
                        DecodeState = "PONDICHERRY";
                        break;
                    }
                case "26":
                    {
                        DecodeState = "PUNJAB";
                        break;
                    }
                case "27":
                    {
                        DecodeState = "RAJASTHAN";
                        break;
                    }
                case "28":
                    {
                        DecodeState = "SIKKIM";
                        break;
                    }
                case "29":
                    {
                        DecodeState = "TAMILNADU";
                        break;
                    }
                case "30":
                    {
                        DecodeState = "TRIPURA";
                        break;
                    }
                case "31":
                    {
                        DecodeState = "UTTAR PRADESH";
                        break;
                    }
                case "32":
                    {
                        DecodeState = "WEST BENGAL";
                        break;
                    }
                case "33":
                    {
                        DecodeState = "CHHATISGARH";
                        break;
                    }
                case "34":
                    {
                        DecodeState = "UTTARAKHAND";
                        break;
                    }
                case "35":
                    {
                        DecodeState = "JHARKHAND";
                        break;
                    }
                case "36":
                    {
                        DecodeState = "TELANGANA";
                        break;
                    }
                case "37":
                    {
                        DecodeState = "Ladakh";
                        break;
                    }
                // Code "99" lies outside the 01 to 37 sequence and is the only non-state entry in
                // the table.
                case "99":
                    {
                        DecodeState = "FOREIGN";
                        break;
                    }
                // Null, empty and unlisted codes all land here, so the empty result does not tell
                // a caller which of these it received.
                default:
                    {
                        DecodeState = "";
                        break;
                    }
            }
            return DecodeState;
        }

        /// <summary>
        /// Maps a state name to its two-digit code, returning "" when no listed spelling matches.
        /// Input is upper-cased and trimmed before matching, so "  tamil nadu " becomes "TAMIL
        /// NADU" and yields "29". Inner spacing must still match a listed spelling exactly.
        /// </summary>
        public static string EncodeState(string strState)
        {
            string EncodeState = default;
            string ResultCode = "";
            switch (Strings.UCase(strState).Trim())
            {
                // Stacked labels let both the spelling DecodeState produces and other spellings
                // reach the same code. Here the second label is the upper-cased DecodeState form
                // for "01".
                case "ANDAMAN AND NICOBAR ISLANDS":
                case "ANDMAAN AND NICOBAR ISLAND":
                    {
                        ResultCode = "01";
                        break;
                    }
                case "ANDHRA PRADESH":
                    {
                        ResultCode = "02";
                        break;
                    }
                case "ARUNACHAL PRADESH":
                    {
                        ResultCode = "03";
                        break;
                    }
                case "ASSAM":
                    {
                        ResultCode = "04";
                        break;
                    }
                case "BIHAR":
                    {
                        ResultCode = "05";
                        break;
                    }
                case "CHANDIGARH":
                    {
                        ResultCode = "06";
                        break;
                    }
                case "DADRA AND NAGAR HAVELI":
                    {
                        ResultCode = "07";
                        break;
                    }
                case "DAMAN AND DIU":
                    {
                        ResultCode = "08";
                        break;
                    }
                case "DELHI":
                    {
                        ResultCode = "09";
                        break;
                    }
                case "GOA":
                    {
                        ResultCode = "10";
                        break;
                    }
                case "GUJARAT":
                    {
                        ResultCode = "11";
                        break;
                    }
                case "HARYANA":
                    {
                        ResultCode = "12";
                        break;
                    }
                case "HIMACHAL PRADESH":
                    {
                        ResultCode = "13";
                        break;
                    }
                case "JAMMU AND KASHMIR":
                    {
                        ResultCode = "14";
                        break;
                    }
                case "KARNATAKA":
                    {
                        ResultCode = "15";
                        break;
                    }
                case "KERALA":
                    {
                        ResultCode = "16";
                        break;
                    }
                // The first spelling is the one DecodeState returns for "17", which keeps the
                // decode-then-encode round trip intact.
                case "LAKHSWADEEP":
                case "LAKSHWADEEP":
                case "LAKSHADWEEP":
                    {
                        ResultCode = "17";
                        break;
                    }
                case "MADHYA PRADESH":
                    {
                        ResultCode = "18";
                        break;
                    }
                case "MAHARASHTRA":
                    {
                        ResultCode = "19";
                        break;
                    }
                case "MANIPUR":
                    {
                        ResultCode = "20";
                        break;
                    }
                case "MEGHALAYA":
                    {
                        ResultCode = "21";
                        break;
                    }
                case "MIZORAM":
                    {
                        ResultCode = "22";
                        break;
                    }
                case "NAGALAND":
                    {
                        ResultCode = "23";
                        break;
                    }
                case "ORISSA":
                    {
                        ResultCode = "24";
                        break;
                    }
                case "PONDICHERRY":
                    {
                        ResultCode = "25";
                        break;
                    }
                case "PUNJAB":
                    {
                        ResultCode = "26";
                        break;
                    }
                case "RAJASTHAN":
                    {
                        ResultCode = "27";
                        break;
                    }
                case "SIKKIM":
                    {
                        ResultCode = "28";
                        break;
                    }
                // "TAMILNADU" is the DecodeState form; the spaced variant is accepted as well.
                case "TAMILNADU":
                case "TAMIL NADU":
                    {
                        ResultCode = "29";
                        break;
                    }
                case "TRIPURA":
                    {
                        ResultCode = "30";
                        break;
                    }
                case "UTTAR PRADESH":
                    {
                        ResultCode = "31";
                        break;
                    }
                case "WEST BENGAL":
                    {
                        ResultCode = "32";
                        break;
                    }
                // "CHHATISGARH" is the DecodeState form for "33"; the other two are accepted
                // alternates.
                case "CHHATTISGARH":
                case "CHHATISHGARH":
                case "CHHATISGARH":
                    {
                        ResultCode = "33";
                        break;
                    }
                // All three spellings resolve to "34"; only "UTTARAKHAND" is what DecodeState
                // produces.
                case "UTTARANCHAL":
                case "UTTARACHAL":
                case "UTTARAKHAND":
                    {
                        ResultCode = "34";
                        break;
                    }
                case "JHARKHAND":
                    {
                        ResultCode = "35";
                        break;
                    }
                case "TELANGANA":
                    {
                        ResultCode = "36";
                        break;
                    }
                case "LADAKH":
                    {
                        ResultCode = "37";
                        break;
                    }
                case "FOREIGN":
                    {
                        ResultCode = "99";
                        break;
                    }
                // Unlisted names, and empty or whitespace-only input after trimming, return "".
                default:
                    {
                        ResultCode = "";
                        break;
                    }
            }
            EncodeState = ResultCode;
            return EncodeState;
        }

        /// <summary>
        /// Gives every direct TextBox, ComboBox and MaskedTextBox child of Container the same bold
        /// Arial font. Controls inside nested panels or group boxes are not reached, because the
        /// loop does not recurse.
        /// </summary>
        public static void SetTextBoxFont(ref object Container)
        {
            // GraphicsUnit.Pixel makes the size 12 pixels, not points. The last two arguments set
            // the GDI character set to 1 and the vertical-font flag to true. This single Font
            // instance is shared by every matched control.
            var fnt = new Font("Arial", 12f, FontStyle.Bold, GraphicsUnit.Pixel, 1, true);
            // Controls is read by late binding, so Container can be a Form, a Panel or any object
            // with a Controls property holding Control items. An object without such a property
            // fails at run time.
            foreach (Control C in (System.Collections.IEnumerable)NewLateBinding.LateGet(Container, null, "Controls", new object[0], null, null, null)) 
            {
                if (C is TextBox)
                {
                    ((TextBox)C).Font = fnt;
                }

                if (C is ComboBox)
                {
                    ((ComboBox)C).Font = fnt;
                }

                // MaskedTextBox derives from TextBoxBase rather than TextBox, so the TextBox check
                // above does not match it and it needs its own test.
                if (C is MaskedTextBox)
                {
                    ((MaskedTextBox)C).Font = fnt;
                }
            }

        }

        /// <summary>
        /// Resets the entry controls among Container's direct children for a new record and stamps
        /// today's date into mskFormDate. The name, verification, assessment, place, return fields
        /// and two number boxes keep their values.
        /// </summary>
        public static void ClearControlText(ref object Container)
        {
            foreach (Control C in (System.Collections.IEnumerable)NewLateBinding.LateGet(Container, null, "Controls", new object[0], null, null, null)) 
            {
                // Controls are chosen by Name; a null name becomes "" and falls to the default
                // branch.
                switch (C.Name ?? "")
                {
                    // These named controls keep their current values. The break skips the default
                    // clearing, so they carry over from one entry to the next.
                    case "txtFullName":
                    case "txtFatherName":
                    case "txtVerificationPAN":
                    case "txtAssessmentYear":
                    case "txtFormPlace":
                    case "mskNoticeDate":
                    case "cboReturnType":
                    case "mskRetDate":
                        {
                            break;
                        }
                    // A control with this name must be a MaskedTextBox, otherwise the cast below
                    // throws InvalidCastException.
                    case "mskFormDate":
                        {
                            {
                                var withBlock = (MaskedTextBox)C;
                                const string VDel2 = "dd/MM/yyyy";
                                // The pattern gives a two-digit day and month with leading zeros
                                // and a four-digit year, separated by slashes. DateTime.Now.Date
                                // drops the time part before formatting.
                                withBlock.Text = Strings.Format(DateTime.Now.Date, VDel2);
                            }

                            break;
                        }

                    // Every other child is handled by its type; a control of none of the three
                    // types is left unchanged.
                    default:
                        {
                            if (C is TextBox)
                            {
                                // txtNoticeNo and txtReceiptNo are excluded here, so their numbers
                                // survive the reset even though they reach the default branch.
                                if (!(C.Name == "txtNoticeNo" | C.Name == "txtReceiptNo"))
                                {
                                    {
                                        var withBlock1 = (TextBox)C;
                                        withBlock1.Text = "";
                                    }
                                }
                            }

                            if (C is ComboBox)
                            {
                                // cboReturnCode keeps its selection. Setting SelectedIndex to -1
                                // on the other combos leaves no item selected.
                                if (!(C.Name == "cboReturnCode"))
                                {
                                    var withBlock2 = (ComboBox)C;
                                    withBlock2.SelectedIndex = -1;
                                }
                            }

                            // Masked boxes are emptied without an exclusion list, but
                            // mskNoticeDate and mskRetDate never get here because the first case
                            // catches them.
                            if (C is MaskedTextBox)
                            {
                                {
                                    var withBlock3 = (MaskedTextBox)C;
                                    withBlock3.Text = "";
                                }
                            }

                            break;
                        }
                }
            }
        }

        /// <summary>
        /// Shifts each character's code up by 127 and joins the results, so the output has one
        /// character per input character. Example: "A" has Asc 65, which becomes 192 and is turned
        /// back into a character with Chr.
        /// </summary>
        public static string EncryptString(string strIn)
        {
            string EncryptString = default;
            string Rtn = "";
            int i;
            // Mid is 1-based, so the loop runs from 1 to Len inclusive. An empty string gives a
            // count of 0, skips the loop and returns "".
            int loopTo = Strings.Len(strIn);
            // Asc and Chr go through the current ANSI code page for codes above 127, so the
            // characters produced depend on the system's culture settings.
            for (i = 1; i <= loopTo; i++)
                Rtn = Rtn + Strings.Chr(checked(Strings.Asc(Strings.Mid(strIn, i, 1)) + 127));
            EncryptString = Rtn;

            return EncryptString;
        }

    }
}
