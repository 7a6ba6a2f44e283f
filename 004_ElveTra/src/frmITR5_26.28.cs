/*
 * Fills parts of an income tax return form from stored data. Two methods read the first
 * InterestDetails row for the assessee number and assessment year held in TPITRMod1: one sets the
 * due-date combo, the other sets the interest text boxes and the return code. Both build their
 * query by hand into the shared TPITRMod1.strsql field, passing the year through SqlText first. A
 * separate lookup turns a status label into an uppercase code.
 */
using FarPoint.Win.Spread;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Data;
using System.Windows.Forms;
using Microsoft.VisualBasic;

namespace ElveTra
{
    public partial class frmITR5_26 : Form
    {
        /// <summary>
        /// Doubles each backslash and single quote so the value can sit inside a quoted SQL
        /// literal, for example O'Brien\x becomes O''Brien\\x. Null gives an empty string.
        /// </summary>
        private static string SqlText(string value)
        {
            if (value == null)
            {
                return string.Empty;
            }
            return value.Replace("\\", "\\\\").Replace("'", "''");
        }

        private void FillITRDueDate()
        {
            // The assessee number is numeric and concatenated bare; only the year is quoted and
            // escaped.
            TPITRMod1.strsql = "Select * FROM InterestDetails WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() + " AND AY = '" + SqlText(TPITRMod1.strAY) + "' ;";
            DataTable rst = Connect.GetTable(TPITRMod1.strsql);
            // Only the first row is read. With no rows, or a DueDate that does not parse, the
            // combo keeps its current text.
            if ((rst.Rows.Count >= 1) && Information.IsDate(rst.Rows[0]["DueDate"].ToString()))

            {
                // Two stored due dates are shown as other dates: 16/09/2025 displays as
                // 31/07/2025, and 10/12/2025 as 31/10/2025. Any other date is shown as stored.
                if (DateTime.Compare(Conversions.ToDate(rst.Rows[0]["DueDate"].ToString()), Conversions.ToDate("16/09/2025")) == 0)
                {
                    cboITRDueDate.Text = "31/07/2025";
                }
                else if (DateTime.Compare(Conversions.ToDate(rst.Rows[0]["DueDate"].ToString()), Conversions.ToDate("10/12/2025")) == 0)
                {
                     cboITRDueDate.Text = "31/10/2025";
                }
                else
                {
                    cboITRDueDate.Text = rst.Rows[0]["DueDate"].ToString();
                }
                     

            }


        }

        /// <summary>
        /// Maps a status label to a code by exact, case-sensitive match, for example "Limited
        /// Liability Firm" gives "LLP". A label with no branch is just uppercased, so "individual"
        /// in lower case still yields "INDIVIDUAL" through the fallback.
        /// </summary>
        private string PANStatus(string strPANStatus)
        {
            string PANStatus = default;
            string argexpression = strPANStatus;
            if (Operators.CompareString(argexpression, "Individual", false) == 0)
            {
                PANStatus = "INDIVIDUAL";
            }
            else if (Operators.CompareString(argexpression, "Individual Working Partner(as per expl.4 to sec.40(b))", false) == 0)
            {
                PANStatus = "IND_WORKING";
            }
            else if (Operators.CompareString(argexpression, "Individual_Retired", false) == 0)
            {
                PANStatus = "IND_RETIRED";
            }
            else if (Operators.CompareString(argexpression, "HUF", false) == 0)
            {
                PANStatus = "HUF";
            }
            else if (Operators.CompareString(argexpression, "Firm", false) == 0)
            {
                PANStatus = "FIRM";
            }
            else if (Operators.CompareString(argexpression, "Limited Liability Firm", false) == 0)
            {
                PANStatus = "LLP";
            }
            else if (Operators.CompareString(argexpression, "AOP_BOI", false) == 0)
            {
                PANStatus = "AOP_BOI";
            }
            else if (Operators.CompareString(argexpression, "Trust", false) == 0)
            {
                PANStatus = "TRUST";
            }
            else if (Operators.CompareString(argexpression, "Artificial Juridical Person", false) == 0)
            {
                PANStatus = "ANY_OTHER_AJP";
            }
            else if (Operators.CompareString(argexpression, "Domestic_Company", false) == 0)
            {
                PANStatus = "DOMESTIC_COMPANY";
            }
            else if (Operators.CompareString(argexpression, "Foreign_Company", false) == 0)
            {
                PANStatus = "FOREIGN_COMPANY";
            }
            else if (Operators.CompareString(argexpression, "Co-operative Society", false) == 0)
            {
                PANStatus = "CO_OPERATIVE_SOCIETY";
            }
            else if (Operators.CompareString(argexpression, "Local_Authority", false) == 0)
            {
                PANStatus = "LOCAL_AUTHORITY";
            }
            else
            {
                PANStatus = Strings.UCase(strPANStatus);
            }
            return PANStatus;
        }
        /// <summary>
        /// For each interest section (234A, B, C, F and I), shows either the user amount or the
        /// system amount. It then sets the return code from the return type and the dates.
        /// </summary>
        private void FillInterestDetails()
        {
            DataTable rst = new DataTable();
            TPITRMod1.strsql = "Select * FROM InterestDetails WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() + " AND AY = '" + SqlText(TPITRMod1.strAY) + "' ;";
            rst = Connect.GetTable(TPITRMod1.strsql);
            if ((rst.Rows.Count > 0))
            {
                // Conversion.Val reads leading digits and yields 0 for blank or non-numeric text.
                // So a Tic of "1" selects the User column, while "" or "No" falls back to System.
                if (Conversion.Val(rst.Rows[0]["Int234ATic"].ToString()) >= 1.0)
                {
                    txtInt234A.Text = (rst.Rows[0]["Int234AUser"].ToString());
                }
                else
                {
                    txtInt234A.Text = (rst.Rows[0]["Int234ASystem"].ToString());
                }
                if (Conversion.Val(rst.Rows[0]["Int234BTic"].ToString()) >= 1.0)
                {
                    txtInt234B.Text = (rst.Rows[0]["Int234BUser"].ToString());
                }
                else
                {
                    txtInt234B.Text = (rst.Rows[0]["Int234BSystem"].ToString());
                }
                if (Conversion.Val(rst.Rows[0]["Int234CTic"].ToString()) >= 1.0)
                {
                    txtInt234C.Text = (rst.Rows[0]["Int234CUser"].ToString());
                }
                else
                {
                    txtInt234C.Text = (rst.Rows[0]["Int234CSystem"].ToString());
                }
                if (Conversion.Val(rst.Rows[0]["Int234FTic"].ToString()) >= 1.0)
                {
                    txtInt234F.Text = (rst.Rows[0]["Int234FUser"].ToString());
                }
                else
                {
                    txtInt234F.Text = (rst.Rows[0]["Int234FSystem"].ToString());
                }
                if (Conversion.Val(rst.Rows[0]["Int234ITic"].ToString()) >= 1.0)
                {
                    txtInt234I.Text = (rst.Rows[0]["Int234IUser"].ToString());
                }
                else
                {
                    txtInt234I.Text = (rst.Rows[0]["Int234ISystem"].ToString());
                }
                string strDueDate = rst.Rows[0]["DueDate"].ToString();
                string strReturnFileOn = rst.Rows[0]["ReturnFileOn"].ToString();
                // The & operator does not short-circuit, so all three tests run. The code is set
                // from dates only for Original returns when both date texts parse.
                if ((Operators.CompareString(cboReturnType.Text, "Original", false) == 0) & Information.IsDate(strDueDate) & Information.IsDate(strReturnFileOn))
                {
                    // Filing on or before the due date selects the first item. With due 31/07/2025
                    // and filed 15/07/2025 the compare is positive, giving index 0; filed
                    // 05/08/2025 is negative, giving index 1.
                    if (DateTime.Compare(Conversions.ToDate(strDueDate), Conversions.ToDate(strReturnFileOn)) >= 0)
                    {
                        cboReturnCode.SelectedIndex = 0;
                    }
                    else
                    {
                        cboReturnCode.SelectedIndex = 1;
                    }
                }
            }
            // These checks sit outside the row test, so Revised and Defective returns get their
            // fixed code text even when no InterestDetails row exists.
            if (Operators.CompareString(cboReturnType.Text, "Revised", false) == 0)
            {
                cboReturnCode.Text = "17-Revised Return-139(5)";
            }
            if (Operators.CompareString(cboReturnType.Text, "Defective Return u/s139(9)", false) == 0)
            {
                cboReturnCode.Text = "18-Response to Notice-u/s 139(9";
            }

        }
    }
}
