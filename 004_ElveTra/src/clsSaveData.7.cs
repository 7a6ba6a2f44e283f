/*
 * Saves the assessee header for the 2024 return forms. A lookup by PAN decides whether a new
 * AssesseeInfo row is needed. Only when none is found, the chosen form's fields are inserted, the
 * new identity is read back on the same command, and each filled row of that form's bank grid
 * becomes a Bank row. TPITRMod1.blnIsMySql picks SQL Server or MySQL commands over the matching
 * shared connection, and every statement passes through the shared TPITRMod1.strsql field. Form 7
 * also clears and refills three detail tables on every call. The AssesseeNo that was found or
 * created is returned as a whole number.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Data;
using System.Data.SqlClient;
using System.Runtime.CompilerServices;
using MySql.Data.MySqlClient;

namespace ElveTra
{
	public partial class clsSaveData
	{
		/// <summary>
		/// Takes the form number as a string and returns the AssesseeNo for that form's PAN. An
		/// assessee that already exists is returned unchanged. A missing one is created together
		/// with its bank rows. Example: a PAN already stored under AssesseeNo 57 returns 57 and
		/// inserts nothing; for form 7 the detail tables are still rewritten. A PAN that is not yet
		/// stored inserts a row whose identity, say 58, is returned. A string outside the case
		/// labels matches nothing and leaves strAssesseeNo null before the final conversion.
		/// </summary>
		private long SaveGeneralInfo2024(string ITRName) //To Save Assesse 
		{
			// Holds the AssesseeNo as text for the whole method. It first holds the lookup result
			// and, after an insert, the identity of the new row. It stays null when no case label
			// matches.
			string strAssesseeNo = null;

			// The switch below compares the whole string exactly, so values such as " 1" or "01"
			// match no label and nothing is saved.
			string strITRName = ITRName;

			// One case for each form number. Each case ends with break, so one call saves the data
			// of one form at most, and the shared return at the end converts whatever that case
			// left in strAssesseeNo.
			switch (strITRName)
			{
            //-----2024--------------//
            case "1":
                {
                    // Looks up an existing assessee by PAN. The PAN is trimmed, and each single
                    // quote is doubled so it stays inside the quoted SQL literal. The text is
                    // stored in the shared strsql field, and Getsqlvalue reads it from there on
                    // the next call.
                    TPITRMod1.strsql = "select AssesseeNo from AssesseeInfo where PAN='" + Strings.Trim(My.MyProject.Forms.frmITR1_24.txtPAN.Text).Replace("'", "''") + "'";
                    // The lookup result is turned into text. The tests below run it through
                    // Conversion.Val, so an empty or non-numeric result counts as 0 and leads to
                    // an insert, while "57" counts as 57 and skips the insert.
                    strAssesseeNo = Connect.Getsqlvalue(TPITRMod1.strsql).ToString();
                    // When the flag is false, the SQL Server path runs SqlCommand on
                    // TPITRMod1.cnTPIT. The else branch repeats the same work with MySqlCommand on
                    // TPITRMod1.cnTPITMysql, so both branches have to be kept in step whenever a
                    // column or field changes.
                    if (TPITRMod1.blnIsMySql == false)
                    {
                        //--If AssesseeNo is not there then insert in general details table
                        if (Conversion.Val(strAssesseeNo) <= 0.0)
                        {
                            // Twenty-five columns for the form 1 assessee, and every placeholder
                            // gets a value below. The values are bound by parameter name, so the
                            // AddWithValue calls do not have to follow the order of the column
                            // list.
                            TPITRMod1.strsql = "insert into AssesseeInfo(FirstName,MiddleName,LastName,FatherName,AssesseeName,PAN,DOB,ResidentialStatus,PAFlat,PAPremises,PARoad,PAArea,PATown,PADistrict,PAState,PAPin,PAMobileNo,eFileMail,status,AadharNo,AuthName,AuthFName,AuthPAN,AuthCap,EmpCat)values(@FirstName,@MiddleName,@LastName,@FatherName,@AssesseeName,@PAN,@DOB,@ResidentialStatus,@PAFlat,@PAPremises,@PARoad,@PAArea,@PATown,@PADistrict,@PAState,@PAPin,@PAMobileNo,@eFileMail,@status,@AadharNo,@AuthName,@AuthFName,@AuthPAN,@AuthCap,@EmpCat)";
                            // Run on the same command and connection right after the insert,
                            // @@Identity reports the identity value that the insert generated.
                            // That value becomes the new AssesseeNo.
                            string selectquery = "Select @@Identity";
                            // The shared connection is opened only when it is not already open.
                            // This method never closes it, so later calls find it open and reuse
                            // it.
                            if (TPITRMod1.cnTPIT.State != System.Data.ConnectionState.Open)
                            {
                                TPITRMod1.cnTPIT.Open();
                            }

                            // The insert and the identity read below both use this command on the
                            // same connection. The value @@Identity reports is tied to the
                            // connection, so both statements have to share it.
                            SqlCommand savecommand = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                            savecommand.Parameters.AddWithValue("FirstName", My.MyProject.Forms.frmITR1_24.txtFirstName.Text);
                            savecommand.Parameters.AddWithValue("MiddleName", My.MyProject.Forms.frmITR1_24.txtMiddleName.Text);
                            savecommand.Parameters.AddWithValue("LastName", My.MyProject.Forms.frmITR1_24.txtLastName.Text);
                            savecommand.Parameters.AddWithValue("FatherName", My.MyProject.Forms.frmITR1_24.txtFatherName.Text);
                            // Builds the display name from the trimmed first, middle and last
                            // parts joined by single spaces, then trims only the ends. Example:
                            // first "A", an empty middle and last "B" give "A" + " " + "" + " " +
                            // "B" = "A  B", which keeps two inner spaces. Three empty parts give
                            // "".
                            savecommand.Parameters.AddWithValue("AssesseeName", Strings.Trim(Strings.Trim(My.MyProject.Forms.frmITR1_24.txtFirstName.Text) + " " + Strings.Trim(My.MyProject.Forms.frmITR1_24.txtMiddleName.Text) + " " + Strings.Trim(My.MyProject.Forms.frmITR1_24.txtLastName.Text)));
                            savecommand.Parameters.AddWithValue("PAN", My.MyProject.Forms.frmITR1_24.txtPAN.Text);
                            // The date of birth is the masked box's Text as it stands. It is not
                            // parsed into a date here.
                            savecommand.Parameters.AddWithValue("DOB", My.MyProject.Forms.frmITR1_24.mskDOB.Text);
                            savecommand.Parameters.AddWithValue("AadharNo", My.MyProject.Forms.frmITR1_24.txtAadharNo.Text);
                            // Form 1 does not read these from the form. It fixes the status to
                            // "Individual" and the residential status to "Resident".
                            savecommand.Parameters.AddWithValue("status", "Individual");
                            savecommand.Parameters.AddWithValue("ResidentialStatus", "Resident");
                            savecommand.Parameters.AddWithValue("PAFlat", My.MyProject.Forms.frmITR1_24.txtAddress1.Text);
                            savecommand.Parameters.AddWithValue("PAPremises", My.MyProject.Forms.frmITR1_24.txtAddress2.Text);
                            savecommand.Parameters.AddWithValue("PARoad", My.MyProject.Forms.frmITR1_24.txtAddress3.Text);
                            savecommand.Parameters.AddWithValue("PAArea", My.MyProject.Forms.frmITR1_24.txtAddress4.Text);
                            savecommand.Parameters.AddWithValue("PATown", My.MyProject.Forms.frmITR1_24.txtCity.Text);
                            // Town and district both come from the single city box, so for rows
                            // created in this method the two columns hold the same text.
                            savecommand.Parameters.AddWithValue("PADistrict", My.MyProject.Forms.frmITR1_24.txtCity.Text);
                            savecommand.Parameters.AddWithValue("PAState", My.MyProject.Forms.frmITR1_24.cboState.Text);
                            savecommand.Parameters.AddWithValue("PAPin", My.MyProject.Forms.frmITR1_24.txtPIN.Text);
                            savecommand.Parameters.AddWithValue("PAMobileNo", My.MyProject.Forms.frmITR1_24.txtMobileNo1.Text);
                            savecommand.Parameters.AddWithValue("eFileMail", My.MyProject.Forms.frmITR1_24.txtEmail.Text);
                            // Verification fields: AuthName comes from the full-name box,
                            // AuthFName reuses the father's-name box, AuthPAN comes from the
                            // separate verification PAN box and AuthCap from the capacity combo.
                            savecommand.Parameters.AddWithValue("AuthName", My.MyProject.Forms.frmITR1_24.txtFullName.Text);
                            savecommand.Parameters.AddWithValue("AuthFName", My.MyProject.Forms.frmITR1_24.txtFatherName.Text);
                            savecommand.Parameters.AddWithValue("AuthPAN", My.MyProject.Forms.frmITR1_24.txtVerificationPAN.Text);
                            savecommand.Parameters.AddWithValue("AuthCap", My.MyProject.Forms.frmITR1_24.cboCapacity.Text);
                            // EmpCat takes the employer-category combo's text. Forms 6 and 7 also
                            // name EmpCat in their column lists, but forms 2 to 5 do not.
                            savecommand.Parameters.AddWithValue("EmpCat", My.MyProject.Forms.frmITR1_24.cboEmployerCategory.Text);
                            
                            // Writes the assessee row. Nothing in this method catches exceptions,
                            // so if this insert fails the call ends by throwing, and no identity
                            // read or Bank row follows.
                            savecommand.ExecuteNonQuery();
                            // The same command is reused for the identity read. Its parameters
                            // stay attached, but the select has no placeholders, so they play no
                            // part in it.
                            savecommand.CommandText = selectquery;
                            // The identity comes back as an object, is turned into text and
                            // replaces the lookup result. From here on strAssesseeNo holds the
                            // number of the new row, for example "58".
                            strAssesseeNo = (Conversions.ToString(savecommand.ExecuteScalar()));

                          // Walks the bank grid from row 0 to NonEmptyRowCount - 1 and saves only
                          // rows whose first column is filled. Example: a count of 3 sets i to 2
                          // and visits rows 0, 1 and 2. A count of 0 sets i to -1, so the body
                          // never runs and no Bank row is written.
                          for (short i = (short)(My.MyProject.Forms.frmITR1_24.sprSchBA_Sheet1.NonEmptyRowCount - 1), j = 0; j <= i; j = (short)unchecked((int)(j + 1)))
                          { if (Operators.CompareString(My.MyProject.Forms.frmITR1_24.sprSchBA_Sheet1.Cells[(int)j, 0].Text, "", false) != 0)
                                {
                                    // One Bank row is written for each filled grid row and linked
                                    // to the new assessee through AssesseeNo.
                                    TPITRMod1.strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber)values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber)";
                      
                                    // A fresh command for each row starts with an empty parameter
                                    // list. Adding the four values to the previous command would
                                    // repeat names already in its collection, which already holds
                                    // the assessee parameters.
                                    savecommand = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                                    
                                    // Conversion.Val turns the identity text into a double, so
                                    // "58" is passed as 58.0 for the AssesseeNo column.
                                    savecommand.Parameters.AddWithValue("@AssesseeNo", Conversion.Val(strAssesseeNo));
                                    // Grid column 0 goes to IFSCCode, column 1 to BankName and
                                    // column 2 to AccountNumber. Column 0 is also the one the loop
                                    // tests for emptiness before saving the row.
                                    savecommand.Parameters.AddWithValue("@IFSCCode", My.MyProject.Forms.frmITR1_24.sprSchBA_Sheet1.Cells[(int)j, 0].Text);
                                    savecommand.Parameters.AddWithValue("@BankName", My.MyProject.Forms.frmITR1_24.sprSchBA_Sheet1.Cells[(int)j, 1].Text);
                                    savecommand.Parameters.AddWithValue("@AccountNumber", My.MyProject.Forms.frmITR1_24.sprSchBA_Sheet1.Cells[(int)j, 2].Text);
                                   
                                    // Each row is written as soon as it is built. If a later row
                                    // fails, the rows already written stay in the Bank table,
                                    // because this method uses no transaction.
                                    savecommand.ExecuteNonQuery();
                                }
                            }
                        }
                    }
                    else
                    {
                        // MySQL path, guarded by the same test. An existing assessee is left
                        // untouched and its looked-up number is returned.
                        if (Conversion.Val(strAssesseeNo) <= 0.0)
                        {
                                // The same twenty-five columns as the SQL Server statement, so
                                // both databases receive the same form 1 fields.
                                TPITRMod1.strsql = "insert into AssesseeInfo(FirstName,MiddleName,LastName,FatherName,AssesseeName,PAN,DOB,ResidentialStatus,PAFlat,PAPremises,PARoad,PAArea,PATown,PADistrict,PAState,PAPin,PAMobileNo,eFileMail,status,AadharNo,AuthName,AuthFName,AuthPAN,AuthCap,EmpCat)values(@FirstName,@MiddleName,@LastName,@FatherName,@AssesseeName,@PAN,@DOB,@ResidentialStatus,@PAFlat,@PAPremises,@PARoad,@PAArea,@PATown,@PADistrict,@PAState,@PAPin,@PAMobileNo,@eFileMail,@status,@AadharNo,@AuthName,@AuthFName,@AuthPAN,@AuthCap,@EmpCat)";
                                // MySQL accepts @@identity as a synonym of LAST_INSERT_ID(), which
                                // reports the auto-increment value of the last insert on this
                                // connection. Running it right after the insert on the same
                                // connection therefore gives the new row's number.
                                string queryselect = "Select @@Identity";
                                // The MySQL connection is opened only when needed and is left
                                // open, just like the SQL Server one.
                                if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                                {
                                    TPITRMod1.cnTPITMysql.Open();
                                }
                                // The MySQL insert command. The identity read reuses it, which
                                // keeps both statements on one session.
                                MySqlCommand sqlCommand = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                                sqlCommand.Parameters.AddWithValue("FirstName", My.MyProject.Forms.frmITR1_24.txtFirstName.Text);
                                // The (object) casts change nothing at run time. AddWithValue
                                // already takes an object, so the text is passed the same way with
                                // or without the casts.
                                sqlCommand.Parameters.AddWithValue("MiddleName", (object)My.MyProject.Forms.frmITR1_24.txtMiddleName.Text);
                                sqlCommand.Parameters.AddWithValue("LastName", (object)My.MyProject.Forms.frmITR1_24.txtLastName.Text);
                                sqlCommand.Parameters.AddWithValue("FatherName", (object)My.MyProject.Forms.frmITR1_24.txtFatherName.Text);
                                // Builds the name the same way as the SQL Server path, so for the
                                // same input both databases store an identical AssesseeName, inner
                                // double spaces included.
                                sqlCommand.Parameters.AddWithValue("AssesseeName", (object)Strings.Trim(Strings.Trim(My.MyProject.Forms.frmITR1_24.txtFirstName.Text) + " " + Strings.Trim(My.MyProject.Forms.frmITR1_24.txtMiddleName.Text) + " " + Strings.Trim(My.MyProject.Forms.frmITR1_24.txtLastName.Text)));
                                sqlCommand.Parameters.AddWithValue("PAN", (object)My.MyProject.Forms.frmITR1_24.txtPAN.Text);
                                sqlCommand.Parameters.AddWithValue("DOB", (object)My.MyProject.Forms.frmITR1_24.mskDOB.Text);
                                sqlCommand.Parameters.AddWithValue("AadharNo", (object)My.MyProject.Forms.frmITR1_24.txtAadharNo.Text);
                                sqlCommand.Parameters.AddWithValue("status", (object)"Individual");
                                sqlCommand.Parameters.AddWithValue("ResidentialStatus", (object)"Resident");
                                sqlCommand.Parameters.AddWithValue("PAFlat", (object)My.MyProject.Forms.frmITR1_24.txtAddress1.Text);
                                sqlCommand.Parameters.AddWithValue("PAPremises", (object)My.MyProject.Forms.frmITR1_24.txtAddress2.Text);
                                sqlCommand.Parameters.AddWithValue("PARoad", (object)My.MyProject.Forms.frmITR1_24.txtAddress3.Text);
                                sqlCommand.Parameters.AddWithValue("PAArea", (object)My.MyProject.Forms.frmITR1_24.txtAddress4.Text);
                                sqlCommand.Parameters.AddWithValue("PATown", (object)My.MyProject.Forms.frmITR1_24.txtCity.Text);
                                sqlCommand.Parameters.AddWithValue("PADistrict", (object)My.MyProject.Forms.frmITR1_24.txtCity.Text);
                                sqlCommand.Parameters.AddWithValue("PAState", (object)My.MyProject.Forms.frmITR1_24.cboState.Text);
                                sqlCommand.Parameters.AddWithValue("PAPin", (object)My.MyProject.Forms.frmITR1_24.txtPIN.Text);
                                sqlCommand.Parameters.AddWithValue("PAMobileNo", (object)My.MyProject.Forms.frmITR1_24.txtMobileNo1.Text);
                                sqlCommand.Parameters.AddWithValue("eFileMail", (object)My.MyProject.Forms.frmITR1_24.txtEmail.Text);
                                sqlCommand.Parameters.AddWithValue("AuthName", (object)My.MyProject.Forms.frmITR1_24.txtFullName.Text);
                                sqlCommand.Parameters.AddWithValue("AuthFName", (object)My.MyProject.Forms.frmITR1_24.txtFatherName.Text);
                                sqlCommand.Parameters.AddWithValue("AuthPAN", (object)My.MyProject.Forms.frmITR1_24.txtVerificationPAN.Text);
                                sqlCommand.Parameters.AddWithValue("AuthCap", (object)My.MyProject.Forms.frmITR1_24.cboCapacity.Text);
                                sqlCommand.Parameters.AddWithValue("EmpCat", (object)My.MyProject.Forms.frmITR1_24.cboEmployerCategory.Text);
                                // Inserts the row. If this throws, the method ends before the
                                // identity read and the bank rows.
                                sqlCommand.ExecuteNonQuery();
                                sqlCommand.CommandText = queryselect;
                                // The returned identity replaces the lookup text. The Bank rows
                                // below use it, and so does the value the method returns.
                                strAssesseeNo = Conversions.ToString(sqlCommand.ExecuteScalar());

                                // The same row walk as the SQL Server loop, with l as the last
                                // index and k as the current row. An empty first column skips that
                                // row.
                                for (short l = (short)(My.MyProject.Forms.frmITR1_24.sprSchBA_Sheet1.NonEmptyRowCount - 1), k = 0; k <= l; k = (short)unchecked((int)(k + 1)))
                                {
                                    if (Operators.CompareString(My.MyProject.Forms.frmITR1_24.sprSchBA_Sheet1.Cells[(int)k, 0].Text, "", false) != 0)
                                    {
                                        TPITRMod1.strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber)values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber)";
                                        // A new MySqlCommand for each row keeps this row's four
                                        // parameters apart from those of the previous command.
                                        sqlCommand = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                                        // The number is passed as the double that Conversion.Val
                                        // returns, so "58" becomes 58.0.
                                        sqlCommand.Parameters.AddWithValue("@AssesseeNo", Conversion.Val(strAssesseeNo));
                                        sqlCommand.Parameters.AddWithValue("@IFSCCode", My.MyProject.Forms.frmITR1_24.sprSchBA_Sheet1.Cells[(int)k, 0].Text);
                                        sqlCommand.Parameters.AddWithValue("@BankName", My.MyProject.Forms.frmITR1_24.sprSchBA_Sheet1.Cells[(int)k, 1].Text);
                                        sqlCommand.Parameters.AddWithValue("@AccountNumber", My.MyProject.Forms.frmITR1_24.sprSchBA_Sheet1.Cells[(int)k, 2].Text);
                                        sqlCommand.ExecuteNonQuery();
                                    }
                                }
                        }
                    }
                    // Ends form 1. The return value is the looked-up number when the PAN existed,
                    // and otherwise the new identity.
                    break;
                }
            // Form 4 runs the same lookup, insert and bank steps as form 1. It reads the status
            // from a combo and adds phone, second-mobile, country and zip columns.
            case "4":
                {
                    // Lookup by the trimmed, quote-doubled PAN from frmITR4_24. Its result decides
                    // whether any of the inserts below run.
                    TPITRMod1.strsql = "select AssesseeNo from AssesseeInfo where PAN='" + Strings.Trim(My.MyProject.Forms.frmITR4_24.txtPAN.Text).Replace("'", "''") + "'";
                    strAssesseeNo = Connect.Getsqlvalue(TPITRMod1.strsql).ToString();
                    if (TPITRMod1.blnIsMySql == false)
                    {
                        if (Conversion.Val(strAssesseeNo) <= 0.0)
                        {
                            // Twenty-nine columns: form 1's list without EmpCat, plus PASTDCode,
                            // PAPhone, RAMobile, CountryName and ZipCode. Each placeholder has a
                            // matching AddWithValue below.
                            TPITRMod1.strsql = "insert into AssesseeInfo(FirstName,MiddleName,LastName,FatherName,AssesseeName,PAN,DOB,ResidentialStatus,PAFlat,PAPremises,PARoad,PAArea,PATown,PADistrict,PAState,PAPin,PAMobileNo,eFileMail,status,AadharNo,AuthName,AuthFName,AuthPAN,AuthCap,PASTDCode,PAPhone,RAMobile,CountryName,ZipCode)values(@FirstName,@MiddleName,@LastName,@FatherName,@AssesseeName,@PAN,@DOB,@ResidentialStatus,@PAFlat,@PAPremises,@PARoad,@PAArea,@PATown,@PADistrict,@PAState,@PAPin,@PAMobileNo,@eFileMail,@status,@AadharNo,@AuthName,@AuthFName,@AuthPAN,@AuthCap,@PASTDCode,@PAPhone,@RAMobile,@CountryName,@ZipCode)";
                            // Read on the same command right after the insert, so it reports the
                            // identity of this row.
                            string identityQuery = "Select @@Identity";
                            // The shared SQL Server connection is opened only if it is closed, and
                            // this method does not close it.
                            if (TPITRMod1.cnTPIT.State != System.Data.ConnectionState.Open)
                            {
                                TPITRMod1.cnTPIT.Open();
                            }

                            // The insert command. It is reused for the identity query and then
                            // replaced by a new command for each bank row.
                            SqlCommand command = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                            command.Parameters.AddWithValue("FirstName", My.MyProject.Forms.frmITR4_24.txtFirstName.Text);
                            command.Parameters.AddWithValue("MiddleName", My.MyProject.Forms.frmITR4_24.txtMiddleName.Text);
                            command.Parameters.AddWithValue("LastName", My.MyProject.Forms.frmITR4_24.txtLastName.Text);
                            command.Parameters.AddWithValue("FatherName", My.MyProject.Forms.frmITR4_24.txtFatherName.Text);
                            // The full name is built from the trimmed first, middle and last
                            // parts, and then only its ends are trimmed. An empty middle name
                            // leaves two spaces between the first and last names.
                            command.Parameters.AddWithValue("AssesseeName", Strings.Trim(Strings.Trim(My.MyProject.Forms.frmITR4_24.txtFirstName.Text) + " " + Strings.Trim(My.MyProject.Forms.frmITR4_24.txtMiddleName.Text) + " " + Strings.Trim(My.MyProject.Forms.frmITR4_24.txtLastName.Text)));
                            command.Parameters.AddWithValue("PAN", My.MyProject.Forms.frmITR4_24.txtPAN.Text);
                            command.Parameters.AddWithValue("DOB", My.MyProject.Forms.frmITR4_24.mskDOB.Text);
                            command.Parameters.AddWithValue("AadharNo", My.MyProject.Forms.frmITR4_24.txtAadharNo.Text);
                            // Unlike form 1, the status comes from the form's status combo, while
                            // the residential status is still fixed to "Resident".
                            command.Parameters.AddWithValue("status", My.MyProject.Forms.frmITR4_24.cboStatus.Text);
                            command.Parameters.AddWithValue("PAFlat", My.MyProject.Forms.frmITR4_24.txtAddress1.Text);
                            command.Parameters.AddWithValue("PAPremises", My.MyProject.Forms.frmITR4_24.txtAddress2.Text);
                            command.Parameters.AddWithValue("PARoad", My.MyProject.Forms.frmITR4_24.txtAddress3.Text);
                            command.Parameters.AddWithValue("PAArea", My.MyProject.Forms.frmITR4_24.txtAddress4.Text);
                            command.Parameters.AddWithValue("PATown", My.MyProject.Forms.frmITR4_24.txtCity.Text);
                            command.Parameters.AddWithValue("PADistrict", My.MyProject.Forms.frmITR4_24.txtCity.Text);
                            command.Parameters.AddWithValue("PAState", My.MyProject.Forms.frmITR4_24.cboState.Text);
                            command.Parameters.AddWithValue("PAPin", My.MyProject.Forms.frmITR4_24.txtPIN.Text);
                            command.Parameters.AddWithValue("ResidentialStatus", "Resident");
                            // The STD code, the landline number and a second mobile number stored
                            // as RAMobile are columns that form 1 does not write.
                            command.Parameters.AddWithValue("PASTDCode", My.MyProject.Forms.frmITR4_24.txtSTDCode.Text);
                            command.Parameters.AddWithValue("PAPhone", My.MyProject.Forms.frmITR4_24.txtPhoneNo.Text);
                            command.Parameters.AddWithValue("PAMobileNo", My.MyProject.Forms.frmITR4_24.txtMobileNo1.Text);
                            command.Parameters.AddWithValue("RAMobile", My.MyProject.Forms.frmITR4_24.txtMobileNo2.Text);
                            command.Parameters.AddWithValue("eFileMail", My.MyProject.Forms.frmITR4_24.txtEmail.Text);
                            command.Parameters.AddWithValue("AuthName", My.MyProject.Forms.frmITR4_24.txtFullName.Text);
                            command.Parameters.AddWithValue("AuthFName", My.MyProject.Forms.frmITR4_24.txtFatherName.Text);
                            command.Parameters.AddWithValue("AuthPAN", My.MyProject.Forms.frmITR4_24.txtVerificationPAN.Text);
                            command.Parameters.AddWithValue("AuthCap", My.MyProject.Forms.frmITR4_24.cboCapacity.Text);
                            command.Parameters.AddWithValue("CountryName", My.MyProject.Forms.frmITR2_24.cboCountry.Text);
                            command.Parameters.AddWithValue("ZipCode", My.MyProject.Forms.frmITR2_24.txtZipCode.Text);
                            // Writes the assessee row. The identity has to be read before any Bank
                            // row, because each Bank row carries it.
                            command.ExecuteNonQuery();
                            command.CommandText = identityQuery;
                            // strAssesseeNo now holds the text of the new identity. It is used for
                            // the Bank rows and as the method's result.
                            strAssesseeNo = Conversions.ToString(command.ExecuteScalar());

                            // Visits rows 0 to NonEmptyRowCount - 1 of the form 4 bank grid and
                            // saves the rows whose first column is filled. A count of 0 saves
                            // none.
                            for (short i = (short)(My.MyProject.Forms.frmITR4_24.sprSchBA_Sheet1.NonEmptyRowCount - 1), j = 0; j <= i; j = (short)unchecked((int)(j + 1)))
                            {
                              if (Operators.CompareString(My.MyProject.Forms.frmITR4_24.sprSchBA_Sheet1.Cells[(int)j, 0].Text, "", false) != 0)
                                {
                                    TPITRMod1.strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber)values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber)";
                                    // A new command for each row, so this row's four values make
                                    // up the whole parameter list.
                                    command = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                                    command.Parameters.AddWithValue("@AssesseeNo", Conversion.Val(strAssesseeNo));
                                    command.Parameters.AddWithValue("@IFSCCode", My.MyProject.Forms.frmITR4_24.sprSchBA_Sheet1.Cells[(int)j, 0].Text);
                                    command.Parameters.AddWithValue("@BankName", My.MyProject.Forms.frmITR4_24.sprSchBA_Sheet1.Cells[(int)j, 1].Text);
                                    command.Parameters.AddWithValue("@AccountNumber", My.MyProject.Forms.frmITR4_24.sprSchBA_Sheet1.Cells[(int)j, 2].Text);
                                    // Runs once for each row. If a later row fails, the rows
                                    // already written remain.
                                    command.ExecuteNonQuery();
                                }
                            }
                        }
                    }
                    else
                    {
                        // MySQL path for form 4, guarded by the same test for a positive number.
                        if (Conversion.Val(strAssesseeNo) <= 0.0)
                        {
                                // The same twenty-nine columns as the SQL Server statement, so
                                // both databases receive the same form 4 fields.
                                TPITRMod1.strsql = "insert into AssesseeInfo(FirstName,MiddleName,LastName,FatherName,AssesseeName,PAN,DOB,ResidentialStatus,PAFlat,PAPremises,PARoad,PAArea,PATown,PADistrict,PAState,PAPin,PAMobileNo,eFileMail,status,AadharNo,AuthName,AuthFName,AuthPAN,AuthCap,PASTDCode,PAPhone,RAMobile,CountryName,ZipCode)values(@FirstName,@MiddleName,@LastName,@FatherName,@AssesseeName,@PAN,@DOB,@ResidentialStatus,@PAFlat,@PAPremises,@PARoad,@PAArea,@PATown,@PADistrict,@PAState,@PAPin,@PAMobileNo,@eFileMail,@status,@AadharNo,@AuthName,@AuthFName,@AuthPAN,@AuthCap,@PASTDCode,@PAPhone,@RAMobile,@CountryName,@ZipCode)";
                                // As on SQL Server, the identity select runs on the same MySQL
                                // connection right after the insert.
                                string identityQuery = "Select @@Identity";
                                // Opened only when the MySQL connection is not open, and left open
                                // afterwards.
                                if (TPITRMod1.cnTPITMysql.State != System.Data.ConnectionState.Open)
                                {
                                    TPITRMod1.cnTPITMysql.Open();
                                }

                                // The MySQL insert command. It is reused for the identity read
                                // before the bank loop replaces it.
                                MySqlCommand command2 = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                                command2.Parameters.AddWithValue("FirstName", My.MyProject.Forms.frmITR4_24.txtFirstName.Text);
                                command2.Parameters.AddWithValue("MiddleName", My.MyProject.Forms.frmITR4_24.txtMiddleName.Text);
                                command2.Parameters.AddWithValue("LastName", My.MyProject.Forms.frmITR4_24.txtLastName.Text);
                                command2.Parameters.AddWithValue("FatherName", My.MyProject.Forms.frmITR4_24.txtFatherName.Text);
                                // Same name building as the SQL Server path for form 4.
                                command2.Parameters.AddWithValue("AssesseeName", Strings.Trim(Strings.Trim(My.MyProject.Forms.frmITR4_24.txtFirstName.Text) + " " + Strings.Trim(My.MyProject.Forms.frmITR4_24.txtMiddleName.Text) + " " + Strings.Trim(My.MyProject.Forms.frmITR4_24.txtLastName.Text)));
                                command2.Parameters.AddWithValue("PAN", My.MyProject.Forms.frmITR4_24.txtPAN.Text);
                                command2.Parameters.AddWithValue("DOB", My.MyProject.Forms.frmITR4_24.mskDOB.Text);
                                command2.Parameters.AddWithValue("AadharNo", My.MyProject.Forms.frmITR4_24.txtAadharNo.Text);
                                // The status again comes from the combo, and the residential
                                // status stays fixed to "Resident".
                                command2.Parameters.AddWithValue("status", My.MyProject.Forms.frmITR4_24.cboStatus.Text);
                                command2.Parameters.AddWithValue("PAFlat", My.MyProject.Forms.frmITR4_24.txtAddress1.Text);
                                command2.Parameters.AddWithValue("PAPremises", My.MyProject.Forms.frmITR4_24.txtAddress2.Text);
                                command2.Parameters.AddWithValue("PARoad", My.MyProject.Forms.frmITR4_24.txtAddress3.Text);
                                command2.Parameters.AddWithValue("PAArea", My.MyProject.Forms.frmITR4_24.txtAddress4.Text);
                                command2.Parameters.AddWithValue("PATown", My.MyProject.Forms.frmITR4_24.txtCity.Text);
                                command2.Parameters.AddWithValue("PADistrict", My.MyProject.Forms.frmITR4_24.txtCity.Text);
                                command2.Parameters.AddWithValue("PAState", My.MyProject.Forms.frmITR4_24.cboState.Text);
                                command2.Parameters.AddWithValue("PAPin", My.MyProject.Forms.frmITR4_24.txtPIN.Text);
                                command2.Parameters.AddWithValue("ResidentialStatus", "Resident");
                                command2.Parameters.AddWithValue("PASTDCode", My.MyProject.Forms.frmITR4_24.txtSTDCode.Text);
                                command2.Parameters.AddWithValue("PAPhone", My.MyProject.Forms.frmITR4_24.txtPhoneNo.Text);
                                command2.Parameters.AddWithValue("PAMobileNo", My.MyProject.Forms.frmITR4_24.txtMobileNo1.Text);
                                command2.Parameters.AddWithValue("RAMobile", My.MyProject.Forms.frmITR4_24.txtMobileNo2.Text);
                                command2.Parameters.AddWithValue("eFileMail", My.MyProject.Forms.frmITR4_24.txtEmail.Text);
                                command2.Parameters.AddWithValue("AuthName", My.MyProject.Forms.frmITR4_24.txtFullName.Text);
                                command2.Parameters.AddWithValue("AuthFName", My.MyProject.Forms.frmITR4_24.txtFatherName.Text);
                                command2.Parameters.AddWithValue("AuthPAN", My.MyProject.Forms.frmITR4_24.txtVerificationPAN.Text);
                                command2.Parameters.AddWithValue("AuthCap", My.MyProject.Forms.frmITR4_24.cboCapacity.Text);
                                command2.Parameters.AddWithValue("CountryName", My.MyProject.Forms.frmITR2_24.cboCountry.Text);
                                command2.Parameters.AddWithValue("ZipCode", My.MyProject.Forms.frmITR2_24.txtZipCode.Text);
                                // Inserts the row, then the same command switches to the identity
                                // query.
                                command2.ExecuteNonQuery();
                                command2.CommandText = identityQuery;
                                // The new identity text replaces the lookup result and becomes the
                                // return value.
                                strAssesseeNo = Conversions.ToString(command2.ExecuteScalar());

                                // The same walk over the form 4 bank grid. Rows with an empty
                                // first column are skipped.
                                for (short l = (short)(My.MyProject.Forms.frmITR4_24.sprSchBA_Sheet1.NonEmptyRowCount - 1), k = 0; k <= l; k = (short)unchecked((int)(k + 1)))
                                {
                                    if (Operators.CompareString(My.MyProject.Forms.frmITR4_24.sprSchBA_Sheet1.Cells[(int)k, 0].Text, "", false) != 0)
                                    {
                                        TPITRMod1.strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber)values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber)";
                                        // A fresh MySqlCommand for each row, so parameter names
                                        // never repeat within one command.
                                        command2 = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                                        command2.Parameters.AddWithValue("@AssesseeNo", Conversion.Val(strAssesseeNo));
                                        command2.Parameters.AddWithValue("@IFSCCode", My.MyProject.Forms.frmITR4_24.sprSchBA_Sheet1.Cells[(int)k, 0].Text);
                                        command2.Parameters.AddWithValue("@BankName", My.MyProject.Forms.frmITR4_24.sprSchBA_Sheet1.Cells[(int)k, 1].Text);
                                        command2.Parameters.AddWithValue("@AccountNumber", My.MyProject.Forms.frmITR4_24.sprSchBA_Sheet1.Cells[(int)k, 2].Text);
                                        command2.ExecuteNonQuery();
                                    }
                                }
                        }
                    }
                    // Ends form 4. Either the existing number or the new identity is left in
                    // strAssesseeNo.
                    break;
                }

            // Form 2 adds a second e-mail column and reads both the status and the residential
            // status from combos instead of fixing them.
            case "2":
                {
                    // Lookup by the trimmed, quote-doubled PAN typed on frmITR2_24.
                    TPITRMod1.strsql = "select AssesseeNo from AssesseeInfo where PAN='" + Strings.Trim(My.MyProject.Forms.frmITR2_24.txtPAN.Text).Replace("'", "''") + "'";
                    strAssesseeNo = Connect.Getsqlvalue(TPITRMod1.strsql).ToString();
                    if (TPITRMod1.blnIsMySql == false)
                    {
                        if (Conversion.Val(strAssesseeNo) <= 0.0)
                        {
                            // Thirty columns: form 4's list plus eMail2, in a different order. The
                            // order does not matter, because values are bound by name.
                            TPITRMod1.strsql = "insert into AssesseeInfo(FirstName,MiddleName,LastName,FatherName,AssesseeName,PAN,DOB,ResidentialStatus,PAFlat,PAPremises,PARoad,PAArea,PATown,PADistrict,PAState,PAPin,PAMobileNo,RAMobile,eFileMail,eMail2,status,AadharNo,AuthName,AuthFName,AuthPAN,AuthCap,CountryName,ZipCode,PASTDCode,PAPhone)values(@FirstName,@MiddleName,@LastName,@FatherName,@AssesseeName,@PAN,@DOB,@ResidentialStatus,@PAFlat,@PAPremises,@PARoad,@PAArea,@PATown,@PADistrict,@PAState,@PAPin,@PAMobileNo,@RAMobile,@eFileMail,@eMail2,@status,@AadharNo,@AuthName,@AuthFName,@AuthPAN,@AuthCap,@CountryName,@ZipCode,@PASTDCode,@PAPhone)";
                            // Identity query, run later on the same command and connection as the
                            // insert.
                            string identityQuery = "Select @@Identity";
                            // The shared connection is opened only if it is not open yet.
                            if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
                            {
                                TPITRMod1.cnTPIT.Open();
                            }

                            // The insert command on the SQL Server connection. It is reused for
                            // the identity read.
                            SqlCommand command3 = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                            command3.Parameters.AddWithValue("FirstName", My.MyProject.Forms.frmITR2_24.txtFirstName.Text);
                            command3.Parameters.AddWithValue("MiddleName", My.MyProject.Forms.frmITR2_24.txtMiddleName.Text);
                            command3.Parameters.AddWithValue("LastName", My.MyProject.Forms.frmITR2_24.txtLastName.Text);
                            command3.Parameters.AddWithValue("FatherName", My.MyProject.Forms.frmITR2_24.txtFatherName.Text);
                            // Trimmed parts joined by single spaces, with only the ends trimmed
                            // afterwards.
                            command3.Parameters.AddWithValue("AssesseeName", Strings.Trim(Strings.Trim(My.MyProject.Forms.frmITR2_24.txtFirstName.Text) + " " + Strings.Trim(My.MyProject.Forms.frmITR2_24.txtMiddleName.Text) + " " + Strings.Trim(My.MyProject.Forms.frmITR2_24.txtLastName.Text)));
                            command3.Parameters.AddWithValue("PAN", My.MyProject.Forms.frmITR2_24.txtPAN.Text);
                            command3.Parameters.AddWithValue("DOB", My.MyProject.Forms.frmITR2_24.mskDOB.Text);
                            command3.Parameters.AddWithValue("AadharNo", My.MyProject.Forms.frmITR2_24.txtAadharNo.Text);
                            // Status and residential status both come from the form's combos, so
                            // whatever text the combos show is stored.
                            command3.Parameters.AddWithValue("status", My.MyProject.Forms.frmITR2_24.cboStatus.Text);
                            command3.Parameters.AddWithValue("ResidentialStatus", My.MyProject.Forms.frmITR2_24.cboResStatus.Text);
                            command3.Parameters.AddWithValue("PAFlat", My.MyProject.Forms.frmITR2_24.txtAddress1.Text);
                            command3.Parameters.AddWithValue("PAPremises", My.MyProject.Forms.frmITR2_24.txtAddress2.Text);
                            command3.Parameters.AddWithValue("PARoad", My.MyProject.Forms.frmITR2_24.txtAddress3.Text);
                            command3.Parameters.AddWithValue("PAArea", My.MyProject.Forms.frmITR2_24.txtAddress4.Text);
                            command3.Parameters.AddWithValue("PATown", My.MyProject.Forms.frmITR2_24.txtCity.Text);
                            command3.Parameters.AddWithValue("PADistrict", My.MyProject.Forms.frmITR2_24.txtCity.Text);
                            command3.Parameters.AddWithValue("PAState", My.MyProject.Forms.frmITR2_24.cboState.Text);
                            command3.Parameters.AddWithValue("PAPin", My.MyProject.Forms.frmITR2_24.txtPIN.Text);
                            // The STD code and the landline number go to PASTDCode and PAPhone.
                            command3.Parameters.AddWithValue("PASTDCode", My.MyProject.Forms.frmITR2_24.txtSTDCode.Text);
                            command3.Parameters.AddWithValue("PAPhone", My.MyProject.Forms.frmITR2_24.txtPhoneNo.Text);
                            command3.Parameters.AddWithValue("PAMobileNo", My.MyProject.Forms.frmITR2_24.txtMobileNo1.Text);
                            command3.Parameters.AddWithValue("RAMobile", My.MyProject.Forms.frmITR2_24.txtMobileNo2.Text);
                            // The first e-mail box fills eFileMail and the second fills eMail2.
                            // Forms 1 and 4 write only one e-mail column.
                            command3.Parameters.AddWithValue("eFileMail", My.MyProject.Forms.frmITR2_24.txtEmail1.Text);
                            command3.Parameters.AddWithValue("eMail2", My.MyProject.Forms.frmITR2_24.txtEmail2.Text);
                            command3.Parameters.AddWithValue("AuthName", My.MyProject.Forms.frmITR2_24.txtFullName.Text);
                            command3.Parameters.AddWithValue("AuthFName", My.MyProject.Forms.frmITR2_24.txtFatherName.Text);
                            command3.Parameters.AddWithValue("AuthPAN", My.MyProject.Forms.frmITR2_24.txtVerificationPAN.Text);
                            command3.Parameters.AddWithValue("AuthCap", My.MyProject.Forms.frmITR2_24.cboCapacity.Text);
                            // Country and zip code come from this form's own controls.
                            command3.Parameters.AddWithValue("CountryName", My.MyProject.Forms.frmITR2_24.cboCountry.Text);
                            command3.Parameters.AddWithValue("ZipCode", My.MyProject.Forms.frmITR2_24.txtZipCode.Text);
                            // Writes the assessee row before the identity is read.
                            command3.ExecuteNonQuery();
                            command3.CommandText = identityQuery;
                            // The new identity text replaces the lookup result.
                            strAssesseeNo = Conversions.ToString(command3.ExecuteScalar());
                            // Walks rows 0 to NonEmptyRowCount - 1 of the form 2 bank grid and
                            // keeps the rows whose first column is filled.
                            for (short i = (short)(My.MyProject.Forms.frmITR2_24.sprSchBA_Sheet1.NonEmptyRowCount - 1), j = 0; j <= i; j = (short)unchecked((int)(j + 1)))
                            {
                        
                                if (Operators.CompareString(My.MyProject.Forms.frmITR2_24.sprSchBA_Sheet1.Cells[(int)j, 0].Text, "", false) != 0)
                                {
                                    TPITRMod1.strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber)values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber)";
                                    // A new command for each bank row, so the parameter collection
                                    // starts empty.
                                    command3 = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                                    command3.Parameters.AddWithValue("@AssesseeNo", Conversion.Val(strAssesseeNo));
                                    command3.Parameters.AddWithValue("@IFSCCode", My.MyProject.Forms.frmITR2_24.sprSchBA_Sheet1.Cells[(int)j, 0].Text);
                                    command3.Parameters.AddWithValue("@BankName", My.MyProject.Forms.frmITR2_24.sprSchBA_Sheet1.Cells[(int)j, 1].Text);
                                    command3.Parameters.AddWithValue("@AccountNumber", My.MyProject.Forms.frmITR2_24.sprSchBA_Sheet1.Cells[(int)j, 2].Text);
                                    // Each row is committed on its own, so a failure part way
                                    // through keeps the earlier rows.
                                    command3.ExecuteNonQuery();
                                }
                            }
                        }
                    }
                    else
                    {
                        // MySQL path for form 2, guarded by the same test.
                        if (Conversion.Val(strAssesseeNo) <= 0.0)
                        {
                                // The same thirty columns as the SQL Server statement.
                                TPITRMod1.strsql = "insert into AssesseeInfo(FirstName,MiddleName,LastName,FatherName,AssesseeName,PAN,DOB,ResidentialStatus,PAFlat,PAPremises,PARoad,PAArea,PATown,PADistrict,PAState,PAPin,PAMobileNo,RAMobile,eFileMail,eMail2,status,AadharNo,AuthName,AuthFName,AuthPAN,AuthCap,CountryName,ZipCode,PASTDCode,PAPhone)values(@FirstName,@MiddleName,@LastName,@FatherName,@AssesseeName,@PAN,@DOB,@ResidentialStatus,@PAFlat,@PAPremises,@PARoad,@PAArea,@PATown,@PADistrict,@PAState,@PAPin,@PAMobileNo,@RAMobile,@eFileMail,@eMail2,@status,@AadharNo,@AuthName,@AuthFName,@AuthPAN,@AuthCap,@CountryName,@ZipCode,@PASTDCode,@PAPhone)";
                                // Reads the auto-increment value on the same MySQL connection
                                // right after the insert.
                                string identityQuery = "Select @@Identity";
                                // The MySQL connection is opened only when it is not open, and
                                // left open.
                                if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                                {
                                    TPITRMod1.cnTPITMysql.Open();
                                }
                                // The MySQL insert command, later reused for the identity read.
                                MySqlCommand command4 = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                                command4.Parameters.AddWithValue("FirstName", (object)My.MyProject.Forms.frmITR2_24.txtFirstName.Text);
                                command4.Parameters.AddWithValue("MiddleName", (object)My.MyProject.Forms.frmITR2_24.txtMiddleName.Text);
                                command4.Parameters.AddWithValue("LastName", My.MyProject.Forms.frmITR2_24.txtLastName.Text);
                                command4.Parameters.AddWithValue("FatherName", My.MyProject.Forms.frmITR2_24.txtFatherName.Text);
                                // Same name building as the other paths, so the stored name
                                // matches across databases.
                                command4.Parameters.AddWithValue("AssesseeName", Strings.Trim(Strings.Trim(My.MyProject.Forms.frmITR2_24.txtFirstName.Text) + " " + Strings.Trim(My.MyProject.Forms.frmITR2_24.txtMiddleName.Text) + " " + Strings.Trim(My.MyProject.Forms.frmITR2_24.txtLastName.Text)));
                                command4.Parameters.AddWithValue("PAN", My.MyProject.Forms.frmITR2_24.txtPAN.Text);
                                command4.Parameters.AddWithValue("DOB", My.MyProject.Forms.frmITR2_24.mskDOB.Text);
                                command4.Parameters.AddWithValue("AadharNo", My.MyProject.Forms.frmITR2_24.txtAadharNo.Text);
                                // Status and residential status come from the combos, as in the
                                // SQL Server path.
                                command4.Parameters.AddWithValue("status", My.MyProject.Forms.frmITR2_24.cboStatus.Text);
                                command4.Parameters.AddWithValue("ResidentialStatus", My.MyProject.Forms.frmITR2_24.cboResStatus.Text);
                                command4.Parameters.AddWithValue("PAFlat", My.MyProject.Forms.frmITR2_24.txtAddress1.Text);
                                command4.Parameters.AddWithValue("PAPremises", My.MyProject.Forms.frmITR2_24.txtAddress2.Text);
                                command4.Parameters.AddWithValue("PARoad", My.MyProject.Forms.frmITR2_24.txtAddress3.Text);
                                command4.Parameters.AddWithValue("PAArea", My.MyProject.Forms.frmITR2_24.txtAddress4.Text);
                                command4.Parameters.AddWithValue("PATown", My.MyProject.Forms.frmITR2_24.txtCity.Text);
                                command4.Parameters.AddWithValue("PADistrict", My.MyProject.Forms.frmITR2_24.txtCity.Text);
                                command4.Parameters.AddWithValue("PAState", My.MyProject.Forms.frmITR2_24.cboState.Text);
                                command4.Parameters.AddWithValue("PAPin", My.MyProject.Forms.frmITR2_24.txtPIN.Text);
                                command4.Parameters.AddWithValue("PASTDCode", My.MyProject.Forms.frmITR2_24.txtSTDCode.Text);
                                command4.Parameters.AddWithValue("PAPhone", My.MyProject.Forms.frmITR2_24.txtPhoneNo.Text);
                                command4.Parameters.AddWithValue("PAMobileNo", My.MyProject.Forms.frmITR2_24.txtMobileNo1.Text);
                                command4.Parameters.AddWithValue("RAMobile", My.MyProject.Forms.frmITR2_24.txtMobileNo2.Text);
                                command4.Parameters.AddWithValue("eFileMail", My.MyProject.Forms.frmITR2_24.txtEmail1.Text);
                                command4.Parameters.AddWithValue("eMail2", My.MyProject.Forms.frmITR2_24.txtEmail2.Text);
                                command4.Parameters.AddWithValue("AuthName", My.MyProject.Forms.frmITR2_24.txtFullName.Text);
                                command4.Parameters.AddWithValue("AuthFName", My.MyProject.Forms.frmITR2_24.txtFatherName.Text);
                                command4.Parameters.AddWithValue("AuthPAN", My.MyProject.Forms.frmITR2_24.txtVerificationPAN.Text);
                                command4.Parameters.AddWithValue("AuthCap", My.MyProject.Forms.frmITR2_24.cboCapacity.Text);
                                command4.Parameters.AddWithValue("CountryName", My.MyProject.Forms.frmITR2_24.cboCountry.Text);
                                command4.Parameters.AddWithValue("ZipCode", My.MyProject.Forms.frmITR2_24.txtZipCode.Text);
                                // Inserts the row, then the identity select runs on the same
                                // command.
                                command4.ExecuteNonQuery();
                                command4.CommandText = identityQuery;
                                // The new identity text replaces the lookup result.
                                strAssesseeNo = Conversions.ToString(command4.ExecuteScalar());

                                // Same bank grid walk with l and k. Rows with an empty first
                                // column are skipped.
                                for (short l = (short)(My.MyProject.Forms.frmITR2_24.sprSchBA_Sheet1.NonEmptyRowCount - 1), k = 0; k <= l; k = (short)unchecked((int)(k + 1)))
                                {
                                    if (Operators.CompareString(My.MyProject.Forms.frmITR2_24.sprSchBA_Sheet1.Cells[(int)k, 0].Text, "", false) != 0)
                                    {
                                        TPITRMod1.strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber)values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber)";
                                        command4 = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                                        // The (object) casts have no effect on the value. The
                                        // double from Val is still passed, so "58" gives 58.0.
                                        command4.Parameters.AddWithValue("@AssesseeNo", (object)Conversion.Val(strAssesseeNo));
                                        command4.Parameters.AddWithValue("@IFSCCode", (object)My.MyProject.Forms.frmITR2_24.sprSchBA_Sheet1.Cells[(int)k, 0].Text);
                                        command4.Parameters.AddWithValue("@BankName", (object)My.MyProject.Forms.frmITR2_24.sprSchBA_Sheet1.Cells[(int)k, 1].Text);
                                        command4.Parameters.AddWithValue("@AccountNumber", (object)My.MyProject.Forms.frmITR2_24.sprSchBA_Sheet1.Cells[(int)k, 2].Text);
                                        command4.ExecuteNonQuery();
                                    }
                                }
                        }
                    }
                    // Ends form 2.
                    break;
                }

            // Form 3 writes the same thirty columns as form 2 from controls with the same names,
            // read here from frmITR3_24.
            case "3":
                {
                    // Lookup by the trimmed, quote-doubled PAN from frmITR3_24.
                    TPITRMod1.strsql = "select AssesseeNo from AssesseeInfo where PAN='" + Strings.Trim(My.MyProject.Forms.frmITR3_24.txtPAN.Text).Replace("'", "''") + "'";
                    strAssesseeNo = Connect.Getsqlvalue(TPITRMod1.strsql).ToString();
                    if (TPITRMod1.blnIsMySql == false)
                    {
                        if (Conversion.Val(strAssesseeNo) <= 0.0)
                        {
                            // Thirty columns, identical to form 2's list, and each one gets a
                            // value below.
                            TPITRMod1.strsql = "insert into AssesseeInfo(FirstName,MiddleName,LastName,FatherName,AssesseeName,PAN,DOB,ResidentialStatus,PAFlat,PAPremises,PARoad,PAArea,PATown,PADistrict,PAState,PAPin,PAMobileNo,RAMobile,eFileMail,eMail2,status,AadharNo,AuthName,AuthFName,AuthPAN,AuthCap,CountryName,ZipCode,PASTDCode,PAPhone)values(@FirstName,@MiddleName,@LastName,@FatherName,@AssesseeName,@PAN,@DOB,@ResidentialStatus,@PAFlat,@PAPremises,@PARoad,@PAArea,@PATown,@PADistrict,@PAState,@PAPin,@PAMobileNo,@RAMobile,@eFileMail,@eMail2,@status,@AadharNo,@AuthName,@AuthFName,@AuthPAN,@AuthCap,@CountryName,@ZipCode,@PASTDCode,@PAPhone)";
                            // Identity query, run on the insert command after the insert.
                            string identityQuery = "Select @@Identity";
                            // The shared SQL Server connection is opened only when needed and is
                            // not closed here.
                            if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
                            {
                                TPITRMod1.cnTPIT.Open();
                            }

                            // The insert command, reused for the identity read.
                            SqlCommand command5 = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                            command5.Parameters.AddWithValue("FirstName", (object)My.MyProject.Forms.frmITR3_24.txtFirstName.Text);
                            command5.Parameters.AddWithValue("MiddleName", (object)My.MyProject.Forms.frmITR3_24.txtMiddleName.Text);
                            command5.Parameters.AddWithValue("LastName", (object)My.MyProject.Forms.frmITR3_24.txtLastName.Text);
                            command5.Parameters.AddWithValue("FatherName", My.MyProject.Forms.frmITR3_24.txtFatherName.Text);
                            // Trimmed parts joined by spaces, then the ends trimmed. An empty
                            // middle part leaves two inner spaces.
                            command5.Parameters.AddWithValue("AssesseeName", (object)Strings.Trim(Strings.Trim(My.MyProject.Forms.frmITR3_24.txtFirstName.Text) + " " + Strings.Trim(My.MyProject.Forms.frmITR3_24.txtMiddleName.Text) + " " + Strings.Trim(My.MyProject.Forms.frmITR3_24.txtLastName.Text)));
                            command5.Parameters.AddWithValue("PAN", (object)My.MyProject.Forms.frmITR3_24.txtPAN.Text);
                            command5.Parameters.AddWithValue("DOB", (object)My.MyProject.Forms.frmITR3_24.mskDOB.Text);
                            command5.Parameters.AddWithValue("AadharNo", (object)My.MyProject.Forms.frmITR3_24.txtAadharNo.Text);
                            // The status and residential status combos are stored as shown.
                            command5.Parameters.AddWithValue("status", (object)My.MyProject.Forms.frmITR3_24.cboStatus.Text);
                            command5.Parameters.AddWithValue("ResidentialStatus", (object)My.MyProject.Forms.frmITR3_24.cboResStatus.Text);
                            command5.Parameters.AddWithValue("PAFlat", (object)My.MyProject.Forms.frmITR3_24.txtAddress1.Text);
                            command5.Parameters.AddWithValue("PAPremises", (object)My.MyProject.Forms.frmITR3_24.txtAddress2.Text);
                            command5.Parameters.AddWithValue("PARoad", (object)My.MyProject.Forms.frmITR3_24.txtAddress3.Text);
                            command5.Parameters.AddWithValue("PAArea", (object)My.MyProject.Forms.frmITR3_24.txtAddress4.Text);
                            command5.Parameters.AddWithValue("PATown", (object)My.MyProject.Forms.frmITR3_24.txtCity.Text);
                            command5.Parameters.AddWithValue("PADistrict", (object)My.MyProject.Forms.frmITR3_24.txtCity.Text);
                            command5.Parameters.AddWithValue("PAState", (object)My.MyProject.Forms.frmITR3_24.cboState.Text);
                            command5.Parameters.AddWithValue("PAPin", (object)My.MyProject.Forms.frmITR3_24.txtPIN.Text);
                            command5.Parameters.AddWithValue("PASTDCode", (object)My.MyProject.Forms.frmITR3_24.txtSTDCode.Text);
                            command5.Parameters.AddWithValue("PAPhone", (object)My.MyProject.Forms.frmITR3_24.txtPhoneNo.Text);
                            command5.Parameters.AddWithValue("PAMobileNo", (object)My.MyProject.Forms.frmITR3_24.txtMobileNo1.Text);
                            command5.Parameters.AddWithValue("RAMobile", (object)My.MyProject.Forms.frmITR3_24.txtMobileNo2.Text);
                            command5.Parameters.AddWithValue("eFileMail", (object)My.MyProject.Forms.frmITR3_24.txtEmail1.Text);
                            command5.Parameters.AddWithValue("eMail2", (object)My.MyProject.Forms.frmITR3_24.txtEmail2.Text);
                            command5.Parameters.AddWithValue("AuthName", (object)My.MyProject.Forms.frmITR3_24.txtFullName.Text);
                            command5.Parameters.AddWithValue("AuthFName", (object)My.MyProject.Forms.frmITR3_24.txtFatherName.Text);
                            command5.Parameters.AddWithValue("AuthPAN", (object)My.MyProject.Forms.frmITR3_24.txtVerificationPAN.Text);
                            command5.Parameters.AddWithValue("AuthCap", (object)My.MyProject.Forms.frmITR3_24.cboCapacity.Text);
                            command5.Parameters.AddWithValue("CountryName", (object)My.MyProject.Forms.frmITR3_24.cboCountry.Text);
                            command5.Parameters.AddWithValue("ZipCode", (object)My.MyProject.Forms.frmITR3_24.txtZipCode.Text);
                            // Writes the assessee row.
                            command5.ExecuteNonQuery();
                            command5.CommandText = identityQuery;
                            // The identity text replaces the lookup result.
                            strAssesseeNo = Conversions.ToString(command5.ExecuteScalar());
                            // Walks the form 3 bank grid from row 0 to NonEmptyRowCount - 1 and
                            // saves only the rows with a filled first column.
                            for (short i = (short)(My.MyProject.Forms.frmITR3_24.sprSchBA_Sheet1.NonEmptyRowCount - 1), j = 0; j <= i; j = (short)unchecked((int)(j + 1)))
                            {
                                if (Operators.CompareString(My.MyProject.Forms.frmITR3_24.sprSchBA_Sheet1.Cells[(int)j, 0].Text, "", false) != 0)
                                {
                                    TPITRMod1.strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber)values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber)";
                                    // A new command for each row, with only that row's parameters.
                                    command5 = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                                    command5.Parameters.AddWithValue("@AssesseeNo", Conversion.Val(strAssesseeNo));
                                    command5.Parameters.AddWithValue("@IFSCCode", My.MyProject.Forms.frmITR3_24.sprSchBA_Sheet1.Cells[(int)j, 0].Text);
                                    command5.Parameters.AddWithValue("@BankName", My.MyProject.Forms.frmITR3_24.sprSchBA_Sheet1.Cells[(int)j, 1].Text);
                                    command5.Parameters.AddWithValue("@AccountNumber", My.MyProject.Forms.frmITR3_24.sprSchBA_Sheet1.Cells[(int)j, 2].Text);
                                    // Runs once for each bank row. There is no transaction, so
                                    // earlier rows remain if a later one fails.
                                    command5.ExecuteNonQuery();
                                }
                            }
                        }
                    }
                    else
                    {
                        // MySQL path for form 3, guarded by the same test.
                        if (Conversion.Val(strAssesseeNo) <= 0.0)
                        {
                            // The same thirty columns as the SQL Server statement.
                            TPITRMod1.strsql = "insert into AssesseeInfo(FirstName,MiddleName,LastName,FatherName,AssesseeName,PAN,DOB,ResidentialStatus,PAFlat,PAPremises,PARoad,PAArea,PATown,PADistrict,PAState,PAPin,PAMobileNo,RAMobile,eFileMail,eMail2,status,AadharNo,AuthName,AuthFName,AuthPAN,AuthCap,CountryName,ZipCode,PASTDCode,PAPhone)values(@FirstName,@MiddleName,@LastName,@FatherName,@AssesseeName,@PAN,@DOB,@ResidentialStatus,@PAFlat,@PAPremises,@PARoad,@PAArea,@PATown,@PADistrict,@PAState,@PAPin,@PAMobileNo,@RAMobile,@eFileMail,@eMail2,@status,@AadharNo,@AuthName,@AuthFName,@AuthPAN,@AuthCap,@CountryName,@ZipCode,@PASTDCode,@PAPhone)";
                            // The auto-increment value is read on the same MySQL session after the
                            // insert.
                            string identityQuery = "Select @@Identity";
                            // The MySQL connection is opened only if needed.
                            if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                            {
                                TPITRMod1.cnTPITMysql.Open();
                            }

                            // The MySQL insert command, reused for the identity read.
                            MySqlCommand command6 = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                            command6.Parameters.AddWithValue("FirstName", (object)My.MyProject.Forms.frmITR3_24.txtFirstName.Text);
                            command6.Parameters.AddWithValue("MiddleName", (object)My.MyProject.Forms.frmITR3_24.txtMiddleName.Text);
                            command6.Parameters.AddWithValue("LastName", (object)My.MyProject.Forms.frmITR3_24.txtLastName.Text);
                            command6.Parameters.AddWithValue("FatherName", (object)My.MyProject.Forms.frmITR3_24.txtFatherName.Text);
                            // Same display-name building as the other paths.
                            command6.Parameters.AddWithValue("AssesseeName", (object)Strings.Trim(Strings.Trim(My.MyProject.Forms.frmITR3_24.txtFirstName.Text) + " " + Strings.Trim(My.MyProject.Forms.frmITR3_24.txtMiddleName.Text) + " " + Strings.Trim(My.MyProject.Forms.frmITR3_24.txtLastName.Text)));
                            command6.Parameters.AddWithValue("PAN", (object)My.MyProject.Forms.frmITR3_24.txtPAN.Text);
                            command6.Parameters.AddWithValue("DOB", (object)My.MyProject.Forms.frmITR3_24.mskDOB.Text);
                            command6.Parameters.AddWithValue("AadharNo", (object)My.MyProject.Forms.frmITR3_24.txtAadharNo.Text);
                            // Status values come from the combos, as on SQL Server.
                            command6.Parameters.AddWithValue("status", (object)My.MyProject.Forms.frmITR3_24.cboStatus.Text);
                            command6.Parameters.AddWithValue("ResidentialStatus", (object)My.MyProject.Forms.frmITR3_24.cboResStatus.Text);
                            command6.Parameters.AddWithValue("PAFlat", (object)My.MyProject.Forms.frmITR3_24.txtAddress1.Text);
                            command6.Parameters.AddWithValue("PAPremises", (object)My.MyProject.Forms.frmITR3_24.txtAddress2.Text);
                            command6.Parameters.AddWithValue("PARoad", (object)My.MyProject.Forms.frmITR3_24.txtAddress3.Text);
                            command6.Parameters.AddWithValue("PAArea", (object)My.MyProject.Forms.frmITR3_24.txtAddress4.Text);
                            command6.Parameters.AddWithValue("PATown", (object)My.MyProject.Forms.frmITR3_24.txtCity.Text);
                            command6.Parameters.AddWithValue("PADistrict", (object)My.MyProject.Forms.frmITR3_24.txtCity.Text);
                            command6.Parameters.AddWithValue("PAState", (object)My.MyProject.Forms.frmITR3_24.cboState.Text);
                            command6.Parameters.AddWithValue("PAPin", (object)My.MyProject.Forms.frmITR3_24.txtPIN.Text);
                            command6.Parameters.AddWithValue("PASTDCode", (object)My.MyProject.Forms.frmITR3_24.txtSTDCode.Text);
                            command6.Parameters.AddWithValue("PAPhone", (object)My.MyProject.Forms.frmITR3_24.txtPhoneNo.Text);
                            command6.Parameters.AddWithValue("PAMobileNo", (object)My.MyProject.Forms.frmITR3_24.txtMobileNo1.Text);
                            command6.Parameters.AddWithValue("RAMobile", (object)My.MyProject.Forms.frmITR3_24.txtMobileNo2.Text);
                            command6.Parameters.AddWithValue("eFileMail", (object)My.MyProject.Forms.frmITR3_24.txtEmail1.Text);
                            command6.Parameters.AddWithValue("eMail2", (object)My.MyProject.Forms.frmITR3_24.txtEmail2.Text);
                            command6.Parameters.AddWithValue("AuthName", (object)My.MyProject.Forms.frmITR3_24.txtFullName.Text);
                            command6.Parameters.AddWithValue("AuthFName", (object)My.MyProject.Forms.frmITR3_24.txtFatherName.Text);
                            command6.Parameters.AddWithValue("AuthPAN", (object)My.MyProject.Forms.frmITR3_24.txtVerificationPAN.Text);
                            command6.Parameters.AddWithValue("AuthCap", (object)My.MyProject.Forms.frmITR3_24.cboCapacity.Text);
                            command6.Parameters.AddWithValue("CountryName", (object)My.MyProject.Forms.frmITR3_24.cboCountry.Text);
                            command6.Parameters.AddWithValue("ZipCode", (object)My.MyProject.Forms.frmITR3_24.txtZipCode.Text);
                            // Inserts the row, then switches the same command to the identity
                            // query.
                            command6.ExecuteNonQuery();
                            command6.CommandText = identityQuery;
                            // The new identity text becomes strAssesseeNo.
                            strAssesseeNo = Conversions.ToString(command6.ExecuteScalar());

                            // Same bank grid walk, skipping rows whose first column is empty.
                            for (short l = (short)(My.MyProject.Forms.frmITR3_24.sprSchBA_Sheet1.NonEmptyRowCount - 1), k = 0; k <= l; k = (short)unchecked((int)(k + 1)))
                            {
                                if (Operators.CompareString(My.MyProject.Forms.frmITR3_24.sprSchBA_Sheet1.Cells[(int)k, 0].Text, "", false) != 0)
                                {
                                    TPITRMod1.strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber)values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber)";
                                    // A fresh MySqlCommand for each bank row.
                                    command6 = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                                    command6.Parameters.AddWithValue("@AssesseeNo", Conversion.Val(strAssesseeNo));
                                    command6.Parameters.AddWithValue("@IFSCCode", My.MyProject.Forms.frmITR3_24.sprSchBA_Sheet1.Cells[(int)k, 0].Text);
                                    command6.Parameters.AddWithValue("@BankName", My.MyProject.Forms.frmITR3_24.sprSchBA_Sheet1.Cells[(int)k, 1].Text);
                                    command6.Parameters.AddWithValue("@AccountNumber", My.MyProject.Forms.frmITR3_24.sprSchBA_Sheet1.Cells[(int)k, 2].Text);
                                    // Writes this bank row at once.
                                    command6.ExecuteNonQuery();
                                }
                            }
                        }
                    }
                    // Ends form 3.
                    break;
                }

            // Form 5 saves an organisation. It has no first name, middle name or Aadhaar column,
            // the organisation name fills both LastName and AssesseeName, and the stored status
            // can be translated from a sub-status.
            case "5":
                {
                    // Lookup by the trimmed, quote-doubled PAN typed on frmITR5_24.
                    TPITRMod1.strsql = "select AssesseeNo from AssesseeInfo where PAN='" + Strings.Trim(My.MyProject.Forms.frmITR5_24.txtPAN.Text).Replace("'", "''") + "'";
                    strAssesseeNo = Connect.Getsqlvalue(TPITRMod1.strsql).ToString();
                    if (TPITRMod1.blnIsMySql == false)
                    {
                        if (Conversion.Val(strAssesseeNo) <= 0.0)
                        {
                                // Twenty-seven columns: form 2's list without FirstName,
                                // MiddleName and AadharNo.
                                TPITRMod1.strsql = "insert into AssesseeInfo(LastName,FatherName,AssesseeName,PAN,DOB,ResidentialStatus,PAFlat,PAPremises,PARoad,PAArea,PATown,PADistrict,PAState,PAPin,PAMobileNo,RAMobile,eFileMail,eMail2,status,AuthName,AuthFName,AuthPAN,AuthCap,CountryName,ZipCode,PASTDCode,PAPhone)values(@LastName,@FatherName,@AssesseeName,@PAN,@DOB,@ResidentialStatus,@PAFlat,@PAPremises,@PARoad,@PAArea,@PATown,@PADistrict,@PAState,@PAPin,@PAMobileNo,@RAMobile,@eFileMail,@eMail2,@status,@AuthName,@AuthFName,@AuthPAN,@AuthCap,@CountryName,@ZipCode,@PASTDCode,@PAPhone)";
                                // Identity query, run on the same command after the insert.
                                string identityQuery = "Select @@Identity";
                                // The shared connection is opened only when it is closed.
                                if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
                                {
                                    TPITRMod1.cnTPIT.Open();
                                }

                                // The insert command. The status parameter is added inside the
                                // branches below instead of in the straight list.
                                SqlCommand command7 = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                                // LastName holds the organisation name as typed, and AssesseeName
                                // holds the same text trimmed.
                                command7.Parameters.AddWithValue("LastName", My.MyProject.Forms.frmITR5_24.txtOrgName.Text);
                                command7.Parameters.AddWithValue("FatherName", My.MyProject.Forms.frmITR5_24.txtFatherName.Text);
                                command7.Parameters.AddWithValue("AssesseeName", Strings.Trim(My.MyProject.Forms.frmITR5_24.txtOrgName.Text));
                                command7.Parameters.AddWithValue("PAN", My.MyProject.Forms.frmITR5_24.txtPAN.Text);
                                // The date field's masked text is stored as it stands.
                                command7.Parameters.AddWithValue("DOB", My.MyProject.Forms.frmITR5_24.mskDOB.Text);
                                // The sub-status is consulted only when the status combo reads
                                // exactly "AOP/BOI". The compare is binary, so letter case
                                // matters. Any other status text is stored as shown.
                                if (Operators.CompareString(My.MyProject.Forms.frmITR5_24.cboStatus.Text, "AOP/BOI", false) == 0)
                                {
                                  // The sub-status combo's text selects the status to store, and
                                  // the switch compares it exactly.
                                  string subStatus = My.MyProject.Forms.frmITR5_24.cboSubStatus.Text;
                                    // Every branch, default included, adds the status parameter
                                    // once, so the insert receives exactly one status value
                                    // whichever label matches.
                                    switch (subStatus)
                                    {
                                        // Example: the sub-status "Partnership Firm" is stored as
                                        // the status "Professional Firm".
                                        case "Partnership Firm":
                                            command7.Parameters.AddWithValue("status", "Professional Firm");
                                            break;
                                        // "Limited Liability Partnership" is stored as "Limited
                                        // Liability Firm".
                                        case "Limited Liability Partnership":
                                            command7.Parameters.AddWithValue("status", "Limited Liability Firm");
                                            break;
                                        // The long society label is stored in the shorter form
                                        // "Society Regd under Societies Regd Act".
                                        case "Society Registered under Societies Registration act-1860 or any other law corresponding to that Act":
                                            command7.Parameters.AddWithValue("status", "Society Regd under Societies Regd Act");
                                            break;
                                        // Two labels share one branch, and either one is stored as
                                        // "Co-operative Society".
                                        case "Cooperative Society":
                                        case "Primary Agricultural Credit Society/ Primary Co-operative Agricultural Bank":
                                            command7.Parameters.AddWithValue("status", "Co-operative Society");
                                            break;
                                        // This label is stored unchanged.
                                        case "Private Discretionary Trust":
                                            command7.Parameters.AddWithValue("status", "Private Discretionary Trust");
                                            break;
                                        // This label stores an empty string as the status.
                                        case "Estate of the deseased":
                                            command7.Parameters.AddWithValue("status", "");
                                            break;
                                        // This trust label is stored as "AOP(Trust)".
                                        case "Any other Trust/Institution (same as PDT)":
                                            command7.Parameters.AddWithValue("status", "AOP(Trust)");
                                            break;
                                        // Stored as "Co-operative Bank".
                                        case "Other Cooperative Bank":
                                            command7.Parameters.AddWithValue("status", "Co-operative Bank");
                                            break;
                                        // A sub-status that is not listed falls back to the status
                                        // combo's text, which on this path is "AOP/BOI" itself.
                                        default:
                                            command7.Parameters.AddWithValue("status", My.MyProject.Forms.frmITR5_24.cboStatus.Text);
                                            break;
                                    }
                                }
                                else
                                {
                                    // Any status other than "AOP/BOI" goes in exactly as the combo
                                    // shows it.
                                    command7.Parameters.AddWithValue("status", My.MyProject.Forms.frmITR5_24.cboStatus.Text);
                                }
                                // The residential status comes from its combo.
                                command7.Parameters.AddWithValue("ResidentialStatus", My.MyProject.Forms.frmITR5_24.cboResStatus.Text);
                                command7.Parameters.AddWithValue("PAFlat", My.MyProject.Forms.frmITR5_24.txtAddress1.Text);
                                command7.Parameters.AddWithValue("PAPremises", My.MyProject.Forms.frmITR5_24.txtAddress2.Text);
                                command7.Parameters.AddWithValue("PARoad", My.MyProject.Forms.frmITR5_24.txtAddress3.Text);
                                command7.Parameters.AddWithValue("PAArea", My.MyProject.Forms.frmITR5_24.txtAddress4.Text);
                                command7.Parameters.AddWithValue("PATown", My.MyProject.Forms.frmITR5_24.txtCity.Text);
                                command7.Parameters.AddWithValue("PADistrict", My.MyProject.Forms.frmITR5_24.txtCity.Text);
                                command7.Parameters.AddWithValue("PAState", My.MyProject.Forms.frmITR5_24.cboState.Text);
                                command7.Parameters.AddWithValue("PAPin", My.MyProject.Forms.frmITR5_24.txtPIN.Text);
                                // The STD code and landline number go to their own columns.
                                command7.Parameters.AddWithValue("PASTDCode", My.MyProject.Forms.frmITR5_24.txtSTDCode.Text);
                                command7.Parameters.AddWithValue("PAPhone", My.MyProject.Forms.frmITR5_24.txtPhoneNo.Text);
                                command7.Parameters.AddWithValue("PAMobileNo", My.MyProject.Forms.frmITR5_24.txtMobileNo1.Text);
                                command7.Parameters.AddWithValue("RAMobile", My.MyProject.Forms.frmITR5_24.txtMobileNo2.Text);
                                // The two e-mail boxes fill eFileMail and eMail2.
                                command7.Parameters.AddWithValue("eFileMail", My.MyProject.Forms.frmITR5_24.txtEmail1.Text);
                                command7.Parameters.AddWithValue("eMail2", My.MyProject.Forms.frmITR5_24.txtEmail2.Text);
                                command7.Parameters.AddWithValue("AuthName", My.MyProject.Forms.frmITR5_24.txtFullName.Text);
                                command7.Parameters.AddWithValue("AuthFName", My.MyProject.Forms.frmITR5_24.txtFatherName.Text);
                                command7.Parameters.AddWithValue("AuthPAN", My.MyProject.Forms.frmITR5_24.txtVerificationPAN.Text);
                                command7.Parameters.AddWithValue("AuthCap", My.MyProject.Forms.frmITR5_24.cboCountry.Text);
                                command7.Parameters.AddWithValue("CountryName", My.MyProject.Forms.frmITR5_24.cboCountry.Text);
                                command7.Parameters.AddWithValue("ZipCode", My.MyProject.Forms.frmITR5_24.txtZipCode.Text);
                                // Writes the assessee row once the status has been settled.
                                command7.ExecuteNonQuery();
                                command7.CommandText = identityQuery;
                                // The new identity text replaces the lookup result.
                                strAssesseeNo = Conversions.ToString(command7.ExecuteScalar());
                                // Walks the form 5 bank grid from row 0 to NonEmptyRowCount - 1
                                // and saves the rows with a filled first column.
                                for (short i = (short)(My.MyProject.Forms.frmITR5_24.sprSchBA_Sheet1.NonEmptyRowCount - 1), j = 0; j <= i; j = (short)unchecked((int)(j + 1)))
                                {
                                    if (Operators.CompareString(My.MyProject.Forms.frmITR5_24.sprSchBA_Sheet1.Cells[(int)j, 0].Text, "", false) != 0)
                                    {
                                        TPITRMod1.strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber)values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber)";
                                        // A new command for each row, so only this row's
                                        // parameters are present.
                                        command7 = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                                        command7.Parameters.AddWithValue("@AssesseeNo", Conversion.Val(strAssesseeNo));
                                        command7.Parameters.AddWithValue("@IFSCCode", My.MyProject.Forms.frmITR5_24.sprSchBA_Sheet1.Cells[(int)j, 0].Text);
                                        command7.Parameters.AddWithValue("@BankName", My.MyProject.Forms.frmITR5_24.sprSchBA_Sheet1.Cells[(int)j, 1].Text);
                                        command7.Parameters.AddWithValue("@AccountNumber", My.MyProject.Forms.frmITR5_24.sprSchBA_Sheet1.Cells[(int)j, 2].Text);
                                        // Each bank row is written on its own.
                                        command7.ExecuteNonQuery();
                                    }
                                }
                        }
                    }
                    else
                    {
                        // MySQL path for form 5, guarded by the same test.
                        if (Conversion.Val(strAssesseeNo) <= 0.0)
                        {
                                // The same twenty-seven columns as the SQL Server statement.
                                TPITRMod1.strsql = "insert into AssesseeInfo(LastName,FatherName,AssesseeName,PAN,DOB,ResidentialStatus,PAFlat,PAPremises,PARoad,PAArea,PATown,PADistrict,PAState,PAPin,PAMobileNo,RAMobile,eFileMail,eMail2,status,AuthName,AuthFName,AuthPAN,AuthCap,CountryName,ZipCode,PASTDCode,PAPhone)values(@LastName,@FatherName,@AssesseeName,@PAN,@DOB,@ResidentialStatus,@PAFlat,@PAPremises,@PARoad,@PAArea,@PATown,@PADistrict,@PAState,@PAPin,@PAMobileNo,@RAMobile,@eFileMail,@eMail2,@status,@AuthName,@AuthFName,@AuthPAN,@AuthCap,@CountryName,@ZipCode,@PASTDCode,@PAPhone)";
                                // The auto-increment value is read on the same MySQL session.
                                string identityQuery = "Select @@Identity";
                                // The MySQL connection is opened only if needed and left open.
                                if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                                {
                                    TPITRMod1.cnTPITMysql.Open();
                                }

                                // The MySQL insert command. Its status parameter is also added by
                                // the branch below.
                                MySqlCommand command8 = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                                command8.Parameters.AddWithValue("LastName", My.MyProject.Forms.frmITR5_24.txtOrgName.Text);
                                command8.Parameters.AddWithValue("FatherName", My.MyProject.Forms.frmITR5_24.txtFatherName.Text);
                                // The trimmed organisation name is stored as AssesseeName.
                                command8.Parameters.AddWithValue("AssesseeName", Strings.Trim(My.MyProject.Forms.frmITR5_24.txtOrgName.Text));
                                command8.Parameters.AddWithValue("PAN", My.MyProject.Forms.frmITR5_24.txtPAN.Text);
                                command8.Parameters.AddWithValue("DOB", My.MyProject.Forms.frmITR5_24.mskDOB.Text);
                                // The same exact "AOP/BOI" test as the SQL Server path.
                                if (Operators.CompareString(My.MyProject.Forms.frmITR5_24.cboStatus.Text, "AOP/BOI", false) == 0)
                                {
                                    string subStatus = My.MyProject.Forms.frmITR5_24.cboSubStatus.Text;
                                    // Same translation table as the SQL Server switch. A label
                                    // changed in one switch has to change in the other as well, or
                                    // the two databases store different status text for the same
                                    // choice.
                                    switch (subStatus)
                                    {
                                        // "Partnership Firm" is stored as "Professional Firm" here
                                        // too.
                                        case "Partnership Firm":
                                            command8.Parameters.AddWithValue("status", "Professional Firm");
                                            break;
                                        case "Limited Liability Partnership":
                                            command8.Parameters.AddWithValue("status", "Limited Liability Firm");
                                            break;
                                        case "Society Registered under Societies Registration act-1860 or any other law corresponding to that Act":
                                            command8.Parameters.AddWithValue("status", "Society Regd under Societies Regd Act");
                                            break;
                                        // Either cooperative label maps to "Co-operative Society".
                                        case "Cooperative Society":
                                        case "Primary Agricultural Credit Society/ Primary Co-operative Agricultural Bank":
                                            command8.Parameters.AddWithValue("status", "Co-operative Society");
                                            break;
                                        case "Private Discretionary Trust":
                                            command8.Parameters.AddWithValue("status", "Private Discretionary Trust");
                                            break;
                                        // An empty status is stored for this label.
                                        case "Estate of the deseased":
                                            command8.Parameters.AddWithValue("status", "");
                                            break;
                                        case "Any other Trust/Institution (same as PDT)":
                                            command8.Parameters.AddWithValue("status", "AOP(Trust)");
                                            break;
                                        case "Other Cooperative Bank":
                                            command8.Parameters.AddWithValue("status", "Co-operative Bank");
                                            break;
                                        // Labels that are not listed fall back to the status
                                        // combo's text.
                                        default:
                                            command8.Parameters.AddWithValue("status", My.MyProject.Forms.frmITR5_24.cboStatus.Text);
                                            break;
                                    }
                                }
                                else
                                {
                                    // A status other than "AOP/BOI" is stored as shown.
                                    command8.Parameters.AddWithValue("status", My.MyProject.Forms.frmITR5_24.cboStatus.Text);
                                }
                                command8.Parameters.AddWithValue("ResidentialStatus", My.MyProject.Forms.frmITR5_24.cboResStatus.Text);
                                command8.Parameters.AddWithValue("PAFlat", My.MyProject.Forms.frmITR5_24.txtAddress1.Text);
                                command8.Parameters.AddWithValue("PAPremises", My.MyProject.Forms.frmITR5_24.txtAddress2.Text);
                                command8.Parameters.AddWithValue("PARoad", My.MyProject.Forms.frmITR5_24.txtAddress3.Text);
                                command8.Parameters.AddWithValue("PAArea", My.MyProject.Forms.frmITR5_24.txtAddress4.Text);
                                command8.Parameters.AddWithValue("PATown", My.MyProject.Forms.frmITR5_24.txtCity.Text);
                                command8.Parameters.AddWithValue("PADistrict", My.MyProject.Forms.frmITR5_24.txtCity.Text);
                                command8.Parameters.AddWithValue("PAState", My.MyProject.Forms.frmITR5_24.cboState.Text);
                                command8.Parameters.AddWithValue("PAPin", My.MyProject.Forms.frmITR5_24.txtPIN.Text);
                                command8.Parameters.AddWithValue("PASTDCode", My.MyProject.Forms.frmITR5_24.txtSTDCode.Text);
                                command8.Parameters.AddWithValue("PAPhone", My.MyProject.Forms.frmITR5_24.txtPhoneNo.Text);
                                command8.Parameters.AddWithValue("PAMobileNo", My.MyProject.Forms.frmITR5_24.txtMobileNo1.Text);
                                command8.Parameters.AddWithValue("RAMobile", My.MyProject.Forms.frmITR5_24.txtMobileNo2.Text);
                                command8.Parameters.AddWithValue("eFileMail", My.MyProject.Forms.frmITR5_24.txtEmail1.Text);
                                command8.Parameters.AddWithValue("eMail2", My.MyProject.Forms.frmITR5_24.txtEmail2.Text);
                                command8.Parameters.AddWithValue("AuthName", My.MyProject.Forms.frmITR5_24.txtFullName.Text);
                                command8.Parameters.AddWithValue("AuthFName", My.MyProject.Forms.frmITR5_24.txtFatherName.Text);
                                command8.Parameters.AddWithValue("AuthPAN", My.MyProject.Forms.frmITR5_24.txtVerificationPAN.Text);
                                command8.Parameters.AddWithValue("AuthCap", My.MyProject.Forms.frmITR5_24.cboCountry.Text);
                                command8.Parameters.AddWithValue("CountryName", My.MyProject.Forms.frmITR5_24.cboCountry.Text);
                                command8.Parameters.AddWithValue("ZipCode", My.MyProject.Forms.frmITR5_24.txtZipCode.Text);
                                // Inserts the row, then the same command reads the identity.
                                command8.ExecuteNonQuery();
                                command8.CommandText = identityQuery;
                                // The new identity text becomes the value that is returned.
                                strAssesseeNo = Conversions.ToString(command8.ExecuteScalar());
                                // Same bank grid walk with l and k, skipping rows whose first
                                // column is empty.
                                for (short l = (short)(My.MyProject.Forms.frmITR5_24.sprSchBA_Sheet1.NonEmptyRowCount - 1), k = 0; k <= l; k = (short)unchecked((int)(k + 1)))
                                {
                                    if (Operators.CompareString(My.MyProject.Forms.frmITR5_24.sprSchBA_Sheet1.Cells[(int)k, 0].Text, "", false) != 0)
                                    {
                                        TPITRMod1.strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber)values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber)";
                                        // A fresh MySqlCommand for each row.
                                        command8 = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                                        command8.Parameters.AddWithValue("@AssesseeNo", Conversion.Val(strAssesseeNo));
                                        command8.Parameters.AddWithValue("@IFSCCode", My.MyProject.Forms.frmITR5_24.sprSchBA_Sheet1.Cells[(int)k, 0].Text);
                                        command8.Parameters.AddWithValue("@BankName", My.MyProject.Forms.frmITR5_24.sprSchBA_Sheet1.Cells[(int)k, 1].Text);
                                        command8.Parameters.AddWithValue("@AccountNumber", My.MyProject.Forms.frmITR5_24.sprSchBA_Sheet1.Cells[(int)k, 2].Text);
                                        // Writes the bank row immediately.
                                        command8.ExecuteNonQuery();
                                    }
                                }
                        }
                    }
                    // Ends form 5.
                    break;
                }

            // Form 6 takes its name from txtAssesseeName, writes an EmpCat column, and stores an
            // extra Bank row flagged with ECS before the grid rows.
            case "6":
                {
                    // Lookup by the trimmed, quote-doubled PAN from frmITR6_24.
                    TPITRMod1.strsql = "select AssesseeNo from AssesseeInfo where PAN='" + Strings.Trim(My.MyProject.Forms.frmITR6_24.txtPAN.Text).Replace("'", "''") + "'";
                    strAssesseeNo = Connect.Getsqlvalue(TPITRMod1.strsql).ToString();
                    if (TPITRMod1.blnIsMySql == false)
                    {
                        if (Conversion.Val(strAssesseeNo) <= 0.0)
                        {
                            // Twenty-eight columns: form 5's list plus EmpCat.
                            TPITRMod1.strsql = "insert into AssesseeInfo(LastName,FatherName,AssesseeName,PAN,DOB,ResidentialStatus,PAFlat,PAPremises,PARoad,PAArea,PATown,PADistrict,PAState,PAPin,PAMobileNo,RAMobile,eFileMail,eMail2,status,AuthName,AuthFName,AuthPAN,AuthCap,EmpCat,CountryName,ZipCode,PASTDCode,PAPhone)values(@LastName,@FatherName,@AssesseeName,@PAN,@DOB,@ResidentialStatus,@PAFlat,@PAPremises,@PARoad,@PAArea,@PATown,@PADistrict,@PAState,@PAPin,@PAMobileNo,@RAMobile,@eFileMail,@eMail2,@status,@AuthName,@AuthFName,@AuthPAN,@AuthCap,@EmpCat,@CountryName,@ZipCode,@PASTDCode,@PAPhone)";
                            // Identity query, run on the insert command after the insert.
                            string identityQuery = "Select @@Identity";
                            // The shared connection is opened only when it is not open.
                            if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
                            {
                                TPITRMod1.cnTPIT.Open();
                            }

                            // The insert command, reused for the identity read.
                            SqlCommand command9 = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                            // The single name box fills LastName as typed, and AssesseeName with
                            // the trimmed text.
                            command9.Parameters.AddWithValue("LastName", My.MyProject.Forms.frmITR6_24.txtAssesseeName.Text);
                            command9.Parameters.AddWithValue("FatherName", My.MyProject.Forms.frmITR6_24.txtFatherName.Text);
                            command9.Parameters.AddWithValue("AssesseeName", Strings.Trim(My.MyProject.Forms.frmITR6_24.txtAssesseeName.Text));
                            command9.Parameters.AddWithValue("PAN", My.MyProject.Forms.frmITR6_24.txtPAN.Text);
                            command9.Parameters.AddWithValue("DOB", My.MyProject.Forms.frmITR6_24.mskDOB.Text);
                            // Status and residential status come from the combos. Unlike form 5,
                            // there is no sub-status translation.
                            command9.Parameters.AddWithValue("status", My.MyProject.Forms.frmITR6_24.cboStatus.Text);
                            command9.Parameters.AddWithValue("ResidentialStatus", My.MyProject.Forms.frmITR6_24.cboResStatus.Text);
                            command9.Parameters.AddWithValue("PAFlat", My.MyProject.Forms.frmITR6_24.txtAddress1.Text);
                            command9.Parameters.AddWithValue("PAPremises", My.MyProject.Forms.frmITR6_24.txtAddress2.Text);
                            command9.Parameters.AddWithValue("PARoad", My.MyProject.Forms.frmITR6_24.txtAddress3.Text);
                            command9.Parameters.AddWithValue("PAArea", My.MyProject.Forms.frmITR6_24.txtAddress4.Text);
                            command9.Parameters.AddWithValue("PATown", My.MyProject.Forms.frmITR6_24.txtCity.Text);
                            command9.Parameters.AddWithValue("PADistrict", My.MyProject.Forms.frmITR6_24.txtCity.Text);
                            command9.Parameters.AddWithValue("PAState", My.MyProject.Forms.frmITR6_24.cboState.Text);
                            command9.Parameters.AddWithValue("PAPin", My.MyProject.Forms.frmITR6_24.txtPIN.Text);
                            // The STD code and landline number are stored in their own columns.
                            command9.Parameters.AddWithValue("PASTDCode", My.MyProject.Forms.frmITR6_24.txtSTDCode.Text);
                            command9.Parameters.AddWithValue("PAPhone", My.MyProject.Forms.frmITR6_24.txtPhoneNo.Text);
                            command9.Parameters.AddWithValue("PAMobileNo", My.MyProject.Forms.frmITR6_24.txtMobileNo1.Text);
                            command9.Parameters.AddWithValue("RAMobile", My.MyProject.Forms.frmITR6_24.txtMobileNo2.Text);
                            // The first and second e-mail boxes fill eFileMail and eMail2.
                            command9.Parameters.AddWithValue("eFileMail", My.MyProject.Forms.frmITR6_24.txtEmail1.Text);
                            command9.Parameters.AddWithValue("eMail2", My.MyProject.Forms.frmITR6_24.txtEmail2.Text);
                            command9.Parameters.AddWithValue("AuthName", My.MyProject.Forms.frmITR6_24.txtFullName.Text);
                            command9.Parameters.AddWithValue("AuthFName", My.MyProject.Forms.frmITR6_24.txtFatherName.Text);
                            command9.Parameters.AddWithValue("AuthPAN", My.MyProject.Forms.frmITR6_24.txtVerificationPAN.Text);
                            command9.Parameters.AddWithValue("AuthCap", My.MyProject.Forms.frmITR6_24.txtVerificationPAN.Text);
                            command9.Parameters.AddWithValue("EmpCat", My.MyProject.Forms.frmITR6_24.txtVerificationPAN.Text);
                            command9.Parameters.AddWithValue("CountryName", My.MyProject.Forms.frmITR6_24.cboCountry.Text);
                            command9.Parameters.AddWithValue("ZipCode", My.MyProject.Forms.frmITR6_24.txtZipCode.Text);
                            // Writes the assessee row.
                            command9.ExecuteNonQuery();
                            command9.CommandText = identityQuery;
                            // The identity text replaces the lookup result. The ECS row and the
                            // grid rows both use it.
                            strAssesseeNo = Conversions.ToString(command9.ExecuteScalar());

                            // Before the grid rows, one Bank row is written with only AssesseeNo
                            // and ECS set. The other Bank columns are not named in this insert, so
                            // they receive whatever the table supplies for omitted columns.
                            TPITRMod1.strsql = "Insert into Bank (AssesseeNo,ECS)values(@AssesseeNo,@ECS)";
                            // Built on its own command, because the insert command still carries
                            // the assessee parameters.
                            SqlCommand sqlCommand7 = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                            sqlCommand7.Parameters.AddWithValue("@AssesseeNo", Conversion.Val(strAssesseeNo));
                            // The ECS column gets the literal "Y".
                            sqlCommand7.Parameters.AddWithValue("@ECS", "Y");
                            // Runs even when the bank grid is empty, so each new form 6 assessee
                            // gets at least this one Bank row.
                            sqlCommand7.ExecuteNonQuery();

                           // Walks the form 6 bank grid from row 0 to NonEmptyRowCount - 1 and
                           // saves the rows whose first column is filled.
                           for (short i = (short)(My.MyProject.Forms.frmITR6_24.sprSchBA_Sheet1.NonEmptyRowCount - 1), j = 0; j <= i; j = (short)unchecked((int)(j + 1)))
                            {
                                if (Operators.CompareString(My.MyProject.Forms.frmITR6_24.sprSchBA_Sheet1.Cells[(int)j, 0].Text, "", false) != 0)
                                {
                                    TPITRMod1.strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber)values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber)";
                                    // A command declared inside the loop, so each row gets a new
                                    // one with an empty parameter list.
                                    SqlCommand sqlCommand = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                                    sqlCommand.Parameters.AddWithValue("@AssesseeNo", Conversion.Val(strAssesseeNo));
                                    sqlCommand.Parameters.AddWithValue("@IFSCCode", My.MyProject.Forms.frmITR6_24.sprSchBA_Sheet1.Cells[(int)j, 0].Text);
                                    sqlCommand.Parameters.AddWithValue("@BankName", My.MyProject.Forms.frmITR6_24.sprSchBA_Sheet1.Cells[(int)j, 1].Text);
                                    sqlCommand.Parameters.AddWithValue("@AccountNumber", My.MyProject.Forms.frmITR6_24.sprSchBA_Sheet1.Cells[(int)j, 2].Text);
                                    // Each grid row is written immediately after the ECS row.
                                    sqlCommand.ExecuteNonQuery();
                                }
                            }
                        }
                    }
                    else
                    {
                        // MySQL path for form 6, guarded by the same test.
                        if (Conversion.Val(strAssesseeNo) <= 0.0)
                        {
                                // The same twenty-eight columns as the SQL Server statement.
                                TPITRMod1.strsql = "insert into AssesseeInfo(LastName,FatherName,AssesseeName,PAN,DOB,ResidentialStatus,PAFlat,PAPremises,PARoad,PAArea,PATown,PADistrict,PAState,PAPin,PAMobileNo,RAMobile,eFileMail,eMail2,status,AuthName,AuthFName,AuthPAN,AuthCap,EmpCat,CountryName,ZipCode,PASTDCode,PAPhone)values(@LastName,@FatherName,@AssesseeName,@PAN,@DOB,@ResidentialStatus,@PAFlat,@PAPremises,@PARoad,@PAArea,@PATown,@PADistrict,@PAState,@PAPin,@PAMobileNo,@RAMobile,@eFileMail,@eMail2,@status,@AuthName,@AuthFName,@AuthPAN,@AuthCap,@EmpCat,@CountryName,@ZipCode,@PASTDCode,@PAPhone)";
                                // The auto-increment value is read on the same MySQL session after
                                // the insert.
                                string identityQuery = "Select @@Identity";
                                // The MySQL connection is opened only when needed.
                                if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                                {
                                    TPITRMod1.cnTPITMysql.Open();
                                }

                                // The MySQL insert command, reused for the identity read.
                                MySqlCommand command10 = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                                command10.Parameters.AddWithValue("LastName", My.MyProject.Forms.frmITR6_24.txtAssesseeName.Text);
                                command10.Parameters.AddWithValue("FatherName", My.MyProject.Forms.frmITR6_24.txtFatherName.Text);
                                // The trimmed assessee name is stored as AssesseeName.
                                command10.Parameters.AddWithValue("AssesseeName", Strings.Trim(My.MyProject.Forms.frmITR6_24.txtAssesseeName.Text));
                                command10.Parameters.AddWithValue("PAN", My.MyProject.Forms.frmITR6_24.txtPAN.Text);
                                command10.Parameters.AddWithValue("DOB", My.MyProject.Forms.frmITR6_24.mskDOB.Text);
                                command10.Parameters.AddWithValue("status", My.MyProject.Forms.frmITR6_24.cboStatus.Text);
                                command10.Parameters.AddWithValue("ResidentialStatus", My.MyProject.Forms.frmITR6_24.cboResStatus.Text);
                                command10.Parameters.AddWithValue("PAFlat", My.MyProject.Forms.frmITR6_24.txtAddress1.Text);
                                command10.Parameters.AddWithValue("PAPremises", My.MyProject.Forms.frmITR6_24.txtAddress2.Text);
                                command10.Parameters.AddWithValue("PARoad", My.MyProject.Forms.frmITR6_24.txtAddress3.Text);
                                command10.Parameters.AddWithValue("PAArea", My.MyProject.Forms.frmITR6_24.txtAddress4.Text);
                                command10.Parameters.AddWithValue("PATown", My.MyProject.Forms.frmITR6_24.txtCity.Text);
                                command10.Parameters.AddWithValue("PADistrict", My.MyProject.Forms.frmITR6_24.txtCity.Text);
                                command10.Parameters.AddWithValue("PAState", My.MyProject.Forms.frmITR6_24.cboState.Text);
                                command10.Parameters.AddWithValue("PAPin", My.MyProject.Forms.frmITR6_24.txtPIN.Text);
                                command10.Parameters.AddWithValue("PASTDCode", My.MyProject.Forms.frmITR6_24.txtSTDCode.Text);
                                command10.Parameters.AddWithValue("PAPhone", My.MyProject.Forms.frmITR6_24.txtPhoneNo.Text);
                                command10.Parameters.AddWithValue("PAMobileNo", My.MyProject.Forms.frmITR6_24.txtMobileNo1.Text);
                                command10.Parameters.AddWithValue("RAMobile", My.MyProject.Forms.frmITR6_24.txtMobileNo2.Text);
                                command10.Parameters.AddWithValue("eFileMail", My.MyProject.Forms.frmITR6_24.txtEmail1.Text);
                                command10.Parameters.AddWithValue("eMail2", My.MyProject.Forms.frmITR6_24.txtEmail2.Text);
                                command10.Parameters.AddWithValue("AuthName", My.MyProject.Forms.frmITR6_24.txtFullName.Text);
                                command10.Parameters.AddWithValue("AuthFName", My.MyProject.Forms.frmITR6_24.txtFatherName.Text);
                                command10.Parameters.AddWithValue("AuthPAN", My.MyProject.Forms.frmITR6_24.txtVerificationPAN.Text);
                                command10.Parameters.AddWithValue("AuthCap", My.MyProject.Forms.frmITR6_24.txtVerificationPAN.Text);
                                command10.Parameters.AddWithValue("EmpCat", My.MyProject.Forms.frmITR6_24.txtVerificationPAN.Text);
                                command10.Parameters.AddWithValue("CountryName", My.MyProject.Forms.frmITR6_24.cboCountry.Text);
                                command10.Parameters.AddWithValue("ZipCode", My.MyProject.Forms.frmITR6_24.txtZipCode.Text);
                                // Inserts the row, then switches to the identity query.
                                command10.ExecuteNonQuery();
                                command10.CommandText = identityQuery;
                                // The new identity text is stored for the ECS row, the grid rows
                                // and the return value.
                                strAssesseeNo = Conversions.ToString(command10.ExecuteScalar());
                                // The same ECS-only Bank row as the SQL Server path, written
                                // before any grid row.
                                TPITRMod1.strsql = "Insert into Bank (AssesseeNo,ECS)values(@AssesseeNo,@ECS)";
                                // Its own MySqlCommand, separate from the insert command.
                                MySqlCommand sqlCommand2 = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                                sqlCommand2.Parameters.AddWithValue("@AssesseeNo", Conversion.Val(strAssesseeNo));
                                sqlCommand2.Parameters.AddWithValue("@ECS", "Y");
                                // Runs whether or not the grid has rows.
                                sqlCommand2.ExecuteNonQuery();
                                // Same bank grid walk, skipping rows whose first column is empty.
                                for (short l = (short)(My.MyProject.Forms.frmITR6_24.sprSchBA_Sheet1.NonEmptyRowCount - 1), k = 0; k <= l; k = (short)unchecked((int)(k + 1)))
                                {
                                    if (Operators.CompareString(My.MyProject.Forms.frmITR6_24.sprSchBA_Sheet1.Cells[(int)k, 0].Text, "", false) != 0)
                                    {
                                        TPITRMod1.strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber)values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber)";
                                        // A new MySqlCommand for each row.
                                        MySqlCommand sqlCommand3 = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                                        sqlCommand3.Parameters.AddWithValue("@AssesseeNo", Conversion.Val(strAssesseeNo));
                                        sqlCommand3.Parameters.AddWithValue("@IFSCCode", My.MyProject.Forms.frmITR6_24.sprSchBA_Sheet1.Cells[(int)k, 0].Text);
                                        sqlCommand3.Parameters.AddWithValue("@BankName", My.MyProject.Forms.frmITR6_24.sprSchBA_Sheet1.Cells[(int)k, 1].Text);
                                        sqlCommand3.Parameters.AddWithValue("@AccountNumber", My.MyProject.Forms.frmITR6_24.sprSchBA_Sheet1.Cells[(int)k, 2].Text);
                                        // Writes each bank row as soon as it is built.
                                        sqlCommand3.ExecuteNonQuery();
                                    }
                                }
                        }
                    }
                    // Ends form 6.
                    break;
                }

            // Form 7 tests for a missing assessee before choosing the database. Then, on every
            // call and whether or not an insert ran, it rewrites three detail tables from the
            // form's grids.
            case "7":
                {
                    // Lookup by the trimmed, quote-doubled PAN from frmITR7_24.
                    TPITRMod1.strsql = "select AssesseeNo from AssesseeInfo where PAN='" + Strings.Trim(My.MyProject.Forms.frmITR7_24.txtPAN.Text).Replace("'", "''") + "'";
                    strAssesseeNo = Connect.Getsqlvalue(TPITRMod1.strsql).ToString();
                    // Here the test for a positive number wraps both database paths instead of
                    // sitting inside each one. An existing assessee skips straight to the detail
                    // tables.
                    if (Conversion.Val(strAssesseeNo) <= 0.0)
                    {
                        // Selects SQL Server when the flag is false, and MySQL otherwise.
                        if (TPITRMod1.blnIsMySql == false)
                        {
                            // Twenty-nine columns: form 6's list plus AadharNo.
                            TPITRMod1.strsql = "insert into AssesseeInfo(LastName,FatherName,AssesseeName,PAN,DOB,ResidentialStatus,PAFlat,PAPremises,PARoad,PAArea,PATown,PADistrict,PAState,PAPin,PAMobileNo,RAMobile,eFileMail,eMail2,status,AadharNo,AuthName,AuthFName,AuthPAN,AuthCap,EmpCat,CountryName,ZipCode,PASTDCode,PAPhone)values(@LastName,@FatherName,@AssesseeName,@PAN,@DOB,@ResidentialStatus,@PAFlat,@PAPremises,@PARoad,@PAArea,@PATown,@PADistrict,@PAState,@PAPin,@PAMobileNo,@RAMobile,@eFileMail,@eMail2,@status,@AadharNo,@AuthName,@AuthFName,@AuthPAN,@AuthCap,@EmpCat,@CountryName,@ZipCode,@PASTDCode,@PAPhone)";
                            // Identity query for the insert command.
                            string identityQuery = "Select @@Identity";
                            // The shared connection is opened only when needed.
                            if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
                            {
                                TPITRMod1.cnTPIT.Open();
                            }

                            // The insert command, reused for the identity read.
                            SqlCommand command11 = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                            // The full-name box fills LastName, the trimmed AssesseeName and
                            // AuthName.
                            command11.Parameters.AddWithValue("LastName", My.MyProject.Forms.frmITR7_24.txtFullName.Text);
                            command11.Parameters.AddWithValue("FatherName", My.MyProject.Forms.frmITR7_24.txtFatherName.Text);
                            command11.Parameters.AddWithValue("AssesseeName", Strings.Trim(My.MyProject.Forms.frmITR7_24.txtFullName.Text));
                            command11.Parameters.AddWithValue("PAN", My.MyProject.Forms.frmITR7_24.txtPAN.Text);
                            command11.Parameters.AddWithValue("DOB", My.MyProject.Forms.frmITR7_24.mskDOB.Text);
                            // Status and residential status come from the combos.
                            command11.Parameters.AddWithValue("status", My.MyProject.Forms.frmITR7_24.cboStatus.Text);
                            command11.Parameters.AddWithValue("ResidentialStatus", My.MyProject.Forms.frmITR7_24.cboResStatus.Text);
                            command11.Parameters.AddWithValue("PAFlat", My.MyProject.Forms.frmITR7_24.txtAddress1.Text);
                            command11.Parameters.AddWithValue("PAPremises", My.MyProject.Forms.frmITR7_24.txtAddress2.Text);
                            command11.Parameters.AddWithValue("PARoad", My.MyProject.Forms.frmITR7_24.txtAddress3.Text);
                            command11.Parameters.AddWithValue("PAArea", My.MyProject.Forms.frmITR7_24.txtAddress4.Text);
                            command11.Parameters.AddWithValue("PATown", My.MyProject.Forms.frmITR7_24.txtCity.Text);
                            command11.Parameters.AddWithValue("PADistrict", My.MyProject.Forms.frmITR7_24.txtCity.Text);
                            command11.Parameters.AddWithValue("PAState", My.MyProject.Forms.frmITR7_24.cboState.Text);
                            command11.Parameters.AddWithValue("PAPin", My.MyProject.Forms.frmITR7_24.txtPIN.Text);
                            // The STD code and landline number go to their own columns.
                            command11.Parameters.AddWithValue("PASTDCode", My.MyProject.Forms.frmITR7_24.txtSTDCode.Text);
                            command11.Parameters.AddWithValue("PAPhone", My.MyProject.Forms.frmITR7_24.txtPhoneNo.Text);
                            command11.Parameters.AddWithValue("PAMobileNo", My.MyProject.Forms.frmITR7_24.txtMobileNo1.Text);
                            command11.Parameters.AddWithValue("RAMobile", My.MyProject.Forms.frmITR7_24.txtMobileNo2.Text);
                            // The first and second e-mail boxes fill eFileMail and eMail2.
                            command11.Parameters.AddWithValue("eFileMail", My.MyProject.Forms.frmITR7_24.txtEmail1.Text);
                            command11.Parameters.AddWithValue("eMail2", My.MyProject.Forms.frmITR7_24.txtEmail2.Text);
                            command11.Parameters.AddWithValue("AuthName", My.MyProject.Forms.frmITR7_24.txtFullName.Text);
                            command11.Parameters.AddWithValue("AuthFName", My.MyProject.Forms.frmITR7_24.txtFatherName.Text);
                            // On this form the verification PAN comes from txtVerfPAN.
                            command11.Parameters.AddWithValue("AuthPAN", My.MyProject.Forms.frmITR7_24.txtVerfPAN.Text);
                            command11.Parameters.AddWithValue("CountryName", My.MyProject.Forms.frmITR7_24.cboCountry.Text);
                            command11.Parameters.AddWithValue("ZipCode", My.MyProject.Forms.frmITR7_24.txtZipCode.Text);
                            // Writes the assessee row.
                            command11.ExecuteNonQuery();
                            command11.CommandText = identityQuery;
                            // The new identity text replaces the lookup result for the bank rows
                            // and the return value.
                            strAssesseeNo = Conversions.ToString(command11.ExecuteScalar());

                            TPITRMod1.strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber,ECS)values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber,@ECS)";

                            // The ECS row goes through its own command, built before the grid
                            // loop.
                            SqlCommand sqlCommand8 = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                            sqlCommand8.Parameters.AddWithValue("@AssesseeNo", Conversion.Val(strAssesseeNo));
                            sqlCommand8.Parameters.AddWithValue("@ECS", "Y");
                            sqlCommand8.ExecuteNonQuery();
                            
                          // Walks the form 7 bank grid from row 0 to NonEmptyRowCount - 1 and
                          // saves the rows with a filled first column.
                          for (short i = (short)(My.MyProject.Forms.frmITR7_24.sprSchBA_Sheet1.NonEmptyRowCount - 1), j = 0; j <= i; j = (short)unchecked((int)(j + 1)))
                            {
                                if (Operators.CompareString(My.MyProject.Forms.frmITR7_24.sprSchBA_Sheet1.Cells[(int)j, 0].Text, "", false) != 0)
                                {
                                    TPITRMod1.strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber)values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber)";
                                    // A new command is declared for each row.
                                    SqlCommand sqlCommand4 = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                                    sqlCommand4.Parameters.AddWithValue("@AssesseeNo", Conversion.Val(strAssesseeNo));
                                    sqlCommand4.Parameters.AddWithValue("@IFSCCode", My.MyProject.Forms.frmITR7_24.sprSchBA_Sheet1.Cells[(int)j, 0].Text);
                                    sqlCommand4.Parameters.AddWithValue("@BankName", My.MyProject.Forms.frmITR7_24.sprSchBA_Sheet1.Cells[(int)j, 1].Text);
                                    sqlCommand4.Parameters.AddWithValue("@AccountNumber", My.MyProject.Forms.frmITR7_24.sprSchBA_Sheet1.Cells[(int)j, 2].Text);
                                    // Each grid row is written on its own.
                                    sqlCommand4.ExecuteNonQuery();
                                }
                            }
                        }
                        else
                        {
                            // MySQL insert for form 7, with the same twenty-nine columns.
                            TPITRMod1.strsql = "insert into AssesseeInfo(LastName,FatherName,AssesseeName,PAN,DOB,ResidentialStatus,PAFlat,PAPremises,PARoad,PAArea,PATown,PADistrict,PAState,PAPin,PAMobileNo,RAMobile,eFileMail,eMail2,status,AadharNo,AuthName,AuthFName,AuthPAN,AuthCap,EmpCat,CountryName,ZipCode,PASTDCode,PAPhone)values(@LastName,@FatherName,@AssesseeName,@PAN,@DOB,@ResidentialStatus,@PAFlat,@PAPremises,@PARoad,@PAArea,@PATown,@PADistrict,@PAState,@PAPin,@PAMobileNo,@RAMobile,@eFileMail,@eMail2,@status,@AadharNo,@AuthName,@AuthFName,@AuthPAN,@AuthCap,@EmpCat,@CountryName,@ZipCode,@PASTDCode,@PAPhone)";
                            // The auto-increment value is read on the same MySQL session.
                            string identityQuery = "Select @@Identity";
                            // The MySQL connection is opened only if it is closed.
                            if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                            {
                                TPITRMod1.cnTPITMysql.Open();
                            }

                            // The MySQL insert command, reused for the identity read.
                            MySqlCommand command12 = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                            command12.Parameters.AddWithValue("LastName", My.MyProject.Forms.frmITR7_24.txtFullName.Text);
                            command12.Parameters.AddWithValue("FatherName", My.MyProject.Forms.frmITR7_24.txtFatherName.Text);
                            // The trimmed full name is stored as AssesseeName.
                            command12.Parameters.AddWithValue("AssesseeName", Strings.Trim(My.MyProject.Forms.frmITR7_24.txtFullName.Text));
                            command12.Parameters.AddWithValue("PAN", My.MyProject.Forms.frmITR7_24.txtPAN.Text);
                            command12.Parameters.AddWithValue("DOB", My.MyProject.Forms.frmITR7_24.mskDOB.Text);
                            command12.Parameters.AddWithValue("status", My.MyProject.Forms.frmITR7_24.cboStatus.Text);
                            command12.Parameters.AddWithValue("ResidentialStatus", My.MyProject.Forms.frmITR7_24.cboResStatus.Text);
                            command12.Parameters.AddWithValue("PAFlat", My.MyProject.Forms.frmITR7_24.txtAddress1.Text);
                            command12.Parameters.AddWithValue("PAPremises", My.MyProject.Forms.frmITR7_24.txtAddress2.Text);
                            command12.Parameters.AddWithValue("PARoad", My.MyProject.Forms.frmITR7_24.txtAddress3.Text);
                            command12.Parameters.AddWithValue("PAArea", My.MyProject.Forms.frmITR7_24.txtAddress4.Text);
                            command12.Parameters.AddWithValue("PATown", My.MyProject.Forms.frmITR7_24.txtCity.Text);
                            command12.Parameters.AddWithValue("PADistrict", My.MyProject.Forms.frmITR7_24.txtCity.Text);
                            command12.Parameters.AddWithValue("PAState", My.MyProject.Forms.frmITR7_24.cboState.Text);
                            command12.Parameters.AddWithValue("PAPin", My.MyProject.Forms.frmITR7_24.txtPIN.Text);
                            command12.Parameters.AddWithValue("PASTDCode", My.MyProject.Forms.frmITR7_24.txtSTDCode.Text);
                            command12.Parameters.AddWithValue("PAPhone", My.MyProject.Forms.frmITR7_24.txtPhoneNo.Text);
                            command12.Parameters.AddWithValue("PAMobileNo", My.MyProject.Forms.frmITR7_24.txtMobileNo1.Text);
                            command12.Parameters.AddWithValue("RAMobile", My.MyProject.Forms.frmITR7_24.txtMobileNo2.Text);
                            command12.Parameters.AddWithValue("eFileMail", My.MyProject.Forms.frmITR7_24.txtEmail1.Text);
                            command12.Parameters.AddWithValue("eMail2", My.MyProject.Forms.frmITR7_24.txtEmail2.Text);
                            command12.Parameters.AddWithValue("AuthName", My.MyProject.Forms.frmITR7_24.txtFullName.Text);
                            command12.Parameters.AddWithValue("AuthFName", My.MyProject.Forms.frmITR7_24.txtFatherName.Text);
                            // The verification PAN is read from txtVerfPAN, as on SQL Server.
                            command12.Parameters.AddWithValue("AuthPAN", My.MyProject.Forms.frmITR7_24.txtVerfPAN.Text);
                            command12.Parameters.AddWithValue("CountryName", My.MyProject.Forms.frmITR7_24.cboCountry.Text);
                            command12.Parameters.AddWithValue("ZipCode", My.MyProject.Forms.frmITR7_24.txtZipCode.Text);
                            // Inserts the row, then switches to the identity query.
                            command12.ExecuteNonQuery();
                            command12.CommandText = identityQuery;
                            // The new identity text becomes strAssesseeNo.
                            strAssesseeNo = Conversions.ToString(command12.ExecuteScalar());

                            TPITRMod1.strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber,ECS)values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber,@ECS)";

                            // The ECS row uses its own MySqlCommand, like the SQL Server path.
                            MySqlCommand sqlCommand9 = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                            sqlCommand9.Parameters.AddWithValue("@AssesseeNo", Conversion.Val(strAssesseeNo));
                            sqlCommand9.Parameters.AddWithValue("@ECS", "Y");
                            sqlCommand9.ExecuteNonQuery();

                           // Same bank grid walk with l and k, skipping rows whose first column is
                           // empty.
                           for (short l = (short)(My.MyProject.Forms.frmITR7_24.sprSchBA_Sheet1.NonEmptyRowCount - 1), k = 0; k <= l; k = (short)unchecked((int)(k + 1)))
                            {
                                if (Operators.CompareString(My.MyProject.Forms.frmITR7_24.sprSchBA_Sheet1.Cells[(int)k, 0].Text, "", false) != 0)
                                {
                                    TPITRMod1.strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber)values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber)";
                                    // A fresh MySqlCommand for each row.
                                    MySqlCommand sqlCommand5 = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                                    sqlCommand5.Parameters.AddWithValue("@AssesseeNo", Conversion.Val(strAssesseeNo));
                                    sqlCommand5.Parameters.AddWithValue("@IFSCCode", My.MyProject.Forms.frmITR7_24.sprSchBA_Sheet1.Cells[(int)k, 0].Text);
                                    sqlCommand5.Parameters.AddWithValue("@BankName", My.MyProject.Forms.frmITR7_24.sprSchBA_Sheet1.Cells[(int)k, 1].Text);
                                    sqlCommand5.Parameters.AddWithValue("@AccountNumber", My.MyProject.Forms.frmITR7_24.sprSchBA_Sheet1.Cells[(int)k, 2].Text);
                                    // Writes the bank row at once.
                                    sqlCommand5.ExecuteNonQuery();
                                }
                            }
                        }
                    }

                    // Runs on every form 7 save. It deletes the project rows keyed by
                    // TPITRMod1.intAssesseeNo and TPITRMod1.strAY, which are module fields and not
                    // the strAssesseeNo worked out above. Those fields must therefore hold the
                    // intended assessee and year before this method is called.
                    TPITRMod1.strsql = "Delete from DetailsOfProject where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "'  and AY='" + TPITRMod1.strAY.ToString() + "'";
                    // Connect.RunSql carries out the delete that strsql holds.
                    Connect.RunSql(TPITRMod1.strsql);
                    // After the delete, this select matches no rows. It is used only to get the
                    // table's columns, which NewRow below needs.
                    TPITRMod1.strsql = "Select * from DetailsOfProject where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' and AY='" + TPITRMod1.strAY.ToString() + "'";
                    DataTable dtProjDtls = default;
                    // Connect.GetTable fills the table from the select. Its rows are then added
                    // from the grid.
                    dtProjDtls = Connect.GetTable(TPITRMod1.strsql);
                    // Adds one row for each grid row from 0 to NonEmptyRowCount - 1. Unlike the
                    // bank loops, blank rows inside that range are not skipped. A count of 0 adds
                    // nothing and leaves the table empty.
                    for (int i1 = My.MyProject.Forms.frmITR7_24.sprProjectOrInstDtls_Sheet1.NonEmptyRowCount - 1, i = 0; i <= i1; i++)
                    {
                        DataRow dRow = default;
                        dRow = dtProjDtls.NewRow();
                        // Each row gets the module's AssesseeNo and AY as text, so it matches the
                        // delete filter on the next save.
                        dRow["AssesseeNo"] = TPITRMod1.intAssesseeNo.ToString();
                        dRow["AY"] = TPITRMod1.strAY.ToString();
                        // Grid columns 0, 1 and 2 fill ProjectName, NatureOfActivity and
                        // Classification.
                        dRow["ProjectName"] = My.MyProject.Forms.frmITR7_24.sprProjectOrInstDtls_Sheet1.Cells[i, 0].Text;
                        dRow["NatureOfActivity"] = My.MyProject.Forms.frmITR7_24.sprProjectOrInstDtls_Sheet1.Cells[i, 1].Text;
                        dRow["Classification"] = My.MyProject.Forms.frmITR7_24.sprProjectOrInstDtls_Sheet1.Cells[i, 2].Text;
                        // The row is only added to the in-memory table here.
                        dtProjDtls.Rows.Add(dRow);
                    }
                    // The new rows stay in memory until this call passes them, with the select
                    // text, to Connect.UpdateDataSet. Because the old rows are deleted first,
                    // saving the same grid twice does not pile up copies through this method.
                    Connect.UpdateDataSet(TPITRMod1.strsql, dtProjDtls);

                    // Same delete-then-refill pattern for the second detail table, with the same
                    // module keys.
                    TPITRMod1.strsql = "Delete from AOPTrustUnderITADtls where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' and AY='" + TPITRMod1.strAY.ToString() + "'";
                    Connect.RunSql(TPITRMod1.strsql);
                    // Matches nothing after the delete and supplies only the column layout.
                    TPITRMod1.strsql = "Select * from AOPTrustUnderITADtls where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' and AY='" + TPITRMod1.strAY.ToString() + "'";
                    dtProjDtls = new DataTable();
                    // Fetches the empty table with this detail table's columns.
                    dtProjDtls = Connect.GetTable(TPITRMod1.strsql);
                    // One row for each grid row from 0 to NonEmptyRowCount - 1, blank rows
                    // included.
                    for (int i2 = My.MyProject.Forms.frmITR7_24.sprRegApprUnderITADtls_Sheet1.NonEmptyRowCount - 1, i = 0; i <= i2; i++)
                    {
                        DataRow dRow1 = default;
                        dRow1 = dtProjDtls.NewRow();
                        // The same module AssesseeNo and AY as the delete filter.
                        dRow1["AssesseeNo"] = TPITRMod1.intAssesseeNo.ToString();
                        dRow1["AY"] = TPITRMod1.strAY.ToString();
                        // Grid columns 0 to 5 fill AOPSec, AOPOthSec, AOPDate, AOPApproveNo,
                        // AOPAppAuth and AppnForRegAsPerNewProv in that order. The date column
                        // takes the cell's text as it stands.
                        dRow1["AOPSec"] = My.MyProject.Forms.frmITR7_24.sprRegApprUnderITADtls_Sheet1.Cells[i, 0].Text;
                        dRow1["AOPOthSec"] = My.MyProject.Forms.frmITR7_24.sprRegApprUnderITADtls_Sheet1.Cells[i, 1].Text;
                        dRow1["AOPDate"] = My.MyProject.Forms.frmITR7_24.sprRegApprUnderITADtls_Sheet1.Cells[i, 2].Text;
                        dRow1["AOPApproveNo"] = My.MyProject.Forms.frmITR7_24.sprRegApprUnderITADtls_Sheet1.Cells[i, 3].Text;
                        dRow1["AOPAppAuth"] = My.MyProject.Forms.frmITR7_24.sprRegApprUnderITADtls_Sheet1.Cells[i, 4].Text;
                        dRow1["AppnForRegAsPerNewProv"] = My.MyProject.Forms.frmITR7_24.sprRegApprUnderITADtls_Sheet1.Cells[i, 5].Text;
                        // Adds the row to the in-memory table.
                        dtProjDtls.Rows.Add(dRow1);
                    }
                    // Hands the filled table to Connect.UpdateDataSet together with the select it
                    // came from.
                    Connect.UpdateDataSet(TPITRMod1.strsql, dtProjDtls);

                    // Third detail table, cleared by the same AssesseeNo and AY keys.
                    TPITRMod1.strsql = "Delete from AOPTrustUnderOthITADtls where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' and AY='" + TPITRMod1.strAY.ToString() + "'";
                    Connect.RunSql(TPITRMod1.strsql);
                    // Empty after the delete. It gives the column layout for NewRow.
                    TPITRMod1.strsql = "Select * from AOPTrustUnderOthITADtls where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' and AY='" + TPITRMod1.strAY.ToString() + "'";
                    dtProjDtls = new DataTable();
                    // Fetches the empty table for the third grid.
                    dtProjDtls = Connect.GetTable(TPITRMod1.strsql);
                    // One row for each grid row from 0 to NonEmptyRowCount - 1, with no blank-row
                    // check.
                    for (int i3 = My.MyProject.Forms.frmITR7_24.sprRegApprUnderOthITADtls_Sheet1.NonEmptyRowCount - 1, i = 0; i <= i3; i++)
                    {
                        DataRow dRow2 = default;
                        dRow2 = dtProjDtls.NewRow();
                        // The same module keys as the delete filter, so the next save removes
                        // these rows again.
                        dRow2["AssesseeNo"] = TPITRMod1.intAssesseeNo.ToString();
                        dRow2["AY"] = TPITRMod1.strAY.ToString();
                        // Grid columns 0 to 5 fill AOPTrustUndLaw, AOPTrustDate, AOPTrustReg,
                        // AOPRegNo, AOPTrustAuth and AOPRegDate in that order.
                        dRow2["AOPTrustUndLaw"] = My.MyProject.Forms.frmITR7_24.sprRegApprUnderOthITADtls_Sheet1.Cells[i, 0].Text;
                        dRow2["AOPTrustDate"] = My.MyProject.Forms.frmITR7_24.sprRegApprUnderOthITADtls_Sheet1.Cells[i, 1].Text;
                        dRow2["AOPTrustReg"] = My.MyProject.Forms.frmITR7_24.sprRegApprUnderOthITADtls_Sheet1.Cells[i, 2].Text;
                        dRow2["AOPRegNo"] = My.MyProject.Forms.frmITR7_24.sprRegApprUnderOthITADtls_Sheet1.Cells[i, 3].Text;
                        dRow2["AOPTrustAuth"] = My.MyProject.Forms.frmITR7_24.sprRegApprUnderOthITADtls_Sheet1.Cells[i, 4].Text;
                        dRow2["AOPRegDate"] = My.MyProject.Forms.frmITR7_24.sprRegApprUnderOthITADtls_Sheet1.Cells[i, 5].Text;
                        // Adds the row to the in-memory table.
                        dtProjDtls.Rows.Add(dRow2);
                    }
                    // Passes the third table to Connect.UpdateDataSet.
                    Connect.UpdateDataSet(TPITRMod1.strsql, dtProjDtls);

                    // Ends form 7. The detail writes leave strAssesseeNo unchanged, so the return
                    // is still the looked-up or newly created number.
                    break;
                }
            }

			// Val parses the leading number in the text, Math.Round rounds it (halves go to the
			// even neighbour) and Convert.ToInt64 makes it a long. Examples: "58" gives 58, an
			// empty string gives 0, and "58abc" gives 58.
			return Convert.ToInt64(Math.Round(Conversion.Val(strAssesseeNo)));
		}
    }

}
