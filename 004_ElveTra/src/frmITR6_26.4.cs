/*
 * Holds part of the frmITR6_26 form: synchronized property wrappers around its designer controls,
 * plus a few form-level event handlers. Wrappers for controls that raise events detach the handler
 * from the old control before storing the new one and then attach it to the new control, so
 * assigning a control also moves its event wiring. Some boxes are wired to handlers whose names
 * point at other boxes, so several inputs share one recalculation routine. Closing the form hands
 * the current assessee's File_No from the shared dtAssesseeInfo table to clsReturnFile.ReadFile.
 * Function keys F2 to F11 and a background worker reuse the toolbar click handlers instead of
 * carrying their own logic.
 */
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR6_26 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Plain wrapper with no event wiring: the getter returns the backing field and the setter
        /// is marked Synchronized, which for an instance member locks the form instance while the
        /// field is assigned.
        /// </summary>
        internal virtual System.Windows.Forms.Label Label582
        {
            get { return _Label582; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label582 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtDividend22f
        {
            get { return _txtDividend22f; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtDividend22f = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtRawdiambusiness
        {
            get { return _txtRawdiambusiness; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Edits in this box run txtPGFromBusiness_TextChanged, so changing this code
                // changes what that handler sees as its sender. A fresh delegate still
                // unsubscribes correctly below, because delegate removal matches on target and
                // method, not on the delegate instance.
                EventHandler handler = txtPGFromBusiness_TextChanged;
                // The detach has to come before the field is replaced. Otherwise the old control
                // would keep firing into the form, and assigning the same box twice would
                // subscribe it twice. With the detach, for example, re-assigning the current box
                // ends with exactly one subscription: minus one, then plus one.
                if (_txtRawdiambusiness != null)
                {
                    _txtRawdiambusiness.TextChanged -= handler;
                }
                _txtRawdiambusiness = value;
                // A null value clears the field and leaves nothing subscribed. This is how a
                // control gets unwired without being replaced.
                if (_txtRawdiambusiness != null)
                {
                    _txtRawdiambusiness.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label494
        {
            get { return _Label494; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label494 = value; }
        }

        internal virtual System.Windows.Forms.Label Label495
        {
            get { return _Label495; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label495 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtSTCG20Per
        {
            get { return _txtSTCG20Per; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // This box is routed to txtSTGCAppRate_TextChanged rather than a handler of its
                // own name, so both inputs trigger the same code.
                EventHandler handler = txtSTGCAppRate_TextChanged;
                if (_txtSTCG20Per != null)
                {
                    _txtSTCG20Per.TextChanged -= handler;
                }
                _txtSTCG20Per = value;
                if (_txtSTCG20Per != null)
                {
                    _txtSTCG20Per.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label497
        {
            get { return _Label497; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label497 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtLTCG125Per
        {
            get { return _txtLTCG125Per; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The same detach, assign, attach sequence as the other text boxes, using this
                // box's own TextChanged handler.
                EventHandler handler = txtLTCG125Per_TextChanged;
                if (_txtLTCG125Per != null)
                {
                    _txtLTCG125Per.TextChanged -= handler;
                }
                _txtLTCG125Per = value;
                if (_txtLTCG125Per != null)
                {
                    _txtLTCG125Per.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.CheckBox Chkmanual
        {
            get { return _Chkmanual; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Chkmanual = value; }
        }

        internal virtual System.Windows.Forms.LinkLabel LinkLabel1
        {
            get { return _LinkLabel1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Wires LinkClicked, not TextChanged, so the handler needs the
                // LinkLabelLinkClickedEventHandler delegate type instead of a plain EventHandler.
                LinkLabelLinkClickedEventHandler handler = LinkLabel1_LinkClicked;
                if (_LinkLabel1 != null)
                {
                    _LinkLabel1.LinkClicked -= handler;
                }
                _LinkLabel1 = value;
                if (_LinkLabel1 != null)
                {
                    _LinkLabel1.LinkClicked += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtZipCode1
        {
            get { return _txtZipCode1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtZipCode1 = value; }
        }

        internal virtual System.Windows.Forms.ComboBox cboSecAdd
        {
            get { return _cboSecAdd; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _cboSecAdd = value; }
        }

        internal virtual System.Windows.Forms.Label Label30
        {
            get { return _Label30; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label30 = value; }
        }

        internal virtual System.Windows.Forms.Label Label262
        {
            get { return _Label262; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label262 = value; }
        }

        internal virtual System.Windows.Forms.ComboBox cboCountry1
        {
            get { return _cboCountry1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _cboCountry1 = value; }
        }

        internal virtual System.Windows.Forms.Label Label513
        {
            get { return _Label513; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label513 = value; }
        }

        internal virtual System.Windows.Forms.Label Label549
        {
            get { return _Label549; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label549 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtSecAddress2
        {
            get { return _txtSecAddress2; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtSecAddress2 = value; }
        }

        internal virtual System.Windows.Forms.Label Label550
        {
            get { return _Label550; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label550 = value; }
        }

        internal virtual System.Windows.Forms.ComboBox cboState1
        {
            get { return _cboState1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _cboState1 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtSecAddress4
        {
            get { return _txtSecAddress4; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtSecAddress4 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtPIN1
        {
            get { return _txtPIN1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtPIN1 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtCity1
        {
            get { return _txtCity1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtCity1 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtSecAddress3
        {
            get { return _txtSecAddress3; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtSecAddress3 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtSecAddress1
        {
            get { return _txtSecAddress1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtSecAddress1 = value; }
        }

        internal virtual System.Windows.Forms.Label Label551
        {
            get { return _Label551; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label551 = value; }
        }

        internal virtual System.Windows.Forms.Label Label552
        {
            get { return _Label552; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label552 = value; }
        }

        internal virtual System.Windows.Forms.Label Label560
        {
            get { return _Label560; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label560 = value; }
        }

        internal virtual System.Windows.Forms.Label Label588
        {
            get { return _Label588; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label588 = value; }
        }

        internal virtual System.Windows.Forms.Label Label589
        {
            get { return _Label589; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label589 = value; }
        }

        internal virtual System.Windows.Forms.Label Label590
        {
            get { return _Label590; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label590 = value; }
        }

        internal virtual System.Windows.Forms.Label Label539
        {
            get { return _Label539; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label539 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txt80GGBOther
        {
            get { return _txt80GGBOther; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txt80GGBOther = value; }
        }

        internal virtual System.Windows.Forms.TextBox txt80GGBCash
        {
            get { return _txt80GGBCash; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txt80GGBCash = value; }
        }

        internal virtual System.Windows.Forms.TextBox txt80GGBeligibleamt
        {
            get { return _txt80GGBeligibleamt; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txt80GGBeligibleamt = value; }
        }

        internal virtual System.Windows.Forms.TextBox txt80GGBTotal
        {
            get { return _txt80GGBTotal; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txt80GGBTotal = value; }
        }

        internal virtual System.Windows.Forms.Label Label540
        {
            get { return _Label540; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label540 = value; }
        }

        internal virtual FarPoint.Win.Spread.FpSpread spr80GGB
        {
            get { return _spr80GGB; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The grid carries five subscriptions. MouseDown, Enter and Leave are ordinary
                // Control events, reached through a cast to Control. Change and Advance are events
                // of the FarPoint spread control itself.
                MouseEventHandler mouseEvent = spr80GGB_MouseDown;
                EventHandler enterEvent = spr80GGB_Enter;
                EventHandler leaveEvent = spr80GGB_Leave;
                FarPoint.Win.Spread.ChangeEventHandler changeEvent = spr80GGB_Change;
                FarPoint.Win.Spread.AdvanceEventHandler advanceEvent = spr80GGB_Advance;
                // All five handlers are removed from the outgoing grid before the swap. Removing
                // only some of them would leave the old grid partly wired to this form.
                if (_spr80GGB != null)
                {
                    ((Control)_spr80GGB).MouseDown -= mouseEvent;
                    ((Control)_spr80GGB).Enter -= enterEvent;
                    ((Control)_spr80GGB).Leave -= leaveEvent;
                    _spr80GGB.Change -= changeEvent;
                    _spr80GGB.Advance -= advanceEvent;
                }
                _spr80GGB = value;
                // The handlers are attached in the same set as they were removed, so the old grid
                // and the new one never share subscriptions.
                if (_spr80GGB != null)
                {
                    ((Control)_spr80GGB).MouseDown += mouseEvent;
                    ((Control)_spr80GGB).Enter += enterEvent;
                    ((Control)_spr80GGB).Leave += leaveEvent;
                    _spr80GGB.Change += changeEvent;
                    _spr80GGB.Advance += advanceEvent;
                }
            }
        }

        /// <summary>
        /// The sheet wrapper wires no events; cell edits and cursor moves reach the form only
        /// through the Change and Advance handlers on spr80GGB.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView spr80GGB_Sheet1
        {
            get { return _spr80GGB_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _spr80GGB_Sheet1 = value; }
        }

        internal virtual System.Windows.Forms.Label Label45
        {
            get { return _Label45; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label45 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtInt234I
        {
            get { return _txtInt234I; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // This box runs txtInt234A_TextChanged, so the 234A handler also reacts to edits
                // here and has to tolerate either box as sender.
                EventHandler handler = txtInt234A_TextChanged;
                if (_txtInt234I != null)
                {
                    _txtInt234I.TextChanged -= handler;
                }
                _txtInt234I = value;
                if (_txtInt234I != null)
                {
                    _txtInt234I.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// On closing, the form hands the File_No of the first row of TPITRMod1.dtAssesseeInfo to a
        /// new clsReturnFile's ReadFile. The table must hold at least one row, because
        /// DataRowCollection throws IndexOutOfRangeException for Rows[0] when it is empty.
        /// </summary>
        private void frmITR6_FormClosing(object sender, FormClosingEventArgs e)
        {
            clsReturnFile objReadExcel = new clsReturnFile();
            objReadExcel.ReadFile(TPITRMod1.dtAssesseeInfo.Rows[0]["File_No"].ToString());
        }

        /// <summary>
        /// The flag lives on the shared module, so other forms can read it after this one closes.
        /// </summary>
        private void cboSec44ABabYesNo_SelectedIndexChanged(object sender, EventArgs e)
        {
            // CompareString with false is a binary, case-sensitive compare, so "Yes" matches but
            // "yes" does not. Only a match writes the flag. Choosing any other entry leaves an
            // earlier "Yes" in place rather than clearing it.
            if (Operators.CompareString(cboSec44ABabYesNo.Text, "Yes", false) == 0)
            {
                TPITRMod1.strTaxAudit44AB = "Yes";
            }
        }

        /// <summary>
        /// Each function key from F2 to F11 maps to exactly one toolbar handler, and every other
        /// key falls through with no effect. The handlers receive the KeyEventArgs as their
        /// EventArgs, so any code in them that expects mouse or click arguments gets key arguments
        /// instead.
        /// </summary>
        private void frmITR6_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.F2)
            {
                // RuntimeHelpers.GetObjectValue returns reference types unchanged and copies boxed
                // value types, so here the handler gets the original sender.
                PicFillFrmComputation_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.F3)
            {
                // F3 triggers the same save path as clicking PicSave.
                PicSave_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.F4)
            {
                PicValidateData_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.F5)
            {
                // F5 and the background worker below share PicNonEReturnAckno_Click, so both entry
                // points run identical acknowledgement logic.
                PicNonEReturnAckno_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.F6)
            {
                PicGenerateJson_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.F7)
            {
                picValidateJson_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.F8)
            {
                PicPreview_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.F9)
            {
                PicPrint_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.F10)
            {
                PicImportXML_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.F11)
            {
                PicUploadReturn_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
        }

        /// <summary>
        /// Runs on the BackgroundWorker's thread pool thread, not the UI thread. It calls the same
        /// handler as F5, passing the worker as sender and DoWorkEventArgs as the arguments.
        /// </summary>
        private void bw_DoWork(object sender, System.ComponentModel.DoWorkEventArgs e)
        {
            PicNonEReturnAckno_Click(RuntimeHelpers.GetObjectValue(sender), e);
        }
    }
}
