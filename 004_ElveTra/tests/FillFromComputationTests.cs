/*
 * Rebuilds a test MySQL database from the shipped schema, seeds one assessee with a tax row, two
 * Form 16 salary rows and one other-income row, then points TPITRMod1's static connection and
 * assessee fields at it. Those fields are set before frmITR1_25 is created and shown, so the form
 * sees them when it loads. The asserts then read the filled controls, and the form is closed in
 * finally even when an assert fails.
 */
using System;
using System.IO;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using MySql.Data.MySqlClient;
using Xunit;

namespace ElveTra.Tests
{
    // The ITR-1 form as frmMain opens it: on Load, with no saved return, it fills itself from the
    // computation of the assessee in the main program's database (the tests' own, from its schema).
    public class FillFromComputationTests
    {
        private const string Db = "elvetra_tests";

        [Fact]
        public void Itr1LoadFillsTheFormFromTheComputation()
        {
            // Allow User Variables lets SQL containing @ user variables run on this connection
            // instead of treating them as missing parameters.
            string cs = "Server=127.0.0.1;Uid=tax;Pwd=tax;Allow User Variables=True;";
            using (var cn = new MySqlConnection(cs))
            {
                cn.Open();
                // Dropping and recreating the database each run keeps rows from earlier runs out
                // of the asserts; USE makes the schema script create its tables there.
                string sql = "DROP DATABASE IF EXISTS " + Db + "; CREATE DATABASE " + Db + "; USE " + Db + "; " +
                    File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Data", "schema.sql"));
                // The whole schema runs as one command, so the timeout is raised to 300 seconds.
                new MySqlCommand(sql, cn) { CommandTimeout = 300 }.ExecuteNonQuery();
                Insert(cn, "INSERT INTO AssesseeInfo (AssesseeNo, FirstName, LastName, AssesseeName, PAN, PATown, RepFlag) VALUES (1, @a, @b, @c, @d, @e, 'False')",
                    "Asha", "Rao", "Asha Rao", "ABCPR1234K", "Pune");
                Insert(cn, "INSERT INTO TaxDetails (AssesseeNo, AY, TaxOnTotalIncome, AgriIncome) VALUES (1, '2025-26', @a, 0)", 52000);
                Insert(cn, "INSERT INTO SalaryForm16 (AssesseeNo, AY, SalaryProvision, Relief89) VALUES (1, '2025-26', @a, @b), (1, '2025-26', @c, @d)",
                    "600000", "50000", "300000", "40000");
                // @b appears twice but is bound once, so OthIncome and OthIncTaxable both get
                // 8000.
                Insert(cn, "INSERT INTO OthIncome (AssesseeNo, AY, strOthIncomeSource, OthIncome, OthIncTaxable) VALUES (1, '2025-26', @a, @b, @b)",
                    "Bank Saving A/C Interest", 8000);
            }
            TPITRMod1.blnIsMySql = true;
            TPITRMod1.blnSaveinDB = false;
            TPITRMod1.StrSqlConnection = "Server=127.0.0.1;Database=" + Db + ";Uid=tax;Pwd=tax;Convert Zero Datetime=True;";
            TPITRMod1.cnTPITMysql = new MySqlConnection(TPITRMod1.StrSqlConnection);
            TPITRMod1.intAssesseeNo = 1;
            TPITRMod1.strAY = "2025-26";

            var form = new frmITR1_25();
            form.Show();
            try
            {
                Assert.Equal("Asha Rao", Text(form, "txtFullName"));
                Assert.Equal("ABCPR1234K", Text(form, "txtPAN"));
                Assert.Equal("Pune", Text(form, "txtCity"));
                // Both Form 16 rows are summed; the standard deduction stops at 50000.
                Assert.Equal("900000", Text(form, "txtSal"));
                Assert.Equal("50000", Text(form, "txtSal16iaDed"));
                Assert.Equal("52000", Text(form, "txtTaxPayableIncome"));
                // Find with true searches nested containers; indexing [0] throws if no control has
                // that name.
                var os = ((FpSpread)form.Controls.Find("sprOS", true)[0]).Sheets[0];
                Assert.Equal("SAV", os.Cells[0, 0].Text);
                Assert.Equal("8000", os.Cells[0, 2].Text);
            }
            finally
            {
                form.Close();
            }
        }

        private static void Insert(MySqlConnection cn, string sql, params object[] values)
        {
            var cmd = new MySqlCommand(sql, cn);
            for (int i = 0; i < values.Length; i++)
                cmd.Parameters.AddWithValue("@" + (char)('a' + i), values[i]);
            cmd.ExecuteNonQuery();
        }

        private static string Text(Form form, string name)
        {
            return form.Controls.Find(name, true)[0].Text;
        }
    }
}
