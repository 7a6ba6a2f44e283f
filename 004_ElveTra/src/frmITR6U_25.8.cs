/*
 * Defines part of the updated-return form: control properties, keyboard shortcuts, close handling
 * and the import of a saved ITR-6 JSON file. Most of the text box properties move a shared
 * TextChanged handler whenever a control is assigned, so edits in those boxes all run the same
 * handler. ImportFromJson first clears the stored IAS detail rows for the current assessee and FY.
 * It then deserializes the file and runs the schedule importers in a fixed order, each reading and
 * writing back the same ITR6 node. Next it replays several grid Change handlers, imports Part B,
 * saves the IAS grid rows to the database and imports the ITRU section last.
 */
using System;
using System.Data;
using System.Drawing.Printing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.Win32;
using Newtonsoft.Json;
using Syncfusion.DocIO;
using Syncfusion.DocIO.DLS;
using Syncfusion.Pdf;
using Word = Microsoft.Office.Interop.Word;

namespace ElveTra
{
    public partial class frmITR6U_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// The setter detaches txtITRUSal_TextChanged from the old box before storing the new one
        /// and attaching it there. Reassigning the property therefore neither leaves the handler on
        /// a discarded box nor subscribes it twice. The -= works with a freshly created delegate
        /// because delegates to the same method on the same instance compare equal.
        /// </summary>
        internal virtual TextBox txtITRUCG
        {
            get { return _txtITRUCG; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(txtITRUSal_TextChanged);
                if (_txtITRUCG != null)
                    _txtITRUCG.TextChanged -= handler;
                _txtITRUCG = value;
                if (_txtITRUCG != null)
                    _txtITRUCG.TextChanged += handler;
            }
        }

        internal virtual Label Label586
        {
            get { return _Label586; }
            // The Synchronized attribute makes the setter take a lock on the form instance. The
            // plain label setters store the control and wire no events.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label586 = value; }
        }

        /// <summary>
        /// Shares txtITRUSal_TextChanged with the salary, capital gains, business and other-sources
        /// boxes, so an edit in any of them runs that one handler.
        /// </summary>
        internal virtual TextBox txtITRUHP
        {
            get { return _txtITRUHP; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(txtITRUSal_TextChanged);
                if (_txtITRUHP != null)
                    _txtITRUHP.TextChanged -= handler;
                _txtITRUHP = value;
                if (_txtITRUHP != null)
                    _txtITRUHP.TextChanged += handler;
            }
        }

        internal virtual Label Label587
        {
            get { return _Label587; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label587 = value; }
        }

        /// <summary>
        /// Same detach-then-attach pattern as txtITRUCG. A null value only removes the handler from
        /// the previous box.
        /// </summary>
        internal virtual TextBox txtITRUOS
        {
            get { return _txtITRUOS; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(txtITRUSal_TextChanged);
                if (_txtITRUOS != null)
                    _txtITRUOS.TextChanged -= handler;
                _txtITRUOS = value;
                if (_txtITRUOS != null)
                    _txtITRUOS.TextChanged += handler;
            }
        }

        internal virtual Label Label588
        {
            get { return _Label588; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label588 = value; }
        }

        internal virtual Label Label589
        {
            get { return _Label589; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label589 = value; }
        }

        internal virtual Label Label590
        {
            get { return _Label590; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label590 = value; }
        }

        /// <summary>
        /// No event is wired here, so changing this box's text runs no handler through this
        /// property.
        /// </summary>
        internal virtual TextBox txtITRUTotIncPartBTI
        {
            get { return _txtITRUTotIncPartBTI; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtITRUTotIncPartBTI = value; }
        }

        /// <summary>
        /// Same shared txtITRUSal_TextChanged wiring as the other income boxes.
        /// </summary>
        internal virtual TextBox txtITRUBP
        {
            get { return _txtITRUBP; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(txtITRUSal_TextChanged);
                if (_txtITRUBP != null)
                    _txtITRUBP.TextChanged -= handler;
                _txtITRUBP = value;
                if (_txtITRUBP != null)
                    _txtITRUBP.TextChanged += handler;
            }
        }

        internal virtual Label Label591
        {
            get { return _Label591; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label591 = value; }
        }

        internal virtual Label Label592
        {
            get { return _Label592; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label592 = value; }
        }

        /// <summary>
        /// Wired to txtITRUAmtPayable_TextChanged rather than the income handler, so edits here run
        /// the payable-amount handler.
        /// </summary>
        internal virtual TextBox txtITRUAmtRefundable
        {
            get { return _txtITRUAmtRefundable; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(txtITRUAmtPayable_TextChanged);
                if (_txtITRUAmtRefundable != null)
                    _txtITRUAmtRefundable.TextChanged -= handler;
                _txtITRUAmtRefundable = value;
                if (_txtITRUAmtRefundable != null)
                    _txtITRUAmtRefundable.TextChanged += handler;
            }
        }

        /// <summary>
        /// Owns the handler that the other income boxes borrow. Assigning null only unsubscribes
        /// the old box.
        /// </summary>
        internal virtual TextBox txtITRUSal
        {
            get { return _txtITRUSal; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(txtITRUSal_TextChanged);
                if (_txtITRUSal != null)
                    _txtITRUSal.TextChanged -= handler;
                _txtITRUSal = value;
                if (_txtITRUSal != null)
                    _txtITRUSal.TextChanged += handler;
            }
        }

        internal virtual Label Label593
        {
            get { return _Label593; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label593 = value; }
        }

        internal virtual Label Label594
        {
            get { return _Label594; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label594 = value; }
        }

        internal virtual Label Label595
        {
            get { return _Label595; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label595 = value; }
        }

        internal virtual Label Label596
        {
            get { return _Label596; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label596 = value; }
        }

        internal virtual Label Label597
        {
            get { return _Label597; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label597 = value; }
        }

        internal virtual Label Label598
        {
            get { return _Label598; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label598 = value; }
        }

        internal virtual Label Label599
        {
            get { return _Label599; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label599 = value; }
        }

        internal virtual Label Label600
        {
            get { return _Label600; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label600 = value; }
        }

        internal virtual Label Label601
        {
            get { return _Label601; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label601 = value; }
        }

        internal virtual Label Label549
        {
            get { return _Label549; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label549 = value; }
        }

        internal virtual Label Label542
        {
            get { return _Label542; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label542 = value; }
        }

        internal virtual Label Label543
        {
            get { return _Label543; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label543 = value; }
        }

        /// <summary>
        /// Re-reads the return file for the File_No in the first row of dtAssesseeInfo when the
        /// form closes. Rows[0] throws if that table has no rows.
        /// </summary>
        private void frmITR6_FormClosing(object sender, FormClosingEventArgs e)
        {
            clsReturnFile objReturnFile = new clsReturnFile();
            objReturnFile.ReadFile(TPITRMod1.dtAssesseeInfo.Rows[0]["File_No"].ToString());
        }
        /// <summary>
        /// The comparison is case-sensitive, so only the exact text "Yes" sets strTaxAudit44AB.
        /// Picking any other entry leaves whatever value it already held.
        /// </summary>
        private void cboSec44ABabYesNo_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (Operators.CompareString(cboSec44ABabYesNo.Text, "Yes", false) == 0)
            {
                TPITRMod1.strTaxAudit44AB = "Yes";
            }
        }

        /// <summary>
        /// Maps F2 through F11 to the matching toolbar click handlers and passes the original
        /// sender through. The KeyEventArgs goes in as a plain EventArgs, and any other key does
        /// nothing.
        /// </summary>
        private void frmITR6_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.F2)
                PicFillFrmComputation_Click(RuntimeHelpers.GetObjectValue(sender), e);
            else if (e.KeyCode == Keys.F3)
                PicSave_Click(RuntimeHelpers.GetObjectValue(sender), e);
            else if (e.KeyCode == Keys.F4)
                PicValidateData_Click(RuntimeHelpers.GetObjectValue(sender), e);
            else if (e.KeyCode == Keys.F5)
                PicNonEReturnAckno_Click(RuntimeHelpers.GetObjectValue(sender), e);
            else if (e.KeyCode == Keys.F6)
                PicGenerateJson_Click(RuntimeHelpers.GetObjectValue(sender), e);
            else if (e.KeyCode == Keys.F7)
                picValidateJson_Click(RuntimeHelpers.GetObjectValue(sender), e);
            else if (e.KeyCode == Keys.F8)
                PicPreview_Click(RuntimeHelpers.GetObjectValue(sender), e);
            else if (e.KeyCode == Keys.F9)
                PicPrint_Click(RuntimeHelpers.GetObjectValue(sender), e);
            else if (e.KeyCode == Keys.F10)
                PicImportXML_Click(RuntimeHelpers.GetObjectValue(sender), e);
            else if (e.KeyCode == Keys.F11)
                PicUploadReturn_Click(RuntimeHelpers.GetObjectValue(sender), e);
        }

        /// <summary>
        /// Runs the same acknowledgement handler as F5, passing the DoWorkEventArgs in as its
        /// EventArgs.
        /// </summary>
        private void bw_DoWork(object sender, System.ComponentModel.DoWorkEventArgs e)
        {
            PicNonEReturnAckno_Click(RuntimeHelpers.GetObjectValue(sender), e);
        }
        /// <summary>
        /// Loads an ITR-6 JSON file into the form's grids and tables. Each importer reads one
        /// section of the deserialized tree, and the order matters because later steps read grids
        /// that earlier steps fill.
        /// </summary>
        private void ImportFromJson(string FileName)
        {
            #region Variable Declarations
            int i;
            #endregion
            // Clears the stored IAS rows for this assessee and FY before anything else, so the
            // importers start from an empty detail set. This delete happens even when the file
            // later turns out not to hold an ITR6 node.
            TPITRMod1.strsql = "Delete from ITR6IASDetail where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and FY='" + TPITRMod1.strFY + "' ";
            Connect.RunSql(TPITRMod1.strsql);
            // The later save loop reads columns 0 to 3 of this grid as description, amount, header
            // and account type.
            sprIASDetails_Sheet1.ColumnCount = 5;

            BriteRex.API21.ITR6U_25MainJson objJson = new BriteRex.API21.ITR6U_25MainJson();
            // The instance created on the previous line is replaced by the deserialized tree.
            // ReadAllText loads the whole file into memory before Json.NET maps it onto
            // ITR6U_25MainJson.
            objJson = JsonConvert.DeserializeObject<BriteRex.API21.ITR6U_25MainJson>(System.IO.File.ReadAllText(FileName));
            // Stops the import when the file has no ITR6 section. The message is shown and nothing
            // further is read.
            if (Information.IsNothing(objJson.ITR.ITR6))
            {
                TPITRMod1.ShowErrorMessage("Please select ITR-6 Json file.");
                return;
            }
            // Each step takes the ITR6 node by ref and assigns it back into objJson afterwards. If
            // an importer replaces or alters the node, the next importer reads that latest
            // version.
            BriteRex.API21.ITR6U_25MainJson.ITRJSon.ITR6JSon objITR6;
            objITR6 = objJson.ITR.ITR6;
            ImportPartA_GEN1(ref objITR6);
            objJson.ITR.ITR6 = objITR6;
            objITR6 = objJson.ITR.ITR6;
            ImportPartA_GEN2(ref objITR6);
            objJson.ITR.ITR6 = objITR6;
            objITR6 = objJson.ITR.ITR6;
            ImportPARTA_BS(ref objITR6);
            objJson.ITR.ITR6 = objITR6;
            objITR6 = objJson.ITR.ITR6;
            ImportPARTA_IndBS(ref objITR6);
            objJson.ITR.ITR6 = objITR6;
            objITR6 = objJson.ITR.ITR6;
            ImportPartA_PL(ref objITR6);
            objJson.ITR.ITR6 = objITR6;
            objITR6 = objJson.ITR.ITR6;
            ImportPartA_IndPL(ref objITR6);
            objJson.ITR.ITR6 = objITR6;
            objITR6 = objJson.ITR.ITR6;
            ImportPartA_OI(ref objITR6);
            objJson.ITR.ITR6 = objITR6;
            objITR6 = objJson.ITR.ITR6;
            ImportPARTA_QD_OL(ref objITR6);
            objJson.ITR.ITR6 = objITR6;
            objITR6 = objJson.ITR.ITR6;
            ImportVerification(ref objITR6);
            objJson.ITR.ITR6 = objITR6;
            objITR6 = objJson.ITR.ITR6;
            ImportScheduleHP(ref objITR6);
            objJson.ITR.ITR6 = objITR6;
            objITR6 = objJson.ITR.ITR6;
            ImportScheduleBP(ref objITR6);
            objJson.ITR.ITR6 = objITR6;
            // Only DPM and DOA, and later MAT and MATC, are guarded for a missing section. The
            // other importers are called whatever the file contains.
            if (!Information.IsNothing(objJson.ITR.ITR6.ScheduleDPM))
            {
                objITR6 = objJson.ITR.ITR6;
                ImportScheduleDPM(ref objITR6);
                objJson.ITR.ITR6 = objITR6;
            }
            if (!Information.IsNothing(objJson.ITR.ITR6.ScheduleDOA))
            {
                objITR6 = objJson.ITR.ITR6;
                ImportScheduleDOA(ref objITR6);
                objJson.ITR.ITR6 = objITR6;
            }
            objITR6 = objJson.ITR.ITR6;
            ImportScheduleDEP_DCG(ref objITR6);
            objJson.ITR.ITR6 = objITR6;
            objITR6 = objJson.ITR.ITR6;
            ImportScheduleESR(ref objITR6);
            objJson.ITR.ITR6 = objITR6;
            objITR6 = objJson.ITR.ITR6;
            ImportSTCGFor23(ref objITR6);
            objJson.ITR.ITR6 = objITR6;
            objITR6 = objJson.ITR.ITR6;
            ImportLTCGFor23(ref objITR6);
            objJson.ITR.ITR6 = objITR6;
            objITR6 = objJson.ITR.ITR6;
            ImportScheduleCG(ref objITR6);
            objJson.ITR.ITR6 = objITR6;
            objITR6 = objJson.ITR.ITR6;
            ImportScheduleVDA(ref objITR6);
            objJson.ITR.ITR6 = objITR6;
            objITR6 = objJson.ITR.ITR6;
            ImportScheduleOS(ref objITR6);
            objJson.ITR.ITR6 = objITR6;
            objITR6 = objJson.ITR.ITR6;
            ImportScheduleCYLA(ref objITR6);
            objJson.ITR.ITR6 = objITR6;
            objITR6 = objJson.ITR.ITR6;
            ImportScheduleBFLA(ref objITR6);
            objJson.ITR.ITR6 = objITR6;
            objITR6 = objJson.ITR.ITR6;
            ImportScheduleCFL(ref objITR6);
            objJson.ITR.ITR6 = objITR6;
            objITR6 = objJson.ITR.ITR6;
            ImportScheduleUD(ref objITR6);
            objJson.ITR.ITR6 = objITR6;
            // If the UD import left the first cell empty, it is seeded with the current assessment
            // year so the first row carries a year.
            if (Operators.CompareString(sprSchUD_Sheet1.Cells[0, 0].Text, "", false) == 0)
            {
                sprSchUD_Sheet1.Cells[0, 0].Text = TPITRMod1.strAY;
            }

            objITR6 = objJson.ITR.ITR6;
            ImportSchedule10AA(ref objITR6);
            objJson.ITR.ITR6 = objITR6;
            objITR6 = objJson.ITR.ITR6;
            ImportSchedule80G_80RA_80GGA(ref objITR6);
            objJson.ITR.ITR6 = objITR6;
            objITR6 = objJson.ITR.ITR6;
            ImportSchedule80GGC_80IAC_80LA(ref objITR6);
            objJson.ITR.ITR6 = objITR6;
            objITR6 = objJson.ITR.ITR6;
            ImportSchedule80_IA(ref objITR6);
            objJson.ITR.ITR6 = objITR6;
            objITR6 = objJson.ITR.ITR6;
            ImportSchedule80_IB(ref objITR6);
            objJson.ITR.ITR6 = objITR6;
            objITR6 = objJson.ITR.ITR6;
            ImportSchedule80_IC(ref objITR6);
            objJson.ITR.ITR6 = objITR6;
            objITR6 = objJson.ITR.ITR6;
            ImportScheduleVIA(ref objITR6);
            objJson.ITR.ITR6 = objITR6;
            objITR6 = objJson.ITR.ITR6;
            ImportScheduleSI(ref objITR6);
            objJson.ITR.ITR6 = objITR6;
            objITR6 = objJson.ITR.ITR6;
            ImportScheduleEI_IF(ref objITR6);
            objJson.ITR.ITR6 = objITR6;
            objITR6 = objJson.ITR.ITR6;
            ImportScheduleIT_TDS2_TDS3_TCS_PTI(ref objITR6);
            objJson.ITR.ITR6 = objITR6;
            if (!Information.IsNothing(objJson.ITR.ITR6.ScheduleMAT))
            {
                objITR6 = objJson.ITR.ITR6;
                ImportScheduleMAT(ref objITR6);
                objJson.ITR.ITR6 = objITR6;
            }
            if (!Information.IsNothing(objJson.ITR.ITR6.ScheduleMATC))
            {
                objITR6 = objJson.ITR.ITR6;
                ImportScheduleMATC(ref objITR6);
                objJson.ITR.ITR6 = objITR6;
            }

            objITR6 = objJson.ITR.ITR6;
            ImportBBS_TPSA(ref objITR6);
            objJson.ITR.ITR6 = objITR6;
            objITR6 = objJson.ITR.ITR6;
            ImportSchedule115TD(ref objITR6);
            objJson.ITR.ITR6 = objITR6;
            objITR6 = objJson.ITR.ITR6;
            ImportScheduleFSI(ref objITR6);
            objJson.ITR.ITR6 = objITR6;
            objITR6 = objJson.ITR.ITR6;
            ImportScheduleFA(ref objITR6);
            objJson.ITR.ITR6 = objITR6;
            objITR6 = objJson.ITR.ITR6;
            ImportScheduleGST(ref objITR6);
            objJson.ITR.ITR6 = objITR6;
            objITR6 = objJson.ITR.ITR6;
            ImportScheduleFD(ref objITR6);
            objJson.ITR.ITR6 = objITR6;
            objITR6 = objJson.ITR.ITR6;
            ImportScheduleSH_AL(ref objITR6);
            objJson.ITR.ITR6 = objITR6;
            objITR6 = objJson.ITR.ITR6;
            ImportSchedule112A_115AD(ref objITR6);
            objJson.ITR.ITR6 = objITR6;

            // Calls the Change handlers of five grids directly, using a dummy sender and a cell
            // position of row 0, column 0. Whatever those handlers derive from the grid contents
            // is then based on the imported data before Part B is read.
            sprIncChargebleIT3_Change(new object(), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprIncChargebleIT3), 0, 0));
            sprAdvanceTax_Change(new object(), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprAdvanceTax), 0, 0));
            sprTDS16A_Change(new object(), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprTDS16A), 0, 0));
            sprTDS26QB_Change(new object(), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprTDS26QB), 0, 0));
            sprTCS_Change(new object(), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprTCS), 0, 0));

            // Part B TI and TTI are imported only after the grid handlers above have run.
            objITR6 = objJson.ITR.ITR6;
            ImportPartB_TI(ref objITR6);
            objJson.ITR.ITR6 = objITR6;
            objITR6 = objJson.ITR.ITR6;
            ImportPartB_TTI(ref objITR6);
            objJson.ITR.ITR6 = objITR6;

            // The IAS grid is written back only when an importer filled rows in it. The delete
            // here removes anything stored since the first delete before the rows are reinserted.
            if (sprIASDetails_Sheet1.NonEmptyRowCount > 0)
            {
                TPITRMod1.strsql = "Delete from ITR6IASDetail where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and FY='" + TPITRMod1.strFY + "'";
                Connect.RunSql(TPITRMod1.strsql);
                // After the delete this select returns no rows. It supplies the table schema for
                // NewRow, and the same query is handed to UpdateDataSet to save the added rows.
                TPITRMod1.strsql = "Select * from ITR6IASDetail where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and FY='" + TPITRMod1.strFY + "'";
                DataTable dt = Connect.GetTable(TPITRMod1.strsql);
                DataRow dr;
                // NonEmptyRowCount is used as the number of rows to copy from row 0 upward. With 3
                // filled rows, i runs 0, 1 and 2, adding three DataRows.
                for (i = 0; i <= (sprIASDetails_Sheet1.NonEmptyRowCount - 1); i = i + 1)
                {
                    dr = dt.NewRow();
                    dr["AssesseeNo"] = TPITRMod1.intAssesseeNo.ToString();
                    dr["FY"] = TPITRMod1.strFY;
                    dr["Header"] = sprIASDetails_Sheet1.Cells[i, 2].Text;
                    dr["AccountType"] = sprIASDetails_Sheet1.Cells[i, 3].Text;
                    dr["Discription"] = sprIASDetails_Sheet1.Cells[i, 0].Text;
                    // Val reads the leading numeric part of the cell's text, so a blank cell
                    // stores 0 and "1500abc" stores 1500.
                    dr["Amount"] = Conversion.Val(RuntimeHelpers.GetObjectValue(sprIASDetails_Sheet1.Cells[i, 1].Value));
                    dt.Rows.Add(dr);
                }
                Connect.UpdateDataSet(TPITRMod1.strsql, dt);
            }
            else
            {
                // With no IAS rows, the grid set to five columns earlier is cut back to two
                // columns and two empty rows. Setting RowCount to 0 first clears the old rows.
                sprIASDetails_Sheet1.Columns.Count = 2;
                sprIASDetails_Sheet1.RowCount = 0;
                sprIASDetails_Sheet1.RowCount = 2;
            }
            // ITRU is imported last, after the IAS rows have been saved.
            objITR6 = objJson.ITR.ITR6;
            ImportITRU(ref objITR6);
            objJson.ITR.ITR6 = objITR6;
        }
    }
}
