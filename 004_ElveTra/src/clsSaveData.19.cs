/*
 * Writes the interest figures of one return into the InterestDetails table, replacing any row the
 * assessee already has for the current assessment year. Each method first deletes by assessee
 * number and the shared year in TPITRMod1.strAY. It then builds a parameterised insert for SQL
 * Server or MySQL, chosen by TPITRMod1.blnIsMySql, and fills it from text boxes on the ITR form
 * picked by ITRName. SaveInterest2026 reads frmITR1_26 and frmITR4_26 and SaveInterest2025 reads
 * frmITR1_25 and frmITR4_25; otherwise the two follow the same steps. Both overwrite the shared
 * TPITRMod1.strsql, so after a call it holds the insert text, not the delete.
 */
using System;
using System.Data;
using System.Data.SqlClient;
using MySql.Data.MySqlClient;
using Microsoft.VisualBasic;

namespace ElveTra
{
    public partial class clsSaveData
    {
        /// <summary>
        /// Saves interest for the 2026 forms: "1" reads frmITR1_26, "4" reads frmITR4_26, and
        /// lnAssNo together with TPITRMod1.strAY keys the row. Any other ITRName still deletes the
        /// old row but executes no insert, which leaves the assessee with no interest row for that
        /// year.
        /// </summary>
        private void SaveInterest2026(string ITRName, long lnAssNo)
        {

            // The delete is built by concatenation. The number is written as plain digits, and
            // each apostrophe in the year text is doubled so the quoted literal stays closed, e.g.
            // O'Y becomes 'O''Y'. A null year becomes the empty literal ''.
            TPITRMod1.strsql = "Delete FROM InterestDetails WHERE AssesseeNo = " + Convert.ToString(lnAssNo) + " AND AY = '" + (TPITRMod1.strAY ?? "").Replace("'", "''") + "' ;";
            // Running the delete before the insert makes a repeated save replace the previous
            // figures instead of writing another row beside them. It goes through Connect.RunSql,
            // not through the command built below.
            Connect.RunSql( TPITRMod1.strsql);

            // blnIsMySql picks the provider. Both branches send the same insert text and the same
            // parameter values; only the command and connection types differ.
            if (TPITRMod1.blnIsMySql == false)
            {
                TPITRMod1.strsql = "Insert into InterestDetails(AssesseeNo,AY,Int234AUser,Int234BUser,Int234CUser,Int234FUser,Int234ATic,Int234BTic,Int234CTic,Int234FTic,ReturnFileOn)Values (@AssesseeNo,@AY,@Int234AUser,@Int234BUser,@Int234CUser,@Int234FUser,@Int234ATic,@Int234BTic,@Int234CTic,@Int234FTic,@ReturnFileOn)";
                // The connection is opened only when it is not already open, and this method never
                // closes it, so it stays open after the insert.
                if (TPITRMod1.cnTPIT.State != ConnectionState.Open) TPITRMod1.cnTPIT.Open();
                SqlCommand cmd = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                // The assessee number is passed as its decimal text, e.g. 1042 becomes "1042". The
                // year is the same strAY string the delete used, so both statements address the
                // same assessee and year.
                cmd.Parameters.AddWithValue("AssesseeNo", Convert.ToString(lnAssNo));
                cmd.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                switch (ITRName)
                {
                    case "1":
                        {
                            // Val reads the leading number in the box and returns a double: an
                            // empty box gives 0, "1500.50" gives 1500.5, and "1,500" gives 1
                            // because Val stops at the comma.
                            cmd.Parameters.AddWithValue("@Int234AUser", Microsoft.VisualBasic.Conversion.Val(ElveTra.My.MyProject.Forms.frmITR1_26.txtInterest234A.Text));
                            cmd.Parameters.AddWithValue("@Int234BUser", Microsoft.VisualBasic.Conversion.Val(ElveTra.My.MyProject.Forms.frmITR1_26.txtInterest234B.Text));
                            cmd.Parameters.AddWithValue("@Int234CUser", Microsoft.VisualBasic.Conversion.Val(ElveTra.My.MyProject.Forms.frmITR1_26.txtInterest234C.Text));
                            cmd.Parameters.AddWithValue("@Int234FUser", Microsoft.VisualBasic.Conversion.Val(ElveTra.My.MyProject.Forms.frmITR1_26.txtInterest234F.Text));
                            // Each of the four tick columns gets the text "1" whatever the form
                            // shows, so every saved row carries the same value in all of them.
                            cmd.Parameters.AddWithValue("@Int234ATic", "1");
                            cmd.Parameters.AddWithValue("@Int234BTic", "1");
                            cmd.Parameters.AddWithValue("@Int234CTic", "1");
                            cmd.Parameters.AddWithValue("@Int234FTic", "1");
                            // The filing date is sent as the text the masked box reports; nothing
                            // here parses or checks it.
                            cmd.Parameters.AddWithValue("@ReturnFileOn", ElveTra.My.MyProject.Forms.frmITR1_26.mskFormDate.Text);
                            // Because execution sits inside each case, the insert runs only when
                            // ITRName matched one of the two forms.
                            cmd.ExecuteNonQuery();
                            break;
                        }
                    case "4":
                        {
                            // The ITR-4 branch takes the same four interest boxes and the date box
                            // from frmITR4_26, under the same parameter names.
                            cmd.Parameters.AddWithValue("@Int234AUser", Microsoft.VisualBasic.Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_26.txtInterest234A.Text));
                            cmd.Parameters.AddWithValue("@Int234BUser", Microsoft.VisualBasic.Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_26.txtInterest234B.Text));
                            cmd.Parameters.AddWithValue("@Int234CUser", Microsoft.VisualBasic.Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_26.txtInterest234C.Text));
                            cmd.Parameters.AddWithValue("@Int234FUser", Microsoft.VisualBasic.Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_26.txtInterest234F.Text));
                            cmd.Parameters.AddWithValue("@Int234ATic", "1");
                            cmd.Parameters.AddWithValue("@Int234BTic", "1");
                            cmd.Parameters.AddWithValue("@Int234CTic", "1");
                            cmd.Parameters.AddWithValue("@Int234FTic", "1");
                            cmd.Parameters.AddWithValue("@ReturnFileOn", ElveTra.My.MyProject.Forms.frmITR4_26.mskFormDate.Text);
                            cmd.ExecuteNonQuery();
                            break;
                        }
                }
            }
            else
            {
                // The MySQL branch reuses the @-style parameter markers, which MySqlCommand also
                // accepts, and repeats the same form reads as the SQL Server branch.
                TPITRMod1.strsql = "Insert into InterestDetails(AssesseeNo,AY,Int234AUser,Int234BUser,Int234CUser,Int234FUser,Int234ATic,Int234BTic,Int234CTic,Int234FTic,ReturnFileOn)Values (@AssesseeNo,@AY,@Int234AUser,@Int234BUser,@Int234CUser,@Int234FUser,@Int234ATic,@Int234BTic,@Int234CTic,@Int234FTic,@ReturnFileOn)";
                // cnTPITMysql is opened on demand in the same way and is likewise left open.
                if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open) TPITRMod1.cnTPITMysql.Open();
                MySqlCommand cmd = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                cmd.Parameters.AddWithValue("AssesseeNo", Convert.ToString(lnAssNo));
                cmd.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                switch (ITRName)
                {
                    case "1":
                        {
                            cmd.Parameters.AddWithValue("@Int234AUser", Microsoft.VisualBasic.Conversion.Val(ElveTra.My.MyProject.Forms.frmITR1_26.txtInterest234A.Text));
                            cmd.Parameters.AddWithValue("@Int234BUser", Microsoft.VisualBasic.Conversion.Val(ElveTra.My.MyProject.Forms.frmITR1_26.txtInterest234B.Text));
                            cmd.Parameters.AddWithValue("@Int234CUser", Microsoft.VisualBasic.Conversion.Val(ElveTra.My.MyProject.Forms.frmITR1_26.txtInterest234C.Text));
                            cmd.Parameters.AddWithValue("@Int234FUser", Microsoft.VisualBasic.Conversion.Val(ElveTra.My.MyProject.Forms.frmITR1_26.txtInterest234F.Text));
                            cmd.Parameters.AddWithValue("@Int234ATic", "1");
                            cmd.Parameters.AddWithValue("@Int234BTic", "1");
                            cmd.Parameters.AddWithValue("@Int234CTic", "1");
                            cmd.Parameters.AddWithValue("@Int234FTic", "1");
                            cmd.Parameters.AddWithValue("@ReturnFileOn", ElveTra.My.MyProject.Forms.frmITR1_26.mskFormDate.Text);
                            cmd.ExecuteNonQuery();
                            break;
                        }
                    case "4":
                        {
                            cmd.Parameters.AddWithValue("@Int234AUser", Microsoft.VisualBasic.Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_26.txtInterest234A.Text));
                            cmd.Parameters.AddWithValue("@Int234BUser", Microsoft.VisualBasic.Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_26.txtInterest234B.Text));
                            cmd.Parameters.AddWithValue("@Int234CUser", Microsoft.VisualBasic.Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_26.txtInterest234C.Text));
                            cmd.Parameters.AddWithValue("@Int234FUser", Microsoft.VisualBasic.Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_26.txtInterest234F.Text));
                            cmd.Parameters.AddWithValue("@Int234ATic", "1");
                            cmd.Parameters.AddWithValue("@Int234BTic", "1");
                            cmd.Parameters.AddWithValue("@Int234CTic", "1");
                            cmd.Parameters.AddWithValue("@Int234FTic", "1");
                            cmd.Parameters.AddWithValue("@ReturnFileOn", ElveTra.My.MyProject.Forms.frmITR4_26.mskFormDate.Text);
                            cmd.ExecuteNonQuery();
                            break;
                        }
                }
            }
        }
        /// <summary>
        /// Follows the same steps as SaveInterest2026 for the 2025 forms: "1" reads frmITR1_25, "4"
        /// reads frmITR4_25, and any other value removes the existing row without writing a new
        /// one.
        /// </summary>
        private void SaveInterest2025(string ITRName, long lnAssNo)
        {
            // This is the same delete as in SaveInterest2026. The method takes no year argument,
            // so it relies on TPITRMod1.strAY already holding the year being saved.
            TPITRMod1.strsql = "Delete FROM InterestDetails WHERE AssesseeNo = " + Convert.ToString(lnAssNo) + " AND AY = '" + (TPITRMod1.strAY ?? "").Replace("'", "''") + "' ;";
            Connect.RunSql(TPITRMod1.strsql);

            if (TPITRMod1.blnIsMySql == false)
            {
                TPITRMod1.strsql = "Insert into InterestDetails(AssesseeNo,AY,Int234AUser,Int234BUser,Int234CUser,Int234FUser,Int234ATic,Int234BTic,Int234CTic,Int234FTic,ReturnFileOn)Values (@AssesseeNo,@AY,@Int234AUser,@Int234BUser,@Int234CUser,@Int234FUser,@Int234ATic,@Int234BTic,@Int234CTic,@Int234FTic,@ReturnFileOn)";
                if (TPITRMod1.cnTPIT.State != ConnectionState.Open) TPITRMod1.cnTPIT.Open();
                SqlCommand cmd = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                cmd.Parameters.AddWithValue("AssesseeNo", Convert.ToString(lnAssNo));
                cmd.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                switch (ITRName)
                {
                    case "1":
                        {
                            // Values come from frmITR1_25. Val turns a blank or non-numeric box
                            // into 0, so an empty field saves as zero interest rather than
                            // stopping the save.
                            cmd.Parameters.AddWithValue("@Int234AUser", Microsoft.VisualBasic.Conversion.Val(ElveTra.My.MyProject.Forms.frmITR1_25.txtInterest234A.Text));
                            cmd.Parameters.AddWithValue("@Int234BUser", Microsoft.VisualBasic.Conversion.Val(ElveTra.My.MyProject.Forms.frmITR1_25.txtInterest234B.Text));
                            cmd.Parameters.AddWithValue("@Int234CUser", Microsoft.VisualBasic.Conversion.Val(ElveTra.My.MyProject.Forms.frmITR1_25.txtInterest234C.Text));
                            cmd.Parameters.AddWithValue("@Int234FUser", Microsoft.VisualBasic.Conversion.Val(ElveTra.My.MyProject.Forms.frmITR1_25.txtInterest234F.Text));
                            cmd.Parameters.AddWithValue("@Int234ATic", "1");
                            cmd.Parameters.AddWithValue("@Int234BTic", "1");
                            cmd.Parameters.AddWithValue("@Int234CTic", "1");
                            cmd.Parameters.AddWithValue("@Int234FTic", "1");
                            // The interest values and the date are read from the same form
                            // instance, so the row describes a single return.
                            cmd.Parameters.AddWithValue("@ReturnFileOn", ElveTra.My.MyProject.Forms.frmITR1_25.mskFormDate.Text);
                            cmd.ExecuteNonQuery();
                            break;
                        }
                    case "4":
                        {
                            // ITR-4 values for 2025 come from frmITR4_25 with the same
                            // conversions.
                            cmd.Parameters.AddWithValue("@Int234AUser", Microsoft.VisualBasic.Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_25.txtInterest234A.Text));
                            cmd.Parameters.AddWithValue("@Int234BUser", Microsoft.VisualBasic.Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_25.txtInterest234B.Text));
                            cmd.Parameters.AddWithValue("@Int234CUser", Microsoft.VisualBasic.Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_25.txtInterest234C.Text));
                            cmd.Parameters.AddWithValue("@Int234FUser", Microsoft.VisualBasic.Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_25.txtInterest234F.Text));
                            cmd.Parameters.AddWithValue("@Int234ATic", "1");
                            cmd.Parameters.AddWithValue("@Int234BTic", "1");
                            cmd.Parameters.AddWithValue("@Int234CTic", "1");
                            cmd.Parameters.AddWithValue("@Int234FTic", "1");
                            cmd.Parameters.AddWithValue("@ReturnFileOn", ElveTra.My.MyProject.Forms.frmITR4_25.mskFormDate.Text);
                            cmd.ExecuteNonQuery();
                            break;
                        }
                }
            }
            else
            {
                TPITRMod1.strsql = "Insert into InterestDetails(AssesseeNo,AY,Int234AUser,Int234BUser,Int234CUser,Int234FUser,Int234ATic,Int234BTic,Int234CTic,Int234FTic,ReturnFileOn)Values (@AssesseeNo,@AY,@Int234AUser,@Int234BUser,@Int234CUser,@Int234FUser,@Int234ATic,@Int234BTic,@Int234CTic,@Int234FTic,@ReturnFileOn)";
                if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open) TPITRMod1.cnTPITMysql.Open();
                // A MySqlCommand on cnTPITMysql carries the same parameters as the SqlCommand
                // branch above.
                MySqlCommand cmd = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                cmd.Parameters.AddWithValue("AssesseeNo", Convert.ToString(lnAssNo));
                cmd.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                switch (ITRName)
                {
                    case "1":
                        {
                            cmd.Parameters.AddWithValue("@Int234AUser", Microsoft.VisualBasic.Conversion.Val(ElveTra.My.MyProject.Forms.frmITR1_25.txtInterest234A.Text));
                            cmd.Parameters.AddWithValue("@Int234BUser", Microsoft.VisualBasic.Conversion.Val(ElveTra.My.MyProject.Forms.frmITR1_25.txtInterest234B.Text));
                            cmd.Parameters.AddWithValue("@Int234CUser", Microsoft.VisualBasic.Conversion.Val(ElveTra.My.MyProject.Forms.frmITR1_25.txtInterest234C.Text));
                            cmd.Parameters.AddWithValue("@Int234FUser", Microsoft.VisualBasic.Conversion.Val(ElveTra.My.MyProject.Forms.frmITR1_25.txtInterest234F.Text));
                            cmd.Parameters.AddWithValue("@Int234ATic", "1");
                            cmd.Parameters.AddWithValue("@Int234BTic", "1");
                            cmd.Parameters.AddWithValue("@Int234CTic", "1");
                            cmd.Parameters.AddWithValue("@Int234FTic", "1");
                            cmd.Parameters.AddWithValue("@ReturnFileOn", ElveTra.My.MyProject.Forms.frmITR1_25.mskFormDate.Text);
                            cmd.ExecuteNonQuery();
                            break;
                        }
                    case "4":
                        {
                            // The MySQL ITR-4 case for 2025 mirrors the SQL Server one and reads
                            // frmITR4_25.
                            cmd.Parameters.AddWithValue("@Int234AUser", Microsoft.VisualBasic.Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_25.txtInterest234A.Text));
                            cmd.Parameters.AddWithValue("@Int234BUser", Microsoft.VisualBasic.Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_25.txtInterest234B.Text));
                            cmd.Parameters.AddWithValue("@Int234CUser", Microsoft.VisualBasic.Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_25.txtInterest234C.Text));
                            cmd.Parameters.AddWithValue("@Int234FUser", Microsoft.VisualBasic.Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_25.txtInterest234F.Text));
                            cmd.Parameters.AddWithValue("@Int234ATic", "1");
                            cmd.Parameters.AddWithValue("@Int234BTic", "1");
                            cmd.Parameters.AddWithValue("@Int234CTic", "1");
                            cmd.Parameters.AddWithValue("@Int234FTic", "1");
                            cmd.Parameters.AddWithValue("@ReturnFileOn", ElveTra.My.MyProject.Forms.frmITR4_25.mskFormDate.Text);
                            // As in the other cases, the insert runs only inside a matched case.
                            cmd.ExecuteNonQuery();
                            break;
                        }
                }
            }
        }
    }
}
