/*
 * Exposes the form's controls (text boxes, combo boxes, labels, spreadsheet grids with their
 * sheets, check boxes, a picture box and a tab page) through internal virtual properties, each
 * backed by a field that the getter returns and the setter replaces. For controls the form must
 * react to, the setter detaches the form's handlers from the control being replaced before storing
 * the new one, then attaches the same handlers to the new one, so events are heard only from the
 * control currently held. Each setter carries MethodImplOptions.Synchronized, so assignments made
 * from different threads on one form instance are serialized by a lock on that instance, while
 * getters take no lock. Some handlers are shared by several controls, so an edit in any of them
 * runs the same method.
 */
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;

namespace ElveTra
{
    public partial class frmITR1U_24 : System.Windows.Forms.Form
    {

        /// <summary>
        /// Its TextChanged events go to txtSelfAndFamily_TextChanged, a handler not named after
        /// this box, so edits here run whatever that method does for the other inputs it serves.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtParents
        {

            get
            {
                return _txtParents;
            }
            // Only the setter is synchronized, so a reader can get the field while another thread
            // is between the unhook and the store and briefly see the old control.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The null check covers the first assignment, when the field is still null:
                // removing a handler through a null reference would throw NullReferenceException.
                if (_txtParents != null)
                {
                    // Unhooking has to happen before the field is overwritten, because after the
                    // store the form no longer holds a reference to the old box and could not
                    // detach from it, leaving it still calling into the form.
                    _txtParents.TextChanged -= txtSelfAndFamily_TextChanged;
                }

                // Assigning null is allowed: the old box is detached, the field becomes null and
                // the second check skips attaching.
                _txtParents = value;
                if (_txtParents != null)
                {
                    // Assigning the same box twice still leaves exactly one handler. For example,
                    // with box A already held, setting A again first removes the handler (A has
                    // zero), then adds it back (A has one), so one edit raises one call.
                    _txtParents.TextChanged += txtSelfAndFamily_TextChanged;
                }
            }
        }

        /// <summary>
        /// No events are wired, so the setter only stores the box, and changing its text triggers
        /// nothing through this property.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtDeduction
        {

            get
            {
                return _txtDeduction;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtDeduction = value;
            }
        }

        /// <summary>
        /// SelectedIndexChanged is attached only after the new combo box is stored, so any
        /// selection made on it before this assignment never reached
        /// cboNewTaxRegime_SelectedIndexChanged.
        /// </summary>
        internal virtual System.Windows.Forms.ComboBox cboNewTaxRegime
        {

            get
            {
                return _cboNewTaxRegime;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // On first assignment the field is null and there is nothing to detach.
                if (_cboNewTaxRegime != null)
                {
                    _cboNewTaxRegime.SelectedIndexChanged -= cboNewTaxRegime_SelectedIndexChanged;
                }

                _cboNewTaxRegime = value;
                if (_cboNewTaxRegime != null)
                {
                    // The handler attaches to whichever combo box is current, so a replaced combo
                    // box stops raising it once the removal above has run.
                    _cboNewTaxRegime.SelectedIndexChanged += cboNewTaxRegime_SelectedIndexChanged;
                }
            }
        }

        /// <summary>
        /// Labels are only stored and returned; no event is wired for any label property here.
        /// </summary>
        internal virtual System.Windows.Forms.Label Label62
        {

            get
            {
                return _Label62;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label62 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label315
        {

            get
            {
                return _Label315;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label315 = value;
            }
        }

        /// <summary>
        /// This grid and its sheet below are separate fields; setting one does not update the
        /// other, so callers that replace the grid must assign the matching sheet themselves.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprOSAccruDtls
        {

            get
            {
                return _sprOSAccruDtls;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprOSAccruDtls = value;
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprOSAccruDtls_Sheet1
        {

            get
            {
                return _sprOSAccruDtls_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprOSAccruDtls_Sheet1 = value;
            }
        }

        /// <summary>
        /// Three grid events (Advance, Change and MouseDown) are wired, and the removal list must
        /// name the same three handlers as the addition list, otherwise a handler would stay
        /// attached to a replaced grid.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprTxPayment
        {

            get
            {
                return _sprTxPayment;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_sprTxPayment != null)
                {
                    // All three handlers are removed before the store so the old grid raises none
                    // of them afterwards.
                    _sprTxPayment.Advance -= sprTxPayment_Advance;
                    _sprTxPayment.Change -= sprTxPayment_Change;
                    _sprTxPayment.MouseDown -= sprTxPayment_MouseDown;
                }

                _sprTxPayment = value;
                if (_sprTxPayment != null)
                {
                    // Attachment order matches the removal order above; the form's reaction to
                    // each event is set only by which handler is attached.
                    _sprTxPayment.Advance += sprTxPayment_Advance;
                    _sprTxPayment.Change += sprTxPayment_Change;
                    _sprTxPayment.MouseDown += sprTxPayment_MouseDown;
                }
            }
        }

        /// <summary>
        /// The sheet is stored without wiring; grid events are raised by sprTxPayment, not by this
        /// sheet object.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprTxPayment_Sheet1
        {

            get
            {
                return _sprTxPayment_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprTxPayment_Sheet1 = value;
            }
        }

        /// <summary>
        /// Stored without a SelectedIndexChanged handler, so changing its selection runs no form
        /// code through this property.
        /// </summary>
        internal virtual System.Windows.Forms.ComboBox cboclauseiv7provisio139i
        {

            get
            {
                return _cboclauseiv7provisio139i;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboclauseiv7provisio139i = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label93
        {

            get
            {
                return _Label93;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label93 = value;
            }
        }

        /// <summary>
        /// Only MouseDown and Advance are wired here; a Change event on this grid reaches no
        /// handler of the form through this property.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprclauseiv7provisio139iType
        {

            get
            {
                return _sprclauseiv7provisio139iType;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The same two handlers are removed as are added below, keeping the old grid fully
                // detached.
                if (_sprclauseiv7provisio139iType != null)
                {
                    _sprclauseiv7provisio139iType.MouseDown -= sprclauseiv7provisio139iType_MouseDown;
                    _sprclauseiv7provisio139iType.Advance -= sprclauseiv7provisio139iType_Advance;
                }

                _sprclauseiv7provisio139iType = value;
                if (_sprclauseiv7provisio139iType != null)
                {
                    _sprclauseiv7provisio139iType.MouseDown += sprclauseiv7provisio139iType_MouseDown;
                    _sprclauseiv7provisio139iType.Advance += sprclauseiv7provisio139iType_Advance;
                }
            }
        }

        /// <summary>
        /// Paired with sprclauseiv7provisio139iType but set independently, so the two can differ if
        /// only one is reassigned.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprclauseiv7provisio139iType_Sheet1
        {

            get
            {
                return _sprclauseiv7provisio139iType_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprclauseiv7provisio139iType_Sheet1 = value;
            }
        }

        /// <summary>
        /// Change, Advance and MouseDown are wired, each to a handler named for this grid.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprSal89A
        {

            get
            {
                return _sprSal89A;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The first assignment, with the field still null, skips the removal.
                if (_sprSal89A != null)
                {
                    _sprSal89A.Change -= sprSal89A_Change;
                    _sprSal89A.Advance -= sprSal89A_Advance;
                    _sprSal89A.MouseDown -= sprSal89A_MouseDown;
                }

                _sprSal89A = value;
                if (_sprSal89A != null)
                {
                    // Handlers are added only when the new value is not null, so clearing the
                    // property leaves the grid detached and nothing attached.
                    _sprSal89A.Change += sprSal89A_Change;
                    _sprSal89A.Advance += sprSal89A_Advance;
                    _sprSal89A.MouseDown += sprSal89A_MouseDown;
                }
            }
        }

        /// <summary>
        /// Sheet of sprSal89A, stored as is with no event wiring.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprSal89A_Sheet1
        {

            get
            {
                return _sprSal89A_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSal89A_Sheet1 = value;
            }
        }

        /// <summary>
        /// This box shares txtSal_TextChanged with txtSalOthNotified89A and txtIncreliefus89A, so
        /// an edit in any of the three runs the same handler, whose sender argument is the box that
        /// changed.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtSalNotified89A
        {

            get
            {
                return _txtSalNotified89A;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtSalNotified89A != null)
                {
                    // Removing txtSal_TextChanged from the old box leaves the other two boxes that
                    // share it still attached, since each property unhooks only its own control.
                    _txtSalNotified89A.TextChanged -= txtSal_TextChanged;
                }

                _txtSalNotified89A = value;
                if (_txtSalNotified89A != null)
                {
                    _txtSalNotified89A.TextChanged += txtSal_TextChanged;
                }
            }
        }

        /// <summary>
        /// Stored without wiring.
        /// </summary>
        internal virtual System.Windows.Forms.Label Label59
        {

            get
            {
                return _Label59;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label59 = value;
            }
        }

        /// <summary>
        /// Second of the three boxes feeding txtSal_TextChanged; replacing it affects only this
        /// box's subscription.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtSalOthNotified89A
        {

            get
            {
                return _txtSalOthNotified89A;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtSalOthNotified89A != null)
                {
                    // Detaches the shared handler from the old box only.
                    _txtSalOthNotified89A.TextChanged -= txtSal_TextChanged;
                }

                _txtSalOthNotified89A = value;
                if (_txtSalOthNotified89A != null)
                {
                    _txtSalOthNotified89A.TextChanged += txtSal_TextChanged;
                }
            }
        }

        /// <summary>
        /// Stored without wiring.
        /// </summary>
        internal virtual System.Windows.Forms.Label Label124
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

        /// <summary>
        /// Third box wired to txtSal_TextChanged.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtIncreliefus89A
        {

            get
            {
                return _txtIncreliefus89A;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtIncreliefus89A != null)
                {
                    // Detaches the shared handler from the old box only.
                    _txtIncreliefus89A.TextChanged -= txtSal_TextChanged;
                }

                _txtIncreliefus89A = value;
                if (_txtIncreliefus89A != null)
                {
                    _txtIncreliefus89A.TextChanged += txtSal_TextChanged;
                }
            }
        }

        /// <summary>
        /// Stored without wiring.
        /// </summary>
        internal virtual System.Windows.Forms.Label Label126
        {

            get
            {
                return _Label126;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label126 = value;
            }
        }

        /// <summary>
        /// Unlike txtIncreliefus89A, this box is wired to txtDed57iia_TextChanged rather than
        /// txtSal_TextChanged, so edits here run a different handler despite the similar names.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtIncreliefus89AOS
        {

            get
            {
                return _txtIncreliefus89AOS;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtIncreliefus89AOS != null)
                {
                    // Removes txtDed57iia_TextChanged from the old box before it is dropped.
                    _txtIncreliefus89AOS.TextChanged -= txtDed57iia_TextChanged;
                }

                _txtIncreliefus89AOS = value;
                if (_txtIncreliefus89AOS != null)
                {
                    // After this, text changes in the new box reach txtDed57iia_TextChanged.
                    _txtIncreliefus89AOS.TextChanged += txtDed57iia_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label127
        {

            get
            {
                return _Label127;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label127 = value;
            }
        }

        /// <summary>
        /// Stored without wiring.
        /// </summary>
        internal virtual System.Windows.Forms.Label lblITR1
        {

            get
            {
                return _lblITR1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _lblITR1 = value;
            }
        }

        /// <summary>
        /// Has its own handler, cboNewregmOUT_SelectedIndexChanged, separate from the one on
        /// cboNewTaxRegime, so selecting in one combo box does not run the other's handler through
        /// this wiring.
        /// </summary>
        internal virtual System.Windows.Forms.ComboBox cboNewregmOUT
        {

            get
            {
                return _cboNewregmOUT;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_cboNewregmOUT != null)
                {
                    // Detaching first avoids the old combo box still raising the handler after it
                    // is replaced.
                    _cboNewregmOUT.SelectedIndexChanged -= cboNewregmOUT_SelectedIndexChanged;
                }

                _cboNewregmOUT = value;
                if (_cboNewregmOUT != null)
                {
                    _cboNewregmOUT.SelectedIndexChanged += cboNewregmOUT_SelectedIndexChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label1
        {

            get
            {
                return _Label1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label1 = value;
            }
        }

        /// <summary>
        /// Click on this picture box runs piclocknewregime_Click.
        /// </summary>
        internal virtual System.Windows.Forms.PictureBox piclocknewregime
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
                    // Removes the Click handler from the old picture box before it is replaced.
                    _piclocknewregime.Click -= piclocknewregime_Click;
                }

                _piclocknewregime = value;
                if (_piclocknewregime != null)
                {
                    // Only the currently held picture box raises piclocknewregime_Click.
                    _piclocknewregime.Click += piclocknewregime_Click;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label474
        {

            get
            {
                return _Label474;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label474 = value;
            }
        }

        /// <summary>
        /// Four events are wired: Advance, the focus events Enter and Leave, and MouseDown, so the
        /// form is told both when focus moves into or out of the grid and when the user clicks or
        /// advances within it.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread spr80DD
        {

            get
            {
                return _spr80DD;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_spr80DD != null)
                {
                    // Removal mirrors the four additions below one to one.
                    _spr80DD.Advance -= spr80DD_Advance;
                    _spr80DD.Enter -= spr80DD_Enter;
                    _spr80DD.Leave -= spr80DD_Leave;
                    _spr80DD.MouseDown -= spr80DD_MouseDown;
                }

                _spr80DD = value;
                if (_spr80DD != null)
                {
                    // Enter and Leave are standard Control focus events, raised as focus arrives
                    // at and departs from the grid.
                    _spr80DD.Advance += spr80DD_Advance;
                    _spr80DD.Enter += spr80DD_Enter;
                    _spr80DD.Leave += spr80DD_Leave;
                    _spr80DD.MouseDown += spr80DD_MouseDown;
                }
            }
        }

        /// <summary>
        /// Sheet of spr80DD, stored without wiring.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView spr80DD_Sheet1
        {

            get
            {
                return _spr80DD_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _spr80DD_Sheet1 = value;
            }
        }

        /// <summary>
        /// These four 80GGC text boxes are stored without wiring, so editing them calls no form
        /// handler through these properties, unlike spr80GGC below.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txt80GGCOther
        {

            get
            {
                return _txt80GGCOther;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txt80GGCOther = value;
            }
        }

        /// <summary>
        /// Stored without wiring.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txt80GGCCash
        {

            get
            {
                return _txt80GGCCash;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txt80GGCCash = value;
            }
        }

        /// <summary>
        /// Stored without wiring.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txt80GGCeligibleamt
        {

            get
            {
                return _txt80GGCeligibleamt;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txt80GGCeligibleamt = value;
            }
        }

        /// <summary>
        /// Stored without wiring.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txt80GGCTotal
        {

            get
            {
                return _txt80GGCTotal;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txt80GGCTotal = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label473
        {

            get
            {
                return _Label473;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label473 = value;
            }
        }

        /// <summary>
        /// This grid has the most handlers in the file: Advance, MouseDown, Leave, Enter and
        /// Change, each named for this grid.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread spr80GGC
        {

            get
            {
                return _spr80GGC;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_spr80GGC != null)
                {
                    // All five are removed so no event of the replaced grid reaches the form.
                    _spr80GGC.Advance -= spr80GGC_Advance;
                    _spr80GGC.MouseDown -= spr80GGC_MouseDown;
                    _spr80GGC.Leave -= spr80GGC_Leave;
                    _spr80GGC.Enter -= spr80GGC_Enter;
                    _spr80GGC.Change -= spr80GGC_Change;
                }

                _spr80GGC = value;
                if (_spr80GGC != null)
                {
                    // The five handlers are re-attached in the same order they were removed.
                    _spr80GGC.Advance += spr80GGC_Advance;
                    _spr80GGC.MouseDown += spr80GGC_MouseDown;
                    _spr80GGC.Leave += spr80GGC_Leave;
                    _spr80GGC.Enter += spr80GGC_Enter;
                    _spr80GGC.Change += spr80GGC_Change;
                }
            }
        }

        /// <summary>
        /// Sheet of spr80GGC, stored without wiring.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView spr80GGC_Sheet1
        {

            get
            {
                return _spr80GGC_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _spr80GGC_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label480
        {

            get
            {
                return _Label480;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label480 = value;
            }
        }

        /// <summary>
        /// Wired with the same four event kinds as spr80DD, but to handlers named for this grid, so
        /// the two grids run separate code.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread spr80U
        {

            get
            {
                return _spr80U;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_spr80U != null)
                {
                    // Removes all four handlers from the old grid before the store.
                    _spr80U.Advance -= spr80U_Advance;
                    _spr80U.Enter -= spr80U_Enter;
                    _spr80U.Leave -= spr80U_Leave;
                    _spr80U.MouseDown -= spr80U_MouseDown;
                }

                _spr80U = value;
                if (_spr80U != null)
                {
                    // Adds the four handlers to the new grid when it is not null.
                    _spr80U.Advance += spr80U_Advance;
                    _spr80U.Enter += spr80U_Enter;
                    _spr80U.Leave += spr80U_Leave;
                    _spr80U.MouseDown += spr80U_MouseDown;
                }
            }
        }

        /// <summary>
        /// Sheet of spr80U, stored without wiring.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView spr80U_Sheet1
        {

            get
            {
                return _spr80U_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _spr80U_Sheet1 = value;
            }
        }

        /// <summary>
        /// Stored without a SelectedIndexChanged handler, so its selection is only read, not
        /// reacted to, through this property.
        /// </summary>
        internal virtual System.Windows.Forms.ComboBox cboITRDueDate
        {

            get
            {
                return _cboITRDueDate;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboITRDueDate = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label466
        {

            get
            {
                return _Label466;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label466 = value;
            }
        }

        /// <summary>
        /// Stored without a CheckedChanged handler; its state has effect only where other form code
        /// reads it.
        /// </summary>
        internal virtual System.Windows.Forms.CheckBox chkprintdate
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
        /// Stored without wiring, like chkprintdate.
        /// </summary>
        internal virtual System.Windows.Forms.CheckBox ChkuploadITR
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

        /// <summary>
        /// The tab page is stored as is; its child controls are held by their own properties.
        /// </summary>
        internal virtual System.Windows.Forms.TabPage TabPage10
        {

            get
            {
                return _TabPage10;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage10 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label99
        {

            get
            {
                return _Label99;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label99 = value;
            }
        }

        /// <summary>
        /// The masked box is stored without wiring, so no handler runs as its text changes.
        /// </summary>
        internal virtual System.Windows.Forms.MaskedTextBox mskITRUpan
        {

            get
            {
                return _mskITRUpan;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _mskITRUpan = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label128
        {

            get
            {
                return _Label128;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label128 = value;
            }
        }

        /// <summary>
        /// Stored without wiring.
        /// </summary>
        internal virtual System.Windows.Forms.ComboBox cboITRUITRType
        {

            get
            {
                return _cboITRUITRType;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboITRUITRType = value;
            }
        }

        /// <summary>
        /// Advance is wired to sprReturn_Advance, a handler not named after this grid, while
        /// MouseDown goes to sprITRUReturn_MouseDown, which is.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprITRUReturn
        {

            get
            {
                return _sprITRUReturn;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_sprITRUReturn != null)
                {
                    // Both handlers are removed from the old grid before the field changes.
                    _sprITRUReturn.Advance -= sprReturn_Advance;
                    _sprITRUReturn.MouseDown -= sprITRUReturn_MouseDown;
                }

                _sprITRUReturn = value;
                if (_sprITRUReturn != null)
                {
                    // The new grid raises sprReturn_Advance and sprITRUReturn_MouseDown from here
                    // on.
                    _sprITRUReturn.Advance += sprReturn_Advance;
                    _sprITRUReturn.MouseDown += sprITRUReturn_MouseDown;
                }
            }
        }

        /// <summary>
        /// Sheet of sprITRUReturn, stored without wiring.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprITRUReturn_Sheet1
        {

            get
            {
                return _sprITRUReturn_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprITRUReturn_Sheet1 = value;
            }
        }

        /// <summary>
        /// Stored without wiring, like cboITRUITRType.
        /// </summary>
        internal virtual System.Windows.Forms.ComboBox cboITRUTaxReturn
        {

            get
            {
                return _cboITRUTaxReturn;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboITRUTaxReturn = value;
            }
        }
    }
}
