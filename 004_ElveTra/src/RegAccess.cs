/*
 * Reads and writes string values under keys of the current user's registry hive, creating each key
 * when it is absent. Failures come back as an empty string or false instead of an exception.
 */
using System;
using Microsoft.VisualBasic;
using Microsoft.Win32;

namespace ElveTra
{
    internal static class RegAccess
    {
        public static string GetKeyValue(string KeyName, string SubKeyEntry)
        {
            string escRetVal;
            RegistryKey Key = null;
            try
            {
                Key = Registry.CurrentUser.CreateSubKey(KeyName);
                // A missing entry yields the supplied default, an empty string.
                escRetVal = Key.GetValue(SubKeyEntry, "").ToString();
            }
            catch (NullReferenceException ex)
            {
                escRetVal = "";
            }
            finally
            {
                Key.Close();
            }
            return escRetVal;
        }

        public static bool SetKeyValue(string KeyName, string SubKeyEntry, string SubKeyValue)
        {
            bool escRetVal = true;
            RegistryKey Key = default;
            try
            {
                Key = Registry.CurrentUser.CreateSubKey(KeyName);
                Key.SetValue(SubKeyEntry, SubKeyValue);
            }
            catch (Exception ex)
            {
                // Any failure to create the key or write the value becomes a false return.
                escRetVal = false;
            }
            finally
            {
                Key?.Close();
            }
            return escRetVal;
        }
    }
}
