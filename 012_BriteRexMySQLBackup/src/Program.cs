/*
 * Runs one MySQL backup per launch, then exits. BackupAllDatabase reads the database type and
 * connection string from ApplicationSetting.xml beside the executable, and the target folder from
 * the auto-backup XML. It hands both to clsMysqlBackup.MysqlTakeBackup. The static fields carry
 * state between those steps, so ReadInstallationType must run before the installation check. When
 * the target folder does not exist, CreateBackSettingFile writes a default settings file instead
 * of backing up.
 */
using System;
using System.IO;
using System.Windows.Forms;
using System.Data;
using System.Management;
using Microsoft.Win32;
using System.Security.Cryptography;
using MySqlConnector;

namespace BriteRexMySQLBackup
{
    static class Program
    {

        /// <summary>
        /// Stays false unless ReadInstallationType finds an InstallationType value other than
        /// "Server"; only a false value lets the backup run.
        /// </summary>
        public static bool blnClientInstallation = false;
        /// <summary>
        /// Filled from the MYSQLConnectionString setting; it stays empty when the settings file or
        /// that row is missing.
        /// </summary>
        public static string strRegConnectionString = "";
        /// <summary>
        /// Table 0 is expected to hold KeyName/KeyValue rows; ReadXml merges into this shared set
        /// on every call.
        /// </summary>
        public static DataSet dsApplicationSetting = new DataSet();
        [STAThread]
        static void Main()
        {

            Application.EnableVisualStyles();
            Application.SetCompatibleTextRenderingDefault(false);
            String[] parameters = Environment.GetCommandLineArgs();
            // parameters[0] is the program path, so "DBBackup" as the first real argument selects
            // the silent mode. In that mode success and exception messages are suppressed, while
            // the wrong-DbType and failed-backup messages still appear.
            if (parameters.Length > 1 && parameters[1] == "DBBackup")
            {
                try
                {
                    BackupAllDatabase(false);
                }
                catch
                {
                }
            }
            else
            {
                try
                {
                    BackupAllDatabase(true);
                }
                catch
                {
                }
            }
        }

        /// <summary>
        /// A missing key or value, or any registry error, leaves blnClientInstallation false, so
        /// the machine is treated as a server and backed up.
        /// </summary>
        private static void ReadInstallationType()
        {
            try
            {
                RegistryKey InstallationTypeKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(@"Software\JalviDex\BriteRex");
                if (InstallationTypeKey != null)
                {
                    object UserInstallationType = InstallationTypeKey.GetValue("InstallationType");
                    if (UserInstallationType != null)
                    {
                        if (UserInstallationType.ToString() != "Server")
                            blnClientInstallation = true;
                    }
                }
            }
            catch
            {
            }
        }

        public static void BackupAllDatabase(Boolean IsManuallyBackup)
        {

            try
            {
                Cursor.Current = Cursors.WaitCursor;
                try
                {

                    if (File.Exists(AppDomain.CurrentDomain.BaseDirectory + "ApplicationSetting.xml"))
                    {
                        dsApplicationSetting.ReadXml(AppDomain.CurrentDomain.BaseDirectory + "ApplicationSetting.xml");
                        // Indexing [0] throws when no DbType row exists; the inner catch handles
                        // that and shows a message only for a manual run.
                        string DBType = dsApplicationSetting.Tables[0].Select("KeyName ='DbType'")[0]["KeyValue"].ToString();
                        if (DBType != "MySQL")
                        {
                            MessageBox.Show("DBType is not MySQL. Database backup failed.");
                            return;
                        }
                        if (dsApplicationSetting.Tables[0].Select("KeyName ='MYSQLConnectionString'").Length != 0)
                        {
                            strRegConnectionString = dsApplicationSetting.Tables[0].Select("KeyName ='MYSQLConnectionString'")[0]["KeyValue"].ToString();
                            // A value containing BRITEREX in any case is taken as plain text;
                            // anything else is decoded by DecryptString.
                            if (!strRegConnectionString.ToUpper().Contains("BRITEREX"))
                                strRegConnectionString = DecryptString(strRegConnectionString);
                        }
                    }
                    ReadInstallationType();

                    // Client installations skip the backup entirely and just reach the cursor
                    // reset and Application.Exit below.
                    if (blnClientInstallation == false)
                    {
                        string PathName = "";
                        if (File.Exists(AppDomain.CurrentDomain.BaseDirectory + "TaxPro IT 2015 Auto Backup.xml"))
                        {
                            DataSet ds1 = new DataSet();
                            ds1.ReadXml(AppDomain.CurrentDomain.BaseDirectory + "TaxPro IT 2015 Auto Backup.xml");
                            // Only the first row's "path" column is used; an empty table leaves
                            // PathName as "", which Directory.Exists rejects.
                            if (ds1.Tables[0].Rows.Count > 0)
                            {
                                PathName = ds1.Tables[0].Rows[0]["path"].ToString();
                            }
                        }
                        if (Directory.Exists(PathName) == true)
                        {
                            clsMysqlBackup _clsMysqlBackup = new clsMysqlBackup();
                            if (_clsMysqlBackup.MysqlTakeBackup(PathName, strRegConnectionString ))
                            {
                                if (IsManuallyBackup)
                                    MessageBox.Show("TaxPro IT Backup Done Successfully in " + PathName.ToString());
                            }
                            else
                            {
                                MessageBox.Show("TaxPro IT Error found while taling Backup.");
                            }
                        }
                        else
                        {
                            // Nothing is backed up on this run. The file written here gives later
                            // runs a default path, which is used only if that directory exists
                            // then.
                            CreateBackSettingFile();

                        }
                    }
                }
                catch (Exception ex)
                {

                    if (IsManuallyBackup)
                        MessageBox.Show("TaxPro IT Backup : Error " + ex.Message);
                }
            }
            catch (Exception ex)
            {

                if (IsManuallyBackup)
                    MessageBox.Show("TaxPro IT Backup : Error " + ex.Message);
            }
            // Both the success and failure routes end here, so the application always exits after
            // one attempt.
            Cursor.Current = Cursors.Default;
            Application.Exit();
        }

        /// <summary>
        /// Overwrites the auto-backup settings with one BackUpPath table holding a single Path row.
        /// The file goes to Application.StartupPath, while BackupAllDatabase reads from AppDomain's
        /// BaseDirectory.
        /// </summary>
        private static void CreateBackSettingFile()
        {

            DataSet dataSet = new DataSet();
            DataTable dt = new DataTable("BackUpPath");

            DataColumn dc = new DataColumn("Path");
            dt.Columns.Add(dc);

            DataRow drNew = dt.NewRow();
            drNew[0] = "D:\\TaxPro Auto BackUp\\MySQLBackup";
            dt.Rows.Add(drNew);

            dataSet.Tables.Add(dt);
            dataSet.WriteXml(Application.StartupPath + "\\TaxPro IT 2015 Auto Backup.xml");
        }

        /// <summary>
        /// Shifts every character code down by 127. For example, codes 192 and 193 become 65 and
        /// 66, which is "AB". A character below 127 makes Convert.ToChar receive a negative int,
        /// which throws OverflowException, and the catch then returns "".
        /// </summary>
        public static String DecryptString(String strIn)
        {
            try
            {
                String strOut = "";
                strIn = strIn.Replace('?', 'Ÿ');

                for (int i = 0; i < strIn.Length; i++)
                {
                    strOut = strOut + Convert.ToChar(strIn[i] - 127);
                }
                strOut = strOut.Replace('ù', ' ');
                return strOut;
            }
            catch
            {
                return "";
            }
        }
    }
}
