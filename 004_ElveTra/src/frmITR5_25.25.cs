/*
 * Fills controls on this return form from the InterestDetails row that matches the current
 * assessee number and assessment year, and turns status labels into upper-case codes.
 * FillITRDueDate and FillInterestDetails build the same query from the shared TPITRMod1 fields,
 * store it in TPITRMod1.strsql and read it through Connect.GetTable. Only the first returned row
 * is used. FillInterestDetails reads cboReturnType.Text, so the return type must already be set
 * when it is called.
 */
using System;
using System.Data;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR5_25 : System.Windows.Forms.Form
    {
        #region Prop

        private void FillITRDueDate()
        {
            // The query matches on the assessee number and on the year, with any single quote in
            // the year doubled inside the SQL literal. The text is written to the shared strsql
            // field and replaces whatever query was there.
            TPITRMod1.strsql = "Select * FROM InterestDetails WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() + " AND AY = '" + (TPITRMod1.strAY ?? "").Replace("'", "''") + "' ;";
            var dtbLog = Connect.GetTable(TPITRMod1.strsql);

            // With no matching row the combo box keeps its current text. With several rows, only
            // the first is read.
            if (dtbLog.Rows.Count >= 1)
            {
                // A DueDate that does not parse as a date leaves the combo box unchanged.
                if (Information.IsDate(dtbLog.Rows[0]["DueDate"].ToString()))
                {
                    // Two specific stored due dates are displayed as other dates. For example, a
                    // stored 16/09/2025 shows 31/07/2025 and a stored 10/12/2025 shows 31/10/2025.
                    // Any other valid date is shown exactly as its stored text.
                    if (DateTime.Compare(Conversions.ToDate(dtbLog.Rows[0]["DueDate"].ToString()), Conversions.ToDate("16/09/2025")) == 0)
                    {
                        cboITRDueDate.Text = "31/07/2025";
                    }
                    else if (DateTime.Compare(Conversions.ToDate(dtbLog.Rows[0]["DueDate"].ToString()), Conversions.ToDate("10/12/2025")) == 0)
                    {
                        cboITRDueDate.Text = "31/10/2025";
                    }
                    else
                    {
                        cboITRDueDate.Text = dtbLog.Rows[0]["DueDate"].ToString();
                    }
                }
            }
        }


        #endregion

        #region Methods

        /// <summary>
        /// Maps a status label to a code through an exact, case-sensitive match on the whole
        /// string. A null argument is switched on as an empty string, so it falls through to the
        /// default branch.
        /// </summary>
        private string PANStatus(string strPANStatus)
        {
            string functionReturnValue = default;
            switch (strPANStatus ?? "")
            {
                case "Individual":
                    {
                        functionReturnValue = "INDIVIDUAL";
                        break;
                    }

                case "Individual Working Partner(as per expl.4 to sec.40(b))":
                    {
                        functionReturnValue = "IND_WORKING";
                        break;
                    }

                case "Individual_Retired":
                    {
                        functionReturnValue = "IND_RETIRED";
                        break;
                    }

                case "HUF":
                    {
                        functionReturnValue = "HUF";
                        break;
                    }

                case "Firm":
                    {
                        functionReturnValue = "FIRM";
                        break;
                    }

                case "Limited Liability Firm":
                    {
                        functionReturnValue = "LLP";
                        break;
                    }

                case "AOP_BOI":
                    {
                        functionReturnValue = "AOP_BOI";
                        break;
                    }

                case "Trust":
                    {
                        functionReturnValue = "TRUST";
                        break;
                    }

                case "Artificial Juridical Person":
                    {
                        functionReturnValue = "ANY_OTHER_AJP";
                        break;
                    }

                case "Domestic_Company":
                    {
                        functionReturnValue = "DOMESTIC_COMPANY";
                        break;
                    }

                case "Foreign_Company":
                    {
                        functionReturnValue = "FOREIGN_COMPANY";
                        break;
                    }

                case "Co-operative Society":
                    {
                        functionReturnValue = "CO_OPERATIVE_SOCIETY";
                        break;
                    }

                case "Local_Authority":
                    {
                        functionReturnValue = "LOCAL_AUTHORITY";
                        break;
                    }

                // A label that is not listed is returned upper-cased rather than rejected. For
                // example, "Estate" becomes "ESTATE".
                default:
                    {
                        functionReturnValue = Strings.UCase(strPANStatus);
                        break;
                    }
            }

            return functionReturnValue;
        }
        
        private void FillInterestDetails()
        {
            var dtbTable = new DataTable();
            TPITRMod1.strsql = "Select * FROM InterestDetails WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() + " AND AY = '" + (TPITRMod1.strAY ?? "").Replace("'", "''") + "' ;";
            dtbTable = Connect.GetTable(TPITRMod1.strsql);

            if (dtbTable.Rows.Count > 0)
            {
                // Each of the four interest fields follows the same rule. If its Tic column holds
                // a number of 1 or more, the user-entered value is shown; otherwise the system
                // value is shown. Val reads the leading number of the text and gives 0 for an
                // empty value, so "0" or "" selects the system column.
                if (Conversion.Val(dtbTable.Rows[0]["Int234ATic"].ToString()) >= 1.0)
                {
                    txtInt234A.Text = dtbTable.Rows[0]["Int234AUser"].ToString();
                }
                else
                {
                    txtInt234A.Text = dtbTable.Rows[0]["Int234ASystem"].ToString();
                }

                if (Conversion.Val(dtbTable.Rows[0]["Int234BTic"].ToString()) >= 1.0)
                {
                    txtInt234B.Text = dtbTable.Rows[0]["Int234BUser"].ToString();
                }
                else
                {
                    txtInt234B.Text = dtbTable.Rows[0]["Int234BSystem"].ToString();
                }

                if (Conversion.Val(dtbTable.Rows[0]["Int234CTic"].ToString()) >= 1.0)
                {
                    txtInt234C.Text = dtbTable.Rows[0]["Int234CUser"].ToString();
                }
                else
                {
                    txtInt234C.Text = dtbTable.Rows[0]["Int234CSystem"].ToString();
                }

                if (Conversion.Val(dtbTable.Rows[0]["Int234FTic"].ToString()) >= 1.0)
                {
                    txtInt234F.Text = dtbTable.Rows[0]["Int234FUser"].ToString();
                }
                else
                {
                    txtInt234F.Text = dtbTable.Rows[0]["Int234FSystem"].ToString();
                }

                string strItrDueODate = dtbTable.Rows[0]["DueDate"].ToString();
                string strItrSubDate = dtbTable.Rows[0]["ReturnFileOn"].ToString();
                // The return code is chosen only for an Original return, and only when both the
                // due date and the filing date parse as dates.
                if (Operators.CompareString(cboReturnType.Text, "Original", false) == 0 && Information.IsDate(strItrDueODate) & Information.IsDate(strItrSubDate))
                {
                    // Filing on or before the due date selects item 0, and filing after it selects
                    // item 1. For example, with a due date of 31/07/2025 and a filing date of
                    // 15/08/2025, Compare returns a negative value, so item 1 is selected.
                    if (DateTime.Compare(Conversions.ToDate(strItrDueODate), Conversions.ToDate(strItrSubDate)) >= 0)
                    {
                        cboReturnCode.SelectedIndex = 0;
                    }
                    else
                    {
                        cboReturnCode.SelectedIndex = 1;
                    }
                }
            }

            // These two checks sit outside the row test, so they run even when no InterestDetails
            // row exists. Each sets the combo box text directly from the return type alone.
            if (Operators.CompareString(cboReturnType.Text, "Revised", false) == 0)
            {
                cboReturnCode.Text = "17-Revised Return-139(5)";
            }

            if (Operators.CompareString(cboReturnType.Text, "Defective Return u/s139(9)", false) == 0)
            {
                cboReturnCode.Text = "18-Response to Notice-u/s 139(9";
            }
        }

        #endregion
    }
}
