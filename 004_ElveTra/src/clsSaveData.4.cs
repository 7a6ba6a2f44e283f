/*
 * Looks up an assessee by PAN in the AssesseeInfo table and, when none is found, inserts one from
 * the return form chosen by ITRName, then adds that assessee's bank rows to the Bank table. Each
 * of the four form cases runs the same steps in order: a PAN lookup through Connect.Getsqlvalue,
 * then a choice between the SQL Server connection cnTPIT and the MySQL connection cnTPITMysql by
 * TPITRMod1.blnIsMySql. Then come a parameterized insert, an identity query on the same command
 * and a loop over the form's bank grid. The shared TPITRMod1.strsql field holds each statement in
 * turn. The found or new assessee number comes back as a long.
 */
using System;
using System.Data;
using System.Data.SqlClient;
using System.Linq;
using System.Windows.Forms;
using MySql.Data.MySqlClient;
using ElveTra.My;
using static Microsoft.VisualBasic.Conversion;

namespace ElveTra
{
	public partial class clsSaveData
	{
		/// <summary>
		/// Returns the AssesseeNo for the PAN on the form picked by ITRName ("1", "2", "3" or "4").
		/// It creates the AssesseeInfo row and its Bank rows only when the lookup gives no positive
		/// number. A null ITRName becomes an empty string through ??, which, like any other
		/// unmatched value, skips every case, so no query runs. When the PAN already exists nothing
		/// is written and the Bank table is left as it is, so changed details or grid rows for an
		/// existing assessee are not saved by this method.
		/// </summary>
		private long SaveGeneralInfo2025(string ITRName)
		{
			// Holds the assessee number as text throughout: first the lookup result, then, after
			// an insert, the identity value. It keeps its default null if no case matches.
			string glngAssNo = default;
			switch (ITRName ?? "")
			{
				case "1":
					{
						// The PAN is trimmed and every single quote doubled before it goes inside
						// the quoted literal, so a quote in the box cannot end the string early.
						// For example AB'C is placed in the query as 'AB''C'.
						TPITRMod1.strsql = "select AssesseeNo from AssesseeInfo where PAN='" + MyProject.Forms.frmITR1_25.txtPAN.Text.Trim().Replace("'", "''") + "'";
						// Getsqlvalue runs the lookup and its result is turned to text so Val can
						// test it below. That value alone decides whether a new assessee is
						// inserted or the existing number is reused.
						glngAssNo = Connect.Getsqlvalue(TPITRMod1.strsql).ToString();

						// Both providers share the one lookup above; only the insert and bank
						// steps differ by provider, each using its own connection and command
						// type.
						if (TPITRMod1.blnIsMySql == false)
						{
							// Val reads the leading number from the text, so a found key such as
							// "17" gives 17 and skips the insert. Text with no leading digits
							// gives 0 and leads to the insert. Only a value of 0 or less counts as
							// not found.
							if (Val(glngAssNo) <= 0)
							{
								// The statement is built in four pieces. The column list and the @
								// placeholders pair up by position, so they must stay in the same
								// order, and each placeholder needs a parameter of the same name
								// below, or the insert fails when executed.
								TPITRMod1.strsql = "insert into AssesseeInfo(FirstName,MiddleName,LastName,FatherName,AssesseeName,PAN,DOB,ResidentialStatus,";
								TPITRMod1.strsql += "PAFlat,PAPremises,PARoad,PAArea,PATown,PADistrict,PAState,PAPin,PAMobileNo,eFileMail,status,AadharNo,AuthName,AuthFName,AuthPAN,AuthCap,EmpCat)";
								TPITRMod1.strsql += "values(@FirstName,@MiddleName,@LastName,@FatherName,@AssesseeName,@PAN,@DOB,@ResidentialStatus,";
								TPITRMod1.strsql += "@PAFlat,@PAPremises,@PARoad,@PAArea,@PATown,@PADistrict,@PAState,@PAPin,@PAMobileNo,@eFileMail,@status,@AadharNo,@AuthName,@AuthFName,@AuthPAN,@AuthCap,@EmpCat)";

								// @@Identity returns the last identity value made in this
								// connection's session. That is why it is sent on the same
								// connection straight after the insert, with no other insert in
								// between.
								string strSQL2 = "Select @@Identity";
								// Opens the shared connection only if it is not already open. This
								// method does not close it afterwards, so later work can keep
								// using it.
								if (TPITRMod1.cnTPIT.State != ConnectionState.Open) { TPITRMod1.cnTPIT.Open(); }
								SqlCommand cmd = default(SqlCommand);
								cmd = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
								cmd.Parameters.AddWithValue("FirstName", MyProject.Forms.frmITR1_25.txtFirstName.Text);
								cmd.Parameters.AddWithValue("MiddleName", MyProject.Forms.frmITR1_25.txtMiddleName.Text);
								cmd.Parameters.AddWithValue("LastName", MyProject.Forms.frmITR1_25.txtLastName.Text);
								cmd.Parameters.AddWithValue("FatherName", MyProject.Forms.frmITR1_25.txtFatherName.Text);
								// AssesseeName joins the trimmed first, middle and last names with
								// single spaces, then trims only the ends. An empty middle name
								// therefore leaves two spaces inside: "A", "", "B" gives "A  B".
								cmd.Parameters.AddWithValue("AssesseeName", (MyProject.Forms.frmITR1_25.txtFirstName.Text.Trim() + " " + MyProject.Forms.frmITR1_25.txtMiddleName.Text.Trim() + " " + MyProject.Forms.frmITR1_25.txtLastName.Text.Trim()).Trim());
								cmd.Parameters.AddWithValue("PAN", MyProject.Forms.frmITR1_25.txtPAN.Text);
								// DOB is sent as the masked box's Text, a string, rather than as a
								// parsed date value.
								cmd.Parameters.AddWithValue("DOB", MyProject.Forms.frmITR1_25.mskDOB.Text);
								cmd.Parameters.AddWithValue("AadharNo", MyProject.Forms.frmITR1_25.txtAadharNo.Text);
								// Form 1 fixes status to "Individual" and, on the next line,
								// ResidentialStatus to "Resident" instead of reading either from
								// the form.
								cmd.Parameters.AddWithValue("status", "Individual");
								cmd.Parameters.AddWithValue("ResidentialStatus", "Resident");
								cmd.Parameters.AddWithValue("PAFlat", MyProject.Forms.frmITR1_25.txtAddress1.Text);
								cmd.Parameters.AddWithValue("PAPremises", MyProject.Forms.frmITR1_25.txtAddress2.Text);
								cmd.Parameters.AddWithValue("PARoad", MyProject.Forms.frmITR1_25.txtAddress3.Text);
								cmd.Parameters.AddWithValue("PAArea", MyProject.Forms.frmITR1_25.txtAddress4.Text);
								// PATown and PADistrict both receive txtCity.Text; the form has no
								// separate district box used here.
								cmd.Parameters.AddWithValue("PATown", MyProject.Forms.frmITR1_25.txtCity.Text);
								cmd.Parameters.AddWithValue("PADistrict", MyProject.Forms.frmITR1_25.txtCity.Text);
								cmd.Parameters.AddWithValue("PAState", MyProject.Forms.frmITR1_25.cboState.Text);
								cmd.Parameters.AddWithValue("PAPin", MyProject.Forms.frmITR1_25.txtPIN.Text);
								cmd.Parameters.AddWithValue("PAMobileNo", MyProject.Forms.frmITR1_25.txtMobileNo1.Text);
								cmd.Parameters.AddWithValue("eFileMail", MyProject.Forms.frmITR1_25.txtEmail.Text);
								// The authorised signatory's name comes from txtFullName, while
								// AuthFName on the next line reuses the assessee's own father name
								// box.
								cmd.Parameters.AddWithValue("AuthName", MyProject.Forms.frmITR1_25.txtFullName.Text);
								cmd.Parameters.AddWithValue("AuthFName", MyProject.Forms.frmITR1_25.txtFatherName.Text);
								cmd.Parameters.AddWithValue("AuthPAN", MyProject.Forms.frmITR1_25.txtVerificationPAN.Text);
								cmd.Parameters.AddWithValue("AuthCap", MyProject.Forms.frmITR1_25.cboCapacity.Text);
								// EmpCat appears only in form 1's insert; the other three forms'
								// statements have no such column.
								cmd.Parameters.AddWithValue("EmpCat", MyProject.Forms.frmITR1_25.cboEmployerCategory.Text);
								// Runs the insert. There is no try/catch, so a database error here
								// leaves the method before the identity query and the bank loop,
								// and no bank rows are written.
								cmd.ExecuteNonQuery();
								// The same command object is reused with new text, which keeps the
								// connection that @@Identity needs. The insert's parameters stay
								// attached, but the identity query names none of them.
								cmd.CommandText = strSQL2;
								// The identity comes back as an object and is converted to text so
								// it can share glngAssNo with the lookup result.
								glngAssNo = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(cmd.ExecuteScalar());
								// Walks grid rows from index 0 to NonEmptyRowCount - 1. With a
								// count of 0 the test 0 <= -1 fails at once and no bank rows are
								// written. The loop variable is a short.
								for (short i = 0; i <= MyProject.Forms.frmITR1_25.sprSchBA_Sheet1.NonEmptyRowCount - 1; i++)
								{
									// Rows whose first column is blank are skipped. For example,
									// with three counted rows where row 1 has no first-column
									// text, only rows 0 and 2 become Bank rows.
									if (MyProject.Forms.frmITR1_25.sprSchBA_Sheet1.Cells[i, 0].Text != "")
									{
										TPITRMod1.strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber)values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber)";
										// Each bank row gets a fresh command, so its four
										// parameters do not pile up on the previous row's command.
										cmd = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
										// The new AssesseeNo links each bank row to the assessee
										// just inserted. Val passes it as a number rather than as
										// the identity text.
										cmd.Parameters.AddWithValue("@AssesseeNo", Val(glngAssNo));
										// Grid column 0 feeds IFSCCode, column 1 BankName and
										// column 2 AccountNumber. The parameters are added in a
										// different order from the placeholders, but they are
										// matched by name.
										cmd.Parameters.AddWithValue("@IFSCCode", MyProject.Forms.frmITR1_25.sprSchBA_Sheet1.Cells[i, 0].Text);
										cmd.Parameters.AddWithValue("@BankName", MyProject.Forms.frmITR1_25.sprSchBA_Sheet1.Cells[i, 1].Text);
										cmd.Parameters.AddWithValue("@AccountNumber", MyProject.Forms.frmITR1_25.sprSchBA_Sheet1.Cells[i, 2].Text);
										cmd.ExecuteNonQuery();
									}
								}
							}
						}
						else if (Val(glngAssNo) <= 0)
						{
							// The MySQL branch repeats the SQL Server insert for form 1 with the
							// same columns and placeholders, sent through a MySqlCommand on
							// cnTPITMysql.
							TPITRMod1.strsql = "insert into AssesseeInfo(FirstName,MiddleName,LastName,FatherName,AssesseeName,PAN,DOB,ResidentialStatus,";
							TPITRMod1.strsql += "PAFlat,PAPremises,PARoad,PAArea,PATown,PADistrict,PAState,PAPin,PAMobileNo,eFileMail,status,AadharNo,AuthName,AuthFName,AuthPAN,AuthCap,EmpCat)";
							TPITRMod1.strsql += "values(@FirstName,@MiddleName,@LastName,@FatherName,@AssesseeName,@PAN,@DOB,@ResidentialStatus,";
							TPITRMod1.strsql += "@PAFlat,@PAPremises,@PARoad,@PAArea,@PATown,@PADistrict,@PAState,@PAPin,@PAMobileNo,@eFileMail,@status,@AadharNo,@AuthName,@AuthFName,@AuthPAN,@AuthCap,@EmpCat)";

							// MySQL accepts @@identity as another name for LAST_INSERT_ID(), the
							// id from the latest insert on this connection, so the same query text
							// serves both providers.
							string strSQL2 = "Select @@Identity";
							// Opened only when needed and not closed here, as with cnTPIT in the
							// other branch.
							if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open) { TPITRMod1.cnTPITMysql.Open(); }
							MySqlCommand cmd = default(MySqlCommand);
							cmd = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
							cmd.Parameters.AddWithValue("FirstName", MyProject.Forms.frmITR1_25.txtFirstName.Text);
							cmd.Parameters.AddWithValue("MiddleName", MyProject.Forms.frmITR1_25.txtMiddleName.Text);
							cmd.Parameters.AddWithValue("LastName", MyProject.Forms.frmITR1_25.txtLastName.Text);
							cmd.Parameters.AddWithValue("FatherName", MyProject.Forms.frmITR1_25.txtFatherName.Text);
							cmd.Parameters.AddWithValue("AssesseeName", (MyProject.Forms.frmITR1_25.txtFirstName.Text.Trim() + " " + MyProject.Forms.frmITR1_25.txtMiddleName.Text.Trim() + " " + MyProject.Forms.frmITR1_25.txtLastName.Text.Trim()).Trim());
							cmd.Parameters.AddWithValue("PAN", MyProject.Forms.frmITR1_25.txtPAN.Text);
							cmd.Parameters.AddWithValue("DOB", MyProject.Forms.frmITR1_25.mskDOB.Text);
							cmd.Parameters.AddWithValue("AadharNo", MyProject.Forms.frmITR1_25.txtAadharNo.Text);
							cmd.Parameters.AddWithValue("status", "Individual");
							cmd.Parameters.AddWithValue("ResidentialStatus", "Resident");
							cmd.Parameters.AddWithValue("PAFlat", MyProject.Forms.frmITR1_25.txtAddress1.Text);
							cmd.Parameters.AddWithValue("PAPremises", MyProject.Forms.frmITR1_25.txtAddress2.Text);
							cmd.Parameters.AddWithValue("PARoad", MyProject.Forms.frmITR1_25.txtAddress3.Text);
							cmd.Parameters.AddWithValue("PAArea", MyProject.Forms.frmITR1_25.txtAddress4.Text);
							cmd.Parameters.AddWithValue("PATown", MyProject.Forms.frmITR1_25.txtCity.Text);
							cmd.Parameters.AddWithValue("PADistrict", MyProject.Forms.frmITR1_25.txtCity.Text);
							cmd.Parameters.AddWithValue("PAState", MyProject.Forms.frmITR1_25.cboState.Text);
							cmd.Parameters.AddWithValue("PAPin", MyProject.Forms.frmITR1_25.txtPIN.Text);
							cmd.Parameters.AddWithValue("PAMobileNo", MyProject.Forms.frmITR1_25.txtMobileNo1.Text);
							cmd.Parameters.AddWithValue("eFileMail", MyProject.Forms.frmITR1_25.txtEmail.Text);
							cmd.Parameters.AddWithValue("AuthName", MyProject.Forms.frmITR1_25.txtFullName.Text);
							cmd.Parameters.AddWithValue("AuthFName", MyProject.Forms.frmITR1_25.txtFatherName.Text);
							cmd.Parameters.AddWithValue("AuthPAN", MyProject.Forms.frmITR1_25.txtVerificationPAN.Text);
							cmd.Parameters.AddWithValue("AuthCap", MyProject.Forms.frmITR1_25.cboCapacity.Text);
							cmd.Parameters.AddWithValue("EmpCat", MyProject.Forms.frmITR1_25.cboEmployerCategory.Text);
							// Runs the MySQL insert; an error here ends the method before any bank
							// row is written.
							cmd.ExecuteNonQuery();
							cmd.CommandText = strSQL2;
							// Reads the new key from the same command, so the identity query runs
							// on the connection that made the insert.
							glngAssNo = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(cmd.ExecuteScalar());
							// Same bank-grid walk as the SQL Server branch, writing each non-blank
							// row through cnTPITMysql.
							for (short i = 0; i <= MyProject.Forms.frmITR1_25.sprSchBA_Sheet1.NonEmptyRowCount - 1; i++)
							{
								if (MyProject.Forms.frmITR1_25.sprSchBA_Sheet1.Cells[i, 0].Text != "")
								{
									TPITRMod1.strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber)values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber)";
									cmd = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
									// Each Bank row carries the new MySQL key as its AssesseeNo.
									cmd.Parameters.AddWithValue("@AssesseeNo", Val(glngAssNo));
									cmd.Parameters.AddWithValue("@IFSCCode", MyProject.Forms.frmITR1_25.sprSchBA_Sheet1.Cells[i, 0].Text);
									cmd.Parameters.AddWithValue("@BankName", MyProject.Forms.frmITR1_25.sprSchBA_Sheet1.Cells[i, 1].Text);
									cmd.Parameters.AddWithValue("@AccountNumber", MyProject.Forms.frmITR1_25.sprSchBA_Sheet1.Cells[i, 2].Text);
									cmd.ExecuteNonQuery();
								}
							}
						}
						// Case 1 ends with glngAssNo holding either the looked-up number or the
						// newly created one.
						break;
					}
				case "4":
					{
						// Case 4 repeats the lookup for frmITR4_25, quoting the PAN the same way
						// as case 1.
						TPITRMod1.strsql = "select AssesseeNo from AssesseeInfo where PAN='" + MyProject.Forms.frmITR4_25.txtPAN.Text.Trim().Replace("'", "''") + "'";
						glngAssNo = Connect.Getsqlvalue(TPITRMod1.strsql).ToString();
						if (TPITRMod1.blnIsMySql == false)
						{
							if (Val(glngAssNo) <= 0)
							{
								// Form 4's insert drops EmpCat and adds PASTDCode, PAPhone,
								// RAMobile, CountryName and ZipCode. The column list now spans
								// three pieces and must stay aligned with the three value pieces
								// that follow.
								TPITRMod1.strsql = "insert into AssesseeInfo(FirstName,MiddleName,LastName,FatherName,AssesseeName,PAN,DOB,ResidentialStatus,";
								TPITRMod1.strsql += "PAFlat,PAPremises,PARoad,PAArea,PATown,PADistrict,PAState,PAPin,PAMobileNo,eFileMail,status,AadharNo,AuthName,AuthFName,AuthPAN,AuthCap,";
								TPITRMod1.strsql += "PASTDCode,PAPhone,RAMobile,CountryName,ZipCode)";
								TPITRMod1.strsql += "values(@FirstName,@MiddleName,@LastName,@FatherName,@AssesseeName,@PAN,@DOB,@ResidentialStatus,";
								TPITRMod1.strsql += "@PAFlat,@PAPremises,@PARoad,@PAArea,@PATown,@PADistrict,@PAState,@PAPin,@PAMobileNo,@eFileMail,@status,@AadharNo,@AuthName,@AuthFName,@AuthPAN,@AuthCap,";
								TPITRMod1.strsql += "@PASTDCode,@PAPhone,@RAMobile,@CountryName,@ZipCode)";

								// Same identity query as case 1, sent after this insert on cnTPIT.
								string strSQL2 = "Select @@Identity";
								if (TPITRMod1.cnTPIT.State != ConnectionState.Open) { TPITRMod1.cnTPIT.Open(); }
								SqlCommand cmd = default(SqlCommand);
								cmd = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
								cmd.Parameters.AddWithValue("FirstName", MyProject.Forms.frmITR4_25.txtFirstName.Text);
								cmd.Parameters.AddWithValue("MiddleName", MyProject.Forms.frmITR4_25.txtMiddleName.Text);
								cmd.Parameters.AddWithValue("LastName", MyProject.Forms.frmITR4_25.txtLastName.Text);
								cmd.Parameters.AddWithValue("FatherName", MyProject.Forms.frmITR4_25.txtFatherName.Text);
								// The combined name is built exactly as in form 1, from this
								// form's three name boxes.
								cmd.Parameters.AddWithValue("AssesseeName", (MyProject.Forms.frmITR4_25.txtFirstName.Text.Trim() + " " + MyProject.Forms.frmITR4_25.txtMiddleName.Text.Trim() + " " + MyProject.Forms.frmITR4_25.txtLastName.Text.Trim()).Trim());
								cmd.Parameters.AddWithValue("PAN", MyProject.Forms.frmITR4_25.txtPAN.Text);
								cmd.Parameters.AddWithValue("DOB", MyProject.Forms.frmITR4_25.mskDOB.Text);
								cmd.Parameters.AddWithValue("AadharNo", MyProject.Forms.frmITR4_25.txtAadharNo.Text);
								// Unlike form 1, status comes from the form's cboStatus, while
								// ResidentialStatus is still fixed to "Resident" further down.
								cmd.Parameters.AddWithValue("status", MyProject.Forms.frmITR4_25.cboStatus.Text);
								cmd.Parameters.AddWithValue("PAFlat", MyProject.Forms.frmITR4_25.txtAddress1.Text);
								cmd.Parameters.AddWithValue("PAPremises", MyProject.Forms.frmITR4_25.txtAddress2.Text);
								cmd.Parameters.AddWithValue("PARoad", MyProject.Forms.frmITR4_25.txtAddress3.Text);
								cmd.Parameters.AddWithValue("PAArea", MyProject.Forms.frmITR4_25.txtAddress4.Text);
								cmd.Parameters.AddWithValue("PATown", MyProject.Forms.frmITR4_25.txtCity.Text);
								cmd.Parameters.AddWithValue("PADistrict", MyProject.Forms.frmITR4_25.txtCity.Text);
								cmd.Parameters.AddWithValue("PAState", MyProject.Forms.frmITR4_25.cboState.Text);
								cmd.Parameters.AddWithValue("PAPin", MyProject.Forms.frmITR4_25.txtPIN.Text);
								// ResidentialStatus is added here, later than its place in the
								// column list. Order does not matter because parameters are
								// matched by name, not position.
								cmd.Parameters.AddWithValue("ResidentialStatus", "Resident");
								// STD code and phone number fill the PASTDCode and PAPhone
								// columns, which form 1's statement lacks.
								cmd.Parameters.AddWithValue("PASTDCode", MyProject.Forms.frmITR4_25.txtSTDCode.Text);
								cmd.Parameters.AddWithValue("PAPhone", MyProject.Forms.frmITR4_25.txtPhoneNo.Text);
								cmd.Parameters.AddWithValue("PAMobileNo", MyProject.Forms.frmITR4_25.txtMobileNo1.Text);
								// The second mobile box feeds RAMobile, while the first feeds
								// PAMobileNo.
								cmd.Parameters.AddWithValue("RAMobile", MyProject.Forms.frmITR4_25.txtMobileNo2.Text);
								cmd.Parameters.AddWithValue("eFileMail", MyProject.Forms.frmITR4_25.txtEmail.Text);
								cmd.Parameters.AddWithValue("AuthName", MyProject.Forms.frmITR4_25.txtFullName.Text);
								cmd.Parameters.AddWithValue("AuthFName", MyProject.Forms.frmITR4_25.txtFatherName.Text);
								cmd.Parameters.AddWithValue("AuthPAN", MyProject.Forms.frmITR4_25.txtVerificationPAN.Text);
								cmd.Parameters.AddWithValue("AuthCap", MyProject.Forms.frmITR4_25.cboCapacity.Text);
								// CountryName and ZipCode take the text of the form's country
								// combo and zip box.
								cmd.Parameters.AddWithValue("CountryName", MyProject.Forms.frmITR4_25.cboCountry.Text);
								cmd.Parameters.AddWithValue("ZipCode", MyProject.Forms.frmITR4_25.txtZipCode.Text);
								cmd.ExecuteNonQuery();
								cmd.CommandText = strSQL2;
								// glngAssNo now holds the new key, replacing the lookup text that
								// tested as not found.
								glngAssNo = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(cmd.ExecuteScalar());
								// Writes one Bank row for each counted row of form 4's grid whose
								// first column is not blank.
								for (short i = 0; i <= MyProject.Forms.frmITR4_25.sprSchBA_Sheet1.NonEmptyRowCount - 1; i++)
								{
									if (MyProject.Forms.frmITR4_25.sprSchBA_Sheet1.Cells[i, 0].Text != "")
									{
										TPITRMod1.strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber)values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber)";
										cmd = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
										// Links the bank row to the new form 4 assessee through
										// the number parsed from the identity text.
										cmd.Parameters.AddWithValue("@AssesseeNo", Val(glngAssNo));
										cmd.Parameters.AddWithValue("@IFSCCode", MyProject.Forms.frmITR4_25.sprSchBA_Sheet1.Cells[i, 0].Text);
										cmd.Parameters.AddWithValue("@BankName", MyProject.Forms.frmITR4_25.sprSchBA_Sheet1.Cells[i, 1].Text);
										cmd.Parameters.AddWithValue("@AccountNumber", MyProject.Forms.frmITR4_25.sprSchBA_Sheet1.Cells[i, 2].Text);
										cmd.ExecuteNonQuery();
									}
								}
							}
						}
						else if (Val(glngAssNo) <= 0)
						{
							// The MySQL insert for form 4 uses the same 30 columns and
							// placeholders as the SQL Server one above.
							TPITRMod1.strsql = "insert into AssesseeInfo(FirstName,MiddleName,LastName,FatherName,AssesseeName,PAN,DOB,ResidentialStatus,";
							TPITRMod1.strsql += "PAFlat,PAPremises,PARoad,PAArea,PATown,PADistrict,PAState,PAPin,PAMobileNo,eFileMail,status,AadharNo,AuthName,AuthFName,AuthPAN,AuthCap,";
							TPITRMod1.strsql += "PASTDCode,PAPhone,RAMobile,CountryName,ZipCode)";
							TPITRMod1.strsql += "values(@FirstName,@MiddleName,@LastName,@FatherName,@AssesseeName,@PAN,@DOB,@ResidentialStatus,";
							TPITRMod1.strsql += "@PAFlat,@PAPremises,@PARoad,@PAArea,@PATown,@PADistrict,@PAState,@PAPin,@PAMobileNo,@eFileMail,@status,@AadharNo,@AuthName,@AuthFName,@AuthPAN,@AuthCap,";
							TPITRMod1.strsql += "@PASTDCode,@PAPhone,@RAMobile,@CountryName,@ZipCode)";

							string strSQL2 = "Select @@Identity";
							// The MySQL connection must be open before the command runs and stays
							// open afterwards.
							if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open) { TPITRMod1.cnTPITMysql.Open(); }
							MySqlCommand cmd = default(MySqlCommand);
							cmd = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
							cmd.Parameters.AddWithValue("FirstName", MyProject.Forms.frmITR4_25.txtFirstName.Text);
							cmd.Parameters.AddWithValue("MiddleName", MyProject.Forms.frmITR4_25.txtMiddleName.Text);
							cmd.Parameters.AddWithValue("LastName", MyProject.Forms.frmITR4_25.txtLastName.Text);
							cmd.Parameters.AddWithValue("FatherName", MyProject.Forms.frmITR4_25.txtFatherName.Text);
							cmd.Parameters.AddWithValue("AssesseeName", (MyProject.Forms.frmITR4_25.txtFirstName.Text.Trim() + " " + MyProject.Forms.frmITR4_25.txtMiddleName.Text.Trim() + " " + MyProject.Forms.frmITR4_25.txtLastName.Text.Trim()).Trim());
							cmd.Parameters.AddWithValue("PAN", MyProject.Forms.frmITR4_25.txtPAN.Text);
							cmd.Parameters.AddWithValue("DOB", MyProject.Forms.frmITR4_25.mskDOB.Text);
							cmd.Parameters.AddWithValue("AadharNo", MyProject.Forms.frmITR4_25.txtAadharNo.Text);
							// status again comes from cboStatus, with ResidentialStatus fixed to
							// "Resident" a few lines below.
							cmd.Parameters.AddWithValue("status", MyProject.Forms.frmITR4_25.cboStatus.Text);
							cmd.Parameters.AddWithValue("PAFlat", MyProject.Forms.frmITR4_25.txtAddress1.Text);
							cmd.Parameters.AddWithValue("PAPremises", MyProject.Forms.frmITR4_25.txtAddress2.Text);
							cmd.Parameters.AddWithValue("PARoad", MyProject.Forms.frmITR4_25.txtAddress3.Text);
							cmd.Parameters.AddWithValue("PAArea", MyProject.Forms.frmITR4_25.txtAddress4.Text);
							cmd.Parameters.AddWithValue("PATown", MyProject.Forms.frmITR4_25.txtCity.Text);
							cmd.Parameters.AddWithValue("PADistrict", MyProject.Forms.frmITR4_25.txtCity.Text);
							cmd.Parameters.AddWithValue("PAState", MyProject.Forms.frmITR4_25.cboState.Text);
							cmd.Parameters.AddWithValue("PAPin", MyProject.Forms.frmITR4_25.txtPIN.Text);
							cmd.Parameters.AddWithValue("ResidentialStatus", "Resident");
							cmd.Parameters.AddWithValue("PASTDCode", MyProject.Forms.frmITR4_25.txtSTDCode.Text);
							cmd.Parameters.AddWithValue("PAPhone", MyProject.Forms.frmITR4_25.txtPhoneNo.Text);
							cmd.Parameters.AddWithValue("PAMobileNo", MyProject.Forms.frmITR4_25.txtMobileNo1.Text);
							cmd.Parameters.AddWithValue("RAMobile", MyProject.Forms.frmITR4_25.txtMobileNo2.Text);
							cmd.Parameters.AddWithValue("eFileMail", MyProject.Forms.frmITR4_25.txtEmail.Text);
							cmd.Parameters.AddWithValue("AuthName", MyProject.Forms.frmITR4_25.txtFullName.Text);
							cmd.Parameters.AddWithValue("AuthFName", MyProject.Forms.frmITR4_25.txtFatherName.Text);
							cmd.Parameters.AddWithValue("AuthPAN", MyProject.Forms.frmITR4_25.txtVerificationPAN.Text);
							cmd.Parameters.AddWithValue("AuthCap", MyProject.Forms.frmITR4_25.cboCapacity.Text);
							cmd.Parameters.AddWithValue("CountryName", MyProject.Forms.frmITR4_25.cboCountry.Text);
							cmd.Parameters.AddWithValue("ZipCode", MyProject.Forms.frmITR4_25.txtZipCode.Text);
							cmd.ExecuteNonQuery();
							cmd.CommandText = strSQL2;
							// Stores the MySQL-generated key for both the bank rows and the return
							// value.
							glngAssNo = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(cmd.ExecuteScalar());

							// With no counted rows the loop body never runs and only the
							// AssesseeInfo row exists for this PAN.
							for (short i = 0; i <= MyProject.Forms.frmITR4_25.sprSchBA_Sheet1.NonEmptyRowCount - 1; i++)
							{
								if (MyProject.Forms.frmITR4_25.sprSchBA_Sheet1.Cells[i, 0].Text != "")
								{
									TPITRMod1.strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber)values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber)";
									cmd = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
									// Bank rows reference the new key, not the lookup result,
									// which tested as 0 or less.
									cmd.Parameters.AddWithValue("@AssesseeNo", Val(glngAssNo));
									cmd.Parameters.AddWithValue("@IFSCCode", MyProject.Forms.frmITR4_25.sprSchBA_Sheet1.Cells[i, 0].Text);
									cmd.Parameters.AddWithValue("@BankName", MyProject.Forms.frmITR4_25.sprSchBA_Sheet1.Cells[i, 1].Text);
									cmd.Parameters.AddWithValue("@AccountNumber", MyProject.Forms.frmITR4_25.sprSchBA_Sheet1.Cells[i, 2].Text);
									cmd.ExecuteNonQuery();
								}
							}
						}
						// Case 4 ends here with glngAssNo holding the found or new number.
						break;
					}
				case "2":
					{
						// Case 2 reads the PAN from frmITR2_25 for the same lookup.
						TPITRMod1.strsql = "select AssesseeNo from AssesseeInfo where PAN='" + MyProject.Forms.frmITR2_25.txtPAN.Text.Trim().Replace("'", "''") + "'";
						glngAssNo = Connect.Getsqlvalue(TPITRMod1.strsql).ToString();
						if (TPITRMod1.blnIsMySql == false)
						{
							if (Val(glngAssNo) <= 0)
							{
								// Forms 2 and 3 add a second email column eMail2 next to
								// eFileMail, and keep the RAMobile, country, zip, STD code and
								// phone columns of form 4.
								TPITRMod1.strsql = "insert into AssesseeInfo(FirstName,MiddleName,LastName,FatherName,AssesseeName,PAN,DOB,ResidentialStatus,";
								TPITRMod1.strsql += "PAFlat,PAPremises,PARoad,PAArea,PATown,PADistrict,PAState,PAPin,PAMobileNo,RAMobile,eFileMail,eMail2,status,AadharNo,AuthName,AuthFName,AuthPAN,";
								TPITRMod1.strsql += "AuthCap,CountryName,ZipCode,PASTDCode,PAPhone)";
								TPITRMod1.strsql += "values(@FirstName,@MiddleName,@LastName,@FatherName,@AssesseeName,@PAN,@DOB,@ResidentialStatus,";
								TPITRMod1.strsql += "@PAFlat,@PAPremises,@PARoad,@PAArea,@PATown,@PADistrict,@PAState,@PAPin,@PAMobileNo,@RAMobile,@eFileMail,@eMail2,@status,@AadharNo,@AuthName,@AuthFName,@AuthPAN,";
								TPITRMod1.strsql += "@AuthCap,@CountryName,@ZipCode,@PASTDCode,@PAPhone)";

								string strSQL2 = "Select @@Identity";
								// Opens cnTPIT only when it is not already open; later statements
								// in this case reuse it.
								if (TPITRMod1.cnTPIT.State != ConnectionState.Open) { TPITRMod1.cnTPIT.Open(); }
								SqlCommand cmd = default(SqlCommand);
								cmd = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
								cmd.Parameters.AddWithValue("FirstName", MyProject.Forms.frmITR2_25.txtFirstName.Text);
								cmd.Parameters.AddWithValue("MiddleName", MyProject.Forms.frmITR2_25.txtMiddleName.Text);
								cmd.Parameters.AddWithValue("LastName", MyProject.Forms.frmITR2_25.txtLastName.Text);
								cmd.Parameters.AddWithValue("FatherName", MyProject.Forms.frmITR2_25.txtFatherName.Text);
								// Joins form 2's name parts the same way as the other forms; a
								// missing last name leaves a single trailing space that the outer
								// Trim removes.
								cmd.Parameters.AddWithValue("AssesseeName", (MyProject.Forms.frmITR2_25.txtFirstName.Text.Trim() + " " + MyProject.Forms.frmITR2_25.txtMiddleName.Text.Trim() + " " + MyProject.Forms.frmITR2_25.txtLastName.Text.Trim()).Trim());
								cmd.Parameters.AddWithValue("PAN", MyProject.Forms.frmITR2_25.txtPAN.Text);
								cmd.Parameters.AddWithValue("DOB", MyProject.Forms.frmITR2_25.mskDOB.Text);
								cmd.Parameters.AddWithValue("AadharNo", MyProject.Forms.frmITR2_25.txtAadharNo.Text);
								// Forms 2 and 3 are the only cases that read both status and
								// ResidentialStatus from combo boxes rather than fixing
								// ResidentialStatus.
								cmd.Parameters.AddWithValue("status", MyProject.Forms.frmITR2_25.cboStatus.Text);
								cmd.Parameters.AddWithValue("ResidentialStatus", MyProject.Forms.frmITR2_25.cboResStatus.Text);
								cmd.Parameters.AddWithValue("PAFlat", MyProject.Forms.frmITR2_25.txtAddress1.Text);
								cmd.Parameters.AddWithValue("PAPremises", MyProject.Forms.frmITR2_25.txtAddress2.Text);
								cmd.Parameters.AddWithValue("PARoad", MyProject.Forms.frmITR2_25.txtAddress3.Text);
								cmd.Parameters.AddWithValue("PAArea", MyProject.Forms.frmITR2_25.txtAddress4.Text);
								cmd.Parameters.AddWithValue("PATown", MyProject.Forms.frmITR2_25.txtCity.Text);
								cmd.Parameters.AddWithValue("PADistrict", MyProject.Forms.frmITR2_25.txtCity.Text);
								cmd.Parameters.AddWithValue("PAState", MyProject.Forms.frmITR2_25.cboState.Text);
								cmd.Parameters.AddWithValue("PAPin", MyProject.Forms.frmITR2_25.txtPIN.Text);
								cmd.Parameters.AddWithValue("PASTDCode", MyProject.Forms.frmITR2_25.txtSTDCode.Text);
								cmd.Parameters.AddWithValue("PAPhone", MyProject.Forms.frmITR2_25.txtPhoneNo.Text);
								cmd.Parameters.AddWithValue("PAMobileNo", MyProject.Forms.frmITR2_25.txtMobileNo1.Text);
								cmd.Parameters.AddWithValue("RAMobile", MyProject.Forms.frmITR2_25.txtMobileNo2.Text);
								// The first and second email boxes map to eFileMail and eMail2
								// respectively.
								cmd.Parameters.AddWithValue("eFileMail", MyProject.Forms.frmITR2_25.txtEmail1.Text);
								cmd.Parameters.AddWithValue("eMail2", MyProject.Forms.frmITR2_25.txtEmail2.Text);
								cmd.Parameters.AddWithValue("AuthName", MyProject.Forms.frmITR2_25.txtFullName.Text);
								cmd.Parameters.AddWithValue("AuthFName", MyProject.Forms.frmITR2_25.txtFatherName.Text);
								cmd.Parameters.AddWithValue("AuthPAN", MyProject.Forms.frmITR2_25.txtVerificationPAN.Text);
								cmd.Parameters.AddWithValue("AuthCap", MyProject.Forms.frmITR2_25.cboCapacity.Text);
								cmd.Parameters.AddWithValue("CountryName", MyProject.Forms.frmITR2_25.cboCountry.Text);
								cmd.Parameters.AddWithValue("ZipCode", MyProject.Forms.frmITR2_25.txtZipCode.Text);
								// The insert must succeed before the identity query, or the loop
								// has no new key to link bank rows to.
								cmd.ExecuteNonQuery();
								cmd.CommandText = strSQL2;
								// Replaces the lookup text with the new identity text; the return
								// statement and the bank loop both read this value.
								glngAssNo = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(cmd.ExecuteScalar());
								// Walks form 2's bank grid with the same index range and blank-row
								// rule as the other forms.
								for (short i = 0; i <= MyProject.Forms.frmITR2_25.sprSchBA_Sheet1.NonEmptyRowCount - 1; i++)
								{
									if (MyProject.Forms.frmITR2_25.sprSchBA_Sheet1.Cells[i, 0].Text != "")
									{
										TPITRMod1.strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber)values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber)";
										cmd = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
										// Val parses the identity text into the number stored as
										// each bank row's AssesseeNo.
										cmd.Parameters.AddWithValue("@AssesseeNo", Val(glngAssNo));
										cmd.Parameters.AddWithValue("@IFSCCode", MyProject.Forms.frmITR2_25.sprSchBA_Sheet1.Cells[i, 0].Text);
										cmd.Parameters.AddWithValue("@BankName", MyProject.Forms.frmITR2_25.sprSchBA_Sheet1.Cells[i, 1].Text);
										cmd.Parameters.AddWithValue("@AccountNumber", MyProject.Forms.frmITR2_25.sprSchBA_Sheet1.Cells[i, 2].Text);
										cmd.ExecuteNonQuery();
									}
								}
							}
						}
						else if (Val(glngAssNo) <= 0)
						{
							// Same column and placeholder lists as the SQL Server insert for form
							// 2, sent through MySqlCommand.
							TPITRMod1.strsql = "insert into AssesseeInfo(FirstName,MiddleName,LastName,FatherName,AssesseeName,PAN,DOB,ResidentialStatus,";
							TPITRMod1.strsql += "PAFlat,PAPremises,PARoad,PAArea,PATown,PADistrict,PAState,PAPin,PAMobileNo,RAMobile,eFileMail,eMail2,status,AadharNo,AuthName,AuthFName,AuthPAN,";
							TPITRMod1.strsql += "AuthCap,CountryName,ZipCode,PASTDCode,PAPhone)";
							TPITRMod1.strsql += "values(@FirstName,@MiddleName,@LastName,@FatherName,@AssesseeName,@PAN,@DOB,@ResidentialStatus,";
							TPITRMod1.strsql += "@PAFlat,@PAPremises,@PARoad,@PAArea,@PATown,@PADistrict,@PAState,@PAPin,@PAMobileNo,@RAMobile,@eFileMail,@eMail2,@status,@AadharNo,@AuthName,@AuthFName,@AuthPAN,";
							TPITRMod1.strsql += "@AuthCap,@CountryName,@ZipCode,@PASTDCode,@PAPhone)";

							string strSQL2 = "Select @@Identity";
							// The MySQL connection is opened on demand and not closed by this
							// method.
							if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open) { TPITRMod1.cnTPITMysql.Open(); }
							MySqlCommand cmd = default(MySqlCommand);
							cmd = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
							cmd.Parameters.AddWithValue("FirstName", MyProject.Forms.frmITR2_25.txtFirstName.Text);
							cmd.Parameters.AddWithValue("MiddleName", MyProject.Forms.frmITR2_25.txtMiddleName.Text);
							cmd.Parameters.AddWithValue("LastName", MyProject.Forms.frmITR2_25.txtLastName.Text);
							cmd.Parameters.AddWithValue("FatherName", MyProject.Forms.frmITR2_25.txtFatherName.Text);
							cmd.Parameters.AddWithValue("AssesseeName", (MyProject.Forms.frmITR2_25.txtFirstName.Text.Trim() + " " + MyProject.Forms.frmITR2_25.txtMiddleName.Text.Trim() + " " + MyProject.Forms.frmITR2_25.txtLastName.Text.Trim()).Trim());
							cmd.Parameters.AddWithValue("PAN", MyProject.Forms.frmITR2_25.txtPAN.Text);
							cmd.Parameters.AddWithValue("DOB", MyProject.Forms.frmITR2_25.mskDOB.Text);
							cmd.Parameters.AddWithValue("AadharNo", MyProject.Forms.frmITR2_25.txtAadharNo.Text);
							// status and ResidentialStatus come from the form's combo boxes, as in
							// the SQL Server branch.
							cmd.Parameters.AddWithValue("status", MyProject.Forms.frmITR2_25.cboStatus.Text);
							cmd.Parameters.AddWithValue("ResidentialStatus", MyProject.Forms.frmITR2_25.cboResStatus.Text);
							cmd.Parameters.AddWithValue("PAFlat", MyProject.Forms.frmITR2_25.txtAddress1.Text);
							cmd.Parameters.AddWithValue("PAPremises", MyProject.Forms.frmITR2_25.txtAddress2.Text);
							cmd.Parameters.AddWithValue("PARoad", MyProject.Forms.frmITR2_25.txtAddress3.Text);
							cmd.Parameters.AddWithValue("PAArea", MyProject.Forms.frmITR2_25.txtAddress4.Text);
							cmd.Parameters.AddWithValue("PATown", MyProject.Forms.frmITR2_25.txtCity.Text);
							cmd.Parameters.AddWithValue("PADistrict", MyProject.Forms.frmITR2_25.txtCity.Text);
							cmd.Parameters.AddWithValue("PAState", MyProject.Forms.frmITR2_25.cboState.Text);
							cmd.Parameters.AddWithValue("PAPin", MyProject.Forms.frmITR2_25.txtPIN.Text);
							cmd.Parameters.AddWithValue("PASTDCode", MyProject.Forms.frmITR2_25.txtSTDCode.Text);
							cmd.Parameters.AddWithValue("PAPhone", MyProject.Forms.frmITR2_25.txtPhoneNo.Text);
							cmd.Parameters.AddWithValue("PAMobileNo", MyProject.Forms.frmITR2_25.txtMobileNo1.Text);
							cmd.Parameters.AddWithValue("RAMobile", MyProject.Forms.frmITR2_25.txtMobileNo2.Text);
							cmd.Parameters.AddWithValue("eFileMail", MyProject.Forms.frmITR2_25.txtEmail1.Text);
							cmd.Parameters.AddWithValue("eMail2", MyProject.Forms.frmITR2_25.txtEmail2.Text);
							cmd.Parameters.AddWithValue("AuthName", MyProject.Forms.frmITR2_25.txtFullName.Text);
							cmd.Parameters.AddWithValue("AuthFName", MyProject.Forms.frmITR2_25.txtFatherName.Text);
							cmd.Parameters.AddWithValue("AuthPAN", MyProject.Forms.frmITR2_25.txtVerificationPAN.Text);
							cmd.Parameters.AddWithValue("AuthCap", MyProject.Forms.frmITR2_25.cboCapacity.Text);
							cmd.Parameters.AddWithValue("CountryName", MyProject.Forms.frmITR2_25.cboCountry.Text);
							cmd.Parameters.AddWithValue("ZipCode", MyProject.Forms.frmITR2_25.txtZipCode.Text);
							cmd.ExecuteNonQuery();
							cmd.CommandText = strSQL2;
							// The new MySQL key goes into glngAssNo, ready for the bank rows and
							// the return value.
							glngAssNo = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(cmd.ExecuteScalar());
							// Inserts form 2's non-blank bank rows on the MySQL connection, one
							// command per row.
							for (short i = 0; i <= MyProject.Forms.frmITR2_25.sprSchBA_Sheet1.NonEmptyRowCount - 1; i++)
							{
								if (MyProject.Forms.frmITR2_25.sprSchBA_Sheet1.Cells[i, 0].Text != "")
								{
									TPITRMod1.strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber)values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber)";
									cmd = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
									cmd.Parameters.AddWithValue("@AssesseeNo", Val(glngAssNo));
									cmd.Parameters.AddWithValue("@IFSCCode", MyProject.Forms.frmITR2_25.sprSchBA_Sheet1.Cells[i, 0].Text);
									cmd.Parameters.AddWithValue("@BankName", MyProject.Forms.frmITR2_25.sprSchBA_Sheet1.Cells[i, 1].Text);
									cmd.Parameters.AddWithValue("@AccountNumber", MyProject.Forms.frmITR2_25.sprSchBA_Sheet1.Cells[i, 2].Text);
									cmd.ExecuteNonQuery();
								}
							}
						}
						// Case 2 ends with glngAssNo holding the found or new number.
						break;
					}
				case "3":
					{
						// Case 3 runs the same PAN lookup against frmITR3_25.
						TPITRMod1.strsql = "select AssesseeNo from AssesseeInfo where PAN='" + MyProject.Forms.frmITR3_25.txtPAN.Text.Trim().Replace("'", "''") + "'";
						glngAssNo = Connect.Getsqlvalue(TPITRMod1.strsql).ToString();
						if (TPITRMod1.blnIsMySql == false)
						{
							if (Val(glngAssNo) <= 0)
							{
								// Form 3's insert has the same columns as form 2's; only the
								// source form differs.
								TPITRMod1.strsql = "insert into AssesseeInfo(FirstName,MiddleName,LastName,FatherName,AssesseeName,PAN,DOB,ResidentialStatus,";
								TPITRMod1.strsql += "PAFlat,PAPremises,PARoad,PAArea,PATown,PADistrict,PAState,PAPin,PAMobileNo,RAMobile,eFileMail,eMail2,status,AadharNo,AuthName,AuthFName,AuthPAN,";
								TPITRMod1.strsql += "AuthCap,CountryName,ZipCode,PASTDCode,PAPhone)";
								TPITRMod1.strsql += "values(@FirstName,@MiddleName,@LastName,@FatherName,@AssesseeName,@PAN,@DOB,@ResidentialStatus,";
								TPITRMod1.strsql += "@PAFlat,@PAPremises,@PARoad,@PAArea,@PATown,@PADistrict,@PAState,@PAPin,@PAMobileNo,@RAMobile,@eFileMail,@eMail2,@status,@AadharNo,@AuthName,@AuthFName,@AuthPAN,";
								TPITRMod1.strsql += "@AuthCap,@CountryName,@ZipCode,@PASTDCode,@PAPhone)";

								string strSQL2 = "Select @@Identity";
								// Opens cnTPIT if needed before the form 3 insert; both the insert
								// and @@Identity run on it.
								if (TPITRMod1.cnTPIT.State != ConnectionState.Open) { TPITRMod1.cnTPIT.Open(); }
								SqlCommand cmd = default(SqlCommand);
								cmd = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
								cmd.Parameters.AddWithValue("FirstName", MyProject.Forms.frmITR3_25.txtFirstName.Text);
								cmd.Parameters.AddWithValue("MiddleName", MyProject.Forms.frmITR3_25.txtMiddleName.Text);
								cmd.Parameters.AddWithValue("LastName", MyProject.Forms.frmITR3_25.txtLastName.Text);
								cmd.Parameters.AddWithValue("FatherName", MyProject.Forms.frmITR3_25.txtFatherName.Text);
								// Builds form 3's AssesseeName from its three trimmed name boxes
								// joined by spaces.
								cmd.Parameters.AddWithValue("AssesseeName", (MyProject.Forms.frmITR3_25.txtFirstName.Text.Trim() + " " + MyProject.Forms.frmITR3_25.txtMiddleName.Text.Trim() + " " + MyProject.Forms.frmITR3_25.txtLastName.Text.Trim()).Trim());
								cmd.Parameters.AddWithValue("PAN", MyProject.Forms.frmITR3_25.txtPAN.Text);
								cmd.Parameters.AddWithValue("DOB", MyProject.Forms.frmITR3_25.mskDOB.Text);
								cmd.Parameters.AddWithValue("AadharNo", MyProject.Forms.frmITR3_25.txtAadharNo.Text);
								// Like form 2, form 3 takes status and ResidentialStatus from its
								// combo boxes.
								cmd.Parameters.AddWithValue("status", MyProject.Forms.frmITR3_25.cboStatus.Text);
								cmd.Parameters.AddWithValue("ResidentialStatus", MyProject.Forms.frmITR3_25.cboResStatus.Text);
								cmd.Parameters.AddWithValue("PAFlat", MyProject.Forms.frmITR3_25.txtAddress1.Text);
								cmd.Parameters.AddWithValue("PAPremises", MyProject.Forms.frmITR3_25.txtAddress2.Text);
								cmd.Parameters.AddWithValue("PARoad", MyProject.Forms.frmITR3_25.txtAddress3.Text);
								cmd.Parameters.AddWithValue("PAArea", MyProject.Forms.frmITR3_25.txtAddress4.Text);
								cmd.Parameters.AddWithValue("PATown", MyProject.Forms.frmITR3_25.txtCity.Text);
								cmd.Parameters.AddWithValue("PADistrict", MyProject.Forms.frmITR3_25.txtCity.Text);
								cmd.Parameters.AddWithValue("PAState", MyProject.Forms.frmITR3_25.cboState.Text);
								cmd.Parameters.AddWithValue("PAPin", MyProject.Forms.frmITR3_25.txtPIN.Text);
								cmd.Parameters.AddWithValue("PASTDCode", MyProject.Forms.frmITR3_25.txtSTDCode.Text);
								cmd.Parameters.AddWithValue("PAPhone", MyProject.Forms.frmITR3_25.txtPhoneNo.Text);
								cmd.Parameters.AddWithValue("PAMobileNo", MyProject.Forms.frmITR3_25.txtMobileNo1.Text);
								cmd.Parameters.AddWithValue("RAMobile", MyProject.Forms.frmITR3_25.txtMobileNo2.Text);
								cmd.Parameters.AddWithValue("eFileMail", MyProject.Forms.frmITR3_25.txtEmail1.Text);
								cmd.Parameters.AddWithValue("eMail2", MyProject.Forms.frmITR3_25.txtEmail2.Text);
								cmd.Parameters.AddWithValue("AuthName", MyProject.Forms.frmITR3_25.txtFullName.Text);
								cmd.Parameters.AddWithValue("AuthFName", MyProject.Forms.frmITR3_25.txtFatherName.Text);
								cmd.Parameters.AddWithValue("AuthPAN", MyProject.Forms.frmITR3_25.txtVerificationPAN.Text);
								cmd.Parameters.AddWithValue("AuthCap", MyProject.Forms.frmITR3_25.cboCapacity.Text);
								cmd.Parameters.AddWithValue("CountryName", MyProject.Forms.frmITR3_25.cboCountry.Text);
								cmd.Parameters.AddWithValue("ZipCode", MyProject.Forms.frmITR3_25.txtZipCode.Text);
								cmd.ExecuteNonQuery();
								cmd.CommandText = strSQL2;
								// Keeps the new form 3 key as text for the bank loop and the final
								// conversion.
								glngAssNo = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(cmd.ExecuteScalar());
								// Form 3's bank grid is read column by column in the same IFSC,
								// bank name, account order as the others.
								for (short i = 0; i <= MyProject.Forms.frmITR3_25.sprSchBA_Sheet1.NonEmptyRowCount - 1; i++)
								{
									if (MyProject.Forms.frmITR3_25.sprSchBA_Sheet1.Cells[i, 0].Text != "")
									{
										TPITRMod1.strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber)values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber)";
										cmd = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
										cmd.Parameters.AddWithValue("@AssesseeNo", Val(glngAssNo));
										cmd.Parameters.AddWithValue("@IFSCCode", MyProject.Forms.frmITR3_25.sprSchBA_Sheet1.Cells[i, 0].Text);
										cmd.Parameters.AddWithValue("@BankName", MyProject.Forms.frmITR3_25.sprSchBA_Sheet1.Cells[i, 1].Text);
										cmd.Parameters.AddWithValue("@AccountNumber", MyProject.Forms.frmITR3_25.sprSchBA_Sheet1.Cells[i, 2].Text);
										cmd.ExecuteNonQuery();
									}
								}
							}
						}
						else
						{
							// This MySQL path is written as an else with a nested if, but behaves
							// like the else-if in the other cases: it inserts only when the lookup
							// value is 0 or less.
							if (Val(glngAssNo) <= 0)
							{
								TPITRMod1.strsql = "insert into AssesseeInfo(FirstName,MiddleName,LastName,FatherName,AssesseeName,PAN,DOB,ResidentialStatus,";
								TPITRMod1.strsql += "PAFlat,PAPremises,PARoad,PAArea,PATown,PADistrict,PAState,PAPin,PAMobileNo,RAMobile,eFileMail,eMail2,status,AadharNo,AuthName,AuthFName,AuthPAN,";
								TPITRMod1.strsql += "AuthCap,CountryName,ZipCode,PASTDCode,PAPhone)";
								TPITRMod1.strsql += "values(@FirstName,@MiddleName,@LastName,@FatherName,@AssesseeName,@PAN,@DOB,@ResidentialStatus,";
								TPITRMod1.strsql += "@PAFlat,@PAPremises,@PARoad,@PAArea,@PATown,@PADistrict,@PAState,@PAPin,@PAMobileNo,@RAMobile,@eFileMail,@eMail2,@status,@AadharNo,@AuthName,@AuthFName,@AuthPAN,";
								TPITRMod1.strsql += "@AuthCap,@CountryName,@ZipCode,@PASTDCode,@PAPhone)";

								string strSQL2 = "Select @@Identity";
								// Opens cnTPITMysql only when it is not already open.
								if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open) { TPITRMod1.cnTPITMysql.Open(); }
								MySqlCommand cmd = default(MySqlCommand);
								cmd = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
								cmd.Parameters.AddWithValue("FirstName", MyProject.Forms.frmITR3_25.txtFirstName.Text);
								cmd.Parameters.AddWithValue("MiddleName", MyProject.Forms.frmITR3_25.txtMiddleName.Text);
								cmd.Parameters.AddWithValue("LastName", MyProject.Forms.frmITR3_25.txtLastName.Text);
								cmd.Parameters.AddWithValue("FatherName", MyProject.Forms.frmITR3_25.txtFatherName.Text);
								cmd.Parameters.AddWithValue("AssesseeName", (MyProject.Forms.frmITR3_25.txtFirstName.Text.Trim() + " " + MyProject.Forms.frmITR3_25.txtMiddleName.Text.Trim() + " " + MyProject.Forms.frmITR3_25.txtLastName.Text.Trim()).Trim());
								cmd.Parameters.AddWithValue("PAN", MyProject.Forms.frmITR3_25.txtPAN.Text);
								cmd.Parameters.AddWithValue("DOB", MyProject.Forms.frmITR3_25.mskDOB.Text);
								cmd.Parameters.AddWithValue("AadharNo", MyProject.Forms.frmITR3_25.txtAadharNo.Text);
								cmd.Parameters.AddWithValue("status", MyProject.Forms.frmITR3_25.cboStatus.Text);
								cmd.Parameters.AddWithValue("ResidentialStatus", MyProject.Forms.frmITR3_25.cboResStatus.Text);
								cmd.Parameters.AddWithValue("PAFlat", MyProject.Forms.frmITR3_25.txtAddress1.Text);
								cmd.Parameters.AddWithValue("PAPremises", MyProject.Forms.frmITR3_25.txtAddress2.Text);
								cmd.Parameters.AddWithValue("PARoad", MyProject.Forms.frmITR3_25.txtAddress3.Text);
								cmd.Parameters.AddWithValue("PAArea", MyProject.Forms.frmITR3_25.txtAddress4.Text);
								cmd.Parameters.AddWithValue("PATown", MyProject.Forms.frmITR3_25.txtCity.Text);
								cmd.Parameters.AddWithValue("PADistrict", MyProject.Forms.frmITR3_25.txtCity.Text);
								cmd.Parameters.AddWithValue("PAState", MyProject.Forms.frmITR3_25.cboState.Text);
								cmd.Parameters.AddWithValue("PAPin", MyProject.Forms.frmITR3_25.txtPIN.Text);
								cmd.Parameters.AddWithValue("PASTDCode", MyProject.Forms.frmITR3_25.txtSTDCode.Text);
								cmd.Parameters.AddWithValue("PAPhone", MyProject.Forms.frmITR3_25.txtPhoneNo.Text);
								cmd.Parameters.AddWithValue("PAMobileNo", MyProject.Forms.frmITR3_25.txtMobileNo1.Text);
								cmd.Parameters.AddWithValue("RAMobile", MyProject.Forms.frmITR3_25.txtMobileNo2.Text);
								// Email boxes 1 and 2 fill eFileMail and eMail2, as in the SQL
								// Server branch.
								cmd.Parameters.AddWithValue("eFileMail", MyProject.Forms.frmITR3_25.txtEmail1.Text);
								cmd.Parameters.AddWithValue("eMail2", MyProject.Forms.frmITR3_25.txtEmail2.Text);
								cmd.Parameters.AddWithValue("AuthName", MyProject.Forms.frmITR3_25.txtFullName.Text);
								cmd.Parameters.AddWithValue("AuthFName", MyProject.Forms.frmITR3_25.txtFatherName.Text);
								cmd.Parameters.AddWithValue("AuthPAN", MyProject.Forms.frmITR3_25.txtVerificationPAN.Text);
								cmd.Parameters.AddWithValue("AuthCap", MyProject.Forms.frmITR3_25.cboCapacity.Text);
								cmd.Parameters.AddWithValue("CountryName", MyProject.Forms.frmITR3_25.cboCountry.Text);
								cmd.Parameters.AddWithValue("ZipCode", MyProject.Forms.frmITR3_25.txtZipCode.Text);
								cmd.ExecuteNonQuery();
								cmd.CommandText = strSQL2;
								// Takes the new key from the same MySQL command right after the
								// insert.
								glngAssNo = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(cmd.ExecuteScalar());
								// Adds one Bank row per counted form 3 grid row whose first column
								// is not blank.
								for (short i = 0; i <= MyProject.Forms.frmITR3_25.sprSchBA_Sheet1.NonEmptyRowCount - 1; i++)
								{
									if (MyProject.Forms.frmITR3_25.sprSchBA_Sheet1.Cells[i, 0].Text != "")
									{
										TPITRMod1.strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber)values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber)";
										cmd = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
										// Links each form 3 bank row to the key just created on
										// the MySQL connection.
										cmd.Parameters.AddWithValue("@AssesseeNo", Val(glngAssNo));
										cmd.Parameters.AddWithValue("@IFSCCode", MyProject.Forms.frmITR3_25.sprSchBA_Sheet1.Cells[i, 0].Text);
										cmd.Parameters.AddWithValue("@BankName", MyProject.Forms.frmITR3_25.sprSchBA_Sheet1.Cells[i, 1].Text);
										cmd.Parameters.AddWithValue("@AccountNumber", MyProject.Forms.frmITR3_25.sprSchBA_Sheet1.Cells[i, 2].Text);
										cmd.ExecuteNonQuery();
									}
								}
							}
						}
						// Case 3 ends with glngAssNo holding the found or new number.
						break;
					}
			}

			// Val turns the text into a double, Math.Round rounds it to the nearest whole number
			// (halves go to the even neighbour) and Convert.ToInt64 makes it a long. For example
			// "42" gives 42. A key found by the lookup and a key from the identity query are
			// returned the same way.
			return Convert.ToInt64(Math.Round(Val(glngAssNo)));
		}
	}
}
