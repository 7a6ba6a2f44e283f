/*
 * Holds part of an ITR 5 form: control properties for the schedule and status fields, handlers
 * that recalculate on edits, and flag logic. Assigning the properties for the DTAA income totals,
 * the TCS total and txtTotal10AA wires their TextChanged to handlers that only call ITRCalc, so
 * typing in any of them recalculates at once. cboTR_SelectedIndexChanged shows or hides
 * foreign-income and relief fields by the selected index. Call_VerifyStatus sets SASAlreadyFile
 * from TaxBrowser.string_9, asking the user when that value is "NotFile" or blank. SetSTATUS sets
 * the section flag pairs from cboStatus.
 */
using System;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using MySql.Data.MySqlClient;
using ElveTra;
using BriteRex.API21;
using Newtonsoft.Json;
using OpenQA.Selenium;
using Word = Microsoft.Office.Interop.Word;
using Syncfusion.DocIO;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf;
using Syncfusion.Pdf.Graphics;
using OpenQA.Selenium.Interactions;


namespace ElveTra
{
    public partial class frmITR5_26 : System.Windows.Forms.Form
    {

        #region  "CONTROLS"

        /// <summary>
        /// Plain pass-through property over its backing field; assigning it attaches no event
        /// handler, unlike the text boxes further down whose setters wire TextChanged.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtUD1 { get { return _txtUD1; } set { _txtUD1 = value; } }

        internal virtual System.Windows.Forms.Label Label174 { get { return _Label174; } set { _Label174 = value; } }

        /// <summary>
        /// Assigning this property moves the TextChanged subscription from the old box to the new
        /// one, so edits to the current box call ITRCalc.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtTotal10AA
        {
            get { return _txtTotal10AA; }
            set
            {
                // Detaching from the old box first means a replaced box no longer triggers
                // ITRCalc, and assigning the same box twice leaves one subscription rather than
                // two.
                if (_txtTotal10AA != null) _txtTotal10AA.TextChanged -= txtTotal10AA_TextChanged;
                _txtTotal10AA = value;
                // The null check lets the property be cleared to null without an exception; a null
                // box simply has no handler.
                if (_txtTotal10AA != null) _txtTotal10AA.TextChanged += txtTotal10AA_TextChanged;
            }
        }

        internal virtual System.Windows.Forms.Label Label267 { get { return _Label267; } set { _Label267 = value; } }

        internal virtual System.Windows.Forms.Label Label173 { get { return _Label173; } set { _Label173 = value; } }

        internal virtual System.Windows.Forms.Label Label265 { get { return _Label265; } set { _Label265 = value; } }

        internal virtual System.Windows.Forms.TabPage TabPage10 { get { return _TabPage10; } set { _TabPage10 = value; } }

        internal virtual System.Windows.Forms.Label Label70 { get { return _Label70; } set { _Label70 = value; } }

        internal virtual System.Windows.Forms.Label Label181 { get { return _Label181; } set { _Label181 = value; } }

        internal virtual System.Windows.Forms.Label Label184 { get { return _Label184; } set { _Label184 = value; } }

        internal virtual System.Windows.Forms.Label Label183 { get { return _Label183; } set { _Label183 = value; } }

        internal virtual System.Windows.Forms.Label Label182 { get { return _Label182; } set { _Label182 = value; } }

        internal virtual System.Windows.Forms.TabPage TabPage21 { get { return _TabPage21; } set { _TabPage21 = value; } }

        internal virtual System.Windows.Forms.Label Label199 { get { return _Label199; } set { _Label199 = value; } }

        internal virtual System.Windows.Forms.Label Label197 { get { return _Label197; } set { _Label197 = value; } }

        internal virtual System.Windows.Forms.TabPage TabPage11 { get { return _TabPage11; } set { _TabPage11 = value; } }

        internal virtual System.Windows.Forms.Label Label73 { get { return _Label73; } set { _Label73 = value; } }

        internal virtual System.Windows.Forms.TabPage TabPage12 { get { return _TabPage12; } set { _TabPage12 = value; } }

        internal virtual System.Windows.Forms.Label Label277 { get { return _Label277; } set { _Label277 = value; } }

        /// <summary>
        /// Uses the same detach, assign, attach pattern as txtTotal10AA, so each edit to the TCS
        /// total calls ITRCalc through txtTotalTCS_TextChanged.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtTotalTCS
        {
            get { return _txtTotalTCS; }
            set
            {
                if (_txtTotalTCS != null) _txtTotalTCS.TextChanged -= txtTotalTCS_TextChanged;
                _txtTotalTCS = value;
                if (_txtTotalTCS != null) _txtTotalTCS.TextChanged += txtTotalTCS_TextChanged;
            }
        }

        internal virtual System.Windows.Forms.Label Label172 { get { return _Label172; } set { _Label172 = value; } }

        /// <summary>
        /// This setter attaches no handler, so unlike txtTotalTCS, assigning this box through the
        /// property does not link its edits to ITRCalc.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtTotalAdvanceTax { get { return _txtTotalAdvanceTax; } set { _txtTotalAdvanceTax = value; } }

        internal virtual System.Windows.Forms.Label Label109 { get { return _Label109; } set { _Label109 = value; } }

        internal virtual System.Windows.Forms.Label Label196 { get { return _Label196; } set { _Label196 = value; } }

        internal virtual System.Windows.Forms.Label Label74 { get { return _Label74; } set { _Label74 = value; } }

        internal virtual System.Windows.Forms.TabPage TabPage13 { get { return _TabPage13; } set { _TabPage13 = value; } }

        internal virtual System.Windows.Forms.ComboBox cboTR { get { return _cboTR; } set { _cboTR = value; } }

        internal virtual System.Windows.Forms.Label Label219 { get { return _Label219; } set { _Label219 = value; } }

        internal virtual System.Windows.Forms.TextBox txtTotalTaxRefund { get { return _txtTotalTaxRefund; } set { _txtTotalTaxRefund = value; } }

        internal virtual System.Windows.Forms.Label Label221 { get { return _Label221; } set { _Label221 = value; } }

        internal virtual System.Windows.Forms.TextBox txtTaxReliefAY { get { return _txtTaxReliefAY; } set { _txtTaxReliefAY = value; } }

        internal virtual System.Windows.Forms.Label Label218 { get { return _Label218; } set { _Label218 = value; } }

        internal virtual System.Windows.Forms.TextBox txtTxReliefUS90A { get { return _txtTxReliefUS90A; } set { _txtTxReliefUS90A = value; } }

        internal virtual System.Windows.Forms.TextBox txtTotTaxOnFSI { get { return _txtTotTaxOnFSI; } set { _txtTotTaxOnFSI = value; } }

        internal virtual System.Windows.Forms.Label Label114 { get { return _Label114; } set { _Label114 = value; } }

        /// <summary>
        /// Wired the same way as the TCS total; this box is one of the fields
        /// cboTR_SelectedIndexChanged hides for indices 0, 1, 6 and 7.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtTotIncDTANotAppl
        {
            get { return _txtTotIncDTANotAppl; }
            set
            {
                if (_txtTotIncDTANotAppl != null) _txtTotIncDTANotAppl.TextChanged -= txtTotIncDTANotAppl_TextChanged;
                _txtTotIncDTANotAppl = value;
                if (_txtTotIncDTANotAppl != null) _txtTotIncDTANotAppl.TextChanged += txtTotIncDTANotAppl_TextChanged;
            }
        }

        internal virtual System.Windows.Forms.Label Label3 { get { return _Label3; } set { _Label3 = value; } }

        /// <summary>
        /// Wired to ITRCalc like txtTotIncDTANotAppl and hidden or shown together with it by
        /// cboTR_SelectedIndexChanged.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtTotIncDTAAppl
        {
            get { return _txtTotIncDTAAppl; }
            set
            {
                if (_txtTotIncDTAAppl != null) _txtTotIncDTAAppl.TextChanged -= txtTotIncDTAAppl_TextChanged;
                _txtTotIncDTAAppl = value;
                if (_txtTotIncDTAAppl != null) _txtTotIncDTAAppl.TextChanged += txtTotIncDTAAppl_TextChanged;
            }
        }

        internal virtual System.Windows.Forms.Label Label200 { get { return _Label200; } set { _Label200 = value; } }

        internal virtual System.Windows.Forms.Label Label198 { get { return _Label198; } set { _Label198 = value; } }

        internal virtual System.Windows.Forms.TabPage TabPage18 { get { return _TabPage18; } set { _TabPage18 = value; } }

        internal virtual System.Windows.Forms.Label Label113 { get { return _Label113; } set { _Label113 = value; } }

        internal virtual System.Windows.Forms.TabPage TabPage14 { get { return _TabPage14; } set { _TabPage14 = value; } }

        internal virtual System.Windows.Forms.Label Label125 { get { return _Label125; } set { _Label125 = value; } }

        /// <summary>
        /// The setter moves the SelectedIndexChanged subscription to the new combo box, detaching
        /// from the old one first so the handler is never attached twice.
        /// </summary>
        internal virtual System.Windows.Forms.ComboBox cboStatus
        {
            get { return _cboStatus; }
            set
            {
                if (_cboStatus != null) _cboStatus.SelectedIndexChanged -= cboStatus_SelectedIndexChanged;
                _cboStatus = value;
                if (_cboStatus != null) _cboStatus.SelectedIndexChanged += cboStatus_SelectedIndexChanged;
            }
        }

        internal virtual System.Windows.Forms.Label Label6 { get { return _Label6; } set { _Label6 = value; } }

        internal virtual System.Windows.Forms.TextBox txtLLPIN { get { return _txtLLPIN; } set { _txtLLPIN = value; } }

        internal virtual System.Windows.Forms.Label Label1 { get { return _Label1; } set { _Label1 = value; } }

        /// <summary>
        /// Plain masked-date property with no handler; its value is read wherever the rest of the
        /// class uses it.
        /// </summary>
        internal virtual System.Windows.Forms.MaskedTextBox mskNoticeDate { get { return _mskNoticeDate; } set { _mskNoticeDate = value; } }

        internal virtual System.Windows.Forms.Label Label203 { get { return _Label203; } set { _Label203 = value; } }

        internal virtual System.Windows.Forms.ComboBox cboReturnCode { get { return _cboReturnCode; } set { _cboReturnCode = value; } }

        internal virtual System.Windows.Forms.Label Label166 { get { return _Label166; } set { _Label166 = value; } }

        internal virtual System.Windows.Forms.ComboBox cboResStatus { get { return _cboResStatus; } set { _cboResStatus = value; } }

        internal virtual System.Windows.Forms.Label Label27 { get { return _Label27; } set { _Label27 = value; } }

        internal virtual System.Windows.Forms.MaskedTextBox mskRetDate { get { return _mskRetDate; } set { _mskRetDate = value; } }

        internal virtual System.Windows.Forms.Label Label26 { get { return _Label26; } set { _Label26 = value; } }

        internal virtual System.Windows.Forms.TextBox txtReceiptNo { get { return _txtReceiptNo; } set { _txtReceiptNo = value; } }

        internal virtual System.Windows.Forms.Label Label25 { get { return _Label25; } set { _Label25 = value; } }

        internal virtual System.Windows.Forms.ComboBox cboReturnType { get { return _cboReturnType; } set { _cboReturnType = value; } }

        internal virtual System.Windows.Forms.Label Label24 { get { return _Label24; } set { _Label24 = value; } }

        internal virtual System.Windows.Forms.Label Label22 { get { return _Label22; } set { _Label22 = value; } }

        internal virtual System.Windows.Forms.ComboBox cboCountry { get { return _cboCountry; } set { _cboCountry = value; } }

        internal virtual System.Windows.Forms.TextBox txtEmail2 { get { return _txtEmail2; } set { _txtEmail2 = value; } }

        internal virtual System.Windows.Forms.Label Label190 { get { return _Label190; } set { _Label190 = value; } }

        internal virtual System.Windows.Forms.Label Label4 { get { return _Label4; } set { _Label4 = value; } }

        internal virtual System.Windows.Forms.TextBox txtOrgName { get { return _txtOrgName; } set { _txtOrgName = value; } }

        internal virtual System.Windows.Forms.Label Label5 { get { return _Label5; } set { _Label5 = value; } }

        internal virtual System.Windows.Forms.TextBox txtMobileNo2 { get { return _txtMobileNo2; } set { _txtMobileNo2 = value; } }

        internal virtual System.Windows.Forms.MaskedTextBox mskDOB { get { return _mskDOB; } set { _mskDOB = value; } }

        internal virtual System.Windows.Forms.TextBox txtOldName { get { return _txtOldName; } set { _txtOldName = value; } }

        internal virtual System.Windows.Forms.Label Label8 { get { return _Label8; } set { _Label8 = value; } }

        internal virtual System.Windows.Forms.Label Label9 { get { return _Label9; } set { _Label9 = value; } }

        internal virtual System.Windows.Forms.TextBox txtPAN { get { return _txtPAN; } set { _txtPAN = value; } }

        #endregion

        #region  "SCHEDULE ITR 5 "

        /// <summary>
        /// Two separate index tests run in sequence, so one index can hide one group and show the
        /// other. For example, index 3 hides the FSI tax total but shows the DTAA group, index 0
        /// shows the FSI total but hides the DTAA group, and index 8 shows both. With nothing
        /// selected (index -1), both groups are shown and dtp26 is hidden.
        /// </summary>
        private void cboTR_SelectedIndexChanged(object sender, EventArgs e)
        {
            // Indices 2 through 5 hide Label184 and txtTotTaxOnFSI; every other index, including
            // -1, shows them.
            if (cboTR.SelectedIndex == 4 || cboTR.SelectedIndex == 2 || cboTR.SelectedIndex == 3 || cboTR.SelectedIndex == 5 )
            {Label184.Visible = false; txtTotTaxOnFSI.Visible = false; }
            else { Label184.Visible = true; txtTotTaxOnFSI.Visible = true; }
            // Indices 0, 1, 6 and 7 hide all five label and box pairs of this group together, and
            // any other index shows all five, so a label is never left visible without its box.
            if (cboTR.SelectedIndex == 0 || cboTR.SelectedIndex == 1 || cboTR.SelectedIndex == 6 || cboTR.SelectedIndex == 7)
            {
                Label200.Visible = false;
                txtTotIncDTANotAppl.Visible = false;
                Label198.Visible = false;
                txtTotIncDTAAppl.Visible = false;
                Label268.Visible = false;
                txtTxReliefUS90A.Visible = false;
                Label271.Visible = false;
                txtTotTaxOnFSI21B.Visible = false;
                Label270.Visible = false;
                txtTxReliefUS90AB.Visible = false;
            }
            else
            {
                Label200.Visible = true;
                txtTotIncDTANotAppl.Visible = true;
                Label198.Visible = true;
                txtTotIncDTAAppl.Visible = true;
                Label268.Visible = true;
                txtTxReliefUS90A.Visible = true;
                Label271.Visible = true;
                txtTotTaxOnFSI21B.Visible = true;
                Label270.Visible = true;
                txtTxReliefUS90AB.Visible = true;
            }
            // Only index 9 shows dtp26; every other index, including -1, hides it again, so moving
            // off index 9 never leaves it visible.
            if(cboTR.SelectedIndex == 9) dtp26.Visible = true; else dtp26.Visible = false;
        }

        /// <summary>
        /// Recalculates on every keystroke in the DTAA-not-applicable total, including while the
        /// text is blank or partly typed.
        /// </summary>
        private void txtTotIncDTANotAppl_TextChanged(object sender, EventArgs e)
        {
            ITRCalc();
        }

        /// <summary>
        /// Same recalculation trigger for the DTAA-applicable total; both DTAA boxes feed ITRCalc
        /// the same way.
        /// </summary>
        private void txtTotIncDTAAppl_TextChanged(object sender, EventArgs e)
        {
            ITRCalc();
        }

        #endregion



        #region  "SCHEDULE ITR 5: TDS/TCS/SELF ASSESSEMENT TAX & WORKING  "



        /// <summary>
        /// Runs ITRCalc each time the TCS total text changes, including when the text is set from
        /// code rather than typed.
        /// </summary>
        private void txtTotalTCS_TextChanged(object sender, EventArgs e)
        {
            ITRCalc();
        }
                
        /// <summary>
        /// Same recalculation trigger for txtTotal10AA; its setter moves the subscription when the
        /// box is replaced.
        /// </summary>
        private void txtTotal10AA_TextChanged(object sender, EventArgs e)
        {
            ITRCalc();
        }




        #endregion

        //Button locks

        bool Perstatus, PerWebstatus, ADDstatus, ADDWebstatus, BPstatus, BPWebstatus, CGstatus, CGWebstatus, OSstatus, OSWebstatus, DEDUCTstatus, DEDUCTWebstatus, TDSstatus, TDSWebstatus, SASAlreadyFile;

        /// <summary>
        /// The only exits are the break at the end of the loop body. When string_9 is neither
        /// "NotFile" nor blank, the flag becomes true with no prompt. Otherwise the user is asked;
        /// No leaves SASAlreadyFile unchanged. Yes with "NotFile" sets it false. Yes with a blank
        /// value continues the loop and asks again.
        /// </summary>
        public void Call_VerifyStatus()
        {
            while (true)
            {
                // Trim makes a value of spaces count as blank, so it falls through to the prompt
                // instead of setting the flag.
                if (TaxBrowser.string_9.Trim() != "NotFile" && TaxBrowser.string_9.Trim()  != "")
                {
                    SASAlreadyFile = true;
                }
                else if (MessageBox.Show("IT application Login is Not Done/ Session Expiring or IT website is Not accessing properly", "do you want to Read from JSON File", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) == DialogResult.Yes)
                {
                    // Reached only after the user answers Yes, so a false flag here records that
                    // the user agreed while string_9 reported "NotFile".
                    if (TaxBrowser.string_9.Trim() == "NotFile")
                    {
                        SASAlreadyFile = false;
                    }
                    else if (TaxBrowser.string_9.Trim() != "NotFile" && TaxBrowser.string_9.Trim() != "")
                    {
                        SASAlreadyFile = true;
                    }
                    else continue;
                }
                // Reached after the first branch, after the Yes branches that set the flag, and
                // after a No answer; the No path leaves SASAlreadyFile as it was.
                break;
            }
        }

        /// <summary>
        /// Each of the six indices checked, and the fallback, assigns all fourteen section flags,
        /// so no flag keeps a value from an earlier selection. Each section flag and its Web flag
        /// always get the same value. SASAlreadyFile is not touched here.
        /// </summary>
        private void SetSTATUS()
        {
            // Index 0 clears every flag, the same result as index 5 and the fallback branch.
            if (cboStatus.SelectedIndex == 0)
            {
                Perstatus = false; PerWebstatus = false; ADDstatus = false; ADDWebstatus = false; BPstatus = false;
                BPWebstatus = false; CGstatus = false; CGWebstatus = false; OSstatus = false; OSWebstatus = false; DEDUCTstatus = false;
                DEDUCTWebstatus = false; TDSstatus = false; TDSWebstatus = false;
            }

            else if (cboStatus.SelectedIndex == 1)
            {
                // Indices 1, 2 and 3 give identical results: only the CG and OS pairs are true and
                // every other pair is false.
                Perstatus = false; PerWebstatus = false; ADDstatus = false; ADDWebstatus = false; BPstatus = false;
                BPWebstatus = false; CGstatus = true; CGWebstatus = true; OSstatus = true; OSWebstatus = true; DEDUCTstatus = false;
                DEDUCTWebstatus = false; TDSstatus = false; TDSWebstatus = false;
            }

            else if (cboStatus.SelectedIndex == 2)
            {
                Perstatus = false; PerWebstatus = false; ADDstatus = false; ADDWebstatus = false; BPstatus = false;
                BPWebstatus = false; CGstatus = true; CGWebstatus = true; OSstatus = true; OSWebstatus = true; DEDUCTstatus = false;
                DEDUCTWebstatus = false; TDSstatus = false; TDSWebstatus = false;
            }

            else if (cboStatus.SelectedIndex == 3)
            {
                Perstatus = false; PerWebstatus = false; ADDstatus = false; ADDWebstatus = false; BPstatus = false;
                BPWebstatus = false; CGstatus = true; CGWebstatus = true; OSstatus = true; OSWebstatus = true; DEDUCTstatus = false;
                DEDUCTWebstatus = false; TDSstatus = false; TDSWebstatus = false;
            }

            else if (cboStatus.SelectedIndex == 4)
            {
                // Index 4 is the only case that sets the BP pair true; the CG and OS pairs are
                // cleared again here, so switching from index 2 to index 4 leaves only BP set.
                Perstatus = false; PerWebstatus = false; ADDstatus = false; ADDWebstatus = false; BPstatus = true;
                BPWebstatus = true; CGstatus = false; CGWebstatus = false; OSstatus = false; OSWebstatus = false; DEDUCTstatus = false;
                DEDUCTWebstatus = false; TDSstatus = false; TDSWebstatus = false;
            }

            else if (cboStatus.SelectedIndex == 5)
            {
                // Index 5 clears every flag, the same as index 0.
                Perstatus = false; PerWebstatus = false; ADDstatus = false; ADDWebstatus = false; BPstatus = false;
                BPWebstatus = false; CGstatus = false; CGWebstatus = false; OSstatus = false; OSWebstatus = false; DEDUCTstatus = false;
                DEDUCTWebstatus = false; TDSstatus = false; TDSWebstatus = false;
            }

            else
            {
                // Any other index, including -1 when nothing is selected, clears every flag.
                Perstatus = false; PerWebstatus = false; ADDstatus = false; ADDWebstatus = false; BPstatus = false;
                BPWebstatus = false; CGstatus = false; CGWebstatus = false; OSstatus = false; OSWebstatus = false; DEDUCTstatus = false;
                DEDUCTWebstatus = false; TDSstatus = false; TDSWebstatus = false;
            }
        }

    } // end of class
}// end of namesapce
