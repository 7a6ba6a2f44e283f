/*
 * Wraps some of the form's input controls (text boxes, a combo box and a spread grid) in
 * properties so that each change-notification handler follows whichever control instance is
 * currently assigned. Each setter unhooks the handler from the control it held before, stores the
 * new reference in the backing field, and hooks the same handler onto the new control when it is
 * not null. Several controls share one handler, so editing any of them triggers the same method.
 * Getters just return the backing field. Setters are marked Synchronized, so concurrent
 * assignments on one form instance cannot interleave their detach and attach steps.
 */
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
namespace ElveTra
{
    public partial class frmITR2_26 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Setting this property moves the TextChanged subscription to the new text box. Assigning
        /// null leaves no control hooked, and reading the property then returns null.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtHealthInsPremSlfFam
        {
            get
            {
                return this._txtHealthInsPremSlfFam;
            }

            // Synchronized makes the runtime lock on this form instance for the whole setter. That
            // keeps the field update and the handler swap together as one step. The getter has no
            // such lock, so it can run while an assignment is in progress.
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // A fresh delegate is built on each call. Removal still works because two
                // EventHandler delegates for the same target and method compare equal, so -= finds
                // the one that an earlier set added.
                EventHandler value_TextChanged = new EventHandler(this.txtHealthInsPremSlfFam_TextChanged);
                // The old control is unhooked first so it stops calling the handler after it is
                // replaced. Assigning the same control again removes its subscription and then
                // adds it back, so it still has one subscription, not two.
                if (this._txtHealthInsPremSlfFam != null)
                {
                    this._txtHealthInsPremSlfFam.TextChanged -= value_TextChanged;
                }

                // The field must be updated before the attach step below, because that step reads
                // the field and not the incoming value.
                this._txtHealthInsPremSlfFam = value;
                // A null assignment skips this step, so clearing the property only detaches the
                // handler.
                if (this._txtHealthInsPremSlfFam != null)
                {
                    this._txtHealthInsPremSlfFam.TextChanged += value_TextChanged;
                }
            }
        }

        /// <summary>
        /// Same swap pattern as the text boxes, but it follows SelectedIndexChanged. The handler
        /// runs when the selected item changes, not when text is typed into the combo box.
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
                // Built on every set for the same reason as in the text box setters. Delegate
                // equality lets -= match the delegate that the previous assignment added.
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
        /// Hooks TextChanged on the assigned text box to txtDividendsIncome_TextChanged. No other
        /// property here uses that handler.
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
        /// Hooks the text box to txtDividend22e_TextChanged. It has its own handler, separate from
        /// the one used by txtDividendsIncome.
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

        /// <summary>
        /// This box does not get a handler of its own. It reuses txtTaxInc17_TextChanged, the same
        /// one as txtTaxInc17 below, so typing in either box runs the same method.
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
                // The delegate points at txtTaxInc17_TextChanged even though this property wraps
                // _txtTaxDeferred17. If the handler needs to tell the two boxes apart, its sender
                // argument is the only thing that differs.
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
        /// Shares txtTaxInc17_TextChanged with txtTaxDeferred17. Changing the handler affects both
        /// boxes.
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
                // Each of the two properties adds and removes its own delegate instance. Detaching
                // one box therefore leaves the other box's subscription in place.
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

        /// <summary>
        /// Edits here run txtTotalGrossSalary_TextChanged rather than a handler named after this
        /// box. A change in this field therefore triggers the same work as that salary handler.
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
                // Any change to which handler this box uses must be made in both the -= and +=
                // lines together. Both use this single delegate.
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

        /// <summary>
        /// This is the first of four interest text boxes whose TextChanged events all go to
        /// txtOSbnksaving_TextChanged. Typing in any of the four, or in whatever box that handler
        /// was written for, runs the same code.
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
                // Because all four boxes share one target method, the handler sees only the sender
                // to tell which box changed.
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

        /// <summary>
        /// Shares txtOSbnksaving_TextChanged with the other three interest boxes, using the same
        /// detach-then-attach steps.
        /// </summary>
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

        /// <summary>
        /// This is the third box wired to txtOSbnksaving_TextChanged. Replacing it leaves the other
        /// three subscriptions untouched.
        /// </summary>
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

        /// <summary>
        /// This is the last of the four interest boxes sharing txtOSbnksaving_TextChanged.
        /// </summary>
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
        /// Follows the grid's Change event instead of TextChanged. The handler is given as a method
        /// group, so the compiler converts it to the event's own delegate type rather than
        /// EventHandler.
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
                // Each method-group conversion makes a new delegate, but it compares equal to the
                // one added earlier. This lets -= remove the old grid's subscription.
                if (this._sprOS89A != null)
                {
                    this._sprOS89A.Change -= this.sprOS89A_Change;
                }

                // As with the text boxes, the field is set before the attach step that reads it.
                this._sprOS89A = value;
                if (this._sprOS89A != null)
                {
                    this._sprOS89A.Change += this.sprOS89A_Change;
                }
            }
        }

        /// <summary>
        /// TextChanged here goes to txtFamilyPension_TextChanged, which is shared with
        /// txtOSNotified89A below.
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
                // Both 89A other-source boxes use this one handler, so a change in either box
                // starts the same follow-up work.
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

        /// <summary>
        /// Shares txtFamilyPension_TextChanged with txtOSOthNotified89A. Each property still
        /// manages only its own subscription.
        /// </summary>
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
        /// Edits here run txtExpensesSec57_TextChanged. This box is hooked to that handler rather
        /// than to one of its own.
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
                // Swapping the control moves this txtExpensesSec57_TextChanged subscription from
                // the old box to the new one.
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

        /// <summary>
        /// TextChanged on this box goes to txtOtherGrossIncome_TextChanged. It is a different
        /// handler from the one txtIncreliefus89A uses, even though the names are close.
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
                // The detach step matters when a new control is assigned. Without it, the old box
                // would keep calling txtOtherGrossIncome_TextChanged even though the property no
                // longer returns it.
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
    }
}
