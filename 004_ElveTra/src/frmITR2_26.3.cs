using System.Data.SqlClient;
using System.Windows.Forms;
using MySql.Data.MySqlClient;
using System.IO.Compression;
using ElvaTec;
using FarPoint.Win.Spread;
using FarPoint.Win;
using GalreRen.AppSettings;
using FarPoint.Win.Spread.Model;
using System.Xml.Serialization;
using System.Runtime.CompilerServices;
using static ElveTra.frmITR2_25;
using Microsoft.Office.Interop.Word;
using ITR2Introspective;
using Syncfusion.DocIO;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf;
using Syncfusion.Pdf.Parsing;
using WebDriver = OpenQA.Selenium.WebDriver;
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
        /// <summary>
        /// Each control is exposed as a virtual property over a private field, so event wiring
        /// stays inside the setter and every assignment, including the designer's, goes through it.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprPTI_Sheet1
        {
            get { return _sprPTI_Sheet1; }
            // Synchronized on an instance setter locks the form instance itself, so concurrent
            // assignments to any of these properties run one at a time; the getters take no lock
            // and read the field directly.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprPTI_Sheet1 = value; }
        }

        internal virtual System.Windows.Forms.Label Label179
        {
            get { return _Label179; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label179 = value; }
        }

        internal virtual System.Windows.Forms.Label Label287
        {
            get { return _Label287; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label287 = value; }
        }

        internal virtual System.Windows.Forms.Label Label286
        {
            get { return _Label286; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label286 = value; }
        }

        internal virtual System.Windows.Forms.Label Label289
        {
            get { return _Label289; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label289 = value; }
        }

        internal virtual System.Windows.Forms.Label Label285
        {
            get { return _Label285; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label285 = value; }
        }

        internal virtual System.Windows.Forms.Label Label282
        {
            get { return _Label282; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label282 = value; }
        }

        internal virtual System.Windows.Forms.Label Label281
        {
            get { return _Label281; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label281 = value; }
        }

        /// <summary>
        /// Assigning this property is the only place the Click handler is attached, so replacing
        /// the label through the field instead of the property leaves the new label without the
        /// handler.
        /// </summary>
        internal virtual System.Windows.Forms.Label Label280
        {
            get { return _Label280; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The handler is removed from the outgoing label first; otherwise the old label
                // would still raise Label280_Click and would keep a reference to this form alive.
                if (_Label280 != null)
                    _Label280.Click -= Label280_Click;
                // Assigning the same label again is harmless: it is unhooked above and hooked
                // below, leaving exactly one subscription rather than two.
                _Label280 = value;
                // Assigning null only detaches, so the property can be cleared without leaving a
                // handler behind.
                if (_Label280 != null)
                    _Label280.Click += Label280_Click;
            }
        }

        internal virtual System.Windows.Forms.Label Label279
        {
            get { return _Label279; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label279 = value; }
        }

        internal virtual System.Windows.Forms.Label Label284
        {
            get { return _Label284; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label284 = value; }
        }

        internal virtual System.Windows.Forms.Label Label132
        {
            get { return _Label132; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label132 = value; }
        }

        /// <summary>
        /// Same detach, store, attach order as above; clicks on this label reach lblDITLogin_Click
        /// only while it is the current value of this property.
        /// </summary>
        internal virtual System.Windows.Forms.Label lblDITLogin
        {
            get { return _lblDITLogin; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Removing from the previous label before storing the new one keeps a single live
                // Click subscription, so one click never runs the login handler twice.
                if (_lblDITLogin != null)
                    _lblDITLogin.Click -= lblDITLogin_Click;
                _lblDITLogin = value;
                if (_lblDITLogin != null)
                    _lblDITLogin.Click += lblDITLogin_Click;
            }
        }

        /// <summary>
        /// This box is wired to txtSurcharge_TextChanged, not a handler named after the property,
        /// so any renaming has to keep that pairing.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtTotSurcharge
        {
            get { return _txtTotSurcharge; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // TextChanged fires on programmatic changes to Text as well as on typing;
                // unhooking the old box keeps its later changes out of the handler.
                if (_txtTotSurcharge != null)
                    _txtTotSurcharge.TextChanged -= txtSurcharge_TextChanged;
                _txtTotSurcharge = value;
                // Hooking only after the field is stored means that, when the handler runs, it
                // reads the current box through the property.
                if (_txtTotSurcharge != null)
                    _txtTotSurcharge.TextChanged += txtSurcharge_TextChanged;
            }
        }

        /// <summary>
        /// Its own TextChanged handler is kept apart from the total surcharge box, so the two
        /// fields react independently.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtSurcharge25per
        {
            get { return _txtSurcharge25per; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Same order as the other wired setters: detach the previous box, store the value,
                // then attach if it is non-null.
                if (_txtSurcharge25per != null)
                    _txtSurcharge25per.TextChanged -= txtSurcharge25per_TextChanged;
                _txtSurcharge25per = value;
                if (_txtSurcharge25per != null)
                    _txtSurcharge25per.TextChanged += txtSurcharge25per_TextChanged;
            }
        }

        internal virtual System.Windows.Forms.Label Label202
        {
            get { return _Label202; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label202 = value; }
        }

        internal virtual System.Windows.Forms.Label Label213
        {
            get { return _Label213; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label213 = value; }
        }

        /// <summary>
        /// No event is wired here, so edits to this box run no handler until some other code reads
        /// its Text.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtIncomePat
        {
            get { return _txtIncomePat; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtIncomePat = value; }
        }

        internal virtual System.Windows.Forms.Label Label214
        {
            get { return _Label214; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label214 = value; }
        }

        /// <summary>
        /// Like txtIncomePat, this box has no TextChanged wiring, so its value is read only when
        /// other code asks for it.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtDividendIncome
        {
            get { return _txtDividendIncome; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtDividendIncome = value; }
        }

        internal virtual System.Windows.Forms.Label Label215
        {
            get { return _Label215; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label215 = value; }
        }

        internal virtual System.Windows.Forms.Label Label216
        {
            get { return _Label216; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label216 = value; }
        }

        internal virtual System.Windows.Forms.Label Label217
        {
            get { return _Label217; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label217 = value; }
        }

        internal virtual System.Windows.Forms.Label Label223
        {
            get { return _Label223; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label223 = value; }
        }

        internal virtual System.Windows.Forms.Label Label224
        {
            get { return _Label224; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label224 = value; }
        }

        internal virtual System.Windows.Forms.Label Label228
        {
            get { return _Label228; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label228 = value; }
        }

        internal virtual System.Windows.Forms.Label Label229
        {
            get { return _Label229; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label229 = value; }
        }

        internal virtual System.Windows.Forms.Label Label230
        {
            get { return _Label230; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label230 = value; }
        }

        internal virtual System.Windows.Forms.Label Label237
        {
            get { return _Label237; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label237 = value; }
        }

        internal virtual System.Windows.Forms.Label Label238
        {
            get { return _Label238; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label238 = value; }
        }

        internal virtual System.Windows.Forms.Label Label239
        {
            get { return _Label239; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label239 = value; }
        }

        internal virtual System.Windows.Forms.Label Label240
        {
            get { return _Label240; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label240 = value; }
        }

        internal virtual System.Windows.Forms.Label Label241
        {
            get { return _Label241; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label241 = value; }
        }

        internal virtual System.Windows.Forms.Label Label242
        {
            get { return _Label242; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label242 = value; }
        }

        internal virtual System.Windows.Forms.Label Label243
        {
            get { return _Label243; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label243 = value; }
        }

        internal virtual System.Windows.Forms.Label Label244
        {
            get { return _Label244; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label244 = value; }
        }

        internal virtual System.Windows.Forms.Label Label245
        {
            get { return _Label245; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label245 = value; }
        }

        internal virtual System.Windows.Forms.TextBox TextBox12
        {
            get { return _TextBox12; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TextBox12 = value; }
        }

        internal virtual System.Windows.Forms.TextBox TextBox13
        {
            get { return _TextBox13; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TextBox13 = value; }
        }

        internal virtual System.Windows.Forms.TextBox TextBox14
        {
            get { return _TextBox14; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TextBox14 = value; }
        }

        internal virtual System.Windows.Forms.Label Label246
        {
            get { return _Label246; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label246 = value; }
        }

        internal virtual System.Windows.Forms.Label Label247
        {
            get { return _Label247; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label247 = value; }
        }

        internal virtual System.Windows.Forms.Label Label248
        {
            get { return _Label248; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label248 = value; }
        }

        internal virtual System.Windows.Forms.Label Label249
        {
            get { return _Label249; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label249 = value; }
        }

        internal virtual System.Windows.Forms.Label Label250
        {
            get { return _Label250; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label250 = value; }
        }

        internal virtual System.Windows.Forms.Label Label251
        {
            get { return _Label251; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label251 = value; }
        }

        internal virtual System.Windows.Forms.Label Label252
        {
            get { return _Label252; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label252 = value; }
        }

        internal virtual System.Windows.Forms.Label Label253
        {
            get { return _Label253; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label253 = value; }
        }

        internal virtual System.Windows.Forms.Label Label254
        {
            get { return _Label254; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label254 = value; }
        }

        internal virtual System.Windows.Forms.Label Label255
        {
            get { return _Label255; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label255 = value; }
        }

        internal virtual System.Windows.Forms.Label Label256
        {
            get { return _Label256; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label256 = value; }
        }

        internal virtual System.Windows.Forms.Label Label257
        {
            get { return _Label257; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label257 = value; }
        }

        internal virtual System.Windows.Forms.Label Label258
        {
            get { return _Label258; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label258 = value; }
        }

        internal virtual System.Windows.Forms.Label Label259
        {
            get { return _Label259; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label259 = value; }
        }

        internal virtual System.Windows.Forms.Label Label260
        {
            get { return _Label260; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label260 = value; }
        }

        internal virtual System.Windows.Forms.Label Label261
        {
            get { return _Label261; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label261 = value; }
        }

        internal virtual System.Windows.Forms.Label Label262
        {
            get { return _Label262; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label262 = value; }
        }

        internal virtual System.Windows.Forms.Label Label263
        {
            get { return _Label263; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label263 = value; }
        }

        internal virtual System.Windows.Forms.Label Label264
        {
            get { return _Label264; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label264 = value; }
        }

        internal virtual System.Windows.Forms.Label Label265
        {
            get { return _Label265; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label265 = value; }
        }

        internal virtual System.Windows.Forms.Label Label266
        {
            get { return _Label266; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label266 = value; }
        }

        internal virtual System.Windows.Forms.Label Label267
        {
            get { return _Label267; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label267 = value; }
        }

        internal virtual System.Windows.Forms.Label Label268
        {
            get { return _Label268; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label268 = value; }
        }

        internal virtual System.Windows.Forms.Label Label269
        {
            get { return _Label269; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label269 = value; }
        }

        internal virtual System.Windows.Forms.Label Label270
        {
            get { return _Label270; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label270 = value; }
        }

        internal virtual System.Windows.Forms.Label Label271
        {
            get { return _Label271; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label271 = value; }
        }

        internal virtual System.Windows.Forms.Label Label272
        {
            get { return _Label272; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label272 = value; }
        }

        internal virtual System.Windows.Forms.Label Label273
        {
            get { return _Label273; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label273 = value; }
        }

        internal virtual System.Windows.Forms.Label Label274
        {
            get { return _Label274; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label274 = value; }
        }

        internal virtual System.Windows.Forms.Label Label275
        {
            get { return _Label275; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label275 = value; }
        }

        internal virtual System.Windows.Forms.Label Label276
        {
            get { return _Label276; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label276 = value; }
        }

        internal virtual System.Windows.Forms.Label Label277
        {
            get { return _Label277; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label277 = value; }
        }

        internal virtual System.Windows.Forms.Label Label278
        {
            get { return _Label278; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label278 = value; }
        }

        internal virtual System.Windows.Forms.Label Label283
        {
            get { return _Label283; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label283 = value; }
        }

        internal virtual System.Windows.Forms.Label Label288
        {
            get { return _Label288; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label288 = value; }
        }

        internal virtual System.Windows.Forms.Label Label290
        {
            get { return _Label290; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label290 = value; }
        }
    }
}
