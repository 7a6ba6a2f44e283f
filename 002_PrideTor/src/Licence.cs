/*
 * Defines the license and registration payloads exchanged with the licensing servers and derives
 * machine-bound or application-bound site keys. Hardware values are read through WMI by
 * identifier, which returns an empty string instead of throwing. The chosen text is hashed with
 * SHA-256 and Base64-encoded. GetServerBoundSiteKey builds on the BIOS serial number, while the
 * cpuId and cpuIdNew helpers combine processor, BIOS and baseboard values in fixed orders.
 */
using System;
using System.Management;
using System.Security.Cryptography;
using System.Text;

namespace PrideTor
{
    public class LicenseResponse
    {
        public bool IsSuccess { get; set; }
        public RegistrationDetails RegistraionDetailsWithLicense { get; set; }
        public string Error { get; set; }
    }

    /// <summary>
    /// RegistrationApi overwrites UserPassword after a successful license call with the password it
    /// sent.
    /// </summary>
    public class RegistrationDetails
    {
        public string UserId { get; set; }
        public string UserPassword { get; set; }
        public DateTime? LicValidFrom { get; set; }
        public string EncLicDetail { get; set; }
    }

    public class TPCRNDetails
    {
        public string TPCRN { get; set; }
        public string RegisteredUserID { get; set; }
        public string RegisteredMobileNo { get; set; }
        /// <summary>
        /// RegistrationApi.GetLicenseByTPCRN treats an empty OldCRMPassword as failure, and
        /// otherwise logs in with RegisteredUserID and this password.
        /// </summary>
        public string OldCRMPassword { get; set; }
    }

    public class LicenseDetails
    {
        public string PN { get; set; }
        public string LO { get; set; }
        public DateTime? Exp { get; set; }
        public string Ver { get; set; }
        public string FE { get; set; }
    }

    public class LicenseDetailsV2
    {
        public string PN { get; set; }
        public string LO { get; set; }
        public DateTime? Exp { get; set; }
        public string Ver { get; set; }
        public string FE { get; set; }
        public bool IsMultiuser { get; set; }
        public bool IsLicenseBlocked { get; set; }
    }

    public class SDLicFeatures
    {
        public int NoOfSign { get; set; }
        public bool EmailPwd { get; set; }
        public bool HSM { get; set; }
        public bool Remote { get; set; }
        public bool MT { get; set; }
        public bool Split { get; set; }
        public bool Merge { get; set; }
        public bool SASP { get; set; }
        public bool FileSigner { get; set; }
        public bool TokPfx { get; set; }
        public bool Barcode { get; set; }
        public bool FTP { get; set; }
    }

    public class TaxProDigitalSignerFeatures
    {
        public bool AutoSigningFeatureWithMultifolderSetting { get; set; }
        public bool PageSplliting { get; set; }
        public bool EmailSupport { get; set; }
        public bool PasswordProtection { get; set; }
        public bool CreateSignedFolder { get; set; }
        public bool CreateProcessedFolder { get; set; }
        public bool CreateOriginDuplicateTriplicateExtraFolder { get; set; }
        public int NoOfSignature { get; set; }
        public long DoNotSignFileBelowKB { get; set; }
        public bool AdvanceSignatureDisplayOption { get; set; }
    }

    public class TDSLicenseFeatures
    {
        public long NoOfTransaction { get; set; }
    }

    public class EnterPrizeLicenseFeatures
    {
        public string LicenseModules { get; set; }
        public string EmployeeStrength { get; set; }
    }

    public static class LicenseKey
    {
        /// <summary>
        /// Hashes the BIOS serial, or a fixed fallback string when none can be read, so every
        /// machine without a readable serial gets the same key. The result is the Base64 form of a
        /// 32-byte SHA-256 digest, always 44 characters.
        /// </summary>
        public static string GetServerBoundSiteKey()
        {
            string data = GetBiosSerialNo();
            if (string.IsNullOrEmpty(data)) data = "#88BriteRex#88";
            using (SHA256 sha256 = SHA256.Create())
            {
                return Convert.ToBase64String(sha256.ComputeHash(Encoding.UTF8.GetBytes(data)));
            }
        }

        /// <summary>
        /// Returns an empty string for a null or empty name rather than a hash. Otherwise it hashes
        /// the name the same way TPCrypto.GetHashKey does, so the key depends only on the name and
        /// not on the machine.
        /// </summary>
        public static string GetApplicationBoundSiteKey(string AssemblyName)
        {
            if (string.IsNullOrEmpty(AssemblyName)) return "";
            using (SHA256 sha256 = SHA256.Create())
            {
                return Convert.ToBase64String(sha256.ComputeHash(Encoding.UTF8.GetBytes(AssemblyName)));
            }
        }

        /// <summary>
        /// Walks the instances of the WMI class and returns the first value of the property that
        /// converts to text. An instance whose property is null or missing throws inside the inner
        /// try and is skipped. Any failure of the query itself yields an empty string, so callers
        /// only ever test for empty.
        /// </summary>
        private static string identifier(string wmiClass, string wmiProperty)
        {
            string result = "";
            try
            {
                ManagementClass mc = new ManagementClass(wmiClass);
                ManagementObjectCollection moc = mc.GetInstances();
                foreach (ManagementObject mo in moc)
                {
                    //Only get the first one
                    if (result == "")
                    {
                        try
                        {
                            result = mo[wmiProperty].ToString();
                            break;
                        }
                        catch { }
                    }
                }
            }
            catch
            { }
            return result;
        }

        /// <summary>
        /// Tries UniqueId, ProcessorId, Name and Manufacturer in turn, keeping the first non-empty
        /// one. MaxClockSpeed is appended only when UniqueId was empty: a ProcessorId of "ABC" and
        /// a speed of "3400" give "ABC3400", while a readable UniqueId is returned alone.
        /// </summary>
        private static string cpuId()
        {
            string retVal = "";
            //Uses first CPU identifier available in order of preference
            //Don't get all identifiers, as it is very time consuming
            try
            {
                retVal = identifier("Win32_Processor", "UniqueId");
            }
            catch { }
            if (retVal == "") //If no UniqueID, use ProcessorID
            {
                try
                {
                    retVal = identifier("Win32_Processor", "ProcessorId");
                }
                catch { }
                if (retVal == "") //If no ProcessorId, use Name
                {
                    try
                    {
                        retVal = identifier("Win32_Processor", "Name");
                    }
                    catch { }
                    if (retVal == "") //If no Name, use Manufacturer
                    {
                        try
                        {
                            retVal = identifier("Win32_Processor", "Manufacturer");
                        }
                        catch { }
                    }
                    //Add clock speed for extra security
                    try
                    {
                        retVal += identifier("Win32_Processor", "MaxClockSpeed");
                    }
                    catch { }
                }
            }
            return retVal;
        }

        /// <summary>
        /// Returns the first readable BIOS serial number, or an empty string, which
        /// GetServerBoundSiteKey replaces with its fallback.
        /// </summary>
        private static string GetBiosSerialNo()
        {
            string retVal = "";
            try
            {
                if (string.IsNullOrEmpty(retVal))
                    retVal = identifier("Win32_BIOS", "SerialNumber");
                else
                    retVal += identifier("Win32_BIOS", "SerialNumber");
            }
            catch { }
            return retVal;
        }

        /// <summary>
        /// Concatenates UniqueId, ProcessorId, BIOS serial and baseboard serial in that order. An
        /// unreadable piece contributes an empty string, so the result changes if any value later
        /// becomes readable or unreadable.
        /// </summary>
        private static string cpuIdNew()
        {
            string retVal = "";

            try
            {
                retVal = identifier("Win32_Processor", "UniqueId");
            }
            catch { }
            try
            {
                if (string.IsNullOrEmpty(retVal))
                    retVal = identifier("Win32_Processor", "ProcessorId");
                else
                    retVal += identifier("Win32_Processor", "ProcessorId");
            }
            catch { }
            try
            {
                if (string.IsNullOrEmpty(retVal))
                    retVal = identifier("Win32_BIOS", "SerialNumber");
                else
                    retVal += identifier("Win32_BIOS", "SerialNumber");
            }
            catch { }
            try
            {
                if (string.IsNullOrEmpty(retVal))
                    retVal = identifier("Win32_BaseBoard", "SerialNumber");
                else
                    retVal += identifier("Win32_BaseBoard", "SerialNumber");
            }
            catch { }
            return retVal;
        }

    }
}
