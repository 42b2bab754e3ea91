/*
 * Holds login state in static fields shared across the app and saves credentials under a per-user
 * registry key, with the password encrypted by Windows data protection for the current user.
 * GetRegistryValues undoes SaveRegistryValues, and RefineString strips text down to digits and
 * dots.
 */
using System;
using System.Text;
using System.Windows.Forms;
using Telerik.WinControls.UI;
using Telerik.WinControls;
using Microsoft.Win32;
using System.Security.Cryptography;
using System.Security;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using System.Data;

namespace SendSMS
{
    class ClsMain
    {
        public static string UserName = "", Password = "";
        public static string UserID = "";
        public static bool DynamicSenderID = false;
        public static string CountryID = "0";
        public static void SaveRegistryValues(string UserName, string Password)
        {
            Registry.SetValue("HKEY_CURRENT_USER\\QUAVONO", "User", UserName);
            // Encoding.Unicode must match the decoding in GetRegistryValues, or the read-back
            // password is garbled.
            string str_password = Convert.ToBase64String(ProtectedData.Protect(Encoding.Unicode.GetBytes(Password), null, DataProtectionScope.CurrentUser));
            Registry.SetValue("HKEY_CURRENT_USER\\QUAVONO", "Password", str_password);
        }
        public static void GetRegistryValues(out string UserName, out string Password)
        {
            try
            {
                UserName = Registry.GetValue("HKEY_CURRENT_USER\\QUAVONO", "User", "").ToString();
                string str_password = Registry.GetValue("HKEY_CURRENT_USER\\QUAVONO", "Password", "").ToString();
                Password = Encoding.Unicode.GetString(ProtectedData.Unprotect(Convert.FromBase64String(str_password), null, DataProtectionScope.CurrentUser));
            }
            catch
            {
                UserName = "";
                Password = "";
            }
        }
        public static string RefineString(string val)
        {
            // Keeps only digits and dots, e.g. "Tel: 12-34.5" becomes "1234.5".
            return System.Text.RegularExpressions.Regex.Replace(val, @"[^.0-9]", "");
        }
    }
}
