/*
 * Drives the ITR-4 form's load, save and JSON generation routines through the helpers imported
 * from ITR1JobTests. Unlike the ITR-1 tests, OpenForm builds and seeds its own database only once
 * per test process, for an assessee with salary and a 44AD business row; later calls leave the
 * rows as they are. A flag lets a caller keep the shared folder, so a second form can load a
 * return saved by the first. TPITRMod1's statics are pointed at this database before each form is
 * shown.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Windows.Forms;
using MySql.Data.MySqlClient;
using Xunit;
using static ElveTra.Tests.ITR1JobTests;

namespace ElveTra.Tests
{
    // The jobs of the ITR-4 form (AY 2025-26), on an assessee with salary and 44AD business income in
    // the tests' own database (from the main program's schema).
    public class ITR4JobTests
    {
        /// <summary>
        /// A separate database and shared folder from the ITR-1 tests, so the two classes do not
        /// reseed or delete each other's data.
        /// </summary>
        private const string Db = "elvetra_itr4";
        private static readonly string Shared = Path.Combine(Path.GetTempPath(), "ElveTraShared4");
        /// <summary>
        /// Guards both the rebuild and the seeding: rows are inserted only when the database is
        /// created.
        /// </summary>
        private static bool blnCreated;

        private static frmITR4_25 OpenForm(bool blnClearShared = true)
        {
            using (var cn = new MySqlConnection("Server=127.0.0.1;Uid=tax;Pwd=tax;Allow User Variables=True;"))
            {
                cn.Open();
                if (!blnCreated)
                {
                    string sql = "DROP DATABASE IF EXISTS " + Db + "; CREATE DATABASE " + Db + "; USE " + Db + "; " +
                        File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Data", "schema.sql"));
                    new MySqlCommand(sql, cn) { CommandTimeout = 300 }.ExecuteNonQuery();
                    // Seeds assessee 1 with salary 400000, tax 31200 and a 44AD net profit of
                    // 240000. Because this runs once, a test that changed these tables would
                    // affect the tests after it.
                    var cmd = new MySqlCommand("USE " + Db + "; " +
                        "INSERT INTO AssesseeInfo (AssesseeNo, FirstName, LastName, AssesseeName, PAN, DOB, PAFlat, PARoad, PAArea, PATown, PAState, PAPin, PAMobileNo, eFileMail, RepFlag) " +
                        "VALUES (1, 'Ravi', 'Kulkarni', 'Ravi Kulkarni', 'ABCPK5678L', '1975-06-15', '12', 'MG Road', 'Camp', 'Pune', 'Maharashtra', '411001', '9822111111', 'ravi@example.com', 'False'); " +
                        "INSERT INTO TaxDetails (AssesseeNo, AY, TaxOnTotalIncome, AgriIncome) VALUES (1, '2025-26', 31200, 0); " +
                        "INSERT INTO SalaryForm16 (AssesseeNo, AY, SalaryProvision, Relief89) VALUES (1, '2025-26', '400000', '50000'); " +
                        "INSERT INTO BusinessProfessionDetails (AssesseeNo, AY, AuditSection, NetProfitLoss, SrNo) VALUES (1, '2025-26', '44AD', '240000', 1); " +
                        "INSERT INTO ITOptions (KeyName, KeyValue) VALUES ('SharedFolder', @a);", cn);
                    cmd.Parameters.AddWithValue("@a", Shared);
                    cmd.ExecuteNonQuery();
                    blnCreated = true;
                }
            }
            // When false, the folder and its saved returns survive, which the save test needs for
            // its second load.
            if (blnClearShared && Directory.Exists(Shared))
                Directory.Delete(Shared, true);
            Directory.CreateDirectory(Shared);
            TPITRMod1.blnIsMySql = true;
            TPITRMod1.blnSaveinDB = false;
            TPITRMod1.StrSqlConnection = "Server=127.0.0.1;Database=" + Db + ";Uid=tax;Pwd=tax;Convert Zero Datetime=True;";
            TPITRMod1.cnTPITMysql = new MySqlConnection(TPITRMod1.StrSqlConnection);
            TPITRMod1.intAssesseeNo = 1;
            TPITRMod1.strAY = "2025-26";
            TPITRMod1.strSWID = "SW20000264";
            var form = new frmITR4_25();
            form.Show();
            return form;
        }

        [Fact]
        public void LoadFillsTheFormFromTheComputation()
        {
            var form = OpenForm();
            try
            {
                // The shared folder has just been emptied, so there is no saved return and the
                // form fills from the computation tables. Salary, business income and tax all come
                // from the seeded rows.
                Assert.Equal("Filled from Computation", Ctl(form, "lblFillFrom").Text);
                Assert.Equal("ABCPK5678L", Ctl(form, "txtPAN").Text);
                Assert.Equal("400000", Ctl(form, "txtSal").Text);
                Assert.Equal("240000", Ctl(form, "txtBusinessIncome").Text);
                Assert.Equal("31200", Ctl(form, "txtTaxPayableIncome").Text);
            }
            finally
            {
                form.Close();
            }
        }

        [Fact]
        public void SaveWritesTheReturnThatTheNextLoadReadsBack()
        {
            var form = OpenForm();
            Ctl(form, "txtCity").Text = "Nashik";
            Run(form, "PicSave_Click", form, EventArgs.Empty);
            Assert.Equal("Form Saved", Ctl(form, "lblFillFrom").Text);
            // The ITR-4 return is saved under a name of its own in the ITR subfolder.
            Assert.True(File.Exists(Path.Combine(Shared, "ITR", "ITR-4S 1 2025-26")));
            form.Close();

            // Keeps the shared folder, so this load reads the file just saved; the 44AD profit
            // comes back in the total 44AD box.
            var again = OpenForm(false);
            try
            {
                Assert.Equal("Filled from Saved Data", Ctl(again, "lblFillFrom").Text);
                Assert.Equal("Nashik", Ctl(again, "txtCity").Text);
                Assert.Equal("400000", Ctl(again, "txtSal").Text);
                Assert.Equal("240000", Ctl(again, "txtTotal44AD").Text);
            }
            finally
            {
                again.Close();
            }
        }

        [Fact]
        public void GeneratedJsonPassesTheDepartmentsSchema()
        {
            var form = OpenForm();
            string file = Path.Combine(Shared, "ABCPK5678L_ITR-4_2025.json");
            ((ComboBox)Ctl(form, "cboReturnCode")).SelectedIndex = 0;
            Run(form, "GenerateJson", file);
            form.Close();
            string json = File.ReadAllText(file);
            Assert.Contains("\"SWCreatedBy\":\"SW20000264\"", json);
            // Return code index 0 is expected to give section 11 in the JSON.
            Assert.Contains("\"ReturnFileSec\":11", json);

            var messages = new List<string>();
            string schemas = PlaceSchemaBesideHost();
            var tmr = DismissMessages(messages);
            try
            {
                // Validated against the ITR-4 schema; a pass shows a single OK notice and writes
                // no error file.
                new JsonValidationSW().ITRSelection("4", file);
            }
            finally
            {
                tmr.Stop();
                if (schemas != null)
                    Directory.Delete(schemas, true);
            }
            Assert.False(File.Exists(Path.Combine(Shared, "Validation Error.txt")), string.Join("\n", messages));
            Assert.Equal(new[] { "OK" }, messages);
        }
    }
}
