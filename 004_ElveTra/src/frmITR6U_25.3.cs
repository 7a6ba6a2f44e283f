/*
 * Exposes the form's buttons, grids, sheets, panels, labels, text boxes, combo boxes, a tab page
 * and picture boxes as overridable internal properties over private backing fields. Each getter
 * returns its field directly, and each setter runs under a lock on the form instance because of
 * MethodImplOptions.Synchronized. Setters for controls that carry behaviour detach the form's
 * handlers from the control currently held, store the new control, and then attach the same
 * handlers to it. A handler is therefore bound only to the control now stored, and swapping or
 * clearing a control leaves no subscription behind on the old one.
 */
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;

namespace ElveTra
{
    public partial class frmITR6U_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Plain pass-through property with no events wired, like the other buttons, panels and
        /// labels that follow; any click behaviour for this button is not attached here.
        /// </summary>
        internal virtual Button Button92
        {
            get
            {
                return _Button92;
            }

            // Synchronized makes the setter take a lock on the form instance for its whole body.
            // The getter takes no lock, but a reference read is atomic, so a concurrent read sees
            // either the old control or the new one, never a torn value.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Button92 = value;
            }
        }

        /// <summary>
        /// Grid stored without any event subscription, unlike sprMAT15, sprMATC and sprBBS, so
        /// changes in its cells do not reach a form handler through this property.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread FpSpread92
        {
            get
            {
                return _FpSpread92;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _FpSpread92 = value;
            }
        }

        internal virtual Button Button97
        {
            get
            {
                return _Button97;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Button97 = value;
            }
        }

        /// <summary>
        /// Same plain storage as FpSpread92; assigning a different grid here does not move any
        /// handlers.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread FpSpread97
        {
            get
            {
                return _FpSpread97;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _FpSpread97 = value;
            }
        }

        /// <summary>
        /// Holds a sheet reference on its own; setting it does not attach the sheet to any grid, it
        /// only records which sheet object the form refers to.
        /// </summary>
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

        /// <summary>
        /// Panel kept by reference only; the setter does not add it to or remove it from any parent
        /// control.
        /// </summary>
        internal virtual System.Windows.Forms.Panel Panel103
        {
            get
            {
                return _Panel103;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Panel103 = value;
            }
        }

        internal virtual Button Button98
        {
            get
            {
                return _Button98;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Button98 = value;
            }
        }

        /// <summary>
        /// No handlers are attached here, so replacing this grid needs no cleanup of subscriptions.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread FpSpread98
        {
            get
            {
                return _FpSpread98;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _FpSpread98 = value;
            }
        }

        internal virtual System.Windows.Forms.Panel Panel104
        {
            get
            {
                return _Panel104;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Panel104 = value;
            }
        }

        internal virtual Button Button99
        {
            get
            {
                return _Button99;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Button99 = value;
            }
        }

        /// <summary>
        /// Plain storage; the lock on the setter is the only work done besides the assignment.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread FpSpread99
        {
            get
            {
                return _FpSpread99;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _FpSpread99 = value;
            }
        }

        internal virtual System.Windows.Forms.Panel Panel105
        {
            get
            {
                return _Panel105;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Panel105 = value;
            }
        }

        internal virtual Button Button100
        {
            get
            {
                return _Button100;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Button100 = value;
            }
        }

        /// <summary>
        /// Same pattern as the other numbered grids: the reference is stored without wiring events.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread FpSpread100
        {
            get
            {
                return _FpSpread100;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _FpSpread100 = value;
            }
        }

        internal virtual System.Windows.Forms.Panel Panel106
        {
            get
            {
                return _Panel106;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Panel106 = value;
            }
        }

        internal virtual Button Button101
        {
            get
            {
                return _Button101;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Button101 = value;
            }
        }

        /// <summary>
        /// Last of the numbered grids, also stored without any event wiring.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread FpSpread101
        {
            get
            {
                return _FpSpread101;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _FpSpread101 = value;
            }
        }

        internal virtual Label Label35
        {
            get
            {
                return _Label35;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label35 = value;
            }
        }

        /// <summary>
        /// Text box stored without a TextChanged subscription, so typing in it triggers no form
        /// handler through this property.
        /// </summary>
        internal virtual TextBox txtCIN
        {
            get
            {
                return _txtCIN;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtCIN = value;
            }
        }

        internal virtual Label Label16
        {
            get
            {
                return _Label16;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label16 = value;
            }
        }

        /// <summary>
        /// Grid whose cell edits are routed to sprMAT_Change; the setter keeps that subscription on
        /// whichever grid is currently stored.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprMAT15
        {
            get
            {
                return _sprMAT15;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The delegate is built once before both checks so the same handler is removed and
                // added. Delegate equality compares target and method, so removing a fresh
                // delegate for sprMAT_Change on this form still removes the one added earlier.
                FarPoint.Win.Spread.ChangeEventHandler obillEventHandler = sprMAT_Change;
                // The field is null on the first assignment, so the removal is skipped then.
                // Example: assigning grid A then grid B means A loses the handler and B gains it.
                // Assigning null removes it from the old grid and adds nothing.
                if (_sprMAT15 != null)
                {
                    _sprMAT15.Change -= obillEventHandler;
                }

                // The field is replaced between removal and addition. Assigning the same grid
                // twice removes and then re-adds the handler, so it is still subscribed once
                // rather than twice.
                _sprMAT15 = value;
                if (_sprMAT15 != null)
                {
                    _sprMAT15.Change += obillEventHandler;
                }
            }
        }

        /// <summary>
        /// Sheet reference kept separately from sprMAT15; setting it does not attach it to that
        /// grid or move the Change handler.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprMAT_Sheet1
        {
            get
            {
                return _sprMAT_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprMAT_Sheet1 = value;
            }
        }

        /// <summary>
        /// Combo boxes here have no SelectedIndexChanged or similar subscription; any reaction to
        /// their selection is not wired by these properties.
        /// </summary>
        internal virtual ComboBox cboPLAcntPrepAsperAGM
        {
            get
            {
                return _cboPLAcntPrepAsperAGM;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboPLAcntPrepAsperAGM = value;
            }
        }

        internal virtual ComboBox cboPLAcctFlg
        {
            get
            {
                return _cboPLAcctFlg;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboPLAcctFlg = value;
            }
        }

        internal virtual ComboBox cboPLAcntPrepSchedVICompAct
        {
            get
            {
                return _cboPLAcntPrepSchedVICompAct;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboPLAcntPrepSchedVICompAct = value;
            }
        }

        /// <summary>
        /// Labels from here on are stored by reference only, with no events.
        /// </summary>
        internal virtual Label Label64
        {
            get
            {
                return _Label64;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label64 = value;
            }
        }

        internal virtual Label Label71
        {
            get
            {
                return _Label71;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label71 = value;
            }
        }

        internal virtual Label Label133
        {
            get
            {
                return _Label133;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label133 = value;
            }
        }

        internal virtual Label Label199
        {
            get
            {
                return _Label199;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label199 = value;
            }
        }

        /// <summary>
        /// Uses its own handler sprMATC_Change, distinct from the sprMAT_Change used by sprMAT15,
        /// so edits in the two grids reach different methods.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprMATC
        {
            get
            {
                return _sprMATC;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Same remove, store, add order as sprMAT15; dropping the removal step would leave
                // the old grid still calling sprMATC_Change after replacement.
                FarPoint.Win.Spread.ChangeEventHandler obillEventHandler = sprMATC_Change;
                if (_sprMATC != null)
                {
                    _sprMATC.Change -= obillEventHandler;
                }

                _sprMATC = value;
                if (_sprMATC != null)
                {
                    _sprMATC.Change += obillEventHandler;
                }
            }
        }

        /// <summary>
        /// Sheet for sprMATC held independently; assigning it does not rebind any handler.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprMATC_Sheet1
        {
            get
            {
                return _sprMATC_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprMATC_Sheet1 = value;
            }
        }

        /// <summary>
        /// No TextChanged handler is attached to this box, unlike the two boxes that follow.
        /// </summary>
        internal virtual TextBox txtAmtOfTaxWithCred
        {
            get
            {
                return _txtAmtOfTaxWithCred;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtAmtOfTaxWithCred = value;
            }
        }

        internal virtual TextBox txtTaxOthProvCurrAssYr
        {
            get
            {
                return _txtTaxOthProvCurrAssYr;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Edits in this box raise txtTaxOthProvCurrAssYr_TextChanged, with the box passed
                // as sender.
                EventHandler obillEventHandler = txtTaxOthProvCurrAssYr_TextChanged;
                if (_txtTaxOthProvCurrAssYr != null)
                {
                    _txtTaxOthProvCurrAssYr.TextChanged -= obillEventHandler;
                }

                _txtTaxOthProvCurrAssYr = value;
                if (_txtTaxOthProvCurrAssYr != null)
                {
                    _txtTaxOthProvCurrAssYr.TextChanged += obillEventHandler;
                }
            }
        }

        internal virtual TextBox txtTaxUs115JBCurrAssYr
        {
            get
            {
                return _txtTaxUs115JBCurrAssYr;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // This box subscribes the same txtTaxOthProvCurrAssYr_TextChanged handler, so one
                // method runs for edits in either box, and sender is the only thing telling which
                // box changed.
                EventHandler obillEventHandler = txtTaxOthProvCurrAssYr_TextChanged;
                // Removal uses the shared handler as well, so replacing this box does not affect
                // the subscription held by txtTaxOthProvCurrAssYr.
                if (_txtTaxUs115JBCurrAssYr != null)
                {
                    _txtTaxUs115JBCurrAssYr.TextChanged -= obillEventHandler;
                }

                _txtTaxUs115JBCurrAssYr = value;
                if (_txtTaxUs115JBCurrAssYr != null)
                {
                    _txtTaxUs115JBCurrAssYr.TextChanged += obillEventHandler;
                }
            }
        }

        internal virtual Label Label134
        {
            get
            {
                return _Label134;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label134 = value;
            }
        }

        internal virtual Label Label135
        {
            get
            {
                return _Label135;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label135 = value;
            }
        }

        internal virtual Label Label136
        {
            get
            {
                return _Label136;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label136 = value;
            }
        }

        internal virtual Label Label163
        {
            get
            {
                return _Label163;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label163 = value;
            }
        }

        internal virtual Label Label164
        {
            get
            {
                return _Label164;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label164 = value;
            }
        }

        /// <summary>
        /// Stored without a TextChanged handler, so changes to this box do not trigger the handlers
        /// wired on its neighbours.
        /// </summary>
        internal virtual TextBox txtAmtMATLiabAllAssYrAvailSubseqYr
        {
            get
            {
                return _txtAmtMATLiabAllAssYrAvailSubseqYr;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtAmtMATLiabAllAssYrAvailSubseqYr = value;
            }
        }

        internal virtual TextBox txtAmtTaxCredUs115JAA
        {
            get
            {
                return _txtAmtTaxCredUs115JAA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Edits here raise txtAmtTaxCredUs115JAA_TextChanged. Detaching from the previous
                // box first keeps that handler from firing for a box that is no longer stored.
                EventHandler obillEventHandler = txtAmtTaxCredUs115JAA_TextChanged;
                if (_txtAmtTaxCredUs115JAA != null)
                {
                    _txtAmtTaxCredUs115JAA.TextChanged -= obillEventHandler;
                }

                _txtAmtTaxCredUs115JAA = value;
                if (_txtAmtTaxCredUs115JAA != null)
                {
                    _txtAmtTaxCredUs115JAA.TextChanged += obillEventHandler;
                }
            }
        }

        internal virtual Label Label165
        {
            get
            {
                return _Label165;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label165 = value;
            }
        }

        internal virtual Label Label197
        {
            get
            {
                return _Label197;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label197 = value;
            }
        }

        /// <summary>
        /// Tab page stored by reference only; selecting or hiding it is not handled through this
        /// property.
        /// </summary>
        internal virtual TabPage TabPage4
        {
            get
            {
                return _TabPage4;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage4 = value;
            }
        }

        /// <summary>
        /// Grid wired to three handlers: Advance, Change and MouseDown each go to their own sprBBS
        /// method.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprBBS
        {
            get
            {
                return _sprBBS;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // All three delegates are built before the checks so the same set is removed from
                // the old grid and added to the new one. Adding a fourth event means adding it to
                // both blocks, or it would stay on a replaced grid or never reach a new one.
                FarPoint.Win.Spread.AdvanceEventHandler obillEventHandler = sprBBS_Advance;
                FarPoint.Win.Spread.ChangeEventHandler obillEventHandler1 = sprBBS_Change;
                System.Windows.Forms.MouseEventHandler obillEventHandler2 = sprBBS_MouseDown;
                if (_sprBBS != null)
                {
                    _sprBBS.Advance -= obillEventHandler;
                    _sprBBS.Change -= obillEventHandler1;
                    _sprBBS.MouseDown -= obillEventHandler2;
                }

                // Stored after every old subscription is removed; if the new value is null, the
                // form ends up with no sprBBS handlers attached anywhere.
                _sprBBS = value;
                if (_sprBBS != null)
                {
                    _sprBBS.Advance += obillEventHandler;
                    _sprBBS.Change += obillEventHandler1;
                    _sprBBS.MouseDown += obillEventHandler2;
                }
            }
        }

        /// <summary>
        /// Sheet for sprBBS stored without events; changing it does not touch the three handlers
        /// bound to the grid.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprBBS_Sheet1
        {
            get
            {
                return _sprBBS_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprBBS_Sheet1 = value;
            }
        }

        internal virtual Label Label124
        {
            get
            {
                return _Label124;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label124 = value;
            }
        }

        internal virtual Label Label132
        {
            get
            {
                return _Label132;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label132 = value;
            }
        }

        /// <summary>
        /// Text box with no event wiring here.
        /// </summary>
        internal virtual TextBox txtIncChargeableNormalRate
        {
            get
            {
                return _txtIncChargeableNormalRate;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtIncChargeableNormalRate = value;
            }
        }

        internal virtual Label Label180
        {
            get
            {
                return _Label180;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label180 = value;
            }
        }

        /// <summary>
        /// Wires Advance and MouseDown but not Change, so cell edits in this grid do not reach a
        /// form handler through this property, unlike sprBBS.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprBBSDetail
        {
            get
            {
                return _sprBBSDetail;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler obillEventHandler = sprBBSDetail_Advance;
                System.Windows.Forms.MouseEventHandler obillEventHandler1 = sprBBSDetail_MouseDown;
                if (_sprBBSDetail != null)
                {
                    _sprBBSDetail.Advance -= obillEventHandler;
                    _sprBBSDetail.MouseDown -= obillEventHandler1;
                }

                // Same two-phase swap as sprBBS: both handlers leave the old grid before the field
                // changes, then join the new one.
                _sprBBSDetail = value;
                if (_sprBBSDetail != null)
                {
                    _sprBBSDetail.Advance += obillEventHandler;
                    _sprBBSDetail.MouseDown += obillEventHandler1;
                }
            }
        }

        /// <summary>
        /// Sheet for sprBBSDetail, stored by reference only.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprBBSDetail_Sheet1
        {
            get
            {
                return _sprBBSDetail_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprBBSDetail_Sheet1 = value;
            }
        }

        /// <summary>
        /// Cell edits in this grid go to sprSetoffBfLosses_Change, kept on whichever grid is
        /// currently stored.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprSetoffBfLosses
        {
            get
            {
                return _sprSetoffBfLosses;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler obillEventHandler = sprSetoffBfLosses_Change;
                if (_sprSetoffBfLosses != null)
                {
                    _sprSetoffBfLosses.Change -= obillEventHandler;
                }

                _sprSetoffBfLosses = value;
                if (_sprSetoffBfLosses != null)
                {
                    _sprSetoffBfLosses.Change += obillEventHandler;
                }
            }
        }

        /// <summary>
        /// Sheet reference for sprSetoffBfLosses, with no events wired.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprSetoffBfLosses_Sheet1
        {
            get
            {
                return _sprSetoffBfLosses_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSetoffBfLosses_Sheet1 = value;
            }
        }

        /// <summary>
        /// Cell edits in this grid go to sprCurrYearSetoff_Change, attached with the same
        /// remove-then-add order as the other grids.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprCurrYearSetoff
        {
            get
            {
                return _sprCurrYearSetoff;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler obillEventHandler = sprCurrYearSetoff_Change;
                if (_sprCurrYearSetoff != null)
                {
                    _sprCurrYearSetoff.Change -= obillEventHandler;
                }

                _sprCurrYearSetoff = value;
                if (_sprCurrYearSetoff != null)
                {
                    _sprCurrYearSetoff.Change += obillEventHandler;
                }
            }
        }

        /// <summary>
        /// Sheet reference for sprCurrYearSetoff, held without events.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprCurrYearSetoff_Sheet1
        {
            get
            {
                return _sprCurrYearSetoff_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprCurrYearSetoff_Sheet1 = value;
            }
        }

        internal virtual Label Label69
        {
            get
            {
                return _Label69;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label69 = value;
            }
        }

        /// <summary>
        /// Label kept by reference only; its text is not set here.
        /// </summary>
        internal virtual Label lblFillFrom
        {
            get
            {
                return _lblFillFrom;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _lblFillFrom = value;
            }
        }

        /// <summary>
        /// Picture box used as a clickable control: Click goes to PicPrint_Click and MouseEnter to
        /// PicPrint_MouseEnter.
        /// </summary>
        internal virtual System.Windows.Forms.PictureBox PicPrint
        {
            get
            {
                return _PicPrint;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Both delegates are prepared first so the pair is detached from the old picture
                // box and attached to the new one together.
                EventHandler obillEventHandler = PicPrint_Click;
                EventHandler obillEventHandler1 = PicPrint_MouseEnter;
                if (_PicPrint != null)
                {
                    _PicPrint.Click -= obillEventHandler;
                    _PicPrint.MouseEnter -= obillEventHandler1;
                }

                _PicPrint = value;
                if (_PicPrint != null)
                {
                    _PicPrint.Click += obillEventHandler;
                    _PicPrint.MouseEnter += obillEventHandler1;
                }
            }
        }

        /// <summary>
        /// Click and MouseEnter on this picture box go to PicFillFrmComputation_Click and
        /// PicFillFrmComputation_MouseEnter, swapped as a pair when the control is replaced.
        /// </summary>
        internal virtual System.Windows.Forms.PictureBox PicFillFrmComputation
        {
            get
            {
                return _PicFillFrmComputation;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obillEventHandler = PicFillFrmComputation_Click;
                EventHandler obillEventHandler1 = PicFillFrmComputation_MouseEnter;
                if (_PicFillFrmComputation != null)
                {
                    _PicFillFrmComputation.Click -= obillEventHandler;
                    _PicFillFrmComputation.MouseEnter -= obillEventHandler1;
                }

                _PicFillFrmComputation = value;
                if (_PicFillFrmComputation != null)
                {
                    _PicFillFrmComputation.Click += obillEventHandler;
                    _PicFillFrmComputation.MouseEnter += obillEventHandler1;
                }
            }
        }

        /// <summary>
        /// Click and MouseEnter on this picture box go to PicValidateData_Click and
        /// PicValidateData_MouseEnter. As with the other picture boxes, setting null removes both
        /// handlers and attaches nothing.
        /// </summary>
        internal virtual System.Windows.Forms.PictureBox PicValidateData
        {
            get
            {
                return _PicValidateData;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obillEventHandler = PicValidateData_Click;
                EventHandler obillEventHandler1 = PicValidateData_MouseEnter;
                if (_PicValidateData != null)
                {
                    _PicValidateData.Click -= obillEventHandler;
                    _PicValidateData.MouseEnter -= obillEventHandler1;
                }

                _PicValidateData = value;
                if (_PicValidateData != null)
                {
                    _PicValidateData.Click += obillEventHandler;
                    _PicValidateData.MouseEnter += obillEventHandler1;
                }
            }
        }
    }
}
