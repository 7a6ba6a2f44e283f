/*
 * Makes dated, zipped MySQL dumps and can restore a dump. Backup runs an external mysqldump.exe
 * after looking up a Windows service through WMI. MysqlTakeBackup exports over a MySqlConnector
 * connection using MySqlBackup. Both write a .sql file into a folder named with the yyyy-MM-dd
 * date under the given path, zip that folder beside it, and then delete the folder.
 * MysqlBackupRestore imports a dump through a caller-supplied connection. Program uses
 * MysqlTakeBackup.
 */
using System;
using System.IO;
using System.Diagnostics;
using System.Management;
using MySqlConnector;
using System.Data.SqlClient;
using System.IO.Compression;
using System.Text;
using System.Threading.Tasks;


namespace BriteRexMySQLBackup
{
    public class clsMysqlBackup
    {
        /// <summary>
        /// Failures surface as exceptions rather than a false return: a missing service makes
        /// classInstance.Get throw ManagementException, and a failed start makes Process.Start
        /// throw. The finally block still disposes the WMI object.
        /// </summary>
        public Boolean Backup(string Port, string UserID, string DBPassword, string BackupPath, string BackupDB, string strmysqlins, string strDumpFilePath)
        {
            ProcessStartInfo info = new ProcessStartInfo();
            string processfolderpath = AppDomain.CurrentDomain.BaseDirectory + "TPMySQL\\bin";
            string backupfolder = BackupPath + "\\" + DateTime.Now.ToString("yyyy-MM-dd") + "_TaxProTDS_DatabaseBackup";
            string zipfilename = BackupPath + "\\" + DateTime.Now.ToString("yyyy-MM-dd") + "_TaxProTDS_DatabaseBackup" + ".zip";
            // ZipFile.CreateFromDirectory throws IOException if the destination file exists, so a
            // same-day zip from an earlier run is removed first.
            if (File.Exists(@"" + zipfilename))
            {
                File.Delete(@"" + zipfilename);
            }
            if (File.Exists(@"" + zipfilename))
            {
                System.IO.Directory.Delete(@"" + zipfilename, true);
            }
            // A folder left by an earlier same-day run is reused; --result-file overwrites the
            // .sql inside it.
            if (Directory.Exists(backupfolder) == false)
            {
                Directory.CreateDirectory(backupfolder);
            }
            string filename = backupfolder + "\\" + DateTime.Now.ToString("yyyy-MM-dd") + "_TaxProTDS" + ".sql";

            Process p = new Process
            {
                StartInfo = new ProcessStartInfo
                {
                    FileName = strDumpFilePath + "\\mysqldump.exe",
                    UseShellExecute = false,
                    WorkingDirectory = strDumpFilePath,
                    RedirectStandardInput = true,
                    RedirectStandardOutput = true,
                    CreateNoWindow = true
                }
            };
            Boolean Status = false;

            ManagementObject classInstance = new ManagementObject("Win32_Service.Name='" + strmysqlins + "'");
            try
            {
                classInstance.Get();
                string mysqlPath = (string)classInstance["PathName"];
                string[] qutos = mysqlPath.Split(' ');
                mysqlPath = qutos[0].ToString();
                mysqlPath = mysqlPath.Replace("mysqld.exe", "");
                string databases = "";
                // Database names are split on spaces with empty entries dropped, and each is
                // quoted separately. For example, " a  b" becomes ` "a" "b"`.
                foreach (string db in BackupDB.ToString().Trim().Split(new char[] { ' ' }, StringSplitOptions.RemoveEmptyEntries))
                    databases += " " + QuoteArgument(db);
                string strcmd = "--user=" + QuoteArgument(UserID) + " --password=" + QuoteArgument(DBPassword) + " --port=" + QuoteArgument(Port) + " --single-transaction --quick --databases" + databases + " --result-file=" + QuoteArgument(filename);
                p.StartInfo.Arguments = strcmd;
                p.Start();
                StreamWriter sIn = p.StandardInput;
                StreamReader sOut = p.StandardOutput;
                // Closing standard input gives the child end-of-input; its dump goes to the
                // --result-file path rather than stdout.
                sIn.Close();
                p.WaitForExit();
                p.Close();
                Status = true;
                // The .sql file is zipped, and the folder is deleted only when the zip file exists
                // afterward.
                ZipFile.CreateFromDirectory(backupfolder, zipfilename);
                Task.Delay(10000);
                if (File.Exists(@"" + zipfilename))
                {
                    System.IO.Directory.Delete(@"" + backupfolder, true);
                }
                return true;
            }
            finally
            {
                if (classInstance != null) classInstance.Dispose();
            }
        }

        /// <summary>
        /// Quotes one argument for the Windows command-line parser. Backslashes are counted and
        /// written only once the next character is known. Before a quote they are doubled plus one,
        /// so a"b becomes "a\"b". Before any other character they are kept as they are. Trailing
        /// backslashes are doubled so the closing quote survives, so C:\d\ becomes "C:\d\\". A null
        /// value becomes "".
        /// </summary>
        private static string QuoteArgument(string value)
        {
            if (value == null) value = "";
            StringBuilder sb = new StringBuilder("\"");
            int backslashes = 0;
            foreach (char ch in value)
            {
                if (ch == '\\')
                {
                    backslashes++;
                    continue;
                }
                if (ch == '"')
                    sb.Append('\\', backslashes * 2 + 1);
                else
                    sb.Append('\\', backslashes);
                sb.Append(ch);
                backslashes = 0;
            }
            sb.Append('\\', backslashes * 2);
            sb.Append('"');
            return sb.ToString();
        }


        /// <summary>
        /// This method never returns false; an empty or invalid connection string, a failed Open,
        /// or a failed export throws instead. BackupAllDatabase reports these through its catch.
        /// </summary>
        public Boolean MysqlTakeBackup(string BackupPath, string strConString)
        {
            string backupfolder = BackupPath + "\\" + DateTime.Now.ToString("yyyy-MM-dd") + "_BriteRex_DatabaseBackup";
            string zipfilename = BackupPath + "\\" + DateTime.Now.ToString("yyyy-MM-dd") + "_BriteRex_DatabaseBackup" + ".zip";
            if (File.Exists(@"" + zipfilename))
            {
                File.Delete(@"" + zipfilename);
            }
            if (File.Exists(@"" + zipfilename))
            {
                System.IO.Directory.Delete(@"" + zipfilename, true);
            }
            if (Directory.Exists(backupfolder) == false)
            {
                Directory.CreateDirectory(backupfolder);
            }
            string filename = backupfolder + "\\" + DateTime.Now.ToString("yyyy-MM-dd") + "_BriteRex" + ".sql";


            MySqlConnection myConnection = new MySqlConnection(strConString);

            MySqlCommand myCommand = new MySqlCommand();
            MySqlBackup myBackup = new MySqlBackup(myCommand);

            myCommand.Connection = myConnection;
            myConnection.Open();
            // ExportToFile writes the dump through myCommand's connection, so that connection must
            // already be open here.
            myBackup.ExportToFile(filename);
            myConnection.Close();
            ZipFile.CreateFromDirectory(backupfolder, zipfilename);
            Task.Delay(10000);
            if (File.Exists(@"" + zipfilename))
            {
                System.IO.Directory.Delete(@"" + backupfolder, true);
            }
            return true;
        }


        /// <summary>
        /// The caller's connection must be closed on entry, because this method opens it itself.
        /// The method closes it again after a successful import.
        /// </summary>
        public void MysqlBackupRestore(string BackupPathRestorefile, MySqlConnection cnmysql)
        {

            MySqlCommand myCommand = new MySqlCommand();
            MySqlBackup myBackup = new MySqlBackup(myCommand);

            myCommand.Connection = cnmysql;
            cnmysql.Open();
            myBackup.ImportFromFile(BackupPathRestorefile);
            cnmysql.Close();

        }
    }
}
