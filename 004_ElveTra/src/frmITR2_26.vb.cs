using System;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;


using System.Data.SqlClient;
using MySql.Data;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread.Model;
using System.Net.NetworkInformation;
using DITUtil;
namespace ElveTra
{
    public partial class frmITR2_26 : System.Windows.Forms.Form
    {
        /// <summary>
        /// The setter detaches txtHealthInsPremSlfFam_TextChanged from the old box before assigning
        /// the new one. Without that step the old box would keep raising the handler after it was
        /// replaced, and giving the same box back would attach the handler a second time, so every
        /// edit would recalculate twice.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtHealthInsPremSlfFam
        {
            get
            {
                return this._txtHealthInsPremSlfFam;
            }

            // Synchronized locks on the form instance for the whole swap, so two setters on this
            // form can never interleave between the detach and the attach. The getters take no
            // lock.
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // A new delegate is built on each set, but removing it from the old box still
                // works. Delegates that point at the same method on the same instance compare
                // equal, so -= finds and removes the one that += added earlier.
                EventHandler value_TextChanged = new EventHandler(this.txtHealthInsPremSlfFam_TextChanged);
                // The field is null the first time the designer assigns the control, so the detach
                // is skipped then. Assigning null removes the handler and leaves nothing attached.
                if (this._txtHealthInsPremSlfFam != null)
                {
                    this._txtHealthInsPremSlfFam.TextChanged -= value_TextChanged;
                }

                this._txtHealthInsPremSlfFam = value;
                if (this._txtHealthInsPremSlfFam != null)
                {
                    this._txtHealthInsPremSlfFam.TextChanged += value_TextChanged;
                }
            }
        }

        /// <summary>
        /// This is a plain wrapper with no event wiring. Replacing the label attaches nothing, so
        /// there are no handlers to carry over to the new instance.
        /// </summary>
        internal virtual System.Windows.Forms.Label Label406
        {
            get
            {
                return this._Label406;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label406 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label430
        {
            get
            {
                return this._Label430;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label430 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label431
        {
            get
            {
                return this._Label431;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label431 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label432
        {
            get
            {
                return this._Label432;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label432 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label433
        {
            get
            {
                return this._Label433;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label433 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label434
        {
            get
            {
                return this._Label434;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label434 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label435
        {
            get
            {
                return this._Label435;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label435 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label436
        {
            get
            {
                return this._Label436;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label436 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label437
        {
            get
            {
                return this._Label437;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label437 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label438
        {
            get
            {
                return this._Label438;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label438 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label439
        {
            get
            {
                return this._Label439;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label439 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label440
        {
            get
            {
                return this._Label440;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label440 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label441
        {
            get
            {
                return this._Label441;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label441 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label442
        {
            get
            {
                return this._Label442;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label442 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label443
        {
            get
            {
                return this._Label443;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label443 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label444
        {
            get
            {
                return this._Label444;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label444 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label445
        {
            get
            {
                return this._Label445;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label445 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label447
        {
            get
            {
                return this._Label447;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label447 = value;
            }
        }

        /// <summary>
        /// Changing the selection in cboBankFlag raises no handler here. Any code that depends on
        /// its value has to read it when needed, because it is never recalculated on change.
        /// </summary>
        internal virtual System.Windows.Forms.ComboBox cboBankFlag
        {
            get
            {
                return this._cboBankFlag;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._cboBankFlag = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label131
        {
            get
            {
                return this._Label131;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label131 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label448
        {
            get
            {
                return this._Label448;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label448 = value;
            }
        }

        /// <summary>
        /// Only SelectedIndexChanged is wired. Setting SelectedIndex from code also fires
        /// cboNewTaxRegime_SelectedIndexChanged, so loading saved data into this box triggers the
        /// same handling as a user choice.
        /// </summary>
        internal virtual System.Windows.Forms.ComboBox cboNewTaxRegime
        {
            get
            {
                return this._cboNewTaxRegime;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // The same detach-then-attach pattern applies. Dropping the -= would leave a
                // replaced combo box still driving the regime handler.
                EventHandler value_SelectedIndexChanged = new EventHandler(this.cboNewTaxRegime_SelectedIndexChanged);
                if (this._cboNewTaxRegime != null)
                {
                    this._cboNewTaxRegime.SelectedIndexChanged -= value_SelectedIndexChanged;
                }

                this._cboNewTaxRegime = value;
                if (this._cboNewTaxRegime != null)
                {
                    this._cboNewTaxRegime.SelectedIndexChanged += value_SelectedIndexChanged;
                }
            }
        }

        /// <summary>
        /// Every edit to the text, including an empty string or non-numeric input, raises
        /// txtDividendsIncome_TextChanged. Whatever parsing the handler does has to cope with those
        /// values on each keystroke.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtDividendsIncome
        {
            get
            {
                return this._txtDividendsIncome;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value_TextChanged = new EventHandler(this.txtDividendsIncome_TextChanged);
                if (this._txtDividendsIncome != null)
                {
                    this._txtDividendsIncome.TextChanged -= value_TextChanged;
                }

                this._txtDividendsIncome = value;
                if (this._txtDividendsIncome != null)
                {
                    this._txtDividendsIncome.TextChanged += value_TextChanged;
                }
            }
        }

        /// <summary>
        /// This box has its own handler, txtDividend22e_TextChanged, kept separate from the
        /// dividends-income handler.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtDividend22e
        {
            get
            {
                return this._txtDividend22e;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value_TextChanged = new EventHandler(this.txtDividend22e_TextChanged);
                if (this._txtDividend22e != null)
                {
                    this._txtDividend22e.TextChanged -= value_TextChanged;
                }

                this._txtDividend22e = value;
                if (this._txtDividend22e != null)
                {
                    this._txtDividend22e.TextChanged += value_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label449
        {
            get
            {
                return this._Label449;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label449 = value;
            }
        }

        /// <summary>
        /// This box is wired to txtTaxInc17_TextChanged, the same handler txtTaxInc17 uses. An edit
        /// in either of the two boxes runs that handler.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtTaxDeferred17
        {
            get
            {
                return this._txtTaxDeferred17;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // Because this delegate targets txtTaxInc17_TextChanged, the -= here removes only
                // that handler and never a txtTaxDeferred17 one.
                EventHandler value_TextChanged = new EventHandler(this.txtTaxInc17_TextChanged);
                if (this._txtTaxDeferred17 != null)
                {
                    this._txtTaxDeferred17.TextChanged -= value_TextChanged;
                }

                this._txtTaxDeferred17 = value;
                if (this._txtTaxDeferred17 != null)
                {
                    this._txtTaxDeferred17.TextChanged += value_TextChanged;
                }
            }
        }

        /// <summary>
        /// This box shares txtTaxInc17_TextChanged with txtTaxDeferred17.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtTaxInc17
        {
            get
            {
                return this._txtTaxInc17;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value_TextChanged = new EventHandler(this.txtTaxInc17_TextChanged);
                if (this._txtTaxInc17 != null)
                {
                    this._txtTaxInc17.TextChanged -= value_TextChanged;
                }

                this._txtTaxInc17 = value;
                if (this._txtTaxInc17 != null)
                {
                    this._txtTaxInc17.TextChanged += value_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label416
        {
            get
            {
                return this._Label416;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label416 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label187
        {
            get
            {
                return this._Label187;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label187 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label417
        {
            get
            {
                return this._Label417;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label417 = value;
            }
        }

        /// <summary>
        /// No event is wired, so typing into this box triggers no recalculation. Its value only
        /// changes when other code writes to it.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtSurcharge25ofSIBeforeMarginal
        {
            get
            {
                return this._txtSurcharge25ofSIBeforeMarginal;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._txtSurcharge25ofSIBeforeMarginal = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label418
        {
            get
            {
                return this._Label418;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label418 = value;
            }
        }

        /// <summary>
        /// No event is wired, so edits to this box do not start a recalculation.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtSurchargeOnAboveCroreBeforeMarginal
        {
            get
            {
                return this._txtSurchargeOnAboveCroreBeforeMarginal;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._txtSurchargeOnAboveCroreBeforeMarginal = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label419
        {
            get
            {
                return this._Label419;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label419 = value;
            }
        }

        /// <summary>
        /// The grid and its sheet view are held separately. Replacing one of them does not update
        /// the other.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprclauseiv7provisio139iType
        {
            get
            {
                return this._sprclauseiv7provisio139iType;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._sprclauseiv7provisio139iType = value;
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprclauseiv7provisio139iType_Sheet1
        {
            get
            {
                return this._sprclauseiv7provisio139iType_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._sprclauseiv7provisio139iType_Sheet1 = value;
            }
        }

        /// <summary>
        /// This combo box has no handlers, so a new selection does not recalculate any totals.
        /// </summary>
        internal virtual System.Windows.Forms.ComboBox cboclauseiv7provisio139i
        {
            get
            {
                return this._cboclauseiv7provisio139i;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._cboclauseiv7provisio139i = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label420
        {
            get
            {
                return this._Label420;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label420 = value;
            }
        }

        /// <summary>
        /// This box is wired to txtTotalGrossSalary_TextChanged. An edit here runs the same
        /// recalculation as an edit to that handler's own box.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtIncreliefus89A
        {
            get
            {
                return this._txtIncreliefus89A;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // The -= and += use the txtTotalGrossSalary_TextChanged delegate, so when this box
                // is replaced, only that handler moves to the new instance.
                EventHandler value_TextChanged = new EventHandler(this.txtTotalGrossSalary_TextChanged);
                if (this._txtIncreliefus89A != null)
                {
                    this._txtIncreliefus89A.TextChanged -= value_TextChanged;
                }

                this._txtIncreliefus89A = value;
                if (this._txtIncreliefus89A != null)
                {
                    this._txtIncreliefus89A.TextChanged += value_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label421
        {
            get
            {
                return this._Label421;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label421 = value;
            }
        }

        /// <summary>
        /// All four interest-proviso boxes share txtOSbnksaving_TextChanged. A change in any one of
        /// them runs that same handler.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtIntrstSec10XIISecondProviso
        {
            get
            {
                return this._txtIntrstSec10XIISecondProviso;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // The handler's sender is whichever of the four boxes changed. Logic that depends
                // on sender has to handle each of them.
                EventHandler value_TextChanged = new EventHandler(this.txtOSbnksaving_TextChanged);
                if (this._txtIntrstSec10XIISecondProviso != null)
                {
                    this._txtIntrstSec10XIISecondProviso.TextChanged -= value_TextChanged;
                }

                this._txtIntrstSec10XIISecondProviso = value;
                if (this._txtIntrstSec10XIISecondProviso != null)
                {
                    this._txtIntrstSec10XIISecondProviso.TextChanged += value_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtIntrstSec10XIIFirstProviso
        {
            get
            {
                return this._txtIntrstSec10XIIFirstProviso;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value_TextChanged = new EventHandler(this.txtOSbnksaving_TextChanged);
                if (this._txtIntrstSec10XIIFirstProviso != null)
                {
                    this._txtIntrstSec10XIIFirstProviso.TextChanged -= value_TextChanged;
                }

                this._txtIntrstSec10XIIFirstProviso = value;
                if (this._txtIntrstSec10XIIFirstProviso != null)
                {
                    this._txtIntrstSec10XIIFirstProviso.TextChanged += value_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtIntrstSec10XISecondProviso
        {
            get
            {
                return this._txtIntrstSec10XISecondProviso;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value_TextChanged = new EventHandler(this.txtOSbnksaving_TextChanged);
                if (this._txtIntrstSec10XISecondProviso != null)
                {
                    this._txtIntrstSec10XISecondProviso.TextChanged -= value_TextChanged;
                }

                this._txtIntrstSec10XISecondProviso = value;
                if (this._txtIntrstSec10XISecondProviso != null)
                {
                    this._txtIntrstSec10XISecondProviso.TextChanged += value_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtIntrstSec10XIFirstProviso
        {
            get
            {
                return this._txtIntrstSec10XIFirstProviso;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value_TextChanged = new EventHandler(this.txtOSbnksaving_TextChanged);
                if (this._txtIntrstSec10XIFirstProviso != null)
                {
                    this._txtIntrstSec10XIFirstProviso.TextChanged -= value_TextChanged;
                }

                this._txtIntrstSec10XIFirstProviso = value;
                if (this._txtIntrstSec10XIFirstProviso != null)
                {
                    this._txtIntrstSec10XIFirstProviso.TextChanged += value_TextChanged;
                }
            }
        }

        /// <summary>
        /// A FarPoint Spread grid raises Change when a cell edit is committed. sprOS89A_Change is
        /// moved with the grid in the same detach-then-attach way as the text boxes.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprOS89A
        {
            get
            {
                return this._sprOS89A;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // A method-group -= works here because delegate equality compares the target and
                // the method, so no stored delegate is needed.
                if (this._sprOS89A != null)
                {
                    this._sprOS89A.Change -= this.sprOS89A_Change;
                }

                this._sprOS89A = value;
                if (this._sprOS89A != null)
                {
                    this._sprOS89A.Change += this.sprOS89A_Change;
                }
            }
        }

        /// <summary>
        /// This sheet view has no events. Cell changes are caught through the Change event on the
        /// sprOS89A grid itself.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprOS89A_Sheet1
        {
            get
            {
                return this._sprOS89A_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._sprOS89A_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label426
        {
            get
            {
                return this._Label426;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label426 = value;
            }
        }

        /// <summary>
        /// Both notified-89A boxes run txtFamilyPension_TextChanged, so an edit in either one
        /// causes the same recalculation.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtOSOthNotified89A
        {
            get
            {
                return this._txtOSOthNotified89A;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value_TextChanged = new EventHandler(this.txtFamilyPension_TextChanged);
                if (this._txtOSOthNotified89A != null)
                {
                    this._txtOSOthNotified89A.TextChanged -= value_TextChanged;
                }

                this._txtOSOthNotified89A = value;
                if (this._txtOSOthNotified89A != null)
                {
                    this._txtOSOthNotified89A.TextChanged += value_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label427
        {
            get
            {
                return this._Label427;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label427 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtOSNotified89A
        {
            get
            {
                return this._txtOSNotified89A;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value_TextChanged = new EventHandler(this.txtFamilyPension_TextChanged);
                if (this._txtOSNotified89A != null)
                {
                    this._txtOSNotified89A.TextChanged -= value_TextChanged;
                }

                this._txtOSNotified89A = value;
                if (this._txtOSNotified89A != null)
                {
                    this._txtOSNotified89A.TextChanged += value_TextChanged;
                }
            }
        }

        /// <summary>
        /// txtIntExp57 is wired to txtExpensesSec57_TextChanged. Its edits recalculate through that
        /// handler.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtIntExp57
        {
            get
            {
                return this._txtIntExp57;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value_TextChanged = new EventHandler(this.txtExpensesSec57_TextChanged);
                if (this._txtIntExp57 != null)
                {
                    this._txtIntExp57.TextChanged -= value_TextChanged;
                }

                this._txtIntExp57 = value;
                if (this._txtIntExp57 != null)
                {
                    this._txtIntExp57.TextChanged += value_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label428
        {
            get
            {
                return this._Label428;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label428 = value;
            }
        }

        /// <summary>
        /// No handler is wired, so editing txtUsrIntExp57 on its own starts no recalculation,
        /// unlike txtIntExp57.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtUsrIntExp57
        {
            get
            {
                return this._txtUsrIntExp57;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._txtUsrIntExp57 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label400
        {
            get
            {
                return this._Label400;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label400 = value;
            }
        }

        /// <summary>
        /// This box shares txtOtherGrossIncome_TextChanged, so an edit here recalculates through
        /// that handler.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtIncreliefus89AOS
        {
            get
            {
                return this._txtIncreliefus89AOS;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value_TextChanged = new EventHandler(this.txtOtherGrossIncome_TextChanged);
                if (this._txtIncreliefus89AOS != null)
                {
                    this._txtIncreliefus89AOS.TextChanged -= value_TextChanged;
                }

                this._txtIncreliefus89AOS = value;
                if (this._txtIncreliefus89AOS != null)
                {
                    this._txtIncreliefus89AOS.TextChanged += value_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label446
        {
            get
            {
                return this._Label446;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label446 = value;
            }
        }

        /// <summary>
        /// No event is wired, so this box is updated from elsewhere and never triggers a
        /// recalculation itself.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtTaxDeferredPayableCY
        {
            get
            {
                return this._txtTaxDeferredPayableCY;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._txtTaxDeferredPayableCY = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label450
        {
            get
            {
                return this._Label450;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label450 = value;
            }
        }

        /// <summary>
        /// This is a plain wrapper around the tab page. Replacing it does not move its child
        /// controls.
        /// </summary>
        internal virtual System.Windows.Forms.TabPage TabPage23
        {
            get
            {
                return this._TabPage23;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._TabPage23 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label451
        {
            get
            {
                return this._Label451;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label451 = value;
            }
        }
    }
}
