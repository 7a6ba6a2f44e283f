/*
 * Saves a filer's personal details from one of four forms into the AssesseeInfo table, and the
 * filer's bank rows into the Bank table, but only when no AssesseeInfo row with the same PAN
 * exists yet. SaveGeneralInfo2026 chooses the form by the ITRName code and puts the lookup SQL
 * into the shared TPITRMod1.strsql. It then calls GetAssesseeNoByPAN, which runs whatever text
 * strsql holds, so that assignment has to come first. The shared blnIsMySql flag sends every
 * command to either the SQL Server connection cnTPIT or the MySQL connection cnTPITMysql. Each
 * path opens its connection when needed and leaves it open. The value returned is either the
 * existing AssesseeNo for the PAN or the identity of the newly inserted row, as a long.
 */
using System;
using System.Data.SqlClient;
using System.Linq;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using static Microsoft.VisualBasic.Strings;

namespace ElveTra
{
    public partial class clsSaveData
    {
        private string GetAssesseeNoByPAN(string pan)
        {
            // Filled by whichever branch runs. ExecuteScalar gives null when the query matches no
            // row, and that is the "PAN not saved yet" case the caller tests for.
            object result;
            // False selects SQL Server through cnTPIT. Any other value takes the MySQL path below.
            if (TPITRMod1.blnIsMySql == false)
            {
                // The connection is shared and may still be open from an earlier save. Open is
                // called only when the state is not Open, because opening an already open
                // SqlConnection throws InvalidOperationException. The connection is not closed
                // here, so it stays open for the inserts that follow.
                if (TPITRMod1.cnTPIT.State != System.Data.ConnectionState.Open)
                {
                    TPITRMod1.cnTPIT.Open();
                }

                // The PAN is bound as a parameter rather than pasted into the SQL text, so quotes
                // or other characters typed into the PAN box cannot change the statement.
                var cmd = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                cmd.Parameters.AddWithValue("@PAN", pan);
                // If several rows share the PAN, only one AssesseeNo comes back. The query has no
                // ORDER BY, so the database decides which row is first.
                result = cmd.ExecuteScalar();
            }
            else
            {
                // Mirror of the SQL Server branch, using the MySQL client types on cnTPITMysql.
                // The same @PAN placeholder text in strsql is used with both drivers.
                if (TPITRMod1.cnTPITMysql.State != System.Data.ConnectionState.Open)
                {
                    TPITRMod1.cnTPITMysql.Open();
                }

                var cmd = new MySql.Data.MySqlClient.MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                cmd.Parameters.AddWithValue("@PAN", pan);
                // Same null-for-no-row result as the SQL Server branch, so the caller's test works
                // for either database.
                result = cmd.ExecuteScalar();
            }

            // Convert.ToString turns a null or DBNull result into an empty string and a number
            // into its digits, for example 57 becomes "57". Callers then test the text with
            // Conversion.Val, where "" gives 0 and so reads as no match.
            return Convert.ToString(result);
        }

        /// <summary>
        /// Finds or creates the AssesseeInfo row for the filer on the form chosen by ITRName and
        /// returns its AssesseeNo. When the PAN is already stored, nothing is written: the row is
        /// not updated and no bank rows are added, and the found number is returned. Only the first
        /// save for a PAN inserts the AssesseeInfo row and its Bank rows. For an ITRName other than
        /// "1", "2", "3" or "4", no case runs and the result is 0.
        /// </summary>
        private long SaveGeneralInfo2026(string ITRName)
        {
            // Stays null unless one of the four cases assigns it. The final Conversion.Val reads
            // null as 0, so an unmatched ITRName returns 0.
            string strAssesseeNo = null;
            // The code is matched as an exact string, so "01" or " 1" matches no case. Cases "1",
            // "4" and "2" read the frmITR1_26, frmITR4_26 and frmITR2_26 forms, while case "3"
            // reads frmITR3_25.
            switch (ITRName)
            {
                // Form 1 writes a fixed status of "Individual" and a fixed residential status of
                // "Resident". It also saves the employer category, and it has a single email box
                // and no phone, country or zip fields.
                case "1":
                    // Must be set before GetAssesseeNoByPAN runs, since that method executes
                    // whatever strsql holds at that moment.
                    TPITRMod1.strsql = "select AssesseeNo from AssesseeInfo where PAN=@PAN";
                    // VB Trim strips leading and trailing spaces and returns an empty string for
                    // null, so the lookup uses the cleaned PAN. The insert below stores
                    // txtPAN.Text exactly as typed.
                    strAssesseeNo = GetAssesseeNoByPAN(Trim(ElveTra.My.MyProject.Forms.frmITR1_26.txtPAN.Text));
                    // SQL Server path. Here the "no row found" test is nested inside, while on the
                    // MySQL side it is an else-if. Either way, an existing PAN leads to no writes.
                    if (TPITRMod1.blnIsMySql == false)
                    {
                        // Val reads the leading digits of the lookup text, so "" (no row) gives 0
                        // and "57" gives 57. Any value of 0 or less is treated as a new filer and
                        // inserted. Otherwise strAssesseeNo keeps the found number and this case
                        // writes nothing.
                        if (Conversion.Val(strAssesseeNo) <= 0)
                        {
                            // The column list and the placeholder list line up one to one, 25
                            // entries each, and each placeholder gets exactly one parameter below.
                            // Adding a column means changing both lists and adding a parameter, in
                            // this block and again in the MySQL block.
                            TPITRMod1.strsql = "insert into AssesseeInfo(FirstName,MiddleName,LastName,FatherName,AssesseeName,PAN,DOB,ResidentialStatus,PAFlat,PAPremises,PARoad,PAArea,PATown,PADistrict,PAState,PAPin,PAMobileNo,eFileMail,status,AadharNo,AuthName,AuthFName,AuthPAN,AuthCap,EmpCat)" + "values(@FirstName,@MiddleName,@LastName,@FatherName,@AssesseeName,@PAN,@DOB,@ResidentialStatus,@PAFlat,@PAPremises,@PARoad,@PAArea,@PATown,@PADistrict,@PAState,@PAPin,@PAMobileNo,@eFileMail,@status,@AadharNo,@AuthName,@AuthFName,@AuthPAN,@AuthCap,@EmpCat)";
                            // Run after the insert on the same command, and so on the same
                            // connection. @@Identity returns the last identity value generated on
                            // that connection, which at that point is the new AssesseeNo.
                            var sql = "Select @@Identity";
                            // GetAssesseeNoByPAN has already opened cnTPIT. This check only
                            // matters if the connection was closed between the lookup and the
                            // insert.
                            if (TPITRMod1.cnTPIT.State != System.Data.ConnectionState.Open)
                            {
                                TPITRMod1.cnTPIT.Open();
                            }

                            // Built from the insert text just stored in strsql. The parameters are
                            // bound by name, so the order in which they are added below does not
                            // have to follow the column list.
                            var cmd = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                            cmd.Parameters.AddWithValue("FirstName", ElveTra.My.MyProject.Forms.frmITR1_26.txtFirstName.Text);
                            cmd.Parameters.AddWithValue("MiddleName", ElveTra.My.MyProject.Forms.frmITR1_26.txtMiddleName.Text);
                            cmd.Parameters.AddWithValue("LastName", ElveTra.My.MyProject.Forms.frmITR1_26.txtLastName.Text);
                            cmd.Parameters.AddWithValue("FatherName", ElveTra.My.MyProject.Forms.frmITR1_26.txtFatherName.Text);
                            // Each part is trimmed, joined with single spaces, and the whole
                            // result trimmed again. Inner gaps are kept: first "A", middle "" and
                            // last "B" give "A  B" with two spaces, while three empty boxes give
                            // "".
                            cmd.Parameters.AddWithValue("AssesseeName", Trim(Trim(ElveTra.My.MyProject.Forms.frmITR1_26.txtFirstName.Text) + " " + Trim(ElveTra.My.MyProject.Forms.frmITR1_26.txtMiddleName.Text) + " " + Trim(ElveTra.My.MyProject.Forms.frmITR1_26.txtLastName.Text)));
                            cmd.Parameters.AddWithValue("PAN", ElveTra.My.MyProject.Forms.frmITR1_26.txtPAN.Text);
                            // The date of birth is passed as the masked box's text rather than as
                            // a DateTime, so any conversion to a date happens in the database.
                            cmd.Parameters.AddWithValue("DOB", ElveTra.My.MyProject.Forms.frmITR1_26.mskDOB.Text);
                            cmd.Parameters.AddWithValue("AadharNo", ElveTra.My.MyProject.Forms.frmITR1_26.txtAadharNo.Text);
                            // Form 1 offers no choice of status or residential status; both
                            // columns get the fixed text set here and on the next line.
                            cmd.Parameters.AddWithValue("status", "Individual");
                            cmd.Parameters.AddWithValue("ResidentialStatus", "Resident");
                            cmd.Parameters.AddWithValue("PAFlat", ElveTra.My.MyProject.Forms.frmITR1_26.txtAddress1.Text);
                            cmd.Parameters.AddWithValue("PAPremises", ElveTra.My.MyProject.Forms.frmITR1_26.txtAddress2.Text);
                            cmd.Parameters.AddWithValue("PARoad", ElveTra.My.MyProject.Forms.frmITR1_26.txtAddress3.Text);
                            cmd.Parameters.AddWithValue("PAArea", ElveTra.My.MyProject.Forms.frmITR1_26.txtAddress4.Text);
                            // PATown and PADistrict both take txtCity, so for rows saved here the
                            // two columns always hold the same text.
                            cmd.Parameters.AddWithValue("PATown", ElveTra.My.MyProject.Forms.frmITR1_26.txtCity.Text);
                            cmd.Parameters.AddWithValue("PADistrict", ElveTra.My.MyProject.Forms.frmITR1_26.txtCity.Text);
                            cmd.Parameters.AddWithValue("PAState", ElveTra.My.MyProject.Forms.frmITR1_26.cboState.Text);
                            cmd.Parameters.AddWithValue("PAPin", ElveTra.My.MyProject.Forms.frmITR1_26.txtPIN.Text);
                            cmd.Parameters.AddWithValue("PAMobileNo", ElveTra.My.MyProject.Forms.frmITR1_26.txtMobileNo1.Text);
                            cmd.Parameters.AddWithValue("eFileMail", ElveTra.My.MyProject.Forms.frmITR1_26.txtEmail.Text);
                            // The verification name comes from txtFullName, a box separate from
                            // the three name parts used for AssesseeName.
                            cmd.Parameters.AddWithValue("AuthName", ElveTra.My.MyProject.Forms.frmITR1_26.txtFullName.Text);
                            // AuthFName reuses the filer's father-name box, so FatherName and
                            // AuthFName always receive the same text.
                            cmd.Parameters.AddWithValue("AuthFName", ElveTra.My.MyProject.Forms.frmITR1_26.txtFatherName.Text);
                            // AuthPAN is read from the separate txtVerificationPAN box, not from
                            // the filer's PAN, so the two can differ.
                            cmd.Parameters.AddWithValue("AuthPAN", ElveTra.My.MyProject.Forms.frmITR1_26.txtVerificationPAN.Text);
                            cmd.Parameters.AddWithValue("AuthCap", ElveTra.My.MyProject.Forms.frmITR1_26.cboCapacity.Text);
                            cmd.Parameters.AddWithValue("EmpCat", ElveTra.My.MyProject.Forms.frmITR1_26.cboEmployerCategory.Text);
                            // Executes the insert. There is no transaction around this insert, the
                            // identity read and the bank inserts, so a failure later in the loop
                            // leaves this AssesseeInfo row in place.
                            cmd.ExecuteNonQuery();
                            // Reuses the same command object so the identity query runs on the
                            // same connection straight after the insert. The insert's parameters
                            // stay attached, but the new text has no placeholders that use them.
                            cmd.CommandText = sql;
                            // get the newly inserted AssesseeNo
                            strAssesseeNo = Conversions.ToString(cmd.ExecuteScalar());

                            // Walks sprSchBA_Sheet1 rows 0 to NonEmptyRowCount - 1. With 3
                            // non-empty rows, loopTo is 2 and rows 0, 1 and 2 are read; with 0
                            // rows, loopTo is -1 and the body never runs. The checked short casts
                            // throw OverflowException if the count minus one exceeds 32767.
                            for (short i = 0, loopTo = checked((short)((int)(ElveTra.My.MyProject.Forms.frmITR1_26.sprSchBA_Sheet1.NonEmptyRowCount - 1))); i <= loopTo; i = checked((short)(i + 1)))
                            {
                                // A row is saved only when its first cell, the IFSCCode column,
                                // has text, so blank rows inside the counted range are skipped.
                                // CompareString with false compares in binary mode, so a cell
                                // holding only spaces does not equal "" and the row is still
                                // saved.
                                if (Operators.CompareString(ElveTra.My.MyProject.Forms.frmITR1_26.sprSchBA_Sheet1.Cells[i, 0].Text, "", false) != 0)
                                {
                                    // Overwrites the shared strsql, so after the loop it holds the
                                    // bank insert instead of the AssesseeInfo insert. Later code
                                    // that reads strsql sees this text.
                                    TPITRMod1.strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber)values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber)";
                                    // A fresh command for each row keeps the previous row's
                                    // parameters from carrying over. It runs on cnTPIT, which is
                                    // already open from the insert.
                                    cmd = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                                    // The key is bound as the double from Val rather than as the
                                    // string. For example, "57" from @@Identity is bound as 57.0,
                                    // the same value the method finally returns as the long 57.
                                    cmd.Parameters.AddWithValue("@AssesseeNo", Conversion.Val(strAssesseeNo));
                                    // Grid columns map as 0 to IFSCCode, 1 to BankName and 2 to
                                    // AccountNumber. The order of adding differs from the SQL
                                    // text, but binding is by name.
                                    cmd.Parameters.AddWithValue("@IFSCCode", ElveTra.My.MyProject.Forms.frmITR1_26.sprSchBA_Sheet1.Cells[i, 0].Text);
                                    cmd.Parameters.AddWithValue("@BankName", ElveTra.My.MyProject.Forms.frmITR1_26.sprSchBA_Sheet1.Cells[i, 1].Text);
                                    cmd.Parameters.AddWithValue("@AccountNumber", ElveTra.My.MyProject.Forms.frmITR1_26.sprSchBA_Sheet1.Cells[i, 2].Text);
                                    // One insert for each filled row. An exception here stops the
                                    // loop, leaving the AssesseeInfo row and any earlier bank rows
                                    // written.
                                    cmd.ExecuteNonQuery();
                                }
                            }
                        }
                    }

                    else if (Conversion.Val(strAssesseeNo) <= 0)
                    {
                        // MySQL path, reached when blnIsMySql is true and the lookup found no row.
                        // It repeats the SQL Server steps with the MySQL client types on
                        // cnTPITMysql, with the same 25 columns, the same field mapping and the
                        // same grid loop.
                        TPITRMod1.strsql = "insert into AssesseeInfo(FirstName,MiddleName,LastName,FatherName,AssesseeName,PAN,DOB,ResidentialStatus,PAFlat,PAPremises,PARoad,PAArea,PATown,PADistrict,PAState,PAPin,PAMobileNo,eFileMail,status,AadharNo,AuthName,AuthFName,AuthPAN,AuthCap,EmpCat)" + "values(@FirstName,@MiddleName,@LastName,@FatherName,@AssesseeName,@PAN,@DOB,@ResidentialStatus,@PAFlat,@PAPremises,@PARoad,@PAArea,@PATown,@PADistrict,@PAState,@PAPin,@PAMobileNo,@eFileMail,@status,@AadharNo,@AuthName,@AuthFName,@AuthPAN,@AuthCap,@EmpCat)";
                        // MySQL accepts @@identity as a synonym for LAST_INSERT_ID(), so the same
                        // text returns the AUTO_INCREMENT value just generated on this connection.
                        var sql = "Select @@Identity";
                        if (TPITRMod1.cnTPITMysql.State != System.Data.ConnectionState.Open)
                        {
                            TPITRMod1.cnTPITMysql.Open();
                        }

                        // This block builds the same statement separately from the SQL Server
                        // block. Any change to the form-to-column mapping has to be made in both
                        // places, or the two databases store different data.
                        var cmd = new MySql.Data.MySqlClient.MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                        cmd.Parameters.AddWithValue("FirstName", ElveTra.My.MyProject.Forms.frmITR1_26.txtFirstName.Text);
                        cmd.Parameters.AddWithValue("MiddleName", ElveTra.My.MyProject.Forms.frmITR1_26.txtMiddleName.Text);
                        cmd.Parameters.AddWithValue("LastName", ElveTra.My.MyProject.Forms.frmITR1_26.txtLastName.Text);
                        cmd.Parameters.AddWithValue("FatherName", ElveTra.My.MyProject.Forms.frmITR1_26.txtFatherName.Text);
                        cmd.Parameters.AddWithValue("AssesseeName", Trim(Trim(ElveTra.My.MyProject.Forms.frmITR1_26.txtFirstName.Text) + " " + Trim(ElveTra.My.MyProject.Forms.frmITR1_26.txtMiddleName.Text) + " " + Trim(ElveTra.My.MyProject.Forms.frmITR1_26.txtLastName.Text)));
                        cmd.Parameters.AddWithValue("PAN", ElveTra.My.MyProject.Forms.frmITR1_26.txtPAN.Text);
                        cmd.Parameters.AddWithValue("DOB", ElveTra.My.MyProject.Forms.frmITR1_26.mskDOB.Text);
                        cmd.Parameters.AddWithValue("AadharNo", ElveTra.My.MyProject.Forms.frmITR1_26.txtAadharNo.Text);
                        cmd.Parameters.AddWithValue("status", "Individual");
                        cmd.Parameters.AddWithValue("ResidentialStatus", "Resident");
                        cmd.Parameters.AddWithValue("PAFlat", ElveTra.My.MyProject.Forms.frmITR1_26.txtAddress1.Text);
                        cmd.Parameters.AddWithValue("PAPremises", ElveTra.My.MyProject.Forms.frmITR1_26.txtAddress2.Text);
                        cmd.Parameters.AddWithValue("PARoad", ElveTra.My.MyProject.Forms.frmITR1_26.txtAddress3.Text);
                        cmd.Parameters.AddWithValue("PAArea", ElveTra.My.MyProject.Forms.frmITR1_26.txtAddress4.Text);
                        cmd.Parameters.AddWithValue("PATown", ElveTra.My.MyProject.Forms.frmITR1_26.txtCity.Text);
                        cmd.Parameters.AddWithValue("PADistrict", ElveTra.My.MyProject.Forms.frmITR1_26.txtCity.Text);
                        cmd.Parameters.AddWithValue("PAState", ElveTra.My.MyProject.Forms.frmITR1_26.cboState.Text);
                        cmd.Parameters.AddWithValue("PAPin", ElveTra.My.MyProject.Forms.frmITR1_26.txtPIN.Text);
                        cmd.Parameters.AddWithValue("PAMobileNo", ElveTra.My.MyProject.Forms.frmITR1_26.txtMobileNo1.Text);
                        cmd.Parameters.AddWithValue("eFileMail", ElveTra.My.MyProject.Forms.frmITR1_26.txtEmail.Text);
                        cmd.Parameters.AddWithValue("AuthName", ElveTra.My.MyProject.Forms.frmITR1_26.txtFullName.Text);
                        cmd.Parameters.AddWithValue("AuthFName", ElveTra.My.MyProject.Forms.frmITR1_26.txtFatherName.Text);
                        cmd.Parameters.AddWithValue("AuthPAN", ElveTra.My.MyProject.Forms.frmITR1_26.txtVerificationPAN.Text);
                        cmd.Parameters.AddWithValue("AuthCap", ElveTra.My.MyProject.Forms.frmITR1_26.cboCapacity.Text);
                        cmd.Parameters.AddWithValue("EmpCat", ElveTra.My.MyProject.Forms.frmITR1_26.cboEmployerCategory.Text);
                        cmd.ExecuteNonQuery();
                        cmd.CommandText = sql;
                        // get the newly inserted AssesseeNo
                        strAssesseeNo = Conversions.ToString(cmd.ExecuteScalar());

                        // Same row walk as on the SQL Server side: rows 0 to NonEmptyRowCount - 1,
                        // no iterations for an empty grid, and OverflowException from the checked
                        // short casts if the count is too large.
                        for (short i = 0, loopTo = checked((short)((int)(ElveTra.My.MyProject.Forms.frmITR1_26.sprSchBA_Sheet1.NonEmptyRowCount - 1))); i <= loopTo; i = checked((short)(i + 1)))
                        {
                            if (Operators.CompareString(ElveTra.My.MyProject.Forms.frmITR1_26.sprSchBA_Sheet1.Cells[i, 0].Text, "", false) != 0)
                            {
                                TPITRMod1.strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber)values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber)";
                                // Bank rows go to cnTPITMysql, the same connection that produced
                                // the identity used as their AssesseeNo.
                                cmd = new MySql.Data.MySqlClient.MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                                cmd.Parameters.AddWithValue("@AssesseeNo", Conversion.Val(strAssesseeNo));
                                cmd.Parameters.AddWithValue("@IFSCCode", ElveTra.My.MyProject.Forms.frmITR1_26.sprSchBA_Sheet1.Cells[i, 0].Text);
                                cmd.Parameters.AddWithValue("@BankName", ElveTra.My.MyProject.Forms.frmITR1_26.sprSchBA_Sheet1.Cells[i, 1].Text);
                                cmd.Parameters.AddWithValue("@AccountNumber", ElveTra.My.MyProject.Forms.frmITR1_26.sprSchBA_Sheet1.Cells[i, 2].Text);
                                cmd.ExecuteNonQuery();
                            }
                        }
                    }

                    // Leaves the switch with strAssesseeNo holding either the found number or the
                    // text of the new identity.
                    break;
            // Form 4 reads status from cboStatus but still writes residential status as the fixed
            // "Resident". It adds STD code, landline, second mobile, country and zip columns and
            // has no employer category.
            case "4":
                    TPITRMod1.strsql = "select AssesseeNo from AssesseeInfo where PAN=@PAN";
                    // The lookup uses the trimmed PAN from frmITR4_26, while the insert below
                    // stores that form's txtPAN.Text untrimmed.
                    strAssesseeNo = GetAssesseeNoByPAN(Trim(ElveTra.My.MyProject.Forms.frmITR4_26.txtPAN.Text));
                    if (TPITRMod1.blnIsMySql == false)
                    {
                        if (Conversion.Val(strAssesseeNo) <= 0)
                        {
                            // Here there are 29 columns and 29 placeholders, and the block below
                            // adds one parameter for each, bound by name.
                            TPITRMod1.strsql = "insert into AssesseeInfo(FirstName,MiddleName,LastName,FatherName,AssesseeName,PAN,DOB,ResidentialStatus,PAFlat,PAPremises,PARoad,PAArea,PATown,PADistrict,PAState,PAPin,PAMobileNo,eFileMail,status,AadharNo,AuthName,AuthFName,AuthPAN,AuthCap,PASTDCode,PAPhone,RAMobile,CountryName,ZipCode)" + "values(@FirstName,@MiddleName,@LastName,@FatherName,@AssesseeName,@PAN,@DOB,@ResidentialStatus,@PAFlat,@PAPremises,@PARoad,@PAArea,@PATown,@PADistrict,@PAState,@PAPin,@PAMobileNo,@eFileMail,@status,@AadharNo,@AuthName,@AuthFName,@AuthPAN,@AuthCap,@PASTDCode,@PAPhone,@RAMobile,@CountryName,@ZipCode)";
                            var sql = "Select @@Identity";
                            if (TPITRMod1.cnTPIT.State != System.Data.ConnectionState.Open)
                            {
                                TPITRMod1.cnTPIT.Open();
                            }

                            var cmd = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                            cmd.Parameters.AddWithValue("FirstName", ElveTra.My.MyProject.Forms.frmITR4_26.txtFirstName.Text);
                            cmd.Parameters.AddWithValue("MiddleName", ElveTra.My.MyProject.Forms.frmITR4_26.txtMiddleName.Text);
                            cmd.Parameters.AddWithValue("LastName", ElveTra.My.MyProject.Forms.frmITR4_26.txtLastName.Text);
                            cmd.Parameters.AddWithValue("FatherName", ElveTra.My.MyProject.Forms.frmITR4_26.txtFatherName.Text);
                            // Same name building as form 1: trimmed parts joined by single spaces
                            // and trimmed once more, so an empty middle name leaves two inner
                            // spaces.
                            cmd.Parameters.AddWithValue("AssesseeName", Trim(Trim(ElveTra.My.MyProject.Forms.frmITR4_26.txtFirstName.Text) + " " + Trim(ElveTra.My.MyProject.Forms.frmITR4_26.txtMiddleName.Text) + " " + Trim(ElveTra.My.MyProject.Forms.frmITR4_26.txtLastName.Text)));
                            cmd.Parameters.AddWithValue("PAN", ElveTra.My.MyProject.Forms.frmITR4_26.txtPAN.Text);
                            cmd.Parameters.AddWithValue("DOB", ElveTra.My.MyProject.Forms.frmITR4_26.mskDOB.Text);
                            cmd.Parameters.AddWithValue("AadharNo", ElveTra.My.MyProject.Forms.frmITR4_26.txtAadharNo.Text);
                            // Status is whatever text the combo box shows, including an empty
                            // string when nothing is chosen.
                            cmd.Parameters.AddWithValue("status", ElveTra.My.MyProject.Forms.frmITR4_26.cboStatus.Text);
                            cmd.Parameters.AddWithValue("PAFlat", ElveTra.My.MyProject.Forms.frmITR4_26.txtAddress1.Text);
                            cmd.Parameters.AddWithValue("PAPremises", ElveTra.My.MyProject.Forms.frmITR4_26.txtAddress2.Text);
                            cmd.Parameters.AddWithValue("PARoad", ElveTra.My.MyProject.Forms.frmITR4_26.txtAddress3.Text);
                            cmd.Parameters.AddWithValue("PAArea", ElveTra.My.MyProject.Forms.frmITR4_26.txtAddress4.Text);
                            cmd.Parameters.AddWithValue("PATown", ElveTra.My.MyProject.Forms.frmITR4_26.txtCity.Text);
                            cmd.Parameters.AddWithValue("PADistrict", ElveTra.My.MyProject.Forms.frmITR4_26.txtCity.Text);
                            cmd.Parameters.AddWithValue("PAState", ElveTra.My.MyProject.Forms.frmITR4_26.cboState.Text);
                            cmd.Parameters.AddWithValue("PAPin", ElveTra.My.MyProject.Forms.frmITR4_26.txtPIN.Text);
                            // Added after the address fields here, unlike in form 1. Name binding
                            // makes the position irrelevant.
                            cmd.Parameters.AddWithValue("ResidentialStatus", "Resident");
                            cmd.Parameters.AddWithValue("PASTDCode", ElveTra.My.MyProject.Forms.frmITR4_26.txtSTDCode.Text);
                            cmd.Parameters.AddWithValue("PAPhone", ElveTra.My.MyProject.Forms.frmITR4_26.txtPhoneNo.Text);
                            // PAMobileNo takes the first mobile box and RAMobile the second,
                            // txtMobileNo2.
                            cmd.Parameters.AddWithValue("PAMobileNo", ElveTra.My.MyProject.Forms.frmITR4_26.txtMobileNo1.Text);
                            cmd.Parameters.AddWithValue("RAMobile", ElveTra.My.MyProject.Forms.frmITR4_26.txtMobileNo2.Text);
                            cmd.Parameters.AddWithValue("eFileMail", ElveTra.My.MyProject.Forms.frmITR4_26.txtEmail.Text);
                            cmd.Parameters.AddWithValue("AuthName", ElveTra.My.MyProject.Forms.frmITR4_26.txtFullName.Text);
                            cmd.Parameters.AddWithValue("AuthFName", ElveTra.My.MyProject.Forms.frmITR4_26.txtFatherName.Text);
                            cmd.Parameters.AddWithValue("AuthPAN", ElveTra.My.MyProject.Forms.frmITR4_26.txtVerificationPAN.Text);
                            cmd.Parameters.AddWithValue("AuthCap", ElveTra.My.MyProject.Forms.frmITR4_26.cboCapacity.Text);
                            // Country and zip are stored as the text shown in cboCountry and
                            // txtZipCode, with no check against each other.
                            cmd.Parameters.AddWithValue("CountryName", ElveTra.My.MyProject.Forms.frmITR4_26.cboCountry.Text);
                            cmd.Parameters.AddWithValue("ZipCode", ElveTra.My.MyProject.Forms.frmITR4_26.txtZipCode.Text);
                            // No transaction around this insert and the bank inserts that follow,
                            // so a failed bank row leaves this AssesseeInfo row stored.
                            cmd.ExecuteNonQuery();
                            cmd.CommandText = sql;
                            // get the newly inserted AssesseeNo
                            strAssesseeNo = Conversions.ToString(cmd.ExecuteScalar());

                            // Walks rows 0 to NonEmptyRowCount - 1 of frmITR4_26's
                            // sprSchBA_Sheet1, skipping rows whose first cell is an empty string.
                            for (short i = 0, loopTo = checked((short)((int)(ElveTra.My.MyProject.Forms.frmITR4_26.sprSchBA_Sheet1.NonEmptyRowCount - 1))); i <= loopTo; i = checked((short)(i + 1)))
                            {
                                if (Operators.CompareString(ElveTra.My.MyProject.Forms.frmITR4_26.sprSchBA_Sheet1.Cells[i, 0].Text, "", false) != 0)
                                {
                                    TPITRMod1.strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber)values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber)";
                                    // New command per bank row on cnTPIT, carrying the identity
                                    // read just above as the AssesseeNo.
                                    cmd = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                                    cmd.Parameters.AddWithValue("@AssesseeNo", Conversion.Val(strAssesseeNo));
                                    cmd.Parameters.AddWithValue("@IFSCCode", ElveTra.My.MyProject.Forms.frmITR4_26.sprSchBA_Sheet1.Cells[i, 0].Text);
                                    cmd.Parameters.AddWithValue("@BankName", ElveTra.My.MyProject.Forms.frmITR4_26.sprSchBA_Sheet1.Cells[i, 1].Text);
                                    cmd.Parameters.AddWithValue("@AccountNumber", ElveTra.My.MyProject.Forms.frmITR4_26.sprSchBA_Sheet1.Cells[i, 2].Text);
                                    cmd.ExecuteNonQuery();
                                }
                            }
                        }
                    }

                    else if (Conversion.Val(strAssesseeNo) <= 0)
                    {
                        // MySQL copy of the form 4 insert, on cnTPITMysql, with the same 29
                        // columns. Keep it in step with the SQL Server block above.
                        TPITRMod1.strsql = "insert into AssesseeInfo(FirstName,MiddleName,LastName,FatherName,AssesseeName,PAN,DOB,ResidentialStatus,PAFlat,PAPremises,PARoad,PAArea,PATown,PADistrict,PAState,PAPin,PAMobileNo,eFileMail,status,AadharNo,AuthName,AuthFName,AuthPAN,AuthCap,PASTDCode,PAPhone,RAMobile,CountryName,ZipCode)" + "values(@FirstName,@MiddleName,@LastName,@FatherName,@AssesseeName,@PAN,@DOB,@ResidentialStatus,@PAFlat,@PAPremises,@PARoad,@PAArea,@PATown,@PADistrict,@PAState,@PAPin,@PAMobileNo,@eFileMail,@status,@AadharNo,@AuthName,@AuthFName,@AuthPAN,@AuthCap,@PASTDCode,@PAPhone,@RAMobile,@CountryName,@ZipCode)";
                        var sql = "Select @@Identity";
                        if (TPITRMod1.cnTPITMysql.State != System.Data.ConnectionState.Open)
                        {
                            TPITRMod1.cnTPITMysql.Open();
                        }

                        // Same parameters as the SQL Server block, added in the same order and
                        // bound by name.
                        var cmd = new MySql.Data.MySqlClient.MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                        cmd.Parameters.AddWithValue("FirstName", ElveTra.My.MyProject.Forms.frmITR4_26.txtFirstName.Text);
                        cmd.Parameters.AddWithValue("MiddleName", ElveTra.My.MyProject.Forms.frmITR4_26.txtMiddleName.Text);
                        cmd.Parameters.AddWithValue("LastName", ElveTra.My.MyProject.Forms.frmITR4_26.txtLastName.Text);
                        cmd.Parameters.AddWithValue("FatherName", ElveTra.My.MyProject.Forms.frmITR4_26.txtFatherName.Text);
                        cmd.Parameters.AddWithValue("AssesseeName", Trim(Trim(ElveTra.My.MyProject.Forms.frmITR4_26.txtFirstName.Text) + " " + Trim(ElveTra.My.MyProject.Forms.frmITR4_26.txtMiddleName.Text) + " " + Trim(ElveTra.My.MyProject.Forms.frmITR4_26.txtLastName.Text)));
                        cmd.Parameters.AddWithValue("PAN", ElveTra.My.MyProject.Forms.frmITR4_26.txtPAN.Text);
                        cmd.Parameters.AddWithValue("DOB", ElveTra.My.MyProject.Forms.frmITR4_26.mskDOB.Text);
                        cmd.Parameters.AddWithValue("AadharNo", ElveTra.My.MyProject.Forms.frmITR4_26.txtAadharNo.Text);
                        cmd.Parameters.AddWithValue("status", ElveTra.My.MyProject.Forms.frmITR4_26.cboStatus.Text);
                        cmd.Parameters.AddWithValue("PAFlat", ElveTra.My.MyProject.Forms.frmITR4_26.txtAddress1.Text);
                        cmd.Parameters.AddWithValue("PAPremises", ElveTra.My.MyProject.Forms.frmITR4_26.txtAddress2.Text);
                        cmd.Parameters.AddWithValue("PARoad", ElveTra.My.MyProject.Forms.frmITR4_26.txtAddress3.Text);
                        cmd.Parameters.AddWithValue("PAArea", ElveTra.My.MyProject.Forms.frmITR4_26.txtAddress4.Text);
                        cmd.Parameters.AddWithValue("PATown", ElveTra.My.MyProject.Forms.frmITR4_26.txtCity.Text);
                        cmd.Parameters.AddWithValue("PADistrict", ElveTra.My.MyProject.Forms.frmITR4_26.txtCity.Text);
                        cmd.Parameters.AddWithValue("PAState", ElveTra.My.MyProject.Forms.frmITR4_26.cboState.Text);
                        cmd.Parameters.AddWithValue("PAPin", ElveTra.My.MyProject.Forms.frmITR4_26.txtPIN.Text);
                        cmd.Parameters.AddWithValue("ResidentialStatus", "Resident");
                        cmd.Parameters.AddWithValue("PASTDCode", ElveTra.My.MyProject.Forms.frmITR4_26.txtSTDCode.Text);
                        cmd.Parameters.AddWithValue("PAPhone", ElveTra.My.MyProject.Forms.frmITR4_26.txtPhoneNo.Text);
                        cmd.Parameters.AddWithValue("PAMobileNo", ElveTra.My.MyProject.Forms.frmITR4_26.txtMobileNo1.Text);
                        cmd.Parameters.AddWithValue("RAMobile", ElveTra.My.MyProject.Forms.frmITR4_26.txtMobileNo2.Text);
                        cmd.Parameters.AddWithValue("eFileMail", ElveTra.My.MyProject.Forms.frmITR4_26.txtEmail.Text);
                        cmd.Parameters.AddWithValue("AuthName", ElveTra.My.MyProject.Forms.frmITR4_26.txtFullName.Text);
                        cmd.Parameters.AddWithValue("AuthFName", ElveTra.My.MyProject.Forms.frmITR4_26.txtFatherName.Text);
                        cmd.Parameters.AddWithValue("AuthPAN", ElveTra.My.MyProject.Forms.frmITR4_26.txtVerificationPAN.Text);
                        cmd.Parameters.AddWithValue("AuthCap", ElveTra.My.MyProject.Forms.frmITR4_26.cboCapacity.Text);
                        cmd.Parameters.AddWithValue("CountryName", ElveTra.My.MyProject.Forms.frmITR4_26.cboCountry.Text);
                        cmd.Parameters.AddWithValue("ZipCode", ElveTra.My.MyProject.Forms.frmITR4_26.txtZipCode.Text);
                        cmd.ExecuteNonQuery();
                        cmd.CommandText = sql;
                        // get the newly inserted AssesseeNo
                        strAssesseeNo = Conversions.ToString(cmd.ExecuteScalar());

                        // Same grid walk and empty-first-cell skip as the SQL Server path, writing
                        // through cnTPITMysql.
                        for (short i = 0, loopTo = checked((short)((int)(ElveTra.My.MyProject.Forms.frmITR4_26.sprSchBA_Sheet1.NonEmptyRowCount - 1))); i <= loopTo; i = checked((short)(i + 1)))
                        {
                            if (Operators.CompareString(ElveTra.My.MyProject.Forms.frmITR4_26.sprSchBA_Sheet1.Cells[i, 0].Text, "", false) != 0)
                            {
                                TPITRMod1.strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber)values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber)";
                                cmd = new MySql.Data.MySqlClient.MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                                cmd.Parameters.AddWithValue("@AssesseeNo", Conversion.Val(strAssesseeNo));
                                cmd.Parameters.AddWithValue("@IFSCCode", ElveTra.My.MyProject.Forms.frmITR4_26.sprSchBA_Sheet1.Cells[i, 0].Text);
                                cmd.Parameters.AddWithValue("@BankName", ElveTra.My.MyProject.Forms.frmITR4_26.sprSchBA_Sheet1.Cells[i, 1].Text);
                                cmd.Parameters.AddWithValue("@AccountNumber", ElveTra.My.MyProject.Forms.frmITR4_26.sprSchBA_Sheet1.Cells[i, 2].Text);
                                cmd.ExecuteNonQuery();
                            }
                        }
                    }

                    // strAssesseeNo now holds the found or newly generated number for the form 4
                    // filer.
                    break;
            // Forms 2 and 3 read residential status from cboResStatus and save two emails:
            // txtEmail1 into eFileMail and txtEmail2 into eMail2. Both use the same 30-column
            // insert text.
            case "2":
                    TPITRMod1.strsql = "select AssesseeNo from AssesseeInfo where PAN=@PAN";
                    // The PAN is trimmed for the lookup, and frmITR2_26 supplies every field of
                    // this case.
                    strAssesseeNo = GetAssesseeNoByPAN(Trim(ElveTra.My.MyProject.Forms.frmITR2_26.txtPAN.Text));
                    if (TPITRMod1.blnIsMySql == false)
                    {
                        if (Conversion.Val(strAssesseeNo) <= 0)
                        {
                            // Here there are 30 columns and 30 placeholders, with one named
                            // parameter added for each below.
                            TPITRMod1.strsql = "insert into AssesseeInfo(FirstName,MiddleName,LastName,FatherName,AssesseeName,PAN,DOB,ResidentialStatus,PAFlat,PAPremises,PARoad,PAArea,PATown,PADistrict,PAState,PAPin,PAMobileNo,RAMobile,eFileMail,eMail2,status,AadharNo,AuthName,AuthFName,AuthPAN,AuthCap,CountryName,ZipCode,PASTDCode,PAPhone)" + "values(@FirstName,@MiddleName,@LastName,@FatherName,@AssesseeName,@PAN,@DOB,@ResidentialStatus,@PAFlat,@PAPremises,@PARoad,@PAArea,@PATown,@PADistrict,@PAState,@PAPin,@PAMobileNo,@RAMobile,@eFileMail,@eMail2,@status,@AadharNo,@AuthName,@AuthFName,@AuthPAN,@AuthCap,@CountryName,@ZipCode,@PASTDCode,@PAPhone)";
                            var sql = "Select @@Identity";
                            if (TPITRMod1.cnTPIT.State != System.Data.ConnectionState.Open)
                            {
                                TPITRMod1.cnTPIT.Open();
                            }

                            var cmd = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                            cmd.Parameters.AddWithValue("FirstName", ElveTra.My.MyProject.Forms.frmITR2_26.txtFirstName.Text);
                            cmd.Parameters.AddWithValue("MiddleName", ElveTra.My.MyProject.Forms.frmITR2_26.txtMiddleName.Text);
                            cmd.Parameters.AddWithValue("LastName", ElveTra.My.MyProject.Forms.frmITR2_26.txtLastName.Text);
                            cmd.Parameters.AddWithValue("FatherName", ElveTra.My.MyProject.Forms.frmITR2_26.txtFatherName.Text);
                            cmd.Parameters.AddWithValue("AssesseeName", Trim(Trim(ElveTra.My.MyProject.Forms.frmITR2_26.txtFirstName.Text) + " " + Trim(ElveTra.My.MyProject.Forms.frmITR2_26.txtMiddleName.Text) + " " + Trim(ElveTra.My.MyProject.Forms.frmITR2_26.txtLastName.Text)));
                            cmd.Parameters.AddWithValue("PAN", ElveTra.My.MyProject.Forms.frmITR2_26.txtPAN.Text);
                            cmd.Parameters.AddWithValue("DOB", ElveTra.My.MyProject.Forms.frmITR2_26.mskDOB.Text);
                            cmd.Parameters.AddWithValue("AadharNo", ElveTra.My.MyProject.Forms.frmITR2_26.txtAadharNo.Text);
                            // Both status and residential status come from combo box text, so
                            // whichever entries the form offers are stored as shown.
                            cmd.Parameters.AddWithValue("status", ElveTra.My.MyProject.Forms.frmITR2_26.cboStatus.Text);
                            cmd.Parameters.AddWithValue("ResidentialStatus", ElveTra.My.MyProject.Forms.frmITR2_26.cboResStatus.Text);
                            cmd.Parameters.AddWithValue("PAFlat", ElveTra.My.MyProject.Forms.frmITR2_26.txtAddress1.Text);
                            cmd.Parameters.AddWithValue("PAPremises", ElveTra.My.MyProject.Forms.frmITR2_26.txtAddress2.Text);
                            cmd.Parameters.AddWithValue("PARoad", ElveTra.My.MyProject.Forms.frmITR2_26.txtAddress3.Text);
                            cmd.Parameters.AddWithValue("PAArea", ElveTra.My.MyProject.Forms.frmITR2_26.txtAddress4.Text);
                            cmd.Parameters.AddWithValue("PATown", ElveTra.My.MyProject.Forms.frmITR2_26.txtCity.Text);
                            cmd.Parameters.AddWithValue("PADistrict", ElveTra.My.MyProject.Forms.frmITR2_26.txtCity.Text);
                            cmd.Parameters.AddWithValue("PAState", ElveTra.My.MyProject.Forms.frmITR2_26.cboState.Text);
                            cmd.Parameters.AddWithValue("PAPin", ElveTra.My.MyProject.Forms.frmITR2_26.txtPIN.Text);
                            cmd.Parameters.AddWithValue("PASTDCode", ElveTra.My.MyProject.Forms.frmITR2_26.txtSTDCode.Text);
                            cmd.Parameters.AddWithValue("PAPhone", ElveTra.My.MyProject.Forms.frmITR2_26.txtPhoneNo.Text);
                            cmd.Parameters.AddWithValue("PAMobileNo", ElveTra.My.MyProject.Forms.frmITR2_26.txtMobileNo1.Text);
                            cmd.Parameters.AddWithValue("RAMobile", ElveTra.My.MyProject.Forms.frmITR2_26.txtMobileNo2.Text);
                            // eFileMail takes the first email box and eMail2 the second,
                            // txtEmail2.
                            cmd.Parameters.AddWithValue("eFileMail", ElveTra.My.MyProject.Forms.frmITR2_26.txtEmail1.Text);
                            cmd.Parameters.AddWithValue("eMail2", ElveTra.My.MyProject.Forms.frmITR2_26.txtEmail2.Text);
                            cmd.Parameters.AddWithValue("AuthName", ElveTra.My.MyProject.Forms.frmITR2_26.txtFullName.Text);
                            cmd.Parameters.AddWithValue("AuthFName", ElveTra.My.MyProject.Forms.frmITR2_26.txtFatherName.Text);
                            cmd.Parameters.AddWithValue("AuthPAN", ElveTra.My.MyProject.Forms.frmITR2_26.txtVerificationPAN.Text);
                            cmd.Parameters.AddWithValue("AuthCap", ElveTra.My.MyProject.Forms.frmITR2_26.cboCapacity.Text);
                            cmd.Parameters.AddWithValue("CountryName", ElveTra.My.MyProject.Forms.frmITR2_26.cboCountry.Text);
                            cmd.Parameters.AddWithValue("ZipCode", ElveTra.My.MyProject.Forms.frmITR2_26.txtZipCode.Text);
                            // Runs the insert. As in the other cases, a later failure in the bank
                            // loop does not undo this row.
                            cmd.ExecuteNonQuery();
                            // Same command object, so the identity read uses the connection that
                            // just ran the insert.
                            cmd.CommandText = sql;
                            // get the newly inserted AssesseeNo
                            strAssesseeNo = Conversions.ToString(cmd.ExecuteScalar());

                            // Walks rows 0 to NonEmptyRowCount - 1 of frmITR2_26's bank grid. With
                            // no rows the bound is -1 and nothing is inserted.
                            for (short i = 0, loopTo = checked((short)((int)(ElveTra.My.MyProject.Forms.frmITR2_26.sprSchBA_Sheet1.NonEmptyRowCount - 1))); i <= loopTo; i = checked((short)(i + 1)))
                            {
                                if (Operators.CompareString(ElveTra.My.MyProject.Forms.frmITR2_26.sprSchBA_Sheet1.Cells[i, 0].Text, "", false) != 0)
                                {
                                    TPITRMod1.strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber)values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber)";
                                    // Each bank row uses a fresh SqlCommand on cnTPIT and the
                                    // AssesseeNo parsed by Val from the identity text.
                                    cmd = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                                    cmd.Parameters.AddWithValue("@AssesseeNo", Conversion.Val(strAssesseeNo));
                                    cmd.Parameters.AddWithValue("@IFSCCode", ElveTra.My.MyProject.Forms.frmITR2_26.sprSchBA_Sheet1.Cells[i, 0].Text);
                                    cmd.Parameters.AddWithValue("@BankName", ElveTra.My.MyProject.Forms.frmITR2_26.sprSchBA_Sheet1.Cells[i, 1].Text);
                                    cmd.Parameters.AddWithValue("@AccountNumber", ElveTra.My.MyProject.Forms.frmITR2_26.sprSchBA_Sheet1.Cells[i, 2].Text);
                                    cmd.ExecuteNonQuery();
                                }
                            }
                        }
                    }
                    else if (Conversion.Val(strAssesseeNo) <= 0)
                    {
                        // MySQL version of the form 2 insert on cnTPITMysql, with the same 30
                        // columns as the SQL Server block; both need the same edits.
                        TPITRMod1.strsql = "insert into AssesseeInfo(FirstName,MiddleName,LastName,FatherName,AssesseeName,PAN,DOB,ResidentialStatus,PAFlat,PAPremises,PARoad,PAArea,PATown,PADistrict,PAState,PAPin,PAMobileNo,RAMobile,eFileMail,eMail2,status,AadharNo,AuthName,AuthFName,AuthPAN,AuthCap,CountryName,ZipCode,PASTDCode,PAPhone)" + "values(@FirstName,@MiddleName,@LastName,@FatherName,@AssesseeName,@PAN,@DOB,@ResidentialStatus,@PAFlat,@PAPremises,@PARoad,@PAArea,@PATown,@PADistrict,@PAState,@PAPin,@PAMobileNo,@RAMobile,@eFileMail,@eMail2,@status,@AadharNo,@AuthName,@AuthFName,@AuthPAN,@AuthCap,@CountryName,@ZipCode,@PASTDCode,@PAPhone)";
                        var sql = "Select @@Identity";
                        if (TPITRMod1.cnTPITMysql.State != System.Data.ConnectionState.Open)
                        {
                            TPITRMod1.cnTPITMysql.Open();
                        }

                        // Parameters match the SQL Server block one for one and are bound by name.
                        var cmd = new MySql.Data.MySqlClient.MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                        cmd.Parameters.AddWithValue("FirstName", ElveTra.My.MyProject.Forms.frmITR2_26.txtFirstName.Text);
                        cmd.Parameters.AddWithValue("MiddleName", ElveTra.My.MyProject.Forms.frmITR2_26.txtMiddleName.Text);
                        cmd.Parameters.AddWithValue("LastName", ElveTra.My.MyProject.Forms.frmITR2_26.txtLastName.Text);
                        cmd.Parameters.AddWithValue("FatherName", ElveTra.My.MyProject.Forms.frmITR2_26.txtFatherName.Text);
                        cmd.Parameters.AddWithValue("AssesseeName", Trim(Trim(ElveTra.My.MyProject.Forms.frmITR2_26.txtFirstName.Text) + " " + Trim(ElveTra.My.MyProject.Forms.frmITR2_26.txtMiddleName.Text) + " " + Trim(ElveTra.My.MyProject.Forms.frmITR2_26.txtLastName.Text)));
                        cmd.Parameters.AddWithValue("PAN", ElveTra.My.MyProject.Forms.frmITR2_26.txtPAN.Text);
                        cmd.Parameters.AddWithValue("DOB", ElveTra.My.MyProject.Forms.frmITR2_26.mskDOB.Text);
                        cmd.Parameters.AddWithValue("AadharNo", ElveTra.My.MyProject.Forms.frmITR2_26.txtAadharNo.Text);
                        cmd.Parameters.AddWithValue("status", ElveTra.My.MyProject.Forms.frmITR2_26.cboStatus.Text);
                        cmd.Parameters.AddWithValue("ResidentialStatus", ElveTra.My.MyProject.Forms.frmITR2_26.cboResStatus.Text);
                        cmd.Parameters.AddWithValue("PAFlat", ElveTra.My.MyProject.Forms.frmITR2_26.txtAddress1.Text);
                        cmd.Parameters.AddWithValue("PAPremises", ElveTra.My.MyProject.Forms.frmITR2_26.txtAddress2.Text);
                        cmd.Parameters.AddWithValue("PARoad", ElveTra.My.MyProject.Forms.frmITR2_26.txtAddress3.Text);
                        cmd.Parameters.AddWithValue("PAArea", ElveTra.My.MyProject.Forms.frmITR2_26.txtAddress4.Text);
                        cmd.Parameters.AddWithValue("PATown", ElveTra.My.MyProject.Forms.frmITR2_26.txtCity.Text);
                        cmd.Parameters.AddWithValue("PADistrict", ElveTra.My.MyProject.Forms.frmITR2_26.txtCity.Text);
                        cmd.Parameters.AddWithValue("PAState", ElveTra.My.MyProject.Forms.frmITR2_26.cboState.Text);
                        cmd.Parameters.AddWithValue("PAPin", ElveTra.My.MyProject.Forms.frmITR2_26.txtPIN.Text);
                        cmd.Parameters.AddWithValue("PASTDCode", ElveTra.My.MyProject.Forms.frmITR2_26.txtSTDCode.Text);
                        cmd.Parameters.AddWithValue("PAPhone", ElveTra.My.MyProject.Forms.frmITR2_26.txtPhoneNo.Text);
                        cmd.Parameters.AddWithValue("PAMobileNo", ElveTra.My.MyProject.Forms.frmITR2_26.txtMobileNo1.Text);
                        cmd.Parameters.AddWithValue("RAMobile", ElveTra.My.MyProject.Forms.frmITR2_26.txtMobileNo2.Text);
                        cmd.Parameters.AddWithValue("eFileMail", ElveTra.My.MyProject.Forms.frmITR2_26.txtEmail1.Text);
                        cmd.Parameters.AddWithValue("eMail2", ElveTra.My.MyProject.Forms.frmITR2_26.txtEmail2.Text);
                        cmd.Parameters.AddWithValue("AuthName", ElveTra.My.MyProject.Forms.frmITR2_26.txtFullName.Text);
                        cmd.Parameters.AddWithValue("AuthFName", ElveTra.My.MyProject.Forms.frmITR2_26.txtFatherName.Text);
                        cmd.Parameters.AddWithValue("AuthPAN", ElveTra.My.MyProject.Forms.frmITR2_26.txtVerificationPAN.Text);
                        cmd.Parameters.AddWithValue("AuthCap", ElveTra.My.MyProject.Forms.frmITR2_26.cboCapacity.Text);
                        cmd.Parameters.AddWithValue("CountryName", ElveTra.My.MyProject.Forms.frmITR2_26.cboCountry.Text);
                        cmd.Parameters.AddWithValue("ZipCode", ElveTra.My.MyProject.Forms.frmITR2_26.txtZipCode.Text);
                        cmd.ExecuteNonQuery();
                        cmd.CommandText = sql;
                        // get the newly inserted AssesseeNo
                        strAssesseeNo = Conversions.ToString(cmd.ExecuteScalar());

                        // Same row walk and blank-first-cell skip, inserting bank rows through
                        // cnTPITMysql.
                        for (short i = 0, loopTo = checked((short)((int)(ElveTra.My.MyProject.Forms.frmITR2_26.sprSchBA_Sheet1.NonEmptyRowCount - 1))); i <= loopTo; i = checked((short)(i + 1)))
                        {
                            if (Operators.CompareString(ElveTra.My.MyProject.Forms.frmITR2_26.sprSchBA_Sheet1.Cells[i, 0].Text, "", false) != 0)
                            {
                                TPITRMod1.strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber)values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber)";
                                cmd = new MySql.Data.MySqlClient.MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                                cmd.Parameters.AddWithValue("@AssesseeNo", Conversion.Val(strAssesseeNo));
                                cmd.Parameters.AddWithValue("@IFSCCode", ElveTra.My.MyProject.Forms.frmITR2_26.sprSchBA_Sheet1.Cells[i, 0].Text);
                                cmd.Parameters.AddWithValue("@BankName", ElveTra.My.MyProject.Forms.frmITR2_26.sprSchBA_Sheet1.Cells[i, 1].Text);
                                cmd.Parameters.AddWithValue("@AccountNumber", ElveTra.My.MyProject.Forms.frmITR2_26.sprSchBA_Sheet1.Cells[i, 2].Text);
                                cmd.ExecuteNonQuery();
                            }
                        }
                    }

                    // strAssesseeNo now holds the form 2 filer's found or new number.
                    break;
            // Same columns and mapping as case "2", but every field is read from frmITR3_25.
            case "3":
                    TPITRMod1.strsql = "select AssesseeNo from AssesseeInfo where PAN=@PAN";
                    // The lookup trims the PAN from frmITR3_25. A filer already stored under that
                    // PAN, from any form, blocks the insert below.
                    strAssesseeNo = GetAssesseeNoByPAN(Trim(ElveTra.My.MyProject.Forms.frmITR3_25.txtPAN.Text));
                    if (TPITRMod1.blnIsMySql == false)
                    {
                        if (Conversion.Val(strAssesseeNo) <= 0)
                        {
                            // Identical insert text to case "2": 30 columns, 30 placeholders.
                            TPITRMod1.strsql = "insert into AssesseeInfo(FirstName,MiddleName,LastName,FatherName,AssesseeName,PAN,DOB,ResidentialStatus,PAFlat,PAPremises,PARoad,PAArea,PATown,PADistrict,PAState,PAPin,PAMobileNo,RAMobile,eFileMail,eMail2,status,AadharNo,AuthName,AuthFName,AuthPAN,AuthCap,CountryName,ZipCode,PASTDCode,PAPhone)" + "values(@FirstName,@MiddleName,@LastName,@FatherName,@AssesseeName,@PAN,@DOB,@ResidentialStatus,@PAFlat,@PAPremises,@PARoad,@PAArea,@PATown,@PADistrict,@PAState,@PAPin,@PAMobileNo,@RAMobile,@eFileMail,@eMail2,@status,@AadharNo,@AuthName,@AuthFName,@AuthPAN,@AuthCap,@CountryName,@ZipCode,@PASTDCode,@PAPhone)";
                            var sql = "Select @@Identity";
                            if (TPITRMod1.cnTPIT.State != System.Data.ConnectionState.Open)
                            {
                                TPITRMod1.cnTPIT.Open();
                            }

                            var cmd = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                            cmd.Parameters.AddWithValue("FirstName", ElveTra.My.MyProject.Forms.frmITR3_25.txtFirstName.Text);
                            cmd.Parameters.AddWithValue("MiddleName", ElveTra.My.MyProject.Forms.frmITR3_25.txtMiddleName.Text);
                            cmd.Parameters.AddWithValue("LastName", ElveTra.My.MyProject.Forms.frmITR3_25.txtLastName.Text);
                            cmd.Parameters.AddWithValue("FatherName", ElveTra.My.MyProject.Forms.frmITR3_25.txtFatherName.Text);
                            cmd.Parameters.AddWithValue("AssesseeName", Trim(Trim(ElveTra.My.MyProject.Forms.frmITR3_25.txtFirstName.Text) + " " + Trim(ElveTra.My.MyProject.Forms.frmITR3_25.txtMiddleName.Text) + " " + Trim(ElveTra.My.MyProject.Forms.frmITR3_25.txtLastName.Text)));
                            cmd.Parameters.AddWithValue("PAN", ElveTra.My.MyProject.Forms.frmITR3_25.txtPAN.Text);
                            cmd.Parameters.AddWithValue("DOB", ElveTra.My.MyProject.Forms.frmITR3_25.mskDOB.Text);
                            cmd.Parameters.AddWithValue("AadharNo", ElveTra.My.MyProject.Forms.frmITR3_25.txtAadharNo.Text);
                            cmd.Parameters.AddWithValue("status", ElveTra.My.MyProject.Forms.frmITR3_25.cboStatus.Text);
                            // Residential status comes from cboResStatus here, as in form 2, not
                            // from a fixed value.
                            cmd.Parameters.AddWithValue("ResidentialStatus", ElveTra.My.MyProject.Forms.frmITR3_25.cboResStatus.Text);
                            cmd.Parameters.AddWithValue("PAFlat", ElveTra.My.MyProject.Forms.frmITR3_25.txtAddress1.Text);
                            cmd.Parameters.AddWithValue("PAPremises", ElveTra.My.MyProject.Forms.frmITR3_25.txtAddress2.Text);
                            cmd.Parameters.AddWithValue("PARoad", ElveTra.My.MyProject.Forms.frmITR3_25.txtAddress3.Text);
                            cmd.Parameters.AddWithValue("PAArea", ElveTra.My.MyProject.Forms.frmITR3_25.txtAddress4.Text);
                            cmd.Parameters.AddWithValue("PATown", ElveTra.My.MyProject.Forms.frmITR3_25.txtCity.Text);
                            cmd.Parameters.AddWithValue("PADistrict", ElveTra.My.MyProject.Forms.frmITR3_25.txtCity.Text);
                            cmd.Parameters.AddWithValue("PAState", ElveTra.My.MyProject.Forms.frmITR3_25.cboState.Text);
                            cmd.Parameters.AddWithValue("PAPin", ElveTra.My.MyProject.Forms.frmITR3_25.txtPIN.Text);
                            cmd.Parameters.AddWithValue("PASTDCode", ElveTra.My.MyProject.Forms.frmITR3_25.txtSTDCode.Text);
                            cmd.Parameters.AddWithValue("PAPhone", ElveTra.My.MyProject.Forms.frmITR3_25.txtPhoneNo.Text);
                            cmd.Parameters.AddWithValue("PAMobileNo", ElveTra.My.MyProject.Forms.frmITR3_25.txtMobileNo1.Text);
                            cmd.Parameters.AddWithValue("RAMobile", ElveTra.My.MyProject.Forms.frmITR3_25.txtMobileNo2.Text);
                            cmd.Parameters.AddWithValue("eFileMail", ElveTra.My.MyProject.Forms.frmITR3_25.txtEmail1.Text);
                            cmd.Parameters.AddWithValue("eMail2", ElveTra.My.MyProject.Forms.frmITR3_25.txtEmail2.Text);
                            cmd.Parameters.AddWithValue("AuthName", ElveTra.My.MyProject.Forms.frmITR3_25.txtFullName.Text);
                            cmd.Parameters.AddWithValue("AuthFName", ElveTra.My.MyProject.Forms.frmITR3_25.txtFatherName.Text);
                            cmd.Parameters.AddWithValue("AuthPAN", ElveTra.My.MyProject.Forms.frmITR3_25.txtVerificationPAN.Text);
                            cmd.Parameters.AddWithValue("AuthCap", ElveTra.My.MyProject.Forms.frmITR3_25.cboCapacity.Text);
                            cmd.Parameters.AddWithValue("CountryName", ElveTra.My.MyProject.Forms.frmITR3_25.cboCountry.Text);
                            cmd.Parameters.AddWithValue("ZipCode", ElveTra.My.MyProject.Forms.frmITR3_25.txtZipCode.Text);
                            // Inserts the filer, with no transaction around this insert and the
                            // bank inserts below.
                            cmd.ExecuteNonQuery();
                            cmd.CommandText = sql;
                            // get the newly inserted AssesseeNo
                            strAssesseeNo = Conversions.ToString(cmd.ExecuteScalar());

                            // Rows 0 to NonEmptyRowCount - 1 of frmITR3_25's bank grid. Rows whose
                            // IFSCCode cell is an empty string are skipped.
                            for (short i = 0, loopTo = checked((short)((int)(ElveTra.My.MyProject.Forms.frmITR3_25.sprSchBA_Sheet1.NonEmptyRowCount - 1))); i <= loopTo; i = checked((short)(i + 1)))
                            {
                                if (Operators.CompareString(ElveTra.My.MyProject.Forms.frmITR3_25.sprSchBA_Sheet1.Cells[i, 0].Text, "", false) != 0)
                                {
                                    TPITRMod1.strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber)values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber)";
                                    // Fresh SqlCommand per row on cnTPIT, keyed by the identity
                                    // just read.
                                    cmd = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                                    cmd.Parameters.AddWithValue("@AssesseeNo", Conversion.Val(strAssesseeNo));
                                    cmd.Parameters.AddWithValue("@IFSCCode", ElveTra.My.MyProject.Forms.frmITR3_25.sprSchBA_Sheet1.Cells[i, 0].Text);
                                    cmd.Parameters.AddWithValue("@BankName", ElveTra.My.MyProject.Forms.frmITR3_25.sprSchBA_Sheet1.Cells[i, 1].Text);
                                    cmd.Parameters.AddWithValue("@AccountNumber", ElveTra.My.MyProject.Forms.frmITR3_25.sprSchBA_Sheet1.Cells[i, 2].Text);
                                    cmd.ExecuteNonQuery();
                                }
                            }
                        }
                    }
                    else if (Conversion.Val(strAssesseeNo) <= 0)
                    {
                        // MySQL path for frmITR3_25, with the same columns and mapping as the SQL
                        // Server block above.
                        TPITRMod1.strsql = "insert into AssesseeInfo(FirstName,MiddleName,LastName,FatherName,AssesseeName,PAN,DOB,ResidentialStatus,PAFlat,PAPremises,PARoad,PAArea,PATown,PADistrict,PAState,PAPin,PAMobileNo,RAMobile,eFileMail,eMail2,status,AadharNo,AuthName,AuthFName,AuthPAN,AuthCap,CountryName,ZipCode,PASTDCode,PAPhone)" + "values(@FirstName,@MiddleName,@LastName,@FatherName,@AssesseeName,@PAN,@DOB,@ResidentialStatus,@PAFlat,@PAPremises,@PARoad,@PAArea,@PATown,@PADistrict,@PAState,@PAPin,@PAMobileNo,@RAMobile,@eFileMail,@eMail2,@status,@AadharNo,@AuthName,@AuthFName,@AuthPAN,@AuthCap,@CountryName,@ZipCode,@PASTDCode,@PAPhone)";
                        var sql = "Select @@Identity";
                        if (TPITRMod1.cnTPITMysql.State != System.Data.ConnectionState.Open)
                        {
                            TPITRMod1.cnTPITMysql.Open();
                        }

                        var cmd = new MySql.Data.MySqlClient.MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                        cmd.Parameters.AddWithValue("FirstName", ElveTra.My.MyProject.Forms.frmITR3_25.txtFirstName.Text);
                        cmd.Parameters.AddWithValue("MiddleName", ElveTra.My.MyProject.Forms.frmITR3_25.txtMiddleName.Text);
                        cmd.Parameters.AddWithValue("LastName", ElveTra.My.MyProject.Forms.frmITR3_25.txtLastName.Text);
                        cmd.Parameters.AddWithValue("FatherName", ElveTra.My.MyProject.Forms.frmITR3_25.txtFatherName.Text);
                        cmd.Parameters.AddWithValue("AssesseeName", Trim(Trim(ElveTra.My.MyProject.Forms.frmITR3_25.txtFirstName.Text) + " " + Trim(ElveTra.My.MyProject.Forms.frmITR3_25.txtMiddleName.Text) + " " + Trim(ElveTra.My.MyProject.Forms.frmITR3_25.txtLastName.Text)));
                        cmd.Parameters.AddWithValue("PAN", ElveTra.My.MyProject.Forms.frmITR3_25.txtPAN.Text);
                        cmd.Parameters.AddWithValue("DOB", ElveTra.My.MyProject.Forms.frmITR3_25.mskDOB.Text);
                        cmd.Parameters.AddWithValue("AadharNo", ElveTra.My.MyProject.Forms.frmITR3_25.txtAadharNo.Text);
                        cmd.Parameters.AddWithValue("status", ElveTra.My.MyProject.Forms.frmITR3_25.cboStatus.Text);
                        cmd.Parameters.AddWithValue("ResidentialStatus", ElveTra.My.MyProject.Forms.frmITR3_25.cboResStatus.Text);
                        cmd.Parameters.AddWithValue("PAFlat", ElveTra.My.MyProject.Forms.frmITR3_25.txtAddress1.Text);
                        cmd.Parameters.AddWithValue("PAPremises", ElveTra.My.MyProject.Forms.frmITR3_25.txtAddress2.Text);
                        cmd.Parameters.AddWithValue("PARoad", ElveTra.My.MyProject.Forms.frmITR3_25.txtAddress3.Text);
                        cmd.Parameters.AddWithValue("PAArea", ElveTra.My.MyProject.Forms.frmITR3_25.txtAddress4.Text);
                        cmd.Parameters.AddWithValue("PATown", ElveTra.My.MyProject.Forms.frmITR3_25.txtCity.Text);
                        cmd.Parameters.AddWithValue("PADistrict", ElveTra.My.MyProject.Forms.frmITR3_25.txtCity.Text);
                        cmd.Parameters.AddWithValue("PAState", ElveTra.My.MyProject.Forms.frmITR3_25.cboState.Text);
                        cmd.Parameters.AddWithValue("PAPin", ElveTra.My.MyProject.Forms.frmITR3_25.txtPIN.Text);
                        cmd.Parameters.AddWithValue("PASTDCode", ElveTra.My.MyProject.Forms.frmITR3_25.txtSTDCode.Text);
                        cmd.Parameters.AddWithValue("PAPhone", ElveTra.My.MyProject.Forms.frmITR3_25.txtPhoneNo.Text);
                        cmd.Parameters.AddWithValue("PAMobileNo", ElveTra.My.MyProject.Forms.frmITR3_25.txtMobileNo1.Text);
                        cmd.Parameters.AddWithValue("RAMobile", ElveTra.My.MyProject.Forms.frmITR3_25.txtMobileNo2.Text);
                        cmd.Parameters.AddWithValue("eFileMail", ElveTra.My.MyProject.Forms.frmITR3_25.txtEmail1.Text);
                        cmd.Parameters.AddWithValue("eMail2", ElveTra.My.MyProject.Forms.frmITR3_25.txtEmail2.Text);
                        cmd.Parameters.AddWithValue("AuthName", ElveTra.My.MyProject.Forms.frmITR3_25.txtFullName.Text);
                        cmd.Parameters.AddWithValue("AuthFName", ElveTra.My.MyProject.Forms.frmITR3_25.txtFatherName.Text);
                        cmd.Parameters.AddWithValue("AuthPAN", ElveTra.My.MyProject.Forms.frmITR3_25.txtVerificationPAN.Text);
                        cmd.Parameters.AddWithValue("AuthCap", ElveTra.My.MyProject.Forms.frmITR3_25.cboCapacity.Text);
                        cmd.Parameters.AddWithValue("CountryName", ElveTra.My.MyProject.Forms.frmITR3_25.cboCountry.Text);
                        cmd.Parameters.AddWithValue("ZipCode", ElveTra.My.MyProject.Forms.frmITR3_25.txtZipCode.Text);
                        cmd.ExecuteNonQuery();
                        cmd.CommandText = sql;
                        // get the newly inserted AssesseeNo
                        strAssesseeNo = Conversions.ToString(cmd.ExecuteScalar());

                        // Same grid walk on the MySQL side, writing each filled row through
                        // cnTPITMysql.
                        for (short i = 0, loopTo = checked((short)((int)(ElveTra.My.MyProject.Forms.frmITR3_25.sprSchBA_Sheet1.NonEmptyRowCount - 1))); i <= loopTo; i = checked((short)(i + 1)))
                        {
                            if (Operators.CompareString(ElveTra.My.MyProject.Forms.frmITR3_25.sprSchBA_Sheet1.Cells[i, 0].Text, "", false) != 0)
                            {
                                TPITRMod1.strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber)values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber)";
                                cmd = new MySql.Data.MySqlClient.MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                                cmd.Parameters.AddWithValue("@AssesseeNo", Conversion.Val(strAssesseeNo));
                                cmd.Parameters.AddWithValue("@IFSCCode", ElveTra.My.MyProject.Forms.frmITR3_25.sprSchBA_Sheet1.Cells[i, 0].Text);
                                cmd.Parameters.AddWithValue("@BankName", ElveTra.My.MyProject.Forms.frmITR3_25.sprSchBA_Sheet1.Cells[i, 1].Text);
                                cmd.Parameters.AddWithValue("@AccountNumber", ElveTra.My.MyProject.Forms.frmITR3_25.sprSchBA_Sheet1.Cells[i, 2].Text);
                                cmd.ExecuteNonQuery();
                            }
                        }
                    }

                    // strAssesseeNo now holds the form 3 filer's found or new number.
                    break;
        }

    // Val turns the text into a double, for example "57" into 57.0. Math.Round drops any fraction
    // using the default round-half-to-even rule, and the checked cast throws OverflowException
    // instead of wrapping if the value does not fit in a long. When no case ran, strAssesseeNo is
    // still null, Val reads it as 0, and the result is 0.
    var pom = checked((long)Math.Round(Conversion.Val(strAssesseeNo)));
        // The caller gets the same number that was bound as @AssesseeNo on any bank rows written,
        // or the existing number when the PAN was already stored.
        return pom;
    }
}
}
