/*
 * Maps function keys F2 through F11 onto this form's picture-button click handlers, so each
 * keyboard shortcut runs exactly the same routine as clicking its button. The handler forwards the
 * original sender and key event to that routine and does no work of its own.
 */
using Keys = System.Windows.Forms.Keys;
using System;
using System.Windows.Forms;
using FarPoint.Win;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using MySql.Data.MySqlClient;
using BriteRex.API21;
using BriteRex;
using Microsoft.VisualBasic.CompilerServices;
using OpenQA.Selenium;
using OpenQA.Selenium.Support.UI;
using ElvaTec;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocIO;
using Newtonsoft.Json.Linq;
using Newtonsoft.Json;
using Syncfusion.DocIO.Rendering;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf.Parsing;
using WEB = System.Net;
using VB = Microsoft.VisualBasic;
using System.IO.Compression;
using System.Dynamic;
using Word = Microsoft.Office.Interop.Word;
using System.Web;
using Newtonsoft.Json.Serialization;
using System.Runtime.CompilerServices;
using SHDocVw;

namespace ElveTra
{
    public partial class frmITR2U_24 : System.Windows.Forms.Form
    {

        #region "Eventhandling"

        /// <summary>
        /// Each key is tested in turn, and a match calls its handler and returns, so one key press
        /// triggers at most one action. For example, F6 runs PicGenerateJson_Click and skips the
        /// F7–F11 checks. Keys outside F2–F11, such as F1, F12 or letters, match no branch and do
        /// nothing.
        /// </summary>
        private void frmITR3_KeyDown(System.Object sender, System.Windows.Forms.KeyEventArgs e)
        {
            if (e.KeyCode == Keys.F2)
            {
                // GetObjectValue hands a reference-type sender through unchanged. The KeyEventArgs
                // is passed where the click handler expects EventArgs, so the handler cannot tell
                // a key press from a mouse click.
                PicFillFrmComputation_Click(RuntimeHelpers.GetObjectValue(sender), e);
                return;
            }

            if (e.KeyCode == Keys.F3)
            {
                PicSave_Click(RuntimeHelpers.GetObjectValue(sender), e);
                return;
            }

            if (e.KeyCode == Keys.F4)
            {
                PicValidateData_Click(RuntimeHelpers.GetObjectValue(sender), e);
                return;
            }

            if (e.KeyCode == Keys.F5)
            {
                PicNonEReturnAckno_Click(RuntimeHelpers.GetObjectValue(sender), e);
                return;
            }

            if (e.KeyCode == Keys.F6)
            {
                PicGenerateJson_Click(RuntimeHelpers.GetObjectValue(sender), e);
                return;
            }

            if (e.KeyCode == Keys.F7)
            {
                picValidateXML_Click(RuntimeHelpers.GetObjectValue(sender), e);
                return;
            }

            if (e.KeyCode == Keys.F8)
            {
                PicPreview_Click(RuntimeHelpers.GetObjectValue(sender), e);
                return;
            }

            if (e.KeyCode == Keys.F9)
            {
                PicPrint_Click(RuntimeHelpers.GetObjectValue(sender), e);
                return;
            }

            if (e.KeyCode == Keys.F10)
            {
                PicImportXML_Click(RuntimeHelpers.GetObjectValue(sender), e);
                return;
            }

            if (e.KeyCode == Keys.F11)
            {
                // F11 is the last test, so it needs no return after its call.
                PicUploadReturn_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
        }
        #endregion
    }
}
