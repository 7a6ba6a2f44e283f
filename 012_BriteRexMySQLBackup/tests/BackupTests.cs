/*
 * Tests the MySQL backup both as the built program run from a settings folder and through
 * clsMysqlBackup directly. Each test instance creates a uniquely named database holding a two-row
 * table, one name containing a quote, and a temporary folder. Dispose drops that database and its
 * restore target and deletes the folder. Exec runs one statement on a fresh connection and returns
 * its scalar. ReadDump checks that a backup zip holds exactly one dated SQL file and returns its
 * text.
 */
using System;
using System.Diagnostics;
using System.IO;
using System.IO.Compression;
using MySqlConnector;
using Xunit;

namespace BriteRexMySQLBackup.Tests
{
    // Backs up a small database of its own on the MariaDB of this machine (127.0.0.1, tax/tax).
    public class BackupTests : IDisposable
    {
        const string Server = "Server=127.0.0.1;Port=3306;Uid=tax;Pwd=tax;";
        /// <summary>
        /// A random suffix keeps the databases of separate or leftover runs apart.
        /// </summary>
        readonly string db = "briterex_t012_" + Guid.NewGuid().ToString("N").Substring(0, 8);
        readonly string restoredDb;
        readonly string dir = Path.Combine(Path.GetTempPath(), "br012_" + Guid.NewGuid().ToString("N"));
        /// <summary>
        /// The file names checked below carry the local date in this form.
        /// </summary>
        readonly string today = DateTime.Now.ToString("yyyy-MM-dd");

        public BackupTests()
        {
            restoredDb = db + "_r";
            Directory.CreateDirectory(dir);
            Exec(Server, "CREATE DATABASE `" + db + "`");
            // The doubled quote inserts O'Neil, which the dump must escape.
            Exec(Server + "Database=" + db + ";",
                "CREATE TABLE assessee (AssesseeNo INT PRIMARY KEY, Name VARCHAR(50)); " +
                "INSERT INTO assessee VALUES (1, 'Asha Rao'), (2, 'Ravi O''Neil');");
        }

        public void Dispose()
        {
            // IF EXISTS is needed because only one test creates the restored database.
            Exec(Server, "DROP DATABASE IF EXISTS `" + db + "`; DROP DATABASE IF EXISTS `" + restoredDb + "`");
            Directory.Delete(dir, true);
        }

        static object Exec(string conString, string sql)
        {
            using (var cn = new MySqlConnection(conString))
            using (var cmd = new MySqlCommand(sql, cn))
            {
                cn.Open();
                return cmd.ExecuteScalar();
            }
        }

        string ReadDump(string zipFile)
        {
            using (ZipArchive zip = ZipFile.OpenRead(zipFile))
            {
                Assert.Single(zip.Entries);
                Assert.Equal(today + "_BriteRex.sql", zip.Entries[0].Name);
                using (var reader = new StreamReader(zip.Entries[0].Open()))
                    return reader.ReadToEnd();
            }
        }

        [Fact]
        public void DBBackupRunReadsSettingsBesideExeAndWritesDatedZip()
        {
            // The program reads its settings beside the exe: run a copy of it in a folder of its own.
            string app = Path.Combine(dir, "app");
            string backupPath = Path.Combine(dir, "backup");
            Directory.CreateDirectory(app);
            Directory.CreateDirectory(backupPath);
            // Copies the dlls and every file whose name starts with the exe's name, so its config
            // file travels with it.
            foreach (string f in Directory.GetFiles(AppDomain.CurrentDomain.BaseDirectory))
                if (f.EndsWith(".dll") || Path.GetFileName(f).StartsWith("BriteRexMySQLBackup.exe"))
                    File.Copy(f, Path.Combine(app, Path.GetFileName(f)));
            // A connection string that names BriteRex is read as it stands.
            File.WriteAllText(Path.Combine(app, "ApplicationSetting.xml"),
                "<NewDataSet><ApplicationSetting><KeyName>DbType</KeyName><KeyValue>MySQL</KeyValue></ApplicationSetting>" +
                "<ApplicationSetting><KeyName>MYSQLConnectionString</KeyName><KeyValue>" + Server + "Database=" + db + ";</KeyValue></ApplicationSetting></NewDataSet>");
            File.WriteAllText(Path.Combine(app, "TaxPro IT 2015 Auto Backup.xml"),
                "<NewDataSet><BackUpPath><Path>" + backupPath + "</Path></BackUpPath></NewDataSet>");

            // Runs the copied exe under mono inside a virtual X display with the DBBackup
            // argument. It starts in its own folder, so it finds the two settings files written
            // beside it.
            var psi = new ProcessStartInfo("xvfb-run", "-a mono \"" + Path.Combine(app, "BriteRexMySQLBackup.exe") + "\" DBBackup")
            {
                UseShellExecute = false,
                WorkingDirectory = app
            };
            // MONO_IOMAP=all lets mono match file paths regardless of case and separator.
            psi.EnvironmentVariables["MONO_IOMAP"] = "all";
            // Fails if the process is still running after two minutes.
            using (Process p = Process.Start(psi))
                Assert.True(p.WaitForExit(120000), "the silent backup run did not end");

            string zipFile = Path.Combine(backupPath, today + "_BriteRex_DatabaseBackup.zip");
            Assert.True(File.Exists(zipFile));
            // The dated working folder must be gone, leaving only the zip.
            Assert.False(Directory.Exists(Path.Combine(backupPath, today + "_BriteRex_DatabaseBackup")));
            string dump = ReadDump(zipFile);
            Assert.Contains("CREATE TABLE IF NOT EXISTS `assessee`", dump);
            // The quote in the name is written backslash-escaped in the dump.
            Assert.Contains("(2,'Ravi O\\'Neil')", dump);
        }

        [Fact]
        public void DumpOfMysqlTakeBackupRestoresIntoAnotherDatabase()
        {
            var backup = new clsMysqlBackup();
            // Writes the same dated zip into dir and returns true.
            Assert.True(backup.MysqlTakeBackup(dir, Server + "Database=" + db + ";"));

            string sqlFile = Path.Combine(dir, "restore.sql");
            File.WriteAllText(sqlFile, ReadDump(Path.Combine(dir, today + "_BriteRex_DatabaseBackup.zip")));
            Exec(Server, "CREATE DATABASE `" + restoredDb + "`");
            // The restore is handed an unopened connection to the empty database; the row count
            // and the quoted name then show the rows came through.
            backup.MysqlBackupRestore(sqlFile, new MySqlConnection(Server + "Database=" + restoredDb + ";"));

            string restored = Server + "Database=" + restoredDb + ";";
            Assert.Equal(2L, Convert.ToInt64(Exec(restored, "SELECT COUNT(*) FROM assessee")));
            Assert.Equal("Ravi O'Neil", Exec(restored, "SELECT Name FROM assessee WHERE AssesseeNo = 2"));
        }
    }
}
