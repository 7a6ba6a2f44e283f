/*
 * Partial declaration of the ITR-3 form that holds control properties and a few form-level event
 * handlers. Most properties just store a control in its backing field. The spreadsheets, the
 * auditor combo box, the DPM button and the 234I text box instead move their event handlers from
 * the old control to the new one when assigned, so events follow whichever instance the property
 * holds. Function keys F2 through F11 and the acknowledgement background worker route into the
 * same click handlers the toolbar pictures use. Closing the form reads the return file for the
 * first assessee row.
 */
namespace ElveTra
{
    using System;
    using System.Windows.Forms;
    using System.Runtime.CompilerServices;
    using FarPoint.Win.Spread;

    public partial class frmITR3_26
    {
        /// <summary>
        /// Plain holder: the getter returns the backing field without locking. The setter is marked
        /// Synchronized, so for this instance member it locks on the form instance, and concurrent
        /// assignments to any such setter on the same form run one at a time. Assigning here hooks
        /// no events, and the same holds for every property whose setter only stores the field.
        /// </summary>
        internal virtual ComboBox cboAY1
        {
            get { return _cboAY1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _cboAY1 = value; }
        }
        internal virtual Label Label191
        {
            get { return _Label191; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label191 = value; }
        }
        internal virtual Label Label192
        {
            get { return _Label192; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label192 = value; }
        }
        internal virtual Label Label303
        {
            get { return _Label303; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label303 = value; }
        }
        internal virtual TextBox txtForm10IEAAckNo1
        {
            get { return _txtForm10IEAAckNo1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtForm10IEAAckNo1 = value; }
        }
        internal virtual Label lbl10IEA_C
        {
            get { return _lbl10IEA_C; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _lbl10IEA_C = value; }
        }
        internal virtual Label lbl10IEA_B
        {
            get { return _lbl10IEA_B; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _lbl10IEA_B = value; }
        }
        internal virtual TextBox txtForm10IEAAckNo3
        {
            get { return _txtForm10IEAAckNo3; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtForm10IEAAckNo3 = value; }
        }
        /// <summary>
        /// A MaskedTextBox, unlike the TextBox acknowledgement-number fields beside it; the mask
        /// itself is set elsewhere, since this property only stores the control.
        /// </summary>
        internal virtual MaskedTextBox mskForm10IEADate3
        {
            get { return _mskForm10IEADate3; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _mskForm10IEADate3 = value; }
        }
        internal virtual ComboBox cbo3
        {
            get { return _cbo3; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _cbo3 = value; }
        }
        internal virtual TextBox txtForm10IEAAckNo2
        {
            get { return _txtForm10IEAAckNo2; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtForm10IEAAckNo2 = value; }
        }
        internal virtual MaskedTextBox mskForm10IEADate2
        {
            get { return _mskForm10IEADate2; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _mskForm10IEADate2 = value; }
        }
        internal virtual Label Label465
        {
            get { return _Label465; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label465 = value; }
        }
        internal virtual ComboBox cbo2
        {
            get { return _cbo2; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _cbo2 = value; }
        }
        internal virtual Label Label467
        {
            get { return _Label467; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label467 = value; }
        }
        internal virtual Label Label493
        {
            get { return _Label493; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label493 = value; }
        }
        internal virtual ComboBox cbo1
        {
            get { return _cbo1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _cbo1 = value; }
        }
        internal virtual Label Label494
        {
            get { return _Label494; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label494 = value; }
        }
        internal virtual TextBox txtForm10IEAAckNo
        {
            get { return _txtForm10IEAAckNo; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtForm10IEAAckNo = value; }
        }
        internal virtual Label lbl10IEA_A
        {
            get { return _lbl10IEA_A; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _lbl10IEA_A = value; }
        }
        internal virtual ComboBox cboOutNewTax
        {
            get { return _cboOutNewTax; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _cboOutNewTax = value; }
        }
        internal virtual Label Label495
        {
            get { return _Label495; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label495 = value; }
        }
        internal virtual TextBox txtZipCode1
        {
            get { return _txtZipCode1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtZipCode1 = value; }
        }
        internal virtual Label Label503
        {
            get { return _Label503; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label503 = value; }
        }
        internal virtual ComboBox cboCountry1
        {
            get { return _cboCountry1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _cboCountry1 = value; }
        }
        internal virtual Label Label504
        {
            get { return _Label504; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label504 = value; }
        }
        internal virtual ComboBox cboSecAdd
        {
            get { return _cboSecAdd; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _cboSecAdd = value; }
        }
        internal virtual Label Label45
        {
            get { return _Label45; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label45 = value; }
        }
        internal virtual TextBox txtRepCountryCode
        {
            get { return _txtRepCountryCode; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtRepCountryCode = value; }
        }
        /// <summary>
        /// The setter rewires three handlers on each assignment: Change, Advance and MouseDown.
        /// Code that replaces the spreadsheet must go through this property, not the backing field,
        /// or the new control would get no handlers and the old one would keep firing into this
        /// form.
        /// </summary>
        internal virtual FpSpread spr80cccPensionfund
        {
            get {
                return _spr80cccPensionfund;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                // Fresh delegate objects are built on every call, yet the -= lines below still
                // remove the earlier subscriptions. Delegate equality compares target and method,
                // not object identity.
                ChangeEventHandler changeHandler = new ChangeEventHandler(spr80cccPensionfund_Change);
                AdvanceEventHandler advanceHandler = new AdvanceEventHandler(spr80cccPensionfund_Advance);
                MouseEventHandler mouseDownHandler = new MouseEventHandler(spr80cccPensionfund_MouseDown);
                // On the first assignment the field is still null, so there is nothing to detach
                // and this branch is skipped.
                if (_spr80cccPensionfund != null)
                {
                    _spr80cccPensionfund.Change -= changeHandler;
                    _spr80cccPensionfund.Advance -= advanceHandler;
                    ((Control)_spr80cccPensionfund).MouseDown -= mouseDownHandler;
                }
                // Assigning null leaves the property holding no spreadsheet, and the detach above
                // has already removed the handlers from the old one. Assigning the same instance
                // again detaches and then reattaches, so each handler stays subscribed exactly
                // once.
                _spr80cccPensionfund = value;
                if (_spr80cccPensionfund != null)
                {
                    _spr80cccPensionfund.Change += changeHandler;
                    _spr80cccPensionfund.Advance += advanceHandler;
                    ((Control)_spr80cccPensionfund).MouseDown += mouseDownHandler;
                }
            }
        }
        /// <summary>
        /// The sheet is stored separately from its spreadsheet, and setting one does not update the
        /// other. Callers must keep the pair consistent themselves.
        /// </summary>
        internal virtual SheetView spr80cccPensionfund_Sheet1
        {
            get { return _spr80cccPensionfund_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _spr80cccPensionfund_Sheet1 = value; }
        }
        internal virtual Label Label499
        {
            get { return _Label499; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label499 = value; }
        }
        internal virtual TextBox txtTot80CCC
        {
            get { return _txtTot80CCC; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtTot80CCC = value; }
        }
        internal virtual Label Label501
        {
            get { return _Label501; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label501 = value; }
        }
        internal virtual Label Label500
        {
            get { return _Label500; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label500 = value; }
        }
        /// <summary>
        /// Same rewiring pattern as the pension fund spreadsheet, but only Advance and MouseDown
        /// are handled. Edits in this grid raise no Change handler from this form.
        /// </summary>
        internal virtual FpSpread sprPRANNo
        {
            get {
                return _sprPRANNo;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                AdvanceEventHandler advanceHandler = new AdvanceEventHandler(sprPRANNo_Advance);
                MouseEventHandler mouseDownHandler = new MouseEventHandler(sprPRANNo_MouseDown);
                if (_sprPRANNo != null)
                {
                    _sprPRANNo.Advance -= advanceHandler;
                    ((Control)_sprPRANNo).MouseDown -= mouseDownHandler;
                }
                _sprPRANNo = value;
                if (_sprPRANNo != null)
                {
                    _sprPRANNo.Advance += advanceHandler;
                    ((Control)_sprPRANNo).MouseDown += mouseDownHandler;
                }
            }
        }
        internal virtual SheetView sprPRANNo_Sheet1
        {
            get { return _sprPRANNo_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprPRANNo_Sheet1 = value; }
        }
        internal virtual ComboBox cboOldCY
        {
            get { return _cboOldCY; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _cboOldCY = value; }
        }
        internal virtual Label Label502
        {
            get { return _Label502; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label502 = value; }
        }
        /// <summary>
        /// Declared as a ComboBox despite its txt prefix. Selection changes go to
        /// txtAuditorName_SelectedIndexChanged_1, which is detached from the previous combo box
        /// before the new one is stored.
        /// </summary>
        internal virtual ComboBox txtAuditorName
        {
            get {
                return _txtAuditorName;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                EventHandler selectedIndexChangedHandler = new EventHandler(txtAuditorName_SelectedIndexChanged_1);
                if (_txtAuditorName != null)
                {
                    _txtAuditorName.SelectedIndexChanged -= selectedIndexChangedHandler;
                }
                _txtAuditorName = value;
                if (_txtAuditorName != null)
                {
                    _txtAuditorName.SelectedIndexChanged += selectedIndexChangedHandler;
                }
            }
        }
        /// <summary>
        /// Click is moved from the old button to the new one, so btnDPM_Click runs only for the
        /// button currently held here.
        /// </summary>
        internal virtual Button btnDPM
        {
            get {
                return _btnDPM;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                EventHandler clickHandler = new EventHandler(btnDPM_Click);
                if (_btnDPM != null)
                {
                    _btnDPM.Click -= clickHandler;
                }
                _btnDPM = value;
                if (_btnDPM != null)
                {
                    _btnDPM.Click += clickHandler;
                }
            }
        }
        /// <summary>
        /// The TextChanged event of this box is wired to the handler named txtInt234A_TextChanged.
        /// Any edit to this box runs that method, just as the method's own name suggests for its
        /// namesake control.
        /// </summary>
        internal virtual TextBox txtInt234I
        {
            get {
                return _txtInt234I;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                EventHandler textChangedHandler = new EventHandler(txtInt234A_TextChanged);
                if (_txtInt234I != null)
                {
                    _txtInt234I.TextChanged -= textChangedHandler;
                }
                _txtInt234I = value;
                if (_txtInt234I != null)
                {
                    _txtInt234I.TextChanged += textChangedHandler;
                }
            }
        }
        internal virtual Label Label31
        {
            get { return _Label31; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label31 = value; }
        }

        /// <summary>
        /// On closing, a new clsReturnFile reads the file identified by the assessee's File_No.
        /// Closing is not cancelled or otherwise changed here.
        /// </summary>
        private void frmITR3_FormClosing(object sender, FormClosingEventArgs e)
        {
            clsReturnFile clsReturnFile = new clsReturnFile();
            // The file number comes from row 0 of dtAssesseeInfo. The table must hold at least one
            // row when the form closes, or the row indexer throws before ReadFile is called.
            clsReturnFile.ReadFile(dtAssesseeInfo.Rows[0]["File_No"].ToString());
        }
        /// <summary>
        /// Maps function keys to the toolbar actions by calling the picture-box click handlers
        /// directly. The form's sender and the KeyEventArgs are passed as the event arguments. F2
        /// fills the computation, F3 saves, F4 validates data, F5 fetches the non-e-return
        /// acknowledgement, F6 generates XML, F7 validates XML, F8 previews, F9 prints, F10 imports
        /// XML and F11 uploads. Any other key, including F1 and F12, falls through with no action.
        /// </summary>
        private void frmITR3_KeyDown(object sender, KeyEventArgs e)
        {
            // Only the first matching branch runs, so each key press triggers at most one action.
            if (e.KeyCode == Keys.F2)
            {
                PicFillFrmComputation_Click(sender, e);
            }
            else if (e.KeyCode == Keys.F3)
            {
                PicSave_Click(sender, e);
            }
            else if (e.KeyCode == Keys.F4)
            {
                PicValidateData_Click(sender, e);
            }
            else if (e.KeyCode == Keys.F5)
            {
                PicNonEReturnAckno_Click(sender, e);
            }
            else if (e.KeyCode == Keys.F6)
            {
                PicGenerateXML_Click(sender, e);
            }
            else if (e.KeyCode == Keys.F7)
            {
                picValidateXML_Click(sender, e);
            }
            else if (e.KeyCode == Keys.F8)
            {
                PicPreview_Click(sender, e);
            }
            else if (e.KeyCode == Keys.F9)
            {
                PicPrint_Click(sender, e);
            }
            else if (e.KeyCode == Keys.F10)
            {
                PicImportXML_Click(sender, e);
            }
            else if (e.KeyCode == Keys.F11)
            {
                PicUploadReturn_Click(sender, e);
            }
        }

        /// <summary>
        /// DoWork runs the same acknowledgement action as F5. It passes the worker as sender and
        /// the DoWorkEventArgs as the event arguments. BackgroundWorker raises DoWork on a
        /// thread-pool thread, not the UI thread.
        /// </summary>
        private void bwAck_DoWork(object sender, System.ComponentModel.DoWorkEventArgs e)
        {
            PicNonEReturnAckno_Click(sender, e);
        }
    }
}
