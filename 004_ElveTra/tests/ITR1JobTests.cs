/*
 * Drives the ITR-1 form's load, save, JSON generation, import, validation and tax-edit routines
 * against a MySQL database. OpenForm builds that database from schema.sql and reseeds it with one
 * assessee before every test. It also empties the shared folder and sets TPITRMod1's static
 * connection and assessee fields before it creates and shows the form, so each test starts from
 * the same state. Run and Ctl reach private methods and nested controls, DismissMessages closes
 * modal dialogs while a routine blocks, and PlaceSchemaBesideHost copies the JSON schemas to where
 * the validator reads them. The ITR-4 tests reuse these helpers.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;
using MySql.Data.MySqlClient;
using Xunit;

// The forms and TPITRMod1's connection are shared by all tests: one test at a time.
[assembly: CollectionBehavior(DisableTestParallelization = true)]

namespace ElveTra.Tests
{
    // The jobs of the ITR-1 form (AY 2025-26) run through the form's own routines, on an assessee of
    // the tests' own database (from the main program's schema). The routines are private: reached by reflection.
    public class ITR1JobTests
    {
        private const string Db = "elvetra_jobs";
        private static readonly string Shared = Path.Combine(Path.GetTempPath(), "ElveTraShared");
        /// <summary>
        /// Set after the first schema load, so the database is dropped and rebuilt only once per
        /// test process; later calls only reseed the tables.
        /// </summary>
        private static bool blnCreated;

        private static frmITR1_25 OpenForm()
        {
            // No database is named here, because the first command may drop and create it, and USE
            // then selects it for the reseed.
            string cs = "Server=127.0.0.1;Uid=tax;Pwd=tax;Allow User Variables=True;";
            using (var cn = new MySqlConnection(cs))
            {
                cn.Open();
                if (!blnCreated)
                {
                    string sql = "DROP DATABASE IF EXISTS " + Db + "; CREATE DATABASE " + Db + "; USE " + Db + "; " +
                        File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Data", "schema.sql"));
                    new MySqlCommand(sql, cn) { CommandTimeout = 300 }.ExecuteNonQuery();
                    blnCreated = true;
                }
                // Runs on every call: it clears the four tables and inserts assessee 1 with a
                // 2025-26 tax row and salary row, so a value saved or imported by an earlier test
                // cannot leak in. The shared folder path goes in as a parameter rather than being
                // spliced into the SQL.
                var cmd = new MySqlCommand("USE " + Db + "; DELETE FROM AssesseeInfo; DELETE FROM TaxDetails; DELETE FROM SalaryForm16; DELETE FROM ITOptions; " +
                    "INSERT INTO AssesseeInfo (AssesseeNo, FirstName, LastName, AssesseeName, PAN, DOB, PAFlat, PARoad, PAArea, PATown, PAState, PAPin, PAMobileNo, eFileMail, RepFlag) " +
                    "VALUES (1, 'Asha', 'Rao', 'Asha Rao', 'ABCPR1234K', '1980-04-01', '4', 'Hill Road', 'Kothrud', 'Pune', 'Maharashtra', '411038', '9822000000', 'asha@example.com', 'False'); " +
                    "INSERT INTO TaxDetails (AssesseeNo, AY, TaxOnTotalIncome, AgriIncome) VALUES (1, '2025-26', 52000, 0); " +
                    "INSERT INTO SalaryForm16 (AssesseeNo, AY, SalaryProvision, Relief89) VALUES (1, '2025-26', '900000', '0'); " +
                    "INSERT INTO ITOptions (KeyName, KeyValue) VALUES ('SharedFolder', @a);", cn);
                cmd.Parameters.AddWithValue("@a", Shared);
                cmd.ExecuteNonQuery();
            }
            // Emptied and recreated so that no return saved by an earlier test is found when the
            // form loads.
            if (Directory.Exists(Shared))
                Directory.Delete(Shared, true);
            Directory.CreateDirectory(Shared);
            // Set before the form is constructed and shown, because the tests expect its load to
            // fill the controls from this assessee in the test database.
            TPITRMod1.blnIsMySql = true;
            TPITRMod1.blnSaveinDB = false;
            TPITRMod1.StrSqlConnection = "Server=127.0.0.1;Database=" + Db + ";Uid=tax;Pwd=tax;Convert Zero Datetime=True;";
            TPITRMod1.cnTPITMysql = new MySqlConnection(TPITRMod1.StrSqlConnection);
            TPITRMod1.intAssesseeNo = 1;
            TPITRMod1.strAY = "2025-26";
            TPITRMod1.strSWID = "SW20000264";
            var form = new frmITR1_25();
            form.Show();
            return form;
        }

        internal static object Run(Form form, string method, params object[] args)
        {
            // Looks the method up by name among public and non-public instance methods. An unknown
            // name makes GetMethod return null and the call fail. Argument types must match the
            // parameters, which is why callers pass a short where one is expected.
            return form.GetType().GetMethod(method, BindingFlags.Instance | BindingFlags.NonPublic | BindingFlags.Public).Invoke(form, args);
        }

        internal static Control Ctl(Form form, string name)
        {
            // Searches all nested controls and takes the first match; a name that matches nothing
            // throws on the [0] index.
            return form.Controls.Find(name, true)[0];
        }

        // Closes each modal message the job shows, keeping its text.
        internal static Timer DismissMessages(List<string> messages)
        {
            // A Windows Forms timer ticks on the UI thread and keeps ticking while a modal dialog
            // runs its own message loop. So every 200 ms it can find and close the dialog that
            // blocks the routine. The caller must stop it.
            var tmr = new Timer { Interval = 200 };
            tmr.Tick += (s, e) =>
            {
                // Copied with ToList because closing a form changes Application.OpenForms during
                // the loop.
                foreach (Form open in Application.OpenForms.Cast<Form>().ToList())
                {
                    if (open.Modal)
                    {
                        // Records the texts of the dialog's top-level controls joined by spaces;
                        // the tests compare this list exactly.
                        messages.Add(string.Join(" ", open.Controls.Cast<Control>().Select(c => c.Text)));
                        open.Close();
                    }
                }
            };
            tmr.Start();
            return tmr;
        }

        // The shipped schema folder, put beside the running exe (here the test host), where JsonValidationSW looks.
        // Gives the folder to remove afterwards, or null where it is the shipped one.
        internal static string PlaceSchemaBesideHost()
        {
            string target = Path.Combine(Application.StartupPath, "DITSchema");
            string shipped = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "DITSchema");
            // Compares the paths after GetFullPath with any trailing slash trimmed. When the host
            // and build folders are the same, nothing is copied and the caller has nothing to
            // delete.
            if (Path.GetFullPath(target).TrimEnd('/') == Path.GetFullPath(shipped).TrimEnd('/'))
                return null;
            Directory.CreateDirectory(target);
            // Copies top-level files only, overwriting any left by an earlier run.
            foreach (string file in Directory.GetFiles(shipped))
                File.Copy(file, Path.Combine(target, Path.GetFileName(file)), true);
            return target;
        }

        [Fact]
        public void SaveWritesTheReturnThatTheNextLoadReadsBack()
        {
            var form = OpenForm();
            Ctl(form, "txtMobileNo1").Text = "9811111111";
            // Calls the click handler directly, with the form as sender.
            Run(form, "PicSave_Click", form, EventArgs.Empty);
            Assert.Equal("Form Saved", Ctl(form, "lblFillFrom").Text);
            // The saved return is a file under the ITR subfolder of the shared folder.
            Assert.True(File.Exists(Path.Combine(Shared, "ITR", "ITR-1 1 2025-26")));
            form.Close();

            // Created without OpenForm, so neither the database nor the shared folder is reset and
            // the load must find the file just saved. The PAN comes back from the seeded row.
            var again = new frmITR1_25();
            again.Show();
            Assert.Equal("Filled from Saved Data", Ctl(again, "lblFillFrom").Text);
            Assert.Equal("9811111111", Ctl(again, "txtMobileNo1").Text);
            Assert.Equal("ABCPR1234K", Ctl(again, "txtPAN").Text);
            again.Close();
        }

        [Fact]
        public void GeneratedJsonPassesTheDepartmentsSchema()
        {
            var form = OpenForm();
            string file = Path.Combine(Shared, "ABCPR1234K_ITR-1_2025.json");
            ((ComboBox)Ctl(form, "cboReturnCode")).SelectedIndex = 0;
            // Return code index 0 is chosen before generating.
            Run(form, "GenerateJson", file);
            form.Close();
            string json = File.ReadAllText(file);
            // The software ID set in TPITRMod1.strSWID must end up in the JSON.
            Assert.Contains("\"SWCreatedBy\":\"SW20000264\"", json);
            Assert.Contains("\"EmployerCategory\":\"NA\"", json);

            var messages = new List<string>();
            // The schemas are placed before the validator runs and removed in finally even if
            // validation throws.
            string schemas = PlaceSchemaBesideHost();
            var tmr = DismissMessages(messages);
            try
            {
                new JsonValidationSW().ITRSelection("1", file);
            }
            finally
            {
                // Stopped before the asserts so that no further dialog is closed after the check.
                tmr.Stop();
                if (schemas != null)
                    Directory.Delete(schemas, true);
            }
            // A validation error file in the shared folder means the schema check failed; the
            // collected dialog texts become the failure message.
            Assert.False(File.Exists(Path.Combine(Shared, "Validation Error.txt")), string.Join("\n", messages));
            // One plain notice (valid); errors would ask Yes/No about the error log.
            Assert.Equal(new[] { "OK" }, messages);
        }

        [Fact]
        public void ImportJsonFillsAClearedFormFromAGeneratedReturn()
        {
            var form = OpenForm();
            Ctl(form, "txtCity").Text = "Nashik";
            ((ComboBox)Ctl(form, "cboReturnCode")).SelectedIndex = 1;
            // Written to the temp folder, not the shared one, because the second OpenForm deletes
            // the shared folder.
            string file = Path.Combine(Path.GetTempPath(), "ElveTra ITR-1 import.json");
            Run(form, "GenerateJson", file);
            form.Close();

            var again = OpenForm();
            // Cleared first so the city, return code and salary can only come from the imported
            // file. The 900000 is the seeded SalaryForm16 amount.
            Run(again, "ClearForm");
            Run(again, "ImportJSon", file);
            Assert.Equal("Nashik", Ctl(again, "txtCity").Text);
            Assert.Equal("12-After due date-139(4)", Ctl(again, "cboReturnCode").Text);
            Assert.Equal("900000", Ctl(again, "txtSal").Text);
            again.Close();
        }

        [Fact]
        public void ValidateDataListsTheBlankFieldsOfTheReturn()
        {
            var form = OpenForm();
            Ctl(form, "txtAddress4").Text = "";
            var messages = new List<string>();
            var tmr = DismissMessages(messages);
            try
            {
                // The argument is boxed as a short to match the parameter type; an int would fail
                // Invoke's type check.
                Run(form, "CheckJsonFileForValidation", (short)0);
            }
            finally
            {
                tmr.Stop();
            }
            var sheet = ((FarPoint.Win.Spread.FpSpread)Ctl(form, "sprValidation")).Sheets[0];
            // Each non-empty row of the validation sheet becomes its first two cell texts joined.
            // A blank address line then shows up as a row naming Locality, while the seeded PAN is
            // absent.
            var rows = Enumerable.Range(0, sheet.NonEmptyRowCount).Select(r => sheet.Cells[r, 0].Text + " " + sheet.Cells[r, 1].Text).ToList();
            form.Close();
            Assert.Contains(rows, r => r.Contains("Locality"));
            Assert.DoesNotContain(rows, r => r.Contains("PAN"));
        }

        [Fact]
        public void TaxEditCarriesCessAndPaymentsIntoTheBalancePayable()
        {
            var form = OpenForm();
            // The rebate is zeroed first. Then a tax of 60000 gives 4% cess of 2400 and a total of
            // 62400, and 20000 of TDS leaves 42400 payable. The results are read right after the
            // texts are set, so the form recomputes on each edit.
            Ctl(form, "txt87A").Text = "0";
            Ctl(form, "txtTaxPayableIncome").Text = "60000";
            Ctl(form, "txtTDSPaid").Text = "20000";
            Assert.Equal("2400", Ctl(form, "txtEducationCess").Text);
            Assert.Equal("62400", Ctl(form, "txtTaxPlusSCEduCess").Text);
            Assert.Equal("42400", Ctl(form, "txtTaxPayable").Text);
            form.Close();
        }
    }
}
