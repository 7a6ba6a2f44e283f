/*
 * Holds the form's working state: flags, file paths, acknowledgement and password strings,
 * counters, a Word document reference, a background worker and many DataTables. InitializeState
 * resets only the fields it lists. The string array, the tables, the Word document, the worker, j,
 * intM and the double amounts keep whatever values they hold until other code assigns them.
 */
using Microsoft.VisualBasic.CompilerServices;
using FarPoint.Win.Spread;
using MySql.Data.MySqlClient;
using System.Windows.Forms;
using ElveTra;
using System.Data;
using Control = System.Windows.Forms.Control;
namespace ElveTra
{
    public partial class frmITR6U_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Sets each listed field to an empty value: strings to "" rather than null, so they are
        /// non-null after this call; booleans to false; intIASRow and intIASSheet to zero.
        /// </summary>
        private void InitializeState()
        {
            blnLoadFormITR = false;
            filePath = "";
            strAssessmentYear = "";
            streReturnFile = "";
            streReturnFileRevised = "";
            streReturnFileIntimation = "";
            streReturnFileDefective = "";
            blnSaveReturn = false;
            intIASRow = 0;
            intIASSheet = 0;
            strAckNo = "";
            strAckDate = "";
            strAccountType = "";
            ITRDetailsTag = "";
            strefilingPwd = "";
            blnBPSetOff = false;
            blnAutoCalculate = false;
            blnNonAck = false;

            // The designer's Dispose disposes components only when it is non-null, so after this
            // line it skips the container unless a new one is assigned later.
            components = null;
        }

        private bool blnLoadFormITR;
        private string filePath;
        private string strAssessmentYear;
        private string streReturnFile;
        private string streReturnFileRevised;
        private string streReturnFileIntimation;
        private string streReturnFileDefective;
        private bool blnSaveReturn;
        private int intIASRow;
        private int intIASSheet;
        private string strAckNo;
        private string strAckDate;
        private string strAccountType;
        private string ITRDetailsTag;
        private string[] StrDetails;
        private System.Data.DataTable dtTaxDetails;
        private string strefilingPwd;
        private bool blnBPSetOff;
        private bool blnAutoCalculate;
        private bool blnNonAck;
        private Microsoft.Office.Interop.Word.Document ITRDoc;
        private int j;
        /// <summary>
        /// The two constants differ only in value, 1 and 2, so code can tell the capital and small
        /// variants apart; this file relies on nothing else about them.
        /// </summary>
        private const int ROMAN_CAPITAL = 1;

        private const int ROMAN_SMALL = 2;
        private System.ComponentModel.BackgroundWorker bw;

        private System.Data.DataTable dtBS_OthReserve;

        /// <summary>
        /// These tables are fields, so their rows last across event handlers for the life of the
        /// form. InitializeState neither creates nor clears any of them.
        /// </summary>
        private System.Data.DataTable dtLTCG_2a;
        private System.Data.DataTable dtLTCG_9dDed;
        private System.Data.DataTable dtSTCG_2a;
        private System.Data.DataTable dtLTCG_Improve;
        private System.Data.DataTable dtLTCG_DeemedInc;
        private System.Data.DataTable dtLTCG_Land;
        private System.Data.DataTable dtLTCG_LandDed;

        private System.Data.DataTable dtSTCG_DeemedCG;
        private System.Data.DataTable dtSTCG_6FDed;
        private System.Data.DataTable dtSTCG_LandDed;

        private System.Data.DataTable dtSTCG_Land;

        private System.Data.DataTable dtPL_TR_OOR;
        private System.Data.DataTable dtPL_TR_ODE;
        private System.Data.DataTable dtPL_AOI;
        private System.Data.DataTable dtPL_OthEx;
        private System.Data.DataTable dtPL_BadD;
        private System.Data.DataTable dtPL_OthBadD;

        private System.Data.DataTable dtPL_44AE;

        private System.Data.DataTable dtBP_Exempt;
        private System.Data.DataTable dtBP_IncCredited;

        /// <summary>
        /// These tables mirror the dtPL_ group above, and as with those, none is reset by
        /// InitializeState.
        /// </summary>
        private System.Data.DataTable dtPLIAS_TR_OOR;
        private System.Data.DataTable dtPLIAS_TR_ODE;
        private System.Data.DataTable dtPLIAS_AOI;
        private System.Data.DataTable dtPLIAS_OthEx;
        private System.Data.DataTable dtPLIAS_BadD;
        private System.Data.DataTable dtPLIAS_OthBadD;
        private System.Data.DataTable dtPLIAS_44AE;
        private System.Data.DataTable dtPLIAS_ItemsNotRecls;
        private System.Data.DataTable dtPLIAS_ItemsRecls;

        private System.Data.DataTable dtOL_Sale;
        private System.Data.DataTable dtOL_RecOth;
        private System.Data.DataTable dtOL_Payment;

        private short intM;
        private System.Data.DataTable dt1;
        /// <summary>
        /// These doubles are not reset by InitializeState, so they hold the language default of
        /// zero only on a new form instance.
        /// </summary>
        private double dblDTAAInc;
        private double dblDTAATax;
        private double dblDividendIncome115AD1I;
        private double dblDividendIncome115A1AA;
        private double dblDividendIncome115AC1B;
        private double dblDividendIncome115ACA1A;
    }
}
