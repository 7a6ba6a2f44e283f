using System;
using System.Data;
using System.Data.SqlClient;
using System.IO;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;

namespace ElveTra
{
    // Members of the shared module that the forms call and that no file of this part declares. The
    // ones the other parts' modules hold are brought over from there (Connect.MaximiseSpread and
    // MinimisedSprad, RoundNumberToNearest10, DecryptString, arrCountryList, BeforeDueDateSction);
    // the rest are written from their callers.
    static partial class TPITRMod1
    {
        /// <summary>Country names with their dialling codes, the list the country combo cells show.</summary>
        public static string[] arrCountryList = { "AFGHANISTAN-93", "ALBANIA-355", "ALGERIA-213", "ANDORRA-376", "ANGOLA-244", "ANTIGUA AND BARBUDA-1268", "ARGENTINA-54", "ARMENIA-374", "AUSTRALIA-61", "AUSTRIA-43", "AZERBAIJAN REPUBLIC-994", "BAHAMAS-1242", "BAHRAIN-973", "BANGLADESH-880", "BARBADOS-1246", "BELARUS-375", "BELGIUM-32", "BELIZE-501", "BENIN-229", "BHUTAN-975", "BOLIVIA-591", "BOSNIA AND HERZEGOVINA-387", "BOTSWANA-267", "BRAZIL-55", "BRUNEI DARUSSALAM-673", "BULGARIA-359", "BURKINA FASO-226", "BURUNDI-257", "CAMBODIA-855", "CAMEROON-237", "CANADA-1", "CAPE VERDE-238", "CENTRAL AFRICAN REPUBLIC-236", "CHAD-235", "CHILE-56", "CHINA-86", "COLOMBIA-57", "COMOROS-270", "CONGO, REPUBLIC OF THE...-242", "COSTA RICA-506", "COTE D'IVOIRE (IVORY COAST)-225", "CROATIA-385", "CUBA-53", "CYPRUS-357", "CZECH REPUBLIC-420", "DEMOCRATIC PEOPLE'S REPUBLIC OF KOREA (NORTH KOREA)-850", "DEMOCRATIC REPUBLIC OF THE CONGO-242", "DENMARK-45", "DJIBOUTI-253", "DOMINICCAN REPUBLIC-1809", "DOMINICA-1767", "EAST TIMOR-670", "ECUADOR-593", "EGYPT-20", "EL SALVADOR-503", "EQUATORIAL GUINEA-240", "ERITREA-291", "ETHIOPIA-251", "FIJI ISLANDS-679", "FINLAND-358", "FRANCE-33", "GABONESE REPUBLIC-241", "GAMBIA-220", "GEORGIA-995", "GERMANY-49", "GHANA-233", "GREECE-30", "GRENADA-1473", "GUATEMALA-502", "GUINEA-BISSAU-245", "GUINEA REPUBLIC-224", "GUYANA REPUBLIC-592", "HAITI REPUBLIC-509", "HONDURAS-504", "HONG KONG-852", "HUNGARY-36", "ICELAND-354", "INDIA-91", "INDONESIA-62", "IRAN-98", "IRAQ-964", "IRELAND-353", "ISRAEL-972", "ITALY-5", "IVORY COAST (COTE D' IVORIE)-225", "JAMAICA-1876", "JAPAN-81", "JORDAN-962", "KAMPUCHEA (CAMBODIA)-855", "KAZAKHSTAN-7", "KENYA-254", "KIRGHISTAN-996", "KIRIBATI-686", "KUWAIT-965", "LAOS-856", "LATVIA-371", "LEBANON-961", "LESOTHO-266", "LIBERIA-231", "LIBYA-218", "LIECHTENSTEIN-423", "LITHUANIA-370", "LUXUMBURG-352", "MACEDONIA-389", "MADAGASCAR-261", "MALAWI-265", "MALAYSIA-60", "MALDIVES-960", "MALI-223", "MALTA-356", "MONGOLIA-976", "MARSHALL ISLANDS-692", "MAURITANIA-222", "MAURITIUS-230", "MEXICO-52", "MICRONESIA, FEDERATED STATES OF...-691", "MOLDOVA-373", "MONACO-377", "MONTENEGRO-382", "MOROCCO-212", "MOZAMBIQUE-258", "MYANMAR-95", "NAMIBIA-264", "NAURU-674", "NEPAL-977", "NETHERLANDS-31", "NEW ZEALAND-64", "NICARAGUA-505", "NIGER-227", "NIGERIA-234", "NORTH KOREA-850", "NORWAY-47", "OMAN-968", "PAKISTAN-92", "PALAU-680", "PANAMA-507", "PAPUA NEW GUINEA-675", "PARAGUAY-595", "PERU-51", "PHILIPPINES-63", "POLAND-48", "PORTUGAL-14", "QATAR-974", "REPUBLIC OF KOREA (SOUTH KOREA)-82", "ROMANIA-40", "RUSSIAN FEDERATION-8", "RWANDESE REPUBLIC-250", "SAINT KITTS AND NEVIS-1869", "SAINT LUCIA-1758", "SAINT TOME & PRINCEP-239", "SAINT VINCENT AND THE GRENADINES-1784", "SAMOA WESTERN-685", "SAN MARINO-378", "SAO TOME AND PRINCIPE-239", "SAUDI ARABIA-966", "SENEGAL-221", "SEYCHELLES-248", "SIERRALEONE-232", "SINGAPORE-65", "SLOVAK REPUBLIC-421", "SLOVENIA-386", "SOLOMON ISLANDS-677", "SOMALIA DEMOCRATIC REPUBLIC-252", "SOUTH AFRICA-28", "SOUTH SUDAN-211", "SPAIN-35", "SRILANKA-94", "SUDAN-249", "SURINAM-597", "SWAZILAND-268", "SWEDEN-46", "SWITZERLAND-41", "SYRIAN ARAB REPUBLIC-963", "TAZAKISTAN-992", "THAILAND-66", "TIMOR-LESTE-670", "TOGOLESE REPUBLIC-228", "TONGA-676", "TRINIDAD AND TOBAGO-1868", "TUNISIA-216", "TURKEY-90", "TURKMENISTAN-993", "TUVALU-688", "UGANDA-256", "UKRAINE-380", "UNITED ARAB EMIRATES-971", "UNITED KINGDOM-44", "UNITED REPUBLIC OF TANZANIA-255", "UNITED STATES OF AMERICA-2", "URUGUAY-598", "UZBEKISTAN-998", "VANUATU-678", "VENEZUELA, BOLIVARIAN REPUBLIC OF...-58", "VIETNAM-84", "YEMEN-967", "YUGOSLAVIA-381", "ZAIRE-243", "ZAMBIA-260", "ZIMBABWE-263", "OTHERS-9999" };

        /// <summary>Enlarges the active grid to three times its height and brings it to the front.</summary>
        public static void MaximiseSpread(Control sprActiveCintrol)
        {
            sprActiveCintrol.Height = checked((int)Math.Round(Conversion.Val(sprActiveCintrol.Height) * 3));
            sprActiveCintrol.BringToFront();
        }

        /// <summary>Gives the grid back the height MaximiseSpread tripled.</summary>
        public static void MinimisedSprad(Control sprActiveCintrol)
        {
            sprActiveCintrol.Height = checked((int)Math.Round(Conversion.Val(sprActiveCintrol.Height) / 3));
        }

        public static double RoundNumberToNearest10(double dblNumber)
        {
            int intLastDig = checked((int)Math.Round(dblNumber - Conversion.Int(dblNumber / 10) * 10));
            if (intLastDig >= 5 && intLastDig != 0)
                return (Conversion.Int(dblNumber / 10) + 1) * 10;
            return Conversion.Int(dblNumber / 10) * 10;
        }

        /// <summary>Reverses EncryptString: each character is moved back by 127.</summary>
        public static string DecryptString(string strIn)
        {
            string strOut = "";
            int loopTo = Strings.Len(strIn);
            for (int i = 1; i <= loopTo; i++)
                strOut = strOut + Strings.Chr(checked(Strings.Asc(Strings.Mid(strIn, i, 1)) - 127));
            return strOut;
        }

        /// <summary>True for the sections whose deduction needs the return filed before the due date.</summary>
        public static bool BeforeDueDateSction(string strScetion)
        {
            switch (strScetion)
            {
                case "80IA": case "80IAB": case "80IB": case "80IBA": case "80IC": case "80JJA": case "80JJAA": case "80QQB": case "80RRB": case "80LA":
                    return true;
                default:
                    return false;
            }
        }

        /// <summary>Reads the shared folder (ITOptions key SharedFolder) into DBPath, as frmMain does.</summary>
        public static void GetSharedFolderPath()
        {
            strsql = "Select KeyValue from ITOptions WHERE KeyName='SharedFolder'";
            DBPath = Connect.Getsqlvalue(strsql, null);
        }

        /// <summary>
        /// The generated return rewritten on one line without indentation, the form in which it is
        /// uploaded (the JSON counterpart of the XML programs' ConvertXmlToString). intITR names the form.
        /// </summary>
        public static void ConvertJSONToString(string strFilePath, int intITR)
        {
            string strJson = File.ReadAllText(strFilePath);
            var objJson = Newtonsoft.Json.Linq.JToken.Parse(strJson);
            File.WriteAllText(strFilePath, objJson.ToString(Newtonsoft.Json.Formatting.None));
        }

        /// <summary>Widens a land-details grid after a column was added: the new column takes the width of the one before it.</summary>
        public static void SprLandWidth(SheetView sprSheet)
        {
            if (sprSheet.ColumnCount > 1)
                sprSheet.Columns[sprSheet.ColumnCount - 1].Width = sprSheet.Columns[sprSheet.ColumnCount - 2].Width;
        }

        /// <summary>
        /// Fills DicExemptItemList: other-income source names of the computation that are exempt, with the
        /// ITR exempt-income code they go under ("" for "Any Other" with the source as description).
        /// </summary>
        public static void AddExemptIteminList()
        {
            DicExemptItemList.Clear();
            DicExemptItemList.Add("Sum received under a Life Insurance Policy", "10(10D)");
            DicExemptItemList.Add("PPF Interest", "10(11)");
            DicExemptItemList.Add("Income Received by Foreign Company in Indian Currency for Import of Crude Oil", "10(11)");
            DicExemptItemList.Add("Allowances (other than daily) received by MLA", "10(17)");
            DicExemptItemList.Add("Income from transfer of units of the Unit Scheme, 1964", "");
            DicExemptItemList.Add("Income from units of UTI / Mutual Fund / Specified Co.", "");
            DicExemptItemList.Add("Dividend", "");
        }

        /// <summary>Columns of the 80G donation grids (Schedule 80G A to D).</summary>
        public enum c80G
        {
            cashDoneByAssesse = 6,
            othDonationOtherMOP = 7,
            eligibleDonation = 8,
            eligibleDonation50 = 9
        }

        /// <summary>Columns of the Schedule UD grid (unabsorbed depreciation), in the order the totals read them.</summary>
        public enum UD
        {
            Amt115BADAC = 1,
            AmtUD = 2,
            AmtUDRfnd = 3,
            AmtUDRfndInt = 4,
            AmtUDTaxPaid = 5,
            AmtUDTaxPaidInt = 6,
            AmtUDTaxPaidSurCg = 7
        }

        /// <summary>Columns of the Schedule 10AA grid that the totals read.</summary>
        public enum Schedule10AA
        {
            NewEmpAmt = 1
        }

        /// <summary>Rounds to the nearest whole number, as the returns' amounts are filed.</summary>
        public static long Round(this double dblValue)
        {
            return checked((long)Math.Round(dblValue));
        }

        /// <summary>Tells the user that a job the form offers has no code in this part (see the README).</summary>
        public static void JobNotInPart(string strJob)
        {
            MessageBox.Show(strJob + ": the code of this job is not part of this program.", "ITR", MessageBoxButtons.OK, MessageBoxIcon.Information);
        }

        /// <summary>Logs an error with the form, procedure and section it came from and shows the error report.</summary>
        public static void ErrorLogSection(this Exception ex, string strForm, string strProcedure, string strSection)
        {
            ProjectData.SetProjectError(ex);
            string strFunctionName = strForm + " - " + strProcedure + " - " + strSection;
            ClsError.LogError(ref strFunctionName);
            ClsError.ReportErrors();
            ProjectData.ClearProjectError();
        }
    }

    public partial class Connect
    {
        public static SqlDataReader GetReader(string sql)
        {
            if (TPITRMod1.cnTPIT.State == ConnectionState.Closed | TPITRMod1.cnTPIT.State == ConnectionState.Broken)
            {
                TPITRMod1.cnTPIT = new SqlConnection(TPITRMod1.StrSqlConnection);
                TPITRMod1.cnTPIT.Open();
            }
            var cmd = new SqlCommand(sql, TPITRMod1.cnTPIT);
            cmd.CommandTimeout = 60;
            return cmd.ExecuteReader();
        }

        public static MySqlDataReader GetReaderMysql(string sql)
        {
            if (TPITRMod1.cnTPITMysql.State == ConnectionState.Closed | TPITRMod1.cnTPITMysql.State == ConnectionState.Broken)
            {
                TPITRMod1.cnTPITMysql = new MySqlConnection(TPITRMod1.StrSqlConnection);
                TPITRMod1.cnTPITMysql.Open();
            }
            var cmd = new MySqlCommand(sql, TPITRMod1.cnTPITMysql);
            cmd.CommandTimeout = 60;
            return cmd.ExecuteReader();
        }
    }
}
