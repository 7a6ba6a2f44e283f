/*
 * Holds the form's control references behind properties and keeps each control's change events
 * pointed at the form's handler methods as the reference is replaced. Setters for the TextBox,
 * ComboBox and spread properties that carry events first detach the handler from the control being
 * replaced, then store the new reference, then attach the same handler to it. Several text boxes
 * share one handler, so an edit in any box of a group runs the same method. The Label properties
 * and the remaining TextBox, ComboBox and spread properties only store and return their reference.
 * Setters take the instance lock through MethodImplOptions.Synchronized, but getters do not.
 */
using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR2_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Bound to txtHlthInsPremParents_TextChanged rather than a handler of its own name, so
        /// typing in this box or in txtHlthInsPremParents runs that one method.
        /// </summary>
        internal virtual TextBox txtPrevHlthChckUpParents
        {
            get { return _txtPrevHlthChckUpParents; }
            // Synchronized on an instance member locks on the form object for the whole setter, so
            // the detach, store and attach steps of two concurrent sets do not interleave; the
            // getter takes no lock.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // A new delegate is built on every set, but C# delegates compare equal when target
                // and method match, so the -= below still removes the delegate added by an earlier
                // set.
                EventHandler handler = new EventHandler(this.txtHlthInsPremParents_TextChanged);
                // On the first assignment the old value is null, so there is nothing to detach and
                // the step is skipped.
                if (_txtPrevHlthChckUpParents != null)
                    _txtPrevHlthChckUpParents.TextChanged -= handler;
                // The field is replaced only after the old control is detached; doing these in the
                // other order would detach from the new control and leave the old one still
                // calling the handler.
                _txtPrevHlthChckUpParents = value;
                // Assigning null stores null and attaches nothing, so after that no control
                // reaches the handler through this property.
                if (_txtPrevHlthChckUpParents != null)
                    _txtPrevHlthChckUpParents.TextChanged += handler;
            }
        }

        /// <summary>
        /// Example of reassigning the same box: the -= removes its one subscription and the += adds
        /// it back, leaving exactly one, so the handler runs once per edit rather than twice.
        /// </summary>
        internal virtual TextBox txtHlthInsPremParents
        {
            get { return _txtHlthInsPremParents; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Same handler as txtPrevHlthChckUpParents, so both boxes feed one method.
                EventHandler handler = new EventHandler(this.txtHlthInsPremParents_TextChanged);
                if (_txtHlthInsPremParents != null)
                    _txtHlthInsPremParents.TextChanged -= handler;
                _txtHlthInsPremParents = value;
                if (_txtHlthInsPremParents != null)
                    _txtHlthInsPremParents.TextChanged += handler;
            }
        }

        /// <summary>
        /// Wired to txtHlthInsPremSlfFamSrCtzn_TextChanged, shared with
        /// txtPrevHlthChckUpSlfFamSrCtzn and txtHlthInsPremSlfFamSrCtzn, so an edit in any of these
        /// three boxes runs that method.
        /// </summary>
        internal virtual TextBox txtMedicalExpSlfFamSrCtzn
        {
            get { return _txtMedicalExpSlfFamSrCtzn; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Changing this handler breaks the grouping with the other two boxes, which keep
                // calling txtHlthInsPremSlfFamSrCtzn_TextChanged.
                EventHandler handler = new EventHandler(this.txtHlthInsPremSlfFamSrCtzn_TextChanged);
                if (_txtMedicalExpSlfFamSrCtzn != null)
                    _txtMedicalExpSlfFamSrCtzn.TextChanged -= handler;
                _txtMedicalExpSlfFamSrCtzn = value;
                if (_txtMedicalExpSlfFamSrCtzn != null)
                    _txtMedicalExpSlfFamSrCtzn.TextChanged += handler;
            }
        }

        /// <summary>
        /// Second of the three boxes tied to txtHlthInsPremSlfFamSrCtzn_TextChanged.
        /// </summary>
        internal virtual TextBox txtPrevHlthChckUpSlfFamSrCtzn
        {
            get { return _txtPrevHlthChckUpSlfFamSrCtzn; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(this.txtHlthInsPremSlfFamSrCtzn_TextChanged);
                if (_txtPrevHlthChckUpSlfFamSrCtzn != null)
                    _txtPrevHlthChckUpSlfFamSrCtzn.TextChanged -= handler;
                _txtPrevHlthChckUpSlfFamSrCtzn = value;
                if (_txtPrevHlthChckUpSlfFamSrCtzn != null)
                    _txtPrevHlthChckUpSlfFamSrCtzn.TextChanged += handler;
            }
        }

        /// <summary>
        /// The box whose name matches the shared handler; the handler cannot tell from the wiring
        /// alone which of the three boxes raised the event beyond its sender argument.
        /// </summary>
        internal virtual TextBox txtHlthInsPremSlfFamSrCtzn
        {
            get { return _txtHlthInsPremSlfFamSrCtzn; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(this.txtHlthInsPremSlfFamSrCtzn_TextChanged);
                if (_txtHlthInsPremSlfFamSrCtzn != null)
                    _txtHlthInsPremSlfFamSrCtzn.TextChanged -= handler;
                _txtHlthInsPremSlfFamSrCtzn = value;
                if (_txtHlthInsPremSlfFamSrCtzn != null)
                    _txtHlthInsPremSlfFamSrCtzn.TextChanged += handler;
            }
        }

        /// <summary>
        /// Paired with txtHealthInsPremSlfFam: both call txtHealthInsPremSlfFam_TextChanged.
        /// </summary>
        internal virtual TextBox txtPrevHlthChckUpSlfFam
        {
            get { return _txtPrevHlthChckUpSlfFam; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(this.txtHealthInsPremSlfFam_TextChanged);
                if (_txtPrevHlthChckUpSlfFam != null)
                    _txtPrevHlthChckUpSlfFam.TextChanged -= handler;
                _txtPrevHlthChckUpSlfFam = value;
                if (_txtPrevHlthChckUpSlfFam != null)
                    _txtPrevHlthChckUpSlfFam.TextChanged += handler;
            }
        }

        /// <summary>
        /// Second member of that pair; replacing either control keeps the pair intact because the
        /// setter reattaches the same method.
        /// </summary>
        internal virtual TextBox txtHealthInsPremSlfFam
        {
            get { return _txtHealthInsPremSlfFam; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(this.txtHealthInsPremSlfFam_TextChanged);
                if (_txtHealthInsPremSlfFam != null)
                    _txtHealthInsPremSlfFam.TextChanged -= handler;
                _txtHealthInsPremSlfFam = value;
                if (_txtHealthInsPremSlfFam != null)
                    _txtHealthInsPremSlfFam.TextChanged += handler;
            }
        }

        /// <summary>
        /// Label properties only store and return the reference; with no event to move, replacing a
        /// label needs no detach step.
        /// </summary>
        internal virtual Label Label406
        {
            get { return _Label406; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label406 = value; }
        }

        internal virtual Label Label430
        {
            get { return _Label430; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label430 = value; }
        }

        internal virtual Label Label431
        {
            get { return _Label431; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label431 = value; }
        }

        internal virtual Label Label432
        {
            get { return _Label432; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label432 = value; }
        }

        internal virtual Label Label433
        {
            get { return _Label433; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label433 = value; }
        }

        internal virtual Label Label434
        {
            get { return _Label434; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label434 = value; }
        }

        internal virtual Label Label435
        {
            get { return _Label435; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label435 = value; }
        }

        internal virtual Label Label436
        {
            get { return _Label436; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label436 = value; }
        }

        internal virtual Label Label437
        {
            get { return _Label437; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label437 = value; }
        }

        internal virtual Label Label438
        {
            get { return _Label438; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label438 = value; }
        }

        internal virtual Label Label439
        {
            get { return _Label439; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label439 = value; }
        }

        internal virtual Label Label440
        {
            get { return _Label440; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label440 = value; }
        }

        internal virtual Label Label441
        {
            get { return _Label441; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label441 = value; }
        }

        internal virtual Label Label442
        {
            get { return _Label442; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label442 = value; }
        }

        internal virtual Label Label443
        {
            get { return _Label443; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label443 = value; }
        }

        internal virtual Label Label444
        {
            get { return _Label444; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label444 = value; }
        }

        internal virtual Label Label445
        {
            get { return _Label445; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label445 = value; }
        }

        internal virtual Label Label447
        {
            get { return _Label447; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label447 = value; }
        }

        /// <summary>
        /// Plain storage with no event wiring, so selection changes in cboBankFlag run no handler
        /// attached here.
        /// </summary>
        internal virtual ComboBox cboBankFlag
        {
            get { return _cboBankFlag; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _cboBankFlag = value; }
        }

        internal virtual Label Label131
        {
            get { return _Label131; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label131 = value; }
        }

        internal virtual Label Label448
        {
            get { return _Label448; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label448 = value; }
        }

        /// <summary>
        /// Hooks SelectedIndexChanged instead of TextChanged, so
        /// cboNewTaxRegime_SelectedIndexChanged runs when the selected index changes, whether by
        /// the user or by code setting it.
        /// </summary>
        internal virtual ComboBox cboNewTaxRegime
        {
            get { return _cboNewTaxRegime; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Same detach, store, attach order as the text boxes, using the
                // SelectedIndexChanged event.
                EventHandler handler = new EventHandler(this.cboNewTaxRegime_SelectedIndexChanged);
                if (_cboNewTaxRegime != null)
                    _cboNewTaxRegime.SelectedIndexChanged -= handler;
                _cboNewTaxRegime = value;
                if (_cboNewTaxRegime != null)
                    _cboNewTaxRegime.SelectedIndexChanged += handler;
            }
        }

        /// <summary>
        /// Has its own handler, txtDividendsIncome_TextChanged, not shared with any other property
        /// here.
        /// </summary>
        internal virtual TextBox txtDividendsIncome
        {
            get { return _txtDividendsIncome; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(this.txtDividendsIncome_TextChanged);
                if (_txtDividendsIncome != null)
                    _txtDividendsIncome.TextChanged -= handler;
                _txtDividendsIncome = value;
                if (_txtDividendsIncome != null)
                    _txtDividendsIncome.TextChanged += handler;
            }
        }

        /// <summary>
        /// Likewise bound only to txtDividend22e_TextChanged.
        /// </summary>
        internal virtual TextBox txtDividend22e
        {
            get { return _txtDividend22e; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(this.txtDividend22e_TextChanged);
                if (_txtDividend22e != null)
                    _txtDividend22e.TextChanged -= handler;
                _txtDividend22e = value;
                if (_txtDividend22e != null)
                    _txtDividend22e.TextChanged += handler;
            }
        }

        internal virtual Label Label449
        {
            get { return _Label449; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label449 = value; }
        }

        /// <summary>
        /// Shares txtTaxInc17_TextChanged with txtTaxInc17, so edits in either box run that one
        /// method.
        /// </summary>
        internal virtual TextBox txtTaxDeferred17
        {
            get { return _txtTaxDeferred17; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(this.txtTaxInc17_TextChanged);
                if (_txtTaxDeferred17 != null)
                    _txtTaxDeferred17.TextChanged -= handler;
                _txtTaxDeferred17 = value;
                if (_txtTaxDeferred17 != null)
                    _txtTaxDeferred17.TextChanged += handler;
            }
        }

        /// <summary>
        /// The box whose name matches the handler used by txtTaxDeferred17 as well.
        /// </summary>
        internal virtual TextBox txtTaxInc17
        {
            get { return _txtTaxInc17; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(this.txtTaxInc17_TextChanged);
                if (_txtTaxInc17 != null)
                    _txtTaxInc17.TextChanged -= handler;
                _txtTaxInc17 = value;
                if (_txtTaxInc17 != null)
                    _txtTaxInc17.TextChanged += handler;
            }
        }

        internal virtual Label Label416
        {
            get { return _Label416; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label416 = value; }
        }

        internal virtual Label Label187
        {
            get { return _Label187; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label187 = value; }
        }

        internal virtual Label Label417
        {
            get { return _Label417; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label417 = value; }
        }

        /// <summary>
        /// Stores the reference only; text changes here run no handler attached through this
        /// property.
        /// </summary>
        internal virtual TextBox txtSurcharge25ofSIBeforeMarginal
        {
            get { return _txtSurcharge25ofSIBeforeMarginal; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtSurcharge25ofSIBeforeMarginal = value; }
        }

        internal virtual Label Label418
        {
            get { return _Label418; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label418 = value; }
        }

        /// <summary>
        /// Plain storage like txtSurcharge25ofSIBeforeMarginal, with no event attached.
        /// </summary>
        internal virtual TextBox txtSurchargeOnAboveCroreBeforeMarginal
        {
            get { return _txtSurchargeOnAboveCroreBeforeMarginal; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtSurchargeOnAboveCroreBeforeMarginal = value; }
        }

        internal virtual Label Label419
        {
            get { return _Label419; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label419 = value; }
        }

        /// <summary>
        /// The spread control and its sheet are kept in two separate properties; neither has events
        /// wired here.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprclauseiv7provisio139iType
        {
            get { return _sprclauseiv7provisio139iType; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprclauseiv7provisio139iType = value; }
        }

        /// <summary>
        /// Sheet reference held apart from its spread control; replacing one property does not
        /// update the other.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprclauseiv7provisio139iType_Sheet1
        {
            get { return _sprclauseiv7provisio139iType_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprclauseiv7provisio139iType_Sheet1 = value; }
        }

        /// <summary>
        /// Stored without event wiring, so selection changes run no handler attached here.
        /// </summary>
        internal virtual ComboBox cboclauseiv7provisio139i
        {
            get { return _cboclauseiv7provisio139i; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _cboclauseiv7provisio139i = value; }
        }

        internal virtual Label Label420
        {
            get { return _Label420; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label420 = value; }
        }

        /// <summary>
        /// Wired to txtTotalGrossSalary_TextChanged rather than a handler of its own name, so edits
        /// here run that method.
        /// </summary>
        internal virtual TextBox txtIncreliefus89A
        {
            get { return _txtIncreliefus89A; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(this.txtTotalGrossSalary_TextChanged);
                if (_txtIncreliefus89A != null)
                    _txtIncreliefus89A.TextChanged -= handler;
                _txtIncreliefus89A = value;
                if (_txtIncreliefus89A != null)
                    _txtIncreliefus89A.TextChanged += handler;
            }
        }

        internal virtual Label Label421
        {
            get { return _Label421; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label421 = value; }
        }

        /// <summary>
        /// One of four interest boxes, with txtIntrstSec10XIIFirstProviso,
        /// txtIntrstSec10XISecondProviso and txtIntrstSec10XIFirstProviso, that share
        /// txtOSbnksaving_TextChanged.
        /// </summary>
        internal virtual TextBox txtIntrstSec10XIISecondProviso
        {
            get { return _txtIntrstSec10XIISecondProviso; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(this.txtOSbnksaving_TextChanged);
                if (_txtIntrstSec10XIISecondProviso != null)
                    _txtIntrstSec10XIISecondProviso.TextChanged -= handler;
                _txtIntrstSec10XIISecondProviso = value;
                if (_txtIntrstSec10XIISecondProviso != null)
                    _txtIntrstSec10XIISecondProviso.TextChanged += handler;
            }
        }

        /// <summary>
        /// Second of the four boxes using txtOSbnksaving_TextChanged.
        /// </summary>
        internal virtual TextBox txtIntrstSec10XIIFirstProviso
        {
            get { return _txtIntrstSec10XIIFirstProviso; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(this.txtOSbnksaving_TextChanged);
                if (_txtIntrstSec10XIIFirstProviso != null)
                    _txtIntrstSec10XIIFirstProviso.TextChanged -= handler;
                _txtIntrstSec10XIIFirstProviso = value;
                if (_txtIntrstSec10XIIFirstProviso != null)
                    _txtIntrstSec10XIIFirstProviso.TextChanged += handler;
            }
        }

        /// <summary>
        /// Third of the four boxes using txtOSbnksaving_TextChanged.
        /// </summary>
        internal virtual TextBox txtIntrstSec10XISecondProviso
        {
            get { return _txtIntrstSec10XISecondProviso; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(this.txtOSbnksaving_TextChanged);
                if (_txtIntrstSec10XISecondProviso != null)
                    _txtIntrstSec10XISecondProviso.TextChanged -= handler;
                _txtIntrstSec10XISecondProviso = value;
                if (_txtIntrstSec10XISecondProviso != null)
                    _txtIntrstSec10XISecondProviso.TextChanged += handler;
            }
        }

        /// <summary>
        /// Fourth of the four boxes; the shared method receives the raising box as its sender.
        /// </summary>
        internal virtual TextBox txtIntrstSec10XIFirstProviso
        {
            get { return _txtIntrstSec10XIFirstProviso; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(this.txtOSbnksaving_TextChanged);
                if (_txtIntrstSec10XIFirstProviso != null)
                    _txtIntrstSec10XIFirstProviso.TextChanged -= handler;
                _txtIntrstSec10XIFirstProviso = value;
                if (_txtIntrstSec10XIFirstProviso != null)
                    _txtIntrstSec10XIFirstProviso.TextChanged += handler;
            }
        }

        /// <summary>
        /// Uses the spread control's Change event instead of TextChanged, following the same
        /// detach, store, attach order.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprOS89A
        {
            get { return _sprOS89A; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The handler is wrapped in FarPoint.Win.Spread.ChangeEventHandler because the
                // Change event is declared with that delegate type, not EventHandler.
                FarPoint.Win.Spread.ChangeEventHandler handler = new FarPoint.Win.Spread.ChangeEventHandler(this.sprOS89A_Change);
                if (_sprOS89A != null)
                    _sprOS89A.Change -= handler;
                _sprOS89A = value;
                if (_sprOS89A != null)
                    _sprOS89A.Change += handler;
            }
        }

        /// <summary>
        /// Sheet of sprOS89A kept as plain storage; the Change wiring belongs to the spread control
        /// property above.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprOS89A_Sheet1
        {
            get { return _sprOS89A_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprOS89A_Sheet1 = value; }
        }

        internal virtual Label Label426
        {
            get { return _Label426; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label426 = value; }
        }

        /// <summary>
        /// Shares txtFamilyPension_TextChanged with txtOSNotified89A, so edits in either run that
        /// method.
        /// </summary>
        internal virtual TextBox txtOSOthNotified89A
        {
            get { return _txtOSOthNotified89A; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(this.txtFamilyPension_TextChanged);
                if (_txtOSOthNotified89A != null)
                    _txtOSOthNotified89A.TextChanged -= handler;
                _txtOSOthNotified89A = value;
                if (_txtOSOthNotified89A != null)
                    _txtOSOthNotified89A.TextChanged += handler;
            }
        }

        internal virtual Label Label427
        {
            get { return _Label427; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label427 = value; }
        }

        /// <summary>
        /// Second box bound to txtFamilyPension_TextChanged.
        /// </summary>
        internal virtual TextBox txtOSNotified89A
        {
            get { return _txtOSNotified89A; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(this.txtFamilyPension_TextChanged);
                if (_txtOSNotified89A != null)
                    _txtOSNotified89A.TextChanged -= handler;
                _txtOSNotified89A = value;
                if (_txtOSNotified89A != null)
                    _txtOSNotified89A.TextChanged += handler;
            }
        }
    }
}
