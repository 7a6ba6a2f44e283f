/*
 * Fills in portal pages shown in the hosted browser and sets the browser emulation level for the
 * executable. Each time a page finishes loading, the handler checks the current address against
 * two fixed pages. It fills login fields, or the return type, year and audit options, from the
 * hidden labels. WebVerion maps the installed browser's major version to an emulation value stored
 * under the current user.
 */
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Windows.Forms;
using Microsoft.Win32;
using ElveTra;

namespace ElveTra
{
    public partial class frmWebBrowser : System.Windows.Forms.Form
    {
        private void WebBrowser1_DocumentCompleted(object sender, System.Windows.Forms.WebBrowserDocumentCompletedEventArgs e)
        {
            // Exact, case-sensitive comparison, so any difference in case or query string skips
            // the login fill.
            if (Operators.CompareString(WebBrowser1.Url.AbsoluteUri, "https://portal.incometaxindiaefiling.gov.in/e-Filing/UserLogin/LoginHome.html?lang=eng", TextCompare: false) == 0)
            {
                WebBrowser1.Document.GetElementById("userName").InnerText = lblUseID.Text;
                WebBrowser1.Document.GetElementById("password").InnerText = lblPWD.Text;
            }
            // A prefix match accepts any trailing ID value.
            if (WebBrowser1.Url.ToString().StartsWith("https://incometaxindiaefiling.gov.in/e-Filing/MyAccount/UploadReturnsHome.html?ID="))
            {
                WebBrowser1.Document.All["returnType"].SetAttribute("selectedIndex", lblITR.Text);
                // Raising onchange after setting selectedIndex lets the page's own script react as
                // if the user had picked the type.
                WebBrowser1.Document.GetElementById("returnType").RaiseEvent("onchange");
                // Ordinal string comparison: an assessment year such as 2019-20 sorts at or after
                // 2018-19 and selects index 1, while earlier years select index 2.
                if (Operators.CompareString(TPITRMod1.strAY, "2018-19", TextCompare: false) >= 0)
                {
                    WebBrowser1.Document.All["finYear"].SetAttribute("selectedIndex", Conversions.ToString(1));
                }
                else
                {
                    WebBrowser1.Document.All["finYear"].SetAttribute("selectedIndex", Conversions.ToString(2));
                }
                if (Operators.CompareString(lblAudited.Text, "1", TextCompare: false) == 0)
                {
                    WebBrowser1.Document.GetElementById("section44AB").SetAttribute("checked", "true");
                }
            }
        }

        private void WebVerion()
        {
            int num;
            string text = "";
            object value;
            if ((value = Registry.LocalMachine.OpenSubKey("Software\\Microsoft\\Internet Explorer").GetValue("svcUpdateVersion")) == null)
            {
                value = Registry.LocalMachine.OpenSubKey("Software\\Microsoft\\Internet Explorer").GetValue("Version");
            }
            if (value != null)
            {
                // Only the major part before the first dot is kept. For example, 11.0.9600 gives
                // 11, which matches none of the literal cases and maps to 11001.
                text = value.ToString().Substring(0, value.ToString().IndexOf('.'));
                if (Operators.CompareString(text, "7", TextCompare: false) == 0)
                {
                    num = 7000;
                }
                else if (Operators.CompareString(text, "8", TextCompare: false) == 0)
                {
                    num = 8888;
                }
                else if (Operators.CompareString(text, "9", TextCompare: false) == 0)
                {
                    num = 9999;
                }
                else if (Operators.CompareString(text, "10", TextCompare: false) == 0)
                {
                    num = 10001;
                }
                else if (Conversions.ToInteger(text) >= 11)
                {
                    num = 11001;
                }
                else
                {
                    throw new Exception("IE Version not supported");
                }
            }
            else
            {
                throw new Exception("Alex, you got something going very wrong into your registry");
            }
            string text2 = "HKEY_CURRENT_USER\\";
            string regString = "Software\\Microsoft\\Internet Explorer\\Main\\FeatureControl\\FEATURE_BROWSER_EMULATION";
            const string exeName = "GalreRen ITeR 2018";
            object obj = Registry.CurrentUser.OpenSubKey(regString)?.GetValue(exeName + ".exe");
            // The write happens only when the stored value is missing or differs. Both the plain
            // executable name and its debugging host name get the value.
            if (obj == null || Conversions.ToInteger(obj) != num)
            {
                Registry.SetValue(text2 + regString, exeName + ".exe", num);
                Registry.SetValue(text2 + regString, exeName + ".vshost.exe", num);
            }
        }
    }
}
