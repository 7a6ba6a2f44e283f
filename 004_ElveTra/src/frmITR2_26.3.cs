/*
 * Wraps four of the form's controls in properties whose setters move an event handler off the
 * control being replaced and onto the new one, so exactly the assigned control raises it. The two
 * labels forward Click and the two text boxes forward TextChanged, and each pattern reads the same
 * way: unhook the old, store the new, hook it.
 */
using System.Data.SqlClient;
using System.Windows.Forms;
using MySql.Data.MySqlClient;
using System.IO.Compression;
using ElvaTec;
using FarPoint.Win.Spread;
using FarPoint.Win;
using FarPoint.Win.Spread.Model;
using System.Xml.Serialization;
using System.Runtime.CompilerServices;
using static ElveTra.frmITR2_25;
using Microsoft.Office.Interop.Word;
using Syncfusion.DocIO;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf;
using Syncfusion.Pdf.Parsing;
using IWebDriver = OpenQA.Selenium.IWebDriver;
using ChromeDriver = OpenQA.Selenium.Chrome.ChromeDriver;
using ChromeDriverService = OpenQA.Selenium.Chrome.ChromeDriverService;
using ChromeOptions = OpenQA.Selenium.Chrome.ChromeOptions;
using OpenQA.Selenium;
using OpenQA.Selenium.Chrome;
using OpenQA.Selenium.Support.Extensions;

namespace ElveTra
{
    public partial class frmITR2_26 : System.Windows.Forms.Form
    {

        internal virtual System.Windows.Forms.Label Label280
        {
            get { return _Label280; }
            // Synchronized on an instance setter locks the form instance, so two assignments
            // cannot interleave their unhook, store and hook steps.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Unhooking first stops a swapped-out label from still firing Label280_Click; on
                // the first assignment the field is null and this is skipped.
                if (_Label280 != null)
                    _Label280.Click -= Label280_Click;
                _Label280 = value;
                // Assigning null leaves the property with no control and no handler attached.
                if (_Label280 != null)
                    _Label280.Click += Label280_Click;
            }
        }

        internal virtual System.Windows.Forms.Label lblDITLogin
        {
            get { return _lblDITLogin; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_lblDITLogin != null)
                    _lblDITLogin.Click -= lblDITLogin_Click;
                _lblDITLogin = value;
                if (_lblDITLogin != null)
                    _lblDITLogin.Click += lblDITLogin_Click;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotSurcharge
        {
            get { return _txtTotSurcharge; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Edits in this total box run txtSurcharge_TextChanged.
                if (_txtTotSurcharge != null)
                    _txtTotSurcharge.TextChanged -= txtSurcharge_TextChanged;
                _txtTotSurcharge = value;
                if (_txtTotSurcharge != null)
                    _txtTotSurcharge.TextChanged += txtSurcharge_TextChanged;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtSurcharge25per
        {
            get { return _txtSurcharge25per; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtSurcharge25per != null)
                    _txtSurcharge25per.TextChanged -= txtSurcharge25per_TextChanged;
                _txtSurcharge25per = value;
                // Same null check as above, so clearing this property detaches
                // txtSurcharge25per_TextChanged without hooking anything.
                if (_txtSurcharge25per != null)
                    _txtSurcharge25per.TextChanged += txtSurcharge25per_TextChanged;
            }
        }
    }
}
