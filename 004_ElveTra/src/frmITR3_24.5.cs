/*
 * Holds part of the frmITR3_24 form: a property for each designer control, plus closing, keyboard
 * and background-worker handlers. Each event-bearing setter first unsubscribes its handlers from
 * the control it held, then stores the new control and subscribes the same handlers to it, so
 * handlers always follow the control now in the field. Every setter is marked Synchronized, so it
 * locks on the form instance while it swaps the field and rewires events. The keyboard handler
 * maps F2 through F11 to the form's click handlers. On closing, the form reads the return file
 * named by the first assessee row.
 */
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR3_24 : System.Windows.Forms.Form
    {

        /// <summary>
        /// Edits in this box raise txtAmtDonationA_TextChanged, a handler that is also named for
        /// another box. Any change to that handler therefore affects this box too, and the handler
        /// must not assume the sender is one particular box.
        /// </summary>
        internal virtual TextBox txtAmtDonationB
        {
            get
            {
                return _txtAmtDonationB;
            }

            // Synchronized locks on the form instance for the whole setter. Two threads assigning
            // this property at once therefore cannot interleave the detach and attach steps and
            // leave a handler wired to both controls.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The old control is unhooked before the field is overwritten. Otherwise it would
                // keep raising the shared handler and keep a reference to this form through the
                // delegate, even after it is no longer the form's control.
                if (_txtAmtDonationB != null)
                {
                    _txtAmtDonationB.TextChanged -= txtAmtDonationA_TextChanged;
                }

                // Assigning null is allowed: the field becomes null, the check below skips
                // subscription, and no control raises the handler until a new one is assigned.
                _txtAmtDonationB = value;
                if (_txtAmtDonationB != null)
                {
                    _txtAmtDonationB.TextChanged += txtAmtDonationA_TextChanged;
                }
            }
        }

        /// <summary>
        /// Labels carry no events here, so their setters only replace the field, with nothing to
        /// detach or reattach.
        /// </summary>
        internal virtual Label Label269
        {
            get
            {
                return _Label269;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label269 = value;
            }
        }

        /// <summary>
        /// This spread has three events wired: Change, Advance and MouseDown. Any new event for it
        /// must be added to both the removal block and the add block, or it will stay attached to a
        /// replaced control.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprSch10AA
        {
            get
            {
                return _sprSch10AA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Removing a delegate that was never added leaves a C# event unchanged. This block
                // therefore only matters when the previous control was subscribed through this
                // same setter.
                if (_sprSch10AA != null)
                {
                    _sprSch10AA.Change -= sprSch10AA_Change;
                    _sprSch10AA.Advance -= sprSch10AA_Advance;
                    _sprSch10AA.MouseDown -= sprSch10AA_MouseDown;
                }

                // The field is replaced only after the old control has been fully unhooked, so no
                // window exists in which the old control still raises handlers through this
                // property.
                _sprSch10AA = value;
                if (_sprSch10AA != null)
                {
                    _sprSch10AA.Change += sprSch10AA_Change;
                    _sprSch10AA.Advance += sprSch10AA_Advance;
                    _sprSch10AA.MouseDown += sprSch10AA_MouseDown;
                }
            }
        }

        /// <summary>
        /// Unlike the sheets of the spr80G spreads, this sheet has no CellChanged wiring. Cell
        /// edits in it reach the form only through the spread-level Change and Advance handlers
        /// wired above.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprSch10AA_Sheet1
        {
            get
            {
                return _sprSch10AA_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSch10AA_Sheet1 = value;
            }
        }

        /// <summary>
        /// The total box for this schedule raises txtTotalSch10A_TextChanged, so setting its Text
        /// runs that handler just as a user edit would.
        /// </summary>
        internal virtual TextBox txtTotalSch10AA
        {
            get
            {
                return _txtTotalSch10AA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtTotalSch10AA != null)
                {
                    _txtTotalSch10AA.TextChanged -= txtTotalSch10A_TextChanged;
                }

                _txtTotalSch10AA = value;
                if (_txtTotalSch10AA != null)
                {
                    _txtTotalSch10AA.TextChanged += txtTotalSch10A_TextChanged;
                }
            }
        }

        internal virtual Label Label267
        {
            get
            {
                return _Label267;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label267 = value;
            }
        }

        internal virtual Label Label70
        {
            get
            {
                return _Label70;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label70 = value;
            }
        }

        /// <summary>
        /// Each of the four spreads spr80GA, spr80GB, spr80GC and spr80GD gets its own four
        /// handlers: Advance, MouseDown, Change and EditChange. Each also has a sheet property that
        /// wires a separate CellChanged handler.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread spr80GA
        {
            get
            {
                return _spr80GA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_spr80GA != null)
                {
                    // The four removals mirror the four additions below. Keeping both lists
                    // identical is what prevents a handler from being attached twice when the same
                    // control is assigned again.
                    _spr80GA.Advance -= spr80GA_Advance;
                    _spr80GA.MouseDown -= spr80GA_MouseDown;
                    _spr80GA.Change -= spr80GA_Change;
                    _spr80GA.EditChange -= spr80GA_EditChange;
                }

                _spr80GA = value;
                if (_spr80GA != null)
                {
                    _spr80GA.Advance += spr80GA_Advance;
                    _spr80GA.MouseDown += spr80GA_MouseDown;
                    _spr80GA.Change += spr80GA_Change;
                    _spr80GA.EditChange += spr80GA_EditChange;
                }
            }
        }

        /// <summary>
        /// CellChanged is wired on the sheet, not on the spread, so the spread setter never touches
        /// it. Replacing the sheet therefore moves only this subscription, and replacing the spread
        /// leaves the sheet's handler where it was.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView spr80GA_Sheet1
        {
            get
            {
                return _spr80GA_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_spr80GA_Sheet1 != null)
                {
                    // The old sheet is unhooked so that cell changes on a sheet that is no longer
                    // assigned do not reach spr80GA_Sheet1_CellChanged.
                    _spr80GA_Sheet1.CellChanged -= spr80GA_Sheet1_CellChanged;
                }

                _spr80GA_Sheet1 = value;
                if (_spr80GA_Sheet1 != null)
                {
                    _spr80GA_Sheet1.CellChanged += spr80GA_Sheet1_CellChanged;
                }
            }
        }

        internal virtual Label Label181
        {
            get
            {
                return _Label181;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label181 = value;
            }
        }

        /// <summary>
        /// Same four-event pattern as spr80GA, with its own handlers.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread spr80GD
        {
            get
            {
                return _spr80GD;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_spr80GD != null)
                {
                    _spr80GD.Advance -= spr80GD_Advance;
                    _spr80GD.MouseDown -= spr80GD_MouseDown;
                    _spr80GD.Change -= spr80GD_Change;
                    _spr80GD.EditChange -= spr80GD_EditChange;
                }

                _spr80GD = value;
                if (_spr80GD != null)
                {
                    _spr80GD.Advance += spr80GD_Advance;
                    _spr80GD.MouseDown += spr80GD_MouseDown;
                    _spr80GD.Change += spr80GD_Change;
                    _spr80GD.EditChange += spr80GD_EditChange;
                }
            }
        }

        /// <summary>
        /// As with spr80GA_Sheet1, the sheet-level CellChanged handler moves only when this
        /// property is reassigned.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView spr80GD_Sheet1
        {
            get
            {
                return _spr80GD_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_spr80GD_Sheet1 != null)
                {
                    _spr80GD_Sheet1.CellChanged -= spr80GD_Sheet1_CellChanged;
                }

                _spr80GD_Sheet1 = value;
                if (_spr80GD_Sheet1 != null)
                {
                    _spr80GD_Sheet1.CellChanged += spr80GD_Sheet1_CellChanged;
                }
            }
        }

        /// <summary>
        /// Same four-event pattern as spr80GA; Advance, MouseDown, Change and EditChange all go to
        /// the spr80GC handlers.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread spr80GC
        {
            get
            {
                return _spr80GC;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_spr80GC != null)
                {
                    _spr80GC.Advance -= spr80GC_Advance;
                    _spr80GC.MouseDown -= spr80GC_MouseDown;
                    _spr80GC.Change -= spr80GC_Change;
                    _spr80GC.EditChange -= spr80GC_EditChange;
                }

                _spr80GC = value;
                if (_spr80GC != null)
                {
                    _spr80GC.Advance += spr80GC_Advance;
                    _spr80GC.MouseDown += spr80GC_MouseDown;
                    _spr80GC.Change += spr80GC_Change;
                    _spr80GC.EditChange += spr80GC_EditChange;
                }
            }
        }

        /// <summary>
        /// Sheet-level CellChanged for spr80GC, kept separate from the spread's own events.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView spr80GC_Sheet1
        {
            get
            {
                return _spr80GC_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_spr80GC_Sheet1 != null)
                {
                    _spr80GC_Sheet1.CellChanged -= spr80GC_Sheet1_CellChanged;
                }

                _spr80GC_Sheet1 = value;
                if (_spr80GC_Sheet1 != null)
                {
                    _spr80GC_Sheet1.CellChanged += spr80GC_Sheet1_CellChanged;
                }
            }
        }

        internal virtual Label Label185
        {
            get
            {
                return _Label185;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label185 = value;
            }
        }

        /// <summary>
        /// Same four-event pattern as spr80GA, with handlers of its own.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread spr80GB
        {
            get
            {
                return _spr80GB;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_spr80GB != null)
                {
                    _spr80GB.Advance -= spr80GB_Advance;
                    _spr80GB.MouseDown -= spr80GB_MouseDown;
                    _spr80GB.Change -= spr80GB_Change;
                    _spr80GB.EditChange -= spr80GB_EditChange;
                }

                _spr80GB = value;
                if (_spr80GB != null)
                {
                    _spr80GB.Advance += spr80GB_Advance;
                    _spr80GB.MouseDown += spr80GB_MouseDown;
                    _spr80GB.Change += spr80GB_Change;
                    _spr80GB.EditChange += spr80GB_EditChange;
                }
            }
        }

        /// <summary>
        /// Sheet-level CellChanged for spr80GB, rewired only through this setter.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView spr80GB_Sheet1
        {
            get
            {
                return _spr80GB_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_spr80GB_Sheet1 != null)
                {
                    _spr80GB_Sheet1.CellChanged -= spr80GB_Sheet1_CellChanged;
                }

                _spr80GB_Sheet1 = value;
                if (_spr80GB_Sheet1 != null)
                {
                    _spr80GB_Sheet1.CellChanged += spr80GB_Sheet1_CellChanged;
                }
            }
        }

        internal virtual Label Label184
        {
            get
            {
                return _Label184;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label184 = value;
            }
        }

        internal virtual Label Label183
        {
            get
            {
                return _Label183;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label183 = value;
            }
        }

        internal virtual Label Label182
        {
            get
            {
                return _Label182;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label182 = value;
            }
        }

        /// <summary>
        /// Only Click is wired on this picture box, so clicks on the replacement control reach
        /// piclocknewregime_Click and clicks on the previous one no longer do.
        /// </summary>
        internal virtual PictureBox piclocknewregime
        {
            get
            {
                return _piclocknewregime;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_piclocknewregime != null)
                {
                    _piclocknewregime.Click -= piclocknewregime_Click;
                }

                _piclocknewregime = value;
                if (_piclocknewregime != null)
                {
                    _piclocknewregime.Click += piclocknewregime_Click;
                }
            }
        }

        /// <summary>
        /// No event is wired for this check box. Changing its Checked state raises nothing through
        /// this setter, so any code that depends on it must read Checked when it runs.
        /// </summary>
        internal virtual CheckBox chkprintdate
        {
            get
            {
                return _chkprintdate;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _chkprintdate = value;
            }
        }

        /// <summary>
        /// Plain field swap with no event wiring, like chkprintdate.
        /// </summary>
        internal virtual CheckBox ChkuploadITR
        {
            get
            {
                return _ChkuploadITR;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _ChkuploadITR = value;
            }
        }

        internal virtual Label Label28
        {
            get
            {
                return _Label28;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label28 = value;
            }
        }

        internal virtual Label Label2
        {
            get
            {
                return _Label2;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label2 = value;
            }
        }

        /// <summary>
        /// Neither this spread nor SheetView1 has handlers wired in its setter, so edits in them
        /// trigger no code through these properties.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread FpSpread1
        {
            get
            {
                return _FpSpread1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _FpSpread1 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView SheetView1
        {
            get
            {
                return _SheetView1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _SheetView1 = value;
            }
        }

        internal virtual Label Label483
        {
            get
            {
                return _Label483;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label483 = value;
            }
        }

        /// <summary>
        /// Both ESOP text boxes, this one and txtESOPPan, are plain field swaps. Their Text changes
        /// are not observed through events here.
        /// </summary>
        internal virtual TextBox txtESOPDpiit
        {
            get
            {
                return _txtESOPDpiit;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtESOPDpiit = value;
            }
        }

        internal virtual Label Label485
        {
            get
            {
                return _Label485;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label485 = value;
            }
        }

        internal virtual TextBox txtESOPPan
        {
            get
            {
                return _txtESOPPan;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtESOPPan = value;
            }
        }

        internal virtual Label Label484
        {
            get
            {
                return _Label484;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label484 = value;
            }
        }

        /// <summary>
        /// No SelectedIndexChanged handler is attached in this setter or in cboAuditAct's, so a
        /// change of selection causes no immediate recalculation through these properties.
        /// </summary>
        internal virtual ComboBox cboCYLAFlag
        {
            get
            {
                return _cboCYLAFlag;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboCYLAFlag = value;
            }
        }

        internal virtual Label Label486
        {
            get
            {
                return _Label486;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label486 = value;
            }
        }

        internal virtual ComboBox cboAuditAct
        {
            get
            {
                return _cboAuditAct;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboAuditAct = value;
            }
        }

        internal virtual Label Label102
        {
            get
            {
                return _Label102;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label102 = value;
            }
        }

        internal virtual Label Label491
        {
            get
            {
                return _Label491;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label491 = value;
            }
        }

        internal virtual Label Label490
        {
            get
            {
                return _Label490;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label490 = value;
            }
        }

        internal virtual Label Label489
        {
            get
            {
                return _Label489;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label489 = value;
            }
        }

        internal virtual Label Label488
        {
            get
            {
                return _Label488;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label488 = value;
            }
        }

        internal virtual Label Label487
        {
            get
            {
                return _Label487;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label487 = value;
            }
        }

        internal virtual Label Label492
        {
            get
            {
                return _Label492;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label492 = value;
            }
        }

        /// <summary>
        /// CheckedChanged fires on every toggle, and also when code sets Checked to a new value. A
        /// programmatic assignment therefore runs ChkMultipleIncomeFromFirm_CheckedChanged as well.
        /// </summary>
        internal virtual CheckBox ChkMultipleIncomeFromFirm
        {
            get
            {
                return _ChkMultipleIncomeFromFirm;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_ChkMultipleIncomeFromFirm != null)
                {
                    _ChkMultipleIncomeFromFirm.CheckedChanged -= ChkMultipleIncomeFromFirm_CheckedChanged;
                }

                _ChkMultipleIncomeFromFirm = value;
                if (_ChkMultipleIncomeFromFirm != null)
                {
                    _ChkMultipleIncomeFromFirm.CheckedChanged += ChkMultipleIncomeFromFirm_CheckedChanged;
                }
            }
        }

        /// <summary>
        /// Plain field swaps, with no handlers, for this box and chkPDF.
        /// </summary>
        internal virtual CheckBox chkEditGCSetoff
        {
            get
            {
                return _chkEditGCSetoff;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _chkEditGCSetoff = value;
            }
        }

        internal virtual CheckBox chkPDF
        {
            get
            {
                return _chkPDF;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _chkPDF = value;
            }
        }

        /// <summary>
        /// On closing, a fresh clsReturnFile reads the file named by File_No in row 0 of
        /// dtAssesseeInfo. This requires that table to hold at least one row; otherwise Rows[0]
        /// throws. The object is local and dropped after the call, and eventArgs is never examined,
        /// so closing is not cancelled here.
        /// </summary>
        private void frmITR3_FormClosing(System.Object eventSender, System.Windows.Forms.FormClosingEventArgs eventArgs)
        {

            clsReturnFile objReturnFileL = new clsReturnFile();
            objReturnFileL.ReadFile(dtAssesseeInfo.Rows[0]["File_No"].ToString());
        }

        /// <summary>
        /// Each key is tested in its own if, but a KeyDown event carries one KeyCode, so at most
        /// one action runs per press. F1, F12 and modified keys are not matched by these tests. The
        /// form sees keys pressed in child controls only when its KeyPreview is set.
        /// </summary>
        private void frmITR3_KeyDown(System.Object eventSender, System.Windows.Forms.KeyEventArgs eventArgs)
        {
            if ((eventArgs.KeyCode == System.Windows.Forms.Keys.F2))
            {
                // The click handlers receive the KeyEventArgs as their EventArgs, so they must not
                // cast the args to a mouse or click type.
                PicFillFrmComputation_Click(eventSender, eventArgs);
            }
            if ((eventArgs.KeyCode == System.Windows.Forms.Keys.F3))
            {
                PicSave_Click(eventSender, eventArgs);
            }
            if ((eventArgs.KeyCode == System.Windows.Forms.Keys.F4))
            {
                PicValidateData_Click(eventSender, eventArgs);
            }
            // F5 runs the same acknowledgement handler that bwAck_DoWork calls. The handler can
            // therefore run either on the UI thread from here or on a worker thread from the
            // background worker.
            if (eventArgs.KeyCode == Keys.F5)
            {
                PicNonEReturnAckno_Click(eventSender, eventArgs);
            }
            if ((eventArgs.KeyCode == System.Windows.Forms.Keys.F6))
            {
                PicGenerateXML_Click(eventSender, eventArgs);
            }
            if ((eventArgs.KeyCode == System.Windows.Forms.Keys.F7))
            {
                picValidateXML_Click(eventSender, eventArgs);
            }
            if ((eventArgs.KeyCode == System.Windows.Forms.Keys.F8))
            {
                PicPreview_Click(eventSender, eventArgs);
            }
            if ((eventArgs.KeyCode == System.Windows.Forms.Keys.F9))
            {
                PicPrint_Click(eventSender, eventArgs);
            }
            if ((eventArgs.KeyCode == System.Windows.Forms.Keys.F10))
            {
                // F10 and F11 reach the import and upload actions exactly as a click on their
                // pictures would, with the key event as the sender's args.
                PicImportXML_Click(eventSender, eventArgs);
            }
            if ((eventArgs.KeyCode == System.Windows.Forms.Keys.F11))
            {
                PicUploadReturn_Click(eventSender, eventArgs);
            }
        }

        /// <summary>
        /// DoWork runs on a thread-pool thread, not the UI thread, so PicNonEReturnAckno_Click
        /// executes off the UI thread here. The DoWorkEventArgs is passed on as plain EventArgs,
        /// and e.Result is not set by this method.
        /// </summary>
        private void bwAck_DoWork(object sender, System.ComponentModel.DoWorkEventArgs e)
        {
            PicNonEReturnAckno_Click(sender, e);
        }
    }
}
