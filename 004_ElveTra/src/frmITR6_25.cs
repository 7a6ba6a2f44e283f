/*
 * Declares, for a Windows Forms form split across partial class declarations, the controls it lays
 * out and the private state its methods share. The controls include panels, a tab control with a
 * page, labels, text, masked and combo boxes, FarPoint spreadsheet grids each paired with a
 * SheetView, picture boxes, and the buttons btnNext and btnPrev. The state is plain fields: flags,
 * strings, counters, a Word interop document, a BackgroundWorker, many DataTables and doubles.
 * Apart from the worker and the two constants, nothing is initialised here, so every reference
 * field starts null, every number zero and every flag false until a method assigns it.
 */
using System.ComponentModel;
using Microsoft.VisualBasic;
using System.Windows.Forms;
using System.Data;
using MySql.Data.MySqlClient;
using FarPoint.Win;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf;
using Newtonsoft.Json;
namespace ElveTra
{
    public partial class frmITR6_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Typed as the IContainer interface, so any container implementation can be assigned; it
        /// stays null until something sets it.
        /// </summary>
        private System.ComponentModel.IContainer components;
        private System.Windows.Forms.Panel Panel1;
        private System.Windows.Forms.Panel Panel2;
        private System.Windows.Forms.TabControl TabControl1;
        private System.Windows.Forms.TabPage TabPage1;
        private System.Windows.Forms.Label Label204;
        private System.Windows.Forms.ComboBox cboCountry;
        private System.Windows.Forms.TextBox txtEmail2;
        private System.Windows.Forms.Label Label192;
        /// <summary>
        /// This is a plain TextBox, not a MaskedTextBox like mskDOB, so no input mask limits what
        /// is typed into it.
        /// </summary>
        private System.Windows.Forms.TextBox mskReprPAN;
        private System.Windows.Forms.TextBox txtReprAddress;
        private System.Windows.Forms.Label Label191;
        private System.Windows.Forms.TextBox txtReprName;
        private System.Windows.Forms.Label Label32;
        private System.Windows.Forms.Label Label190;
        private System.Windows.Forms.Label Label31;
        private System.Windows.Forms.ComboBox cboReturnCode;
        private System.Windows.Forms.Label Label30;
        private System.Windows.Forms.Label Label166;
        private System.Windows.Forms.Label Label28;
        private System.Windows.Forms.Label Label1;
        private System.Windows.Forms.TextBox txtAssesseeName;
        private System.Windows.Forms.Label Label4;
        private System.Windows.Forms.TextBox txtMobileNo2;
        private System.Windows.Forms.Label Label5;
        /// <summary>
        /// Unlike the TextBox fields, a MaskedTextBox also exposes the raw typed text and whether
        /// the mask is complete, so readers must choose which of these to check.
        /// </summary>
        private System.Windows.Forms.MaskedTextBox mskDOB;
        private System.Windows.Forms.Label Label7;
        private System.Windows.Forms.ComboBox cboStatus;
        private System.Windows.Forms.ComboBox cboResStatus;
        private System.Windows.Forms.Label Label8;
        private System.Windows.Forms.Label Label27;
        private System.Windows.Forms.TextBox txtPAN;
        private System.Windows.Forms.MaskedTextBox mskRetDate;
        private System.Windows.Forms.Label Label9;
        private System.Windows.Forms.Label Label26;
        private System.Windows.Forms.TextBox txtAddress1;
        private System.Windows.Forms.TextBox txtReceiptNo;
        private System.Windows.Forms.Label Label10;
        private System.Windows.Forms.Label Label25;
        private System.Windows.Forms.TextBox txtAddress2;
        private System.Windows.Forms.ComboBox cboReturnType;
        private System.Windows.Forms.Label Label11;
        private System.Windows.Forms.Label Label24;
        private System.Windows.Forms.TextBox txtAddress3;
        private System.Windows.Forms.TextBox txtAddress4;
        private System.Windows.Forms.Label Label12;
        private System.Windows.Forms.Label Label22;
        private System.Windows.Forms.Label Label13;
        private System.Windows.Forms.ComboBox cboState;
        private System.Windows.Forms.TextBox txtCity;
        private System.Windows.Forms.Label Label14;
        private System.Windows.Forms.Label Label15;
        private System.Windows.Forms.TextBox txtPIN;
        private System.Windows.Forms.Label Label17;
        private System.Windows.Forms.Label Label18;
        private System.Windows.Forms.TextBox txtEmail1;
        private System.Windows.Forms.Label Label20;
        private System.Windows.Forms.TextBox txtSTDCode;
        private System.Windows.Forms.TextBox txtMobileNo1;
        private System.Windows.Forms.TextBox txtPhoneNo;
        private System.Windows.Forms.Label Label19;
        /// <summary>
        /// Each FpSpread grid has its own SheetView field. The sheet exposes the rows and cells, so
        /// code that reads or writes grid data goes through the sheet rather than the grid.
        /// </summary>
        private FarPoint.Win.Spread.FpSpread sprBusinessActivity;
        private FarPoint.Win.Spread.SheetView sprBusinessActivity_Sheet1;
        private System.Windows.Forms.ComboBox cboAccountant;
        private System.Windows.Forms.Label Label223;
        private System.Windows.Forms.Label Label205;
        private System.Windows.Forms.Label Label206;
        private FarPoint.Win.Spread.FpSpread sprAuditSec;
        private FarPoint.Win.Spread.SheetView sprAuditSec_Sheet1;
        private System.Windows.Forms.Label Label208;
        private System.Windows.Forms.ComboBox cbo92E;
        private System.Windows.Forms.PictureBox PicUploadReturn;
        private System.Windows.Forms.PictureBox PicImportJson;
        private System.Windows.Forms.PictureBox PicPreview;
        private System.Windows.Forms.PictureBox PicSave;
        private System.Windows.Forms.Button btnNext;
        private System.Windows.Forms.Button btnPrev;
        private System.Windows.Forms.TextBox txtTotalDeduction;
        private FarPoint.Win.Spread.FpSpread sprDeduction;
        private FarPoint.Win.Spread.SheetView sprDeduction_Sheet1;
        private System.Windows.Forms.Label Label217;
        private System.Windows.Forms.TextBox txtSchdSITotal;
        private FarPoint.Win.Spread.FpSpread sprIncChargebleIT3;
        private FarPoint.Win.Spread.SheetView sprIncChargebleIT3_Sheet1;
        private System.Windows.Forms.TextBox txtSITAXTotal;
        private System.Windows.Forms.Label Label220;
        private System.Windows.Forms.Label Label225;
        private System.Windows.Forms.Label Label226;
        private System.Windows.Forms.Label Label252;
        /// <summary>
        /// This grid and its sheet are numbered differently (FpSpread1 with SheetView2), so the
        /// pairing can't be inferred from the digits; match each grid to its sheet by the fields
        /// declared together.
        /// </summary>
        private FarPoint.Win.Spread.FpSpread FpSpread1;
        private FarPoint.Win.Spread.SheetView SheetView2;
        private System.Windows.Forms.Label Label274;
        private System.Windows.Forms.TextBox TextBox1;
        private System.Windows.Forms.Label Label288;
        private System.Windows.Forms.TextBox TextBox2;
        private System.Windows.Forms.TextBox TextBox3;
        private System.Windows.Forms.TextBox TextBox4;
        private System.Windows.Forms.TextBox TextBox5;
        private System.Windows.Forms.TextBox TextBox6;
        private System.Windows.Forms.TextBox TextBox7;
        private System.Windows.Forms.Label Label291;
        private System.Windows.Forms.Label Label292;
        private System.Windows.Forms.Label Label293;
        private System.Windows.Forms.Label Label294;
        private System.Windows.Forms.Label Label295;
        private System.Windows.Forms.Label Label296;
        private System.Windows.Forms.Label Label297;
        private System.Windows.Forms.Label Label298;
        private System.Windows.Forms.TextBox TextBox8;
        private FarPoint.Win.Spread.FpSpread FpSpread2;
        private FarPoint.Win.Spread.SheetView SheetView3;
        private System.Windows.Forms.TextBox TextBox9;
        private System.Windows.Forms.Label Label299;
        private System.Windows.Forms.Label Label300;
        private System.Windows.Forms.Label Label301;
        private System.Windows.Forms.Label Label302;
        private FarPoint.Win.Spread.FpSpread FpSpread3;
        private FarPoint.Win.Spread.SheetView SheetView4;
        private System.Windows.Forms.Label Label303;
        private System.Windows.Forms.TextBox TextBox13;
        private System.Windows.Forms.Label Label304;
        private System.Windows.Forms.TextBox TextBox14;
        private System.Windows.Forms.TextBox TextBox15;
        private System.Windows.Forms.TextBox TextBox16;
        private System.Windows.Forms.TextBox TextBox17;
        private System.Windows.Forms.TextBox TextBox18;
        private System.Windows.Forms.TextBox TextBox19;
        private System.Windows.Forms.Label Label305;
        private System.Windows.Forms.Label Label306;
        private System.Windows.Forms.Label Label307;
        private System.Windows.Forms.Label Label308;
        private System.Windows.Forms.Label Label309;
        private System.Windows.Forms.Label Label310;
        private System.Windows.Forms.Label Label311;
        /// <summary>
        /// Fields from here on have no access modifier, so they are private like the controls
        /// above, and are shared by every instance method of the form.
        /// </summary>
        private bool blnLoadFormITR;
        /// <summary>
        /// A class-level int keeps its value between calls, so a method using it as a loop counter
        /// sees whatever the previous user left behind.
        /// </summary>
        int j;
        string filePath;
        string strAssessmentYear;
        string streReturnFile;
        string streReturnFileRevised;
        string streReturnFileIntimation;
        string streReturnFileDefective;
        bool blnSaveReturn;
        /// <summary>
        /// Row and sheet indexes default to 0, which is also a valid first-row or first-sheet
        /// index. A value never assigned can't be told apart from a real index 0.
        /// </summary>
        int intIASRow;
        int intIASSheet;
        string strAckNo;
        string strAckDate;
        string strAccountType;
        string ITRDetailsTag;
        /// <summary>
        /// Null until assigned, so indexing it earlier throws NullReferenceException rather than
        /// returning an empty value.
        /// </summary>
        string[] StrDetails;
        DataTable dtTaxDetails;
        string strefilingPwd;
        bool blnBPSetOff;
        bool blnAutoCalculate;
        bool blnNonAck;
        /// <summary>
        /// Holds a Word interop document, a COM object, and is null until a method opens or creates
        /// one. Calls through it depend on Word being installed and running.
        /// </summary>
        Microsoft.Office.Interop.Word.Document ITRDoc;
        /// <summary>
        /// The two constants are distinct compile-time values, 1 and 2, so a test against one never
        /// matches the other; being const, they are substituted at each use.
        /// </summary>
        const int ROMAN_CAPITAL = 1;
        const int ROMAN_SMALL = 2;
        /// <summary>
        /// Created by the field initializer before the constructor body runs, so it exists for the
        /// form's whole life. By default it neither reports progress nor supports cancellation.
        /// Calling ReportProgress or CancelAsync before enabling those properties throws
        /// InvalidOperationException, and calling RunWorkerAsync while it is busy also throws.
        /// </summary>
        BackgroundWorker bw = new BackgroundWorker();
        /// <summary>
        /// Every DataTable field here starts null. Code must create or assign a table before
        /// reading Rows or Columns, otherwise a NullReferenceException follows.
        /// </summary>
        DataTable dtBS_OthReserve;
        DataTable dtLTCG_2a;
        DataTable dtLTCG_9dDed;
        DataTable dtSTCG_2a;
        DataTable dtLTCG_Improve;
        DataTable dtLTCG_DeemedInc;
        DataTable dtLTCG_Land;
        DataTable dtLTCG_LandDed;
        DataTable dtSTCG_DeemedCG;
        DataTable dtSTCG_6FDed;
        DataTable dtSTCG_LandDed;
        DataTable dtSTCG_Land;
        DataTable dtPL_TR_OOR;
        DataTable dtPL_TR_ODE;
        DataTable dtPL_AOI;
        DataTable dtPL_OthEx;
        DataTable dtPL_BadD;
        DataTable dtPL_OthBadD;
        DataTable dtPL_44AE;
        DataTable dtBP_Exempt;
        DataTable dtBP_IncCredited;
        DataTable dtPLIAS_TR_OOR;
        DataTable dtPLIAS_TR_ODE;
        DataTable dtPLIAS_AOI;
        DataTable dtPLIAS_OthEx;
        DataTable dtPLIAS_BadD;
        DataTable dtPLIAS_OthBadD;
        DataTable dtPLIAS_44AE;
        DataTable dtPLIAS_ItemsNotRecls;
        DataTable dtPLIAS_ItemsRecls;
        DataTable dt1;
        /// <summary>
        /// A short holds only −32768 to 32767. Adding 1 to 32767 in unchecked arithmetic wraps to
        /// −32768, and assigning a larger int needs an explicit cast that truncates.
        /// </summary>
        short intM;
        /// <summary>
        /// These doubles start at 0.0 and use binary floating point, so sums are not exact: 0.1 +
        /// 0.2 gives 0.30000000000000004, not 0.3. Equality checks against amounts built up this
        /// way can fail unless the values are rounded first.
        /// </summary>
        double dblDTAAInc;
        double dblDTAATax;
        double dblDividendIncome115AD1I;
        double dblDividendIncome115A1AA;
        double dblDividendIncome115AC1B;
        double dblDividendIncome115ACA1A;
        double dblSTCGFMV11UAE2;
        double dblSTCGFMV11UAE3;
        double dblLTCGFMV11UAE2;
        double dblLTCGFMV11UAE3;
    }
}
