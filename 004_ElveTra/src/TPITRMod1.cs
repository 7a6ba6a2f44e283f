/*
 * Holds the program's shared state and common helpers: the database connection, setting tables,
 * assessee fields and spreadsheet references are static fields that any form can read or set.
 * MakeConnection opens the SQL Server or MySQL connection from strRegConnectionString, depending
 * on blnIsMySql. DITLogin reads the assessee row, fills the upload form and drives a Chrome
 * session through the income tax portal login to the return page for strAY.
 * CreateApplicationSetting must run before AddUpdateApplicationSetting, which changes table 0 and
 * rewrites ApplicationSetting.xml. The rest are small helpers for input checks, spreadsheet rows
 * and Word-to-PDF conversion.
 */
using System;
using Microsoft.VisualBasic;
using System.Collections.Generic;
using System.Data;
using System.Diagnostics;
using System.Drawing;
using System.Windows.Forms;
using System.Runtime.InteropServices;


namespace ElveTra
{
	internal static partial class TPITRMod1
	{
		
				public static DataTable dtAssesseeInfo = new DataTable();
				/// <summary>
				/// Holds the key/value settings table; its first table is the one
				/// AddUpdateApplicationSetting edits and saves.
				/// </summary>
				public static DataSet dsApplicationSetting = new DataSet();
				public static DataTable dtOption = new DataTable();
				public static DataTable dtScheduleSH_AL = new DataTable();
				
				public static int intAssesseeNo;
				public static string strAY;
				public static string strsql;
				public static string strFY;
				
				public static string DBPath;
				public static string ErrorFileName;
				public static string strErrDetails;
				public static string StrSqlConnection;
				
				/// <summary>
				/// Only one of these two connections is opened, chosen by blnIsMySql in
				/// MakeConnection.
				/// </summary>
				public static System.Data.SqlClient.SqlConnection cnTPIT;
				public static MySql.Data.MySqlClient.MySqlConnection cnTPITMysql;
				/// <summary>
				/// Set by InsertRows and DeleteRows to the sheet they last worked on.
				/// </summary>
				public static FarPoint.Win.Spread.SheetView sprSpreadSheet;
				public static Control activeSpread;
				public static int intAuthenticationMode;
				public static string strUserID;
				public static string strPassword;
				public static string strSQLServerName;
				public static string strSqlAssessee;
				public static string strQsql;
				public static string strPCname;
				public static string struserDomainName;
				public static string strRegConnectionString;
				public static string strCnValbeNoIconnect;
				public static string strFormToPrint;
				public static string LicenseType;
				public static string strITRFile;
				
				public static Dictionary<string, string> DicExemptItemList = new Dictionary<string, string>();
				public static int intInstallationType;
				public static bool blnImportITR;
				public static bool blnSaveinDB;
				public static string strSWID;
				public static string strSWIDDemo;
				
				/// <summary>
				/// Typed as object, so code that needs a CultureInfo must cast it back first.
				/// </summary>
				public static object UK_Culture = new System.Globalization.CultureInfo("en-GB", false);
				public static bool blnIsMySql = false;
				public static double dblExemptionSlab;
				public static string strTaxAudit44AB;
				/// <summary>
				/// The key-state buffer is marshalled as a by-ref string, so the caller passes a
				/// string that receives the state and can be changed in place.
				/// </summary>
				[DllImport("user32", ExactSpelling = true, CharSet = System.Runtime.InteropServices.CharSet.Ansi, SetLastError = true)]
				public static extern void GetKeyboardState([MarshalAs(System.Runtime.InteropServices.UnmanagedType.VBByRefStr)]ref string lpKeyState);
				
				[DllImport("user32", ExactSpelling = true, CharSet = System.Runtime.InteropServices.CharSet.Ansi, SetLastError = true)]
				public static extern void SetKeyboardState([MarshalAs(System.Runtime.InteropServices.UnmanagedType.VBByRefStr)]ref string lpKeyState);
			
		
		/// <summary>
		/// Opens a new connection on each call and keeps it in cnTPIT or cnTPITMysql. A failure is
		/// reported and logged here and not rethrown, so callers get no exception and must check
		/// the connection themselves.
		/// </summary>
		public static void MakeConnection()
		{
			
			// Clears the Visual Basic Err state before the attempt, and the catch sets and clears
			// it again so that ClsError.ReportErrors can read this error.
			Microsoft.VisualBasic.CompilerServices.ProjectData.ClearProjectError();
			
				try {
					
					
					StrSqlConnection = strRegConnectionString;
					if (blnIsMySql == false) {
						
						cnTPIT = new System.Data.SqlClient.SqlConnection(StrSqlConnection);
						cnTPIT.Open();
						
					} else {
						cnTPITMysql = new MySql.Data.MySqlClient.MySqlConnection(StrSqlConnection);
						cnTPITMysql.Open();
					}
				} catch (Exception myError) {
					Microsoft.VisualBasic.CompilerServices.ProjectData.SetProjectError(myError);
					
					if (blnIsMySql == false) {
						
						cnTPIT.Close();
					} else {
						cnTPITMysql.Close();
					}
					
					ClsError.ReportErrors();
					string argerrorMessage = @"Connection Could Not Open.";
					ClsError.LogError(ref argerrorMessage);
					Microsoft.VisualBasic.CompilerServices.ProjectData.ClearProjectError();
				}
				
			
		}
		
		/// <summary>
		/// Keeps the smallest value so far; e.g. (5, 2, 9): d starts at 5, becomes 2, and 9 is not
		/// smaller, so 2 is returned. A NaN in a is kept, because every comparison with it is
		/// false.
		/// </summary>
		public static double GetMinimum(double a, double b, double c)
		{
			double d = a;
			if ((b < d))
			{
				d = b;
			}
			if ((c < d))
			{
				d = c;
			}
			return d;
		}
		
		
		
		
		/// <summary>
		/// Returns an empty string for null, so callers never get null back.
		/// </summary>
		public static string TrimSpaces(string input)
		{
			return (input == null) ? string.Empty : input.Trim();
		}
		
		public static bool IsValidEmail(string input)
		{
			input = input?.Trim();
			if(string.IsNullOrWhiteSpace(input)) return false;
			
			string patter = @"^[A-Za-z0-9._%+-]+@[A-Za-z0-9.-]+\.[A-Za-z]{2,24}$";
			return System.Text.RegularExpressions.Regex.IsMatch(input, patter, System.Text.RegularExpressions.RegexOptions.IgnoreCase);
		}
		
		/// <summary>
		/// An empty string returns true, and a null string throws because foreach cannot run over
		/// it. Any Unicode letter or digit passes, not only ASCII.
		/// </summary>
		public static bool IsAlphaNumeric(string input)
		{
			foreach (char c in input)
			{
				if (!char.IsLetterOrDigit(c))
				{
					return false;
				}
			}
			return true;
		}
		
		
		/// <summary>
		/// Fills the upload form only when the assessee row exists. Either way the PAN and password
		/// are read back from the text boxes, so with no row the login uses whatever the boxes
		/// already hold.
		/// </summary>
		public static void DITLogin()
		{
			strsql = "Select * from AssesseeInfo where AssesseeNo=" + intAssesseeNo;
			dtAssesseeInfo = Connect.GetTable(strsql);
			if (dtAssesseeInfo.Rows.Count > 0)
			{
				ElveTra.My.MyProject.Forms.frmOnlineUploadReturn.txtAssesseeName.Text = dtAssesseeInfo.Rows[0]["AssesseeName"].ToString();
				ElveTra.My.MyProject.Forms.frmOnlineUploadReturn.txtAssesseePAN.Text = dtAssesseeInfo.Rows[0]["PAN"].ToString();
				ElveTra.My.MyProject.Forms.frmOnlineUploadReturn.txteFilingPwd.Text = dtAssesseeInfo.Rows[0]["eFilePwd"].ToString();
			}
			
			string MyLoginname = ElveTra.My.MyProject.Forms.frmOnlineUploadReturn.txtAssesseePAN.Text;
			string Mypassword = ElveTra.My.MyProject.Forms.frmOnlineUploadReturn.txteFilingPwd.Text;
			
			DriverforAutomation Driver = new DriverforAutomation("Chrome");
			Driver.Navigate("https://eportal.incometax.gov.in/iec/foservices/#/login");
			// DoEvents and the sleeps give the page time to render before the login field is
			// waited for and clicked.
			System.Windows.Forms.Application.DoEvents();
			System.Threading.Thread.Sleep(1000);
			Driver.WaitForElementById("panAdhaarUserId", 20);
			System.Threading.Thread.Sleep(100);
			Driver.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-login/div/app-login-page/div/div[2]/div[1]/mat-form-field/div[1]/div/div[2]/input"); 
			Driver.ClickById("panAdhaarUserId");
			System.Threading.Thread.Sleep(200);
			Driver.PerformsendKeysById("panAdhaarUserId", MyLoginname);
			Driver.ClickByXpath("//*[@id='maincontentid']/app-login/div/app-login-page/div/div[2]/div[1]/div[2]/button");
			// Spins until the portal moves to the password step. DoEvents keeps the form
			// responsive, and the loop ends only when the URL changes.
			while (!Driver.Url().Contains("password"))
			{
				System.Windows.Forms.Application.DoEvents();
			}
			Driver.ClickByXpath("//*[@id='passwordCheckBox']/div/div");
			System.Threading.Thread.Sleep(500);
			Driver.PerformsendKeysById("loginPasswordField", Mypassword);
			System.Threading.Thread.Sleep(1500);
			Driver.SelectAndSendEnterkey("loginPasswordField");
			System.Threading.Thread.Sleep(500);
			Driver.ClickByXpath("//*[@id='maincontentid']/app-login/div/app-password-page/div[1]/div[2]/div[1]/div[5]/button");
			// Handles two pages the portal can show before the dashboard: the "session is
			// currently active" popup, where the second button is clicked, and the welcome screen.
			while (!Driver.Url().Contains("dashboard"))
			{
				System.Windows.Forms.Application.DoEvents();
				if(Driver.GetContent("body").ToString().Contains("session is currently active")) 
				{
					Driver.ClickByXpath("//*[@id='loginMaxAttemptsPopup']/div/div/div[3]/button[2]");
				}
				if (Driver.Url().Contains("welcomeScreen"))
				{
					Driver.ClickByXpath("//*[@id='maincontentid']/app-dashboard-welcome-screen/div/div/button[1]");
				}
			}
			System.Threading.Thread.Sleep(100);
			// Waits while the page still shows "Loading" and leaves the method if DriverClose
			// reports true, so the later clicks are skipped.
			while (Driver.GetContent("body").ToString().Contains("Loading"))
			{
				System.Windows.Forms.Application.DoEvents();
				if (Driver.DriverClose())
				{
				    return;
				}
			}

			Driver.PerformScript("document.body.scrollTop = 0; document.documentElement.scrollTop = 0;");  //Due to scroll down the page, the button was not visible
			// Opens the assessment-year dropdown; the branches below pick an option by its fixed
			// position.
			Driver.ClickByXpath("/html/body/app-root/div[1]/div[4]/app-dashboard/app-file-income-tax-return/div/div[3]/div[1]/mat-card/form/div[1]/section/mat-form-field/div[1]/div/div[2]/mat-select/div");
			System.Threading.Thread.Sleep(500);

			
			
			// Each assessment year maps to a fixed option position, from option 2 for "2025-26" to
			// option 6 for "2021-22". Any other strAY selects nothing and leaves the dropdown
			// open.
			if (strAY == "2025-26")
			{
				Driver.ClickByXpath("//*[@id='mat-option-5']");
				Driver.ClickByXpath("/html/body/div[2]/div[2]/div/div/mat-option[2]");
			}
			else if (strAY == "2024-25")
			{
				Driver.ClickByXpath("//*[@id='mat-Option-6']");
				Driver.ClickByXpath("/html/body/div[2]/div[2]/div/div/mat-option[3]");
			}
			else if (strAY == "2023-24")
			{
				Driver.ClickByXpath("//*[@id='mat-Option-7']");
				Driver.ClickByXpath("/html/body/div[2]/div[2]/div/div/mat-option[4]");
			}
			else if (strAY == "2022-23")
			{
				Driver.ClickByXpath("//*[@id='mat-Option-8']");
				Driver.ClickByXpath("/html/body/div[2]/div[2]/div/div/mat-option[5]");
			}
			else if (strAY == "2021-22")
			{
				Driver.ClickByXpath("//*[@id='mat-Option-9']");
				Driver.ClickByXpath("/html/body/div[2]/div[2]/div/div/mat-option[6]");
			}


			System.Threading.Thread.Sleep(100);
			
		}
		
		
		/// <summary>
		/// Writes the PDF next to the source with ".pdf" appended, so "Return.docx" becomes
		/// "Return.docx.pdf", then closes both documents and opens the PDF. The input must be a
		/// Docx file.
		/// </summary>
		public static void ConvertPDF(string strFName)
		{
			Syncfusion.DocIO.DLS.WordDocument document = new Syncfusion.DocIO.DLS.WordDocument(strFName, Syncfusion.DocIO.FormatType.Docx);
			
			Syncfusion.DocToPDFConverter.DocToPDFConverter pdfConverter = new Syncfusion.DocToPDFConverter.DocToPDFConverter();
			Syncfusion.Pdf.PdfDocument pdfDocument = pdfConverter.ConvertToPDF(document);
			pdfDocument.Save(strFName + ".pdf");
			pdfDocument.Close(true);
			document.Close();
			System.Diagnostics.Process.Start(new System.Diagnostics.ProcessStartInfo(strFName + ".pdf"));
		}
		
		/// <summary>
		/// Inserts one row just below the active row; with active row 4, the new row goes in at
		/// index 5. The control must be an FpSpread, or the cast throws.
		/// </summary>
		public static void InsertRows(Control crActiveControl)
		{
			sprSpreadSheet = ((FarPoint.Win.Spread.FpSpread)crActiveControl).ActiveSheet;
			FarPoint.Win.Spread.Model.CellRange cr = new FarPoint.Win.Spread.Model.CellRange(sprSpreadSheet.ActiveRowIndex + 1, sprSpreadSheet.ActiveColumnIndex, 1, 1);
			sprSpreadSheet.AddRows(cr.Row, cr.RowCount);
		}
		
		/// <summary>
		/// Uses the first selected block if there is one, otherwise just the active cell's row.
		/// Rows are removed only on Yes, and No is the default button. The selection is cleared
		/// either way, and the return value is always null.
		/// </summary>
		public static object DeleteRows(Control crActiveControl)
		{
			sprSpreadSheet = ((FarPoint.Win.Spread.FpSpread)crActiveControl).GetRootWorkbook().GetActiveWorkbook().GetSheetView();
			object functionReturnValue = null;
			
			FarPoint.Win.Spread.Model.CellRange cr;
			if (sprSpreadSheet.IsBlockSelected)
			{
				cr = sprSpreadSheet.GetSelection(0);
			}
			else
			{
				cr = new FarPoint.Win.Spread.Model.CellRange(sprSpreadSheet.ActiveRowIndex, sprSpreadSheet.ActiveColumnIndex, 1, 1);
			}
			
			if (Interaction.MsgBox(@"Remove selected rows ?", MsgBoxStyle.Question | MsgBoxStyle.YesNo | MsgBoxStyle.DefaultButton2, null) == MsgBoxResult.Yes)
			{
				sprSpreadSheet.RemoveRows(cr.Row, cr.RowCount);
			}
			sprSpreadSheet.ClearSelection();
			
			return functionReturnValue;
			
		}
		
		
		public static void TextBackColor(ref Control Text)
		{
			// Sets a fixed back color on the given control; the ref parameter is not reassigned.
			Text.BackColor = Color.FromArgb(236, 229, 255);
		}
		
		
		/// <summary>
		/// Call this once before AddUpdateApplicationSetting, which reads Tables[0]; the two
		/// columns are KeyName and KeyValue.
		/// </summary>
		public static void CreateApplicationSetting()
		{
			
			DataTable dtTable = new DataTable("ApplicationSetting");
			
			DataColumn ID;
			ID = new DataColumn("KeyName");
			dtTable.Columns.Add(ID);
			
			DataColumn Name;
			Name = new DataColumn("KeyValue");
			dtTable.Columns.Add(Name);
			
			dsApplicationSetting.Tables.Add(dtTable);
			
		}
		
		/// <summary>
		/// Updates the first row whose KeyName matches, or appends a new row at index Rows.Count.
		/// The whole DataSet is written to ApplicationSetting.xml in the startup folder on every
		/// call.
		/// </summary>
		public static void AddUpdateApplicationSetting(string KeyName, string KeyValue)
		{
			

			short iRow;
			DataTable dt = default;
			dt = dsApplicationSetting.Tables[0];
			// Convert.ToInt16 throws OverflowException once the table has more than 32767 rows.
			iRow = Convert.ToInt16(dt.Rows.Count);
			// Doubles single quotes so the filter stays valid; "O'Neil" becomes KeyName =
			// 'O''Neil'. A null key is matched as an empty string.
			string strKeyFilter = @"KeyName = '" + (KeyName ?? string.Empty).Replace("'", "''") + "'";
			
			if (dt.Select(strKeyFilter).Length > 0)
			{
				dt.Select(strKeyFilter)[0]["KeyValue"] = KeyValue;
			}
			else
			{
				iRow = Convert.ToInt16(iRow);
				dt.Rows.Add(dt.NewRow());
				dt.Rows[iRow][0] = KeyName;
				dt.Rows[iRow][1] = KeyValue;
			}
			dsApplicationSetting.WriteXml(System.Windows.Forms.Application.StartupPath + @"\ApplicationSetting.xml");


		}
		/// <summary>
		/// Shows the information message and always returns false.
		/// </summary>
		public static bool OldITRMsg()
		{
			Interaction.MsgBox("Retun form in Old Format of AY 2023-24. e-filing of Respective ITR Form for AY 2024-25 is not yet started from DIT. Once it started, will be updated in s/w. ", MsgBoxStyle.Information, null);
			return false;
		}
		
		/// <summary>
		/// State names in a fixed order, with "Foreign" last.
		/// </summary>
		public static string[] arrStateList = { "Andmaan And Nicobar Island", "Andhra Pradesh", "Arunachal Pradesh", "Assam", "Bihar", "Chandigarh", "Dadra And Nagar Haveli", "Daman And Diu", "Delhi", "Goa", "Gujarat", "Haryana", "Himachal Pradesh", "Jammu and Kashmir", "Karnataka", "Kerala", "Lakshwadeep", "Madhya Pradesh", "Maharashtra", "Manipur", "Meghalaya", "Mizoram", "Nagaland", "Orissa", "Pondicherry", "Punjab", "Rajasthan", "Sikkim", "TamilNadu", "Tripura", "Uttar Pradesh", "West Bengal", "Chhatisgarh", "Uttarakhand", "Jharkhand", "Telangana", "Ladakh", "Foreign" };
		
		
	}
}
