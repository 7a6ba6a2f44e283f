/*
 * Runs SQL against SQL Server or MySQL, chosen by TPITRMod1.blnIsMySql, and also holds form,
 * license, tax-slab and display helpers. The data methods share the static connections
 * TPITRMod1.cnTPIT and cnTPITMysql and the string TPITRMod1.StrSqlConnection. Each data method
 * replaces the shared connection with a new, opened one when it is not usable, runs its query,
 * then closes it before returning, so no connection stays open between calls. GetTable feeds
 * SprComboFill, which turns a query's first column into dropdown items for a spreadsheet column.
 * CheckSeniorCitizen writes its result into TPITRMod1.dblExemptionSlab rather than returning it.
 */
using System;
using System.Collections;
using System.Data;
using System.Drawing;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using System.Data.SqlClient;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;


namespace ElveTra
{
	public partial class Connect
	{
        static SqlConnection cn;

        public Connect()
        {			
			
		}
        /// <summary>
        /// Hands back the static cn field as it stands; it neither creates nor opens a connection.
        /// </summary>
        public static SqlConnection connects()
        {
            return cn;
        }
        /// <summary>
        /// Always yields a non-negative whole number because the larger value is subtracted from
        /// the smaller branch-wise; equal inputs give 0.
        /// </summary>
        public static int AmtDiff(double dblFirst, double dblSecond)
        {
            //Function returns the difference of 2 values

            if ((dblFirst > dblSecond))
            {
                // Math.Round defaults to banker's rounding, so AmtDiff(5.5, 3) gives 2.5 rounded
                // to 2 and AmtDiff(15.9, 10.4) gives 5.5 rounded to 6; a difference beyond the int
                // range makes Convert.ToInt32 throw OverflowException.
                return Convert.ToInt32(Math.Round(dblFirst - dblSecond));
            }
            else
            {
                return Convert.ToInt32(Math.Round(dblSecond - dblFirst));
            }
        }
    
		/// <summary>
		/// Loads the query into a DataSet table named Ttbl and binds the combo to its view, showing
		/// column Tvalue and returning column TMember as the selected value.
		/// </summary>
		public static void Combofill(string sql,ComboBox cb, string Ttbl,string Tvalue,string TMember)
		{

            DataSet ds;

            // Here any state other than Open, not only Closed or Broken, causes a fresh connection
            // to be built and opened.
            if (!TPITRMod1.blnIsMySql)
            {
                if ((TPITRMod1.cnTPIT.State != ConnectionState.Open))
                {
                    TPITRMod1.cnTPIT = new SqlConnection(TPITRMod1.StrSqlConnection);
                    TPITRMod1.cnTPIT.Open();
                }
                SqlDataAdapter adptr = new SqlDataAdapter(sql, TPITRMod1.cnTPIT);
                ds = new DataSet();
                // Fill leaves an already open connection open, which is why the explicit Close
                // follows the binding.
                adptr.Fill(ds, Ttbl);
                cb.DataSource = ds.Tables[Ttbl].DefaultView;
                cb.DisplayMember = Tvalue;
                cb.ValueMember = TMember;
                // Closing is safe for the combo because the bound DataSet is disconnected and
                // keeps its rows.
                TPITRMod1.cnTPIT.Close();
            }
            else
            {
                if ((TPITRMod1.cnTPITMysql.State != ConnectionState.Open))
                {
                    TPITRMod1.cnTPITMysql = new MySqlConnection(TPITRMod1.StrSqlConnection);
                    TPITRMod1.cnTPITMysql.Open();
                }
                MySqlDataAdapter adptr = new MySqlDataAdapter(sql, TPITRMod1.cnTPITMysql);
                ds = new DataSet();
                adptr.Fill(ds, Ttbl);
                cb.DataSource = ds.Tables[Ttbl].DefaultView;
                cb.DisplayMember = Tvalue;
                cb.ValueMember = TMember;
                TPITRMod1.cnTPITMysql.Close();
            }

		}
		
		/// <summary>
		/// ComboFill in Sheet view Column
		public static void SprComboFill(ref SheetView spr,int col,string query)
		{

			// Only column 0 of each row becomes an item; a database null gives an empty string,
			// and an empty result leaves the dropdown with no items.
			var dt=GetTable(query);
			var sitem=new string[dt.Rows.Count];
			 for(int i=0;i<= dt.Rows.Count-1;i++)
			 {
				 sitem[i]=dt.Rows[i][0].ToString();
			 }
			 var cb = new ComboBoxCellType();
			 cb.Items=sitem;
			 spr.Columns[col].CellType=cb;
		}
		/// <summary>
		/// SQLString will change the Input Parameter as as SQL String
		public static string sqlString(string s)
		{
			// Doubles each single quote and wraps the text in quotes, so it's becomes 'it''s'; a
			// null input throws when Replace is called.
			s=s.Replace("\'","\'\'");
			return "\'" + s + "\'";
		}
        /// <summary>
		/// ClearFrom will clear all the Textboxes in the specified form
		public static void clearFrom(object f)
		{
            // Reads the controls member through VB late binding, so any object exposing it works;
            // only direct children are visited, so boxes inside panels or group boxes are left
            // unchanged.
            foreach (Control c in (IEnumerable)NewLateBinding.LateGet(f, null, "controls", new object[0], null, null, null))
            {
                // Text boxes and combo boxes are emptied; for a data-bound combo, setting Text to
                // empty may not clear the selected value.
                if (c is TextBox | c is ComboBox)
                {
                    c.Text = "";
                }
                // Date pickers are reset to today's date, converted to text.
                if (c is DateTimePicker)
                {
                    c.Text = Conversions.ToString(DateTime.Today);
                }
            }
        }
        /// <summary>
		/// GetTable returns Database table from the Input SQL Query
		public static DataTable GetTable(string sql)
        {
            // Unlike Combofill, only a Closed or Broken connection is replaced here; an Open one
            // is reused as is.
            DataTable tempGetTable;

            if (!TPITRMod1.blnIsMySql)
            {
                // Both state tests are always evaluated because of the non-short-circuit |, which
                // is harmless here since neither has side effects.
                if (TPITRMod1.cnTPIT.State == ConnectionState.Closed | TPITRMod1.cnTPIT.State == ConnectionState.Broken)
                {

                    TPITRMod1.cnTPIT = new SqlConnection(TPITRMod1.StrSqlConnection);
                    TPITRMod1.cnTPIT.Open();
                }

                SqlDataAdapter ADOadapter = new SqlDataAdapter(sql, TPITRMod1.cnTPIT);
                DataTable dt = new DataTable();
                // Fill keeps the open connection open, so the Close on the next line is what
                // actually releases it.
                ADOadapter.Fill(dt);
                TPITRMod1.cnTPIT.Close();
                tempGetTable = dt;
            }
            else
            {
                if (TPITRMod1.cnTPITMysql.State == ConnectionState.Closed | TPITRMod1.cnTPITMysql.State == ConnectionState.Broken)
                {

                    TPITRMod1.cnTPITMysql = new MySqlConnection(TPITRMod1.StrSqlConnection);
                    TPITRMod1.cnTPITMysql.Open();
                }

                MySqlDataAdapter ADOadapter = new MySqlDataAdapter(sql, TPITRMod1.cnTPITMysql);
                // Only the MySQL branch sets a 60-second command timeout; the SQL Server branch
                // keeps the provider default.
                ADOadapter.SelectCommand.CommandTimeout = 60;
                DataTable dt = new DataTable();
                ADOadapter.Fill(dt);
                TPITRMod1.cnTPITMysql.Close();
                tempGetTable = dt;
            }

            return tempGetTable;
        }

        /// <summary>
        /// Same flow as GetTable, but each result set of the batch becomes its own table, named
        /// Table, Table1 and so on.
        /// </summary>
        public static DataSet FillDataSet(string sql)
        {
            DataSet tempFillDataSet;

            if (!TPITRMod1.blnIsMySql)
            {
                if (TPITRMod1.cnTPIT.State == ConnectionState.Closed | TPITRMod1.cnTPIT.State == ConnectionState.Broken)
                {

                    TPITRMod1.cnTPIT = new SqlConnection(TPITRMod1.StrSqlConnection);
                    TPITRMod1.cnTPIT.Open();
                }

                SqlDataAdapter ADOadapter = new SqlDataAdapter(sql, TPITRMod1.cnTPIT);
                DataSet dt = new DataSet();
                // A batch with several SELECT statements fills several tables in this one call.
                ADOadapter.Fill(dt);
                TPITRMod1.cnTPIT.Close();
                tempFillDataSet = dt;
            }
            else
            {
                if (TPITRMod1.cnTPITMysql.State == ConnectionState.Closed | TPITRMod1.cnTPITMysql.State == ConnectionState.Broken)
                {

                    TPITRMod1.cnTPITMysql = new MySqlConnection(TPITRMod1.StrSqlConnection);
                    TPITRMod1.cnTPITMysql.Open();
                }

                MySqlDataAdapter ADOadapter = new MySqlDataAdapter(sql, TPITRMod1.cnTPITMysql);
                DataSet dt = new DataSet();
                ADOadapter.Fill(dt);
                TPITRMod1.cnTPITMysql.Close();
                tempFillDataSet = dt;
            }
            return tempFillDataSet;
        }

        ///' <summary>
        /// ' Returns the Output as Ist columns value of the Executing the input SQl string
        /// ' </summary>
        /// ' <param name="sql"></param>
        /// ' <param name="t"></param>
        /// ' <returns></returns>
        public static string Getsqlvalue(string sql, SqlTransaction t = null)
        {
            // Returns the first column of the first row as text, or an empty string when the query
            // returns no rows.
            string Getsqlvalue;

            if (!TPITRMod1.blnIsMySql)
            {
                SqlCommand cmd = new SqlCommand();
                if (TPITRMod1.cnTPIT.State == ConnectionState.Closed | TPITRMod1.cnTPIT.State == ConnectionState.Broken)
                {

                    TPITRMod1.cnTPIT = new SqlConnection(TPITRMod1.StrSqlConnection);
                    TPITRMod1.cnTPIT.Open();
                }

                // When a transaction is supplied, SQL Server requires the command to join it,
                // which is why it is passed to the constructor.
                if (t == null)
                {
                    cmd = new SqlCommand(sql, TPITRMod1.cnTPIT);
                }
                else
                {
                    cmd = new SqlCommand(sql, TPITRMod1.cnTPIT, t);
                }

                SqlDataReader rst = cmd.ExecuteReader();
                string g = "";
                // Only the first row is read; a database null converts to an empty string.
                if (rst.Read()) { g = Convert.ToString(rst[0]); }
                cmd.Dispose();
                cmd = null;
                rst.Close();
                // The reader is closed before the connection, so the connection's Close does not
                // leave an open reader behind.
                TPITRMod1.cnTPIT.Close();

                Getsqlvalue = g;
            }
            else
            {
                MySqlCommand cmd = new MySqlCommand();
                if (TPITRMod1.cnTPITMysql.State == ConnectionState.Closed | TPITRMod1.cnTPITMysql.State == ConnectionState.Broken)
                {

                    TPITRMod1.cnTPITMysql = new MySqlConnection(TPITRMod1.StrSqlConnection);
                    TPITRMod1.cnTPITMysql.Open();
                }

                if (t == null)
                {
                    cmd = new MySqlCommand(sql, TPITRMod1.cnTPITMysql);
                }
                else
                {
                    cmd = new MySqlCommand(sql, TPITRMod1.cnTPITMysql);
                }

                MySqlDataReader rst = cmd.ExecuteReader();
                string g = "";
                if (rst.Read()) { g = rst[0].ToString(); }
                cmd.Dispose();
                cmd = null;
                rst.Close();
                TPITRMod1.cnTPITMysql.Close();

                Getsqlvalue = g;
            }

            return Getsqlvalue;
        }

        /// <summary>
        /// RunSql executes the given sql query
        public static void RunSql(string sql)
		{
            if (!TPITRMod1.blnIsMySql)
            {
                SqlCommand cmd = new SqlCommand();
                if (TPITRMod1.cnTPIT.State == ConnectionState.Closed | TPITRMod1.cnTPIT.State == ConnectionState.Broken)
                {

                    TPITRMod1.cnTPIT = new SqlConnection(TPITRMod1.StrSqlConnection);
                    TPITRMod1.cnTPIT.Open();
                }

                // The affected-row count returned by ExecuteNonQuery is discarded, so callers
                // cannot tell whether any row changed.
                SqlCommand cmd1 = new SqlCommand(sql, TPITRMod1.cnTPIT);
                cmd1.ExecuteNonQuery();
                cmd1.Dispose();
                TPITRMod1.cnTPIT.Close();
            }
            else
            {
                MySqlCommand cmd = new MySqlCommand();
                if (TPITRMod1.cnTPITMysql.State == ConnectionState.Closed | TPITRMod1.cnTPITMysql.State == ConnectionState.Broken)
                {

                    TPITRMod1.cnTPITMysql = new MySqlConnection(TPITRMod1.StrSqlConnection);
                    TPITRMod1.cnTPITMysql.Open();
                }

                MySqlCommand cmd1 = new MySqlCommand(sql, TPITRMod1.cnTPITMysql);
                cmd1.ExecuteNonQuery();
                cmd1.Dispose();
                TPITRMod1.cnTPITMysql.Close();
            }
		}
		/// <summary>
		/// Centers the caption by prepending spaces until their measured width reaches the gap
		/// between the form's midpoint and half the title's width.
		/// </summary>
		public static void centerform(Form f)
		{
			
			Graphics g= f.CreateGraphics();
			// For a 400-pixel form whose trimmed title measures 100, a is 200 minus 50, giving
			// 150.
			double a=((f.Width/2d)-(g.MeasureString(f.Text.Trim(),f.Font).Width/2));
			double ch=g.MeasureString(" ",f.Font).Width;
			string ccc=" ";
			int i=0;
			do
			{
				ccc = ccc + " ";
                // With a space 4 wide, i grows 4, 8, and so on until 4 plus i reaches 150 at i
                // equal to 148, after 37 passes, so 38 spaces precede the title.
                i = Convert.ToInt32(Math.Round(Conversion.Val(i) + ch));

            }
			while ((ch + i) < a);
			// The original text is kept after the padding, so calling this again adds more spaces
			// in front.
			f.Text= ccc+ f.Text;
						
		}
		/// <summary>
		/// Meant for KeyPress handlers: setting Handled stops the control from taking the key.
		/// </summary>
		public static void OnlyNumber(KeyPressEventArgs e)
        {

            // Backspace, the period and characters that char.IsDigit accepts pass; any other key
            // is suppressed.
            if (!((Convert.ToString(e.KeyChar) == "\b") | (Convert.ToString(e.KeyChar) == ".") | char.IsDigit(e.KeyChar)))
            {
                e.Handled = true;
            }
        }
		
		/// <summary>
		/// UpdateDataSet updates Database table 
		public static void UpdateDataSet(string strsql,DataTable dtDataTable)
		{

            // The select text lets the command builder derive insert, update and delete commands,
            // which needs the query to return a primary key or unique column.
            if (!TPITRMod1.blnIsMySql)
            {

                if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
                {
                    TPITRMod1.cnTPIT = new SqlConnection(TPITRMod1.StrSqlConnection);
                    TPITRMod1.cnTPIT.Open();
                }
                SqlCommandBuilder cb = new SqlCommandBuilder();
                SqlDataAdapter daUsers = new SqlDataAdapter(strsql, TPITRMod1.cnTPIT);
                SqlCommandBuilder ab = new SqlCommandBuilder(daUsers);
                // Update sends each added, changed or deleted row of the table according to its
                // row state.
                daUsers.Update(dtDataTable);
                TPITRMod1.cnTPIT.Close();
            }
            else
            {
                if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                {
                    TPITRMod1.cnTPITMysql = new MySqlConnection(TPITRMod1.StrSqlConnection);
                    TPITRMod1.cnTPITMysql.Open();
                }
                MySqlCommandBuilder cb = new MySqlCommandBuilder();
                MySqlDataAdapter daUsers = new MySqlDataAdapter(strsql, TPITRMod1.cnTPITMysql);
                MySqlCommandBuilder ab = new MySqlCommandBuilder(daUsers);
                daUsers.Update(dtDataTable);
                TPITRMod1.cnTPITMysql.Close();
            }
		}

		public static bool CheckFreeLicense(string strCode)
		{
			// For license type F, the number before the first dash decides access: "12-3" gives 12
			// and is allowed, while "13-1" shows the notice and is refused; a non-numeric prefix
			// gives 0 and is allowed.
			if (Strings.UCase(TPITRMod1.LicenseType) == "F")
			{
				//- for Free version
				if (Conversion.Val(Strings.Split(strCode, "-")[0]) >= 13)
				{
					FreeMessage();
					return false;
				}
				else
				{
					return true;
				}
			}
			else if (Strings.UCase(TPITRMod1.LicenseType) == "P")
			{
				//-  for Professional version
				return true;
			}
			else
			{
				// Any other license type shows an information box and refuses the feature.
				Interaction.MsgBox("Please check License or Contact Northwind Software Services Pvt. Ltd. Ph: (0000) 0000000", MsgBoxStyle.Information);
				return false;
			}
		}
		public static void FreeMessage()
		{
			// Shown by CheckFreeLicense whenever a free license hits a restricted code.
			MessageBox.Show("This is Free Version of GalreRen IT, for this feature please Contact to Northwind Software Services Pvt. Ltd. Ph: (0000) 0000000", "GalreRen ITeR", MessageBoxButtons.OK, MessageBoxIcon.Warning);
		}
		public static void CheckSeniorCitizen(string strAssesseementYear,string strDate,string strResStaus)
		{
			try
			{
				// An empty masked date leaves dblExemptionSlab unchanged, as does a value that is
				// not a date.
				if ((strDate == "  /  /"))
				{
					return ;
				}
				string strFY;
				// Takes the first four characters of the assessment year, so "2013-14" gives the
				// date 01/04/2013.
				strFY = Conversions.ToString(DateAndTime.DateValue("01/04/" + Strings.Left(strAssesseementYear, 4)));
				if (!Information.IsDate(strDate))
					return;
				DateTime dtDob = DateTime.Parse(strDate);

				// The strict test means a person who is exactly 80 on that date is not in the top
				// slab but meets the next test and gets 300000; years before 2012, compared as
				// text, always fall to 250000.
				if ((DateTime.Compare(dtDob, DateAndTime.DateAdd("yyyy", -80, strFY)) < 0 & Strings.Left(strAssesseementYear, 4).CompareTo("2012") >= 0))
				{
					//- If Super Senior Citizen (80 and above)
					TPITRMod1.dblExemptionSlab = 500000;	
				}
				else if ((DateTime.Compare(dtDob, DateAndTime.DateAdd("yyyy", -60, strFY)) <= 0 & (Strings.Left(strAssesseementYear, 4).CompareTo("2012") >= 0)))
				{
					//-If Senior Citizen and H.Y. 2012-13
					TPITRMod1.dblExemptionSlab = 300000;
				}
				else
				{
					TPITRMod1.dblExemptionSlab = 250000;
				}

				// Any status other than Non-Resident keeps the age-based slab; non-residents are
				// reset to 250000.
				if (strResStaus != "Non-Resident")
					return;
				//-If NON Resident The exemption limit is the basic exemption limit applicable in the case of an individual
				TPITRMod1.dblExemptionSlab = 250000;
				
			}
			
			catch (Exception ex)
			{
				// Errors are reported and logged, then swallowed, so the slab keeps whatever value
				// it had.
				ClsError.ReportErrors();
				string Proc = "Check Senior Citizen";
				ClsError.LogError(ref Proc);
			}
		}
		
		public static void AYYear(ref SheetView sprYear)
		{
			var sitems=new ArrayList();
			var sitemdata=new ArrayList();
			// "2013-14" gives 2013.
			short iAy=(short)Math.Round(Conversion.Val(Strings.Left(TPITRMod1.strAY, 4)));
			for(int i = 1; i <= 2; i++)	
			{
				// The year is raised before being added, so the current year is never listed; from
				// 2013 the items are "2014-15" and "2015-16" with data "2014" and "2015".
				iAy=(short)(iAy+1);
				sitems.Add(iAy + "-" + Strings.Right((iAy + 1).ToString(), 2));
				sitemdata.Add(iAy.ToString());
			}
			var sitm= (string[])sitems.ToArray(typeof(string));
			var sitemds= (string[])sitemdata.ToArray(typeof(string));
			var cb = new ComboBoxCellType();
			cb.Items=sitm;
			cb.ItemData=sitemds;
			// ItemData runs parallel to Items, so each displayed range carries its starting year.
			sprYear.Columns[0].CellType=cb;  
		}
		/// <summary>
		/// Converts english digit to unicode Marathi digits
		public static string ToUnicodeMarathi(string strSource)
		{
			// U+0966 is Devanagari digit zero, so each ASCII digit is shifted by its offset from
			// '0'; other characters are copied unchanged, and a null input throws.
			string MarathiDigit=null;
			var strOutput=new System.Text.StringBuilder();
			for(int i=0; i <= strSource.Length - 1;i++)
			{
				if (strSource[i] >= '0' & strSource[i] <= '9')
				{
					// '7' is 0x37, giving 0x37 - 0x30 + 0x966 = 0x96D, Devanagari digit seven.
					MarathiDigit = System.Char.ConvertFromUtf32((Convert.ToInt32(strSource[i]) - 0x30) + 0x966);
				}
				else
				{
					MarathiDigit= strSource[i].ToString();
				}
				strOutput.Append(MarathiDigit);
			}
			return strOutput.ToString();
		}
	}
}
