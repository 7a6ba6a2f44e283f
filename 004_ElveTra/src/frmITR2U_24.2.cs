/*
 * Wraps the form's text boxes and labels in properties so that assigning a control also moves its
 * TextChanged subscriptions from the old control to the new one. Many text boxes share one
 * handler, so a change in any box of a group runs the same recalculation routine. Labels and a few
 * boxes are plain stores with no event wiring. Each setter is marked Synchronized, so it locks the
 * form instance while it swaps the backing field and rewires the handler. Assigning null detaches
 * the handler from the old control and leaves nothing subscribed.
 */
using ElvaTec;
using System;
using System.CodeDom.Compiler;
using System.Diagnostics.CodeAnalysis;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
namespace ElveTra;
public partial class frmITR2U_24 : Form
{
    /// <summary>
    /// Edits to this box run txtTotal_TextChanged, a handler named after a different box, so
    /// whatever that routine does also runs when this value changes.
    /// </summary>
    internal virtual TextBox txtLossesOfCurrentYear
    {
        get
        {
            return _txtLossesOfCurrentYear;
        }
        // Synchronized on an instance setter locks the form object for the whole body, so two
        // threads cannot interleave the detach, assign and attach steps and leave a handler on the
        // wrong control.
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            // Cached in a local so the same method is removed and added. Delegate equality
            // compares target and method, so a fresh delegate built from the same method still
            // matches on removal.
            EventHandler eventHandler = txtTotal_TextChanged;
            // The local has the property's name and hides it inside this block. Every read here
            // goes to the old control in the backing field, not back through the property.
            TextBox txtLossesOfCurrentYear = _txtLossesOfCurrentYear;
            if (txtLossesOfCurrentYear != null)
            {
                // Detaching first means a replaced control no longer fires the handler. Without
                // this step, a discarded box could still trigger recalculation when its text
                // changed.
                txtLossesOfCurrentYear.TextChanged -= eventHandler;
            }
            // Stores the new control before wiring. The handler is attached to whatever ends up in
            // the field, including the same control that was just detached.
            _txtLossesOfCurrentYear = value;
            txtLossesOfCurrentYear = _txtLossesOfCurrentYear;
            // A null value, as when the form tears down its controls, skips wiring and leaves the
            // field null.
            if (txtLossesOfCurrentYear != null)
            {
                // Because the handler is detached first, assigning the same control twice still
                // leaves exactly one subscription. Two assignments of box X give detach, attach,
                // detach, attach, and X ends with one handler.
                txtLossesOfCurrentYear.TextChanged += eventHandler;
            }
        }
    }

    /// <summary>
    /// Changes here call txtSalIncome_TextChanged, the handler named for the salary box, so this
    /// box feeds the same routine as that one.
    /// </summary>
    internal virtual TextBox txtTotalOtherSourceIncome
    {
        get
        {
            return _txtTotalOtherSourceIncome;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            // The handler named for another box, taken as a delegate bound to this form, is what
            // runs on each TextChanged of this box.
            EventHandler eventHandler = txtSalIncome_TextChanged;
            TextBox txtTotalOtherSourceIncome = _txtTotalOtherSourceIncome;
            if (txtTotalOtherSourceIncome != null)
            {
                txtTotalOtherSourceIncome.TextChanged -= eventHandler;
            }
            _txtTotalOtherSourceIncome = value;
            txtTotalOtherSourceIncome = _txtTotalOtherSourceIncome;
            if (txtTotalOtherSourceIncome != null)
            {
                txtTotalOtherSourceIncome.TextChanged += eventHandler;
            }
        }
    }

    /// <summary>
    /// Shares txtOtherIncome_TextChanged with txtOtherIncome below, so an edit in either box runs
    /// the same routine.
    /// </summary>
    internal virtual TextBox txtRaceHorseIncome
    {
        get
        {
            return _txtRaceHorseIncome;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            // The handler is chosen by method, not by sender. It is the same delegate the
            // other-income box uses, so the routine cannot tell the two boxes apart unless it
            // inspects the sender argument.
            EventHandler eventHandler = txtOtherIncome_TextChanged;
            TextBox txtRaceHorseIncome = _txtRaceHorseIncome;
            if (txtRaceHorseIncome != null)
            {
                txtRaceHorseIncome.TextChanged -= eventHandler;
            }
            _txtRaceHorseIncome = value;
            txtRaceHorseIncome = _txtRaceHorseIncome;
            if (txtRaceHorseIncome != null)
            {
                txtRaceHorseIncome.TextChanged += eventHandler;
            }
        }
    }

    /// <summary>
    /// The only box in this file wired to txtIncSplRate_TextChanged, so that routine runs for edits
    /// to this box alone.
    /// </summary>
    internal virtual TextBox txtIncSplRate
    {
        get
        {
            return _txtIncSplRate;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler eventHandler = txtIncSplRate_TextChanged;
            TextBox txtIncSplRate = _txtIncSplRate;
            if (txtIncSplRate != null)
            {
                txtIncSplRate.TextChanged -= eventHandler;
            }
            _txtIncSplRate = value;
            txtIncSplRate = _txtIncSplRate;
            if (txtIncSplRate != null)
            {
                txtIncSplRate.TextChanged += eventHandler;
            }
        }
    }

    /// <summary>
    /// Second box bound to txtOtherIncome_TextChanged. The handler's own box and the race-horse box
    /// both raise it.
    /// </summary>
    internal virtual TextBox txtOtherIncome
    {
        get
        {
            return _txtOtherIncome;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            // Same detach-then-attach order as the other setters. Skipping the removal would leave
            // the old control still calling this handler after it is replaced.
            EventHandler eventHandler = txtOtherIncome_TextChanged;
            TextBox txtOtherIncome = _txtOtherIncome;
            if (txtOtherIncome != null)
            {
                txtOtherIncome.TextChanged -= eventHandler;
            }
            _txtOtherIncome = value;
            txtOtherIncome = _txtOtherIncome;
            if (txtOtherIncome != null)
            {
                txtOtherIncome.TextChanged += eventHandler;
            }
        }
    }

    /// <summary>
    /// Plain store with no event wiring. Text changes in this box run no handler through this
    /// property, so setting its text inside a handler does not start further recalculation here.
    /// </summary>
    internal virtual TextBox txtAggregateIncome
    {
        get
        {
            return _txtAggregateIncome;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            // No subscription is moved, so any handler attached elsewhere to the old control stays
            // on it.
            _txtAggregateIncome = value;
        }
    }

    /// <summary>
    /// Shares txtBalanceTotalIncome_TextChanged with txtSchSITotalIncome, so both boxes lead into
    /// one routine.
    /// </summary>
    internal virtual TextBox txtAgriIncome
    {
        get
        {
            return _txtAgriIncome;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            // The delegate targets a handler named after a third box, not after either box that
            // raises it.
            EventHandler eventHandler = txtBalanceTotalIncome_TextChanged;
            TextBox txtAgriIncome = _txtAgriIncome;
            if (txtAgriIncome != null)
            {
                txtAgriIncome.TextChanged -= eventHandler;
            }
            _txtAgriIncome = value;
            txtAgriIncome = _txtAgriIncome;
            if (txtAgriIncome != null)
            {
                txtAgriIncome.TextChanged += eventHandler;
            }
        }
    }

    /// <summary>
    /// Second member of the group bound to txtBalanceTotalIncome_TextChanged. Edits here run the
    /// same routine as edits in txtAgriIncome.
    /// </summary>
    internal virtual TextBox txtSchSITotalIncome
    {
        get
        {
            return _txtSchSITotalIncome;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler eventHandler = txtBalanceTotalIncome_TextChanged;
            TextBox txtSchSITotalIncome = _txtSchSITotalIncome;
            if (txtSchSITotalIncome != null)
            {
                txtSchSITotalIncome.TextChanged -= eventHandler;
            }
            _txtSchSITotalIncome = value;
            txtSchSITotalIncome = _txtSchSITotalIncome;
            if (txtSchSITotalIncome != null)
            {
                txtSchSITotalIncome.TextChanged += eventHandler;
            }
        }
    }

    /// <summary>
    /// The labels from here on are simple get/set pairs. They carry no events, and the lock only
    /// guards the field assignment.
    /// </summary>
    internal virtual Label Label95
    {
        get
        {
            return _Label95;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label95 = value;
        }
    }

    internal virtual Label Label94
    {
        get
        {
            return _Label94;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label94 = value;
        }
    }

    internal virtual Label Label93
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

    internal virtual Label Label92
    {
        get
        {
            return _Label92;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label92 = value;
        }
    }

    internal virtual Label Label91
    {
        get
        {
            return _Label91;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label91 = value;
        }
    }

    internal virtual Label Label90
    {
        get
        {
            return _Label90;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label90 = value;
        }
    }

    internal virtual Label Label89
    {
        get
        {
            return _Label89;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label89 = value;
        }
    }

    internal virtual Label Label88
    {
        get
        {
            return _Label88;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label88 = value;
        }
    }

    internal virtual Label Label87
    {
        get
        {
            return _Label87;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label87 = value;
        }
    }

    internal virtual Label Label86
    {
        get
        {
            return _Label86;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label86 = value;
        }
    }

    internal virtual Label Label84
    {
        get
        {
            return _Label84;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label84 = value;
        }
    }

    internal virtual Label Label83
    {
        get
        {
            return _Label83;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label83 = value;
        }
    }

    internal virtual Label Label82
    {
        get
        {
            return _Label82;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label82 = value;
        }
    }

    internal virtual Label Label81
    {
        get
        {
            return _Label81;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label81 = value;
        }
    }

    internal virtual Label Label80
    {
        get
        {
            return _Label80;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label80 = value;
        }
    }

    /// <summary>
    /// Same plain pattern as the labels above, with no event handler.
    /// </summary>
    internal virtual Label Label107
    {
        get
        {
            return _Label107;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label107 = value;
        }
    }

    internal virtual Label Label106
    {
        get
        {
            return _Label106;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label106 = value;
        }
    }

    internal virtual Label Label105
    {
        get
        {
            return _Label105;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label105 = value;
        }
    }

    internal virtual Label Label104
    {
        get
        {
            return _Label104;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label104 = value;
        }
    }

    internal virtual Label Label103
    {
        get
        {
            return _Label103;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label103 = value;
        }
    }

    internal virtual Label Label101
    {
        get
        {
            return _Label101;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label101 = value;
        }
    }

    internal virtual Label Label100
    {
        get
        {
            return _Label100;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label100 = value;
        }
    }

    internal virtual Label Label99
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

    internal virtual Label Label98
    {
        get
        {
            return _Label98;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label98 = value;
        }
    }

    internal virtual Label Label97
    {
        get
        {
            return _Label97;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label97 = value;
        }
    }

    /// <summary>
    /// One of three boxes, with txtInt234B and txtInt234A, that all raise txtInt234A_TextChanged.
    /// </summary>
    internal virtual TextBox txtInt234C
    {
        get
        {
            return _txtInt234C;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            // All three boxes use one delegate method, so a change in any of the three runs the
            // same routine once per change event.
            EventHandler eventHandler = txtInt234A_TextChanged;
            TextBox txtInt234C = _txtInt234C;
            if (txtInt234C != null)
            {
                txtInt234C.TextChanged -= eventHandler;
            }
            _txtInt234C = value;
            txtInt234C = _txtInt234C;
            if (txtInt234C != null)
            {
                txtInt234C.TextChanged += eventHandler;
            }
        }
    }

    /// <summary>
    /// Second of the three boxes bound to txtInt234A_TextChanged.
    /// </summary>
    internal virtual TextBox txtInt234B
    {
        get
        {
            return _txtInt234B;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler eventHandler = txtInt234A_TextChanged;
            TextBox txtInt234B = _txtInt234B;
            if (txtInt234B != null)
            {
                txtInt234B.TextChanged -= eventHandler;
            }
            _txtInt234B = value;
            txtInt234B = _txtInt234B;
            if (txtInt234B != null)
            {
                txtInt234B.TextChanged += eventHandler;
            }
        }
    }

    /// <summary>
    /// The box the shared handler is named after. Its wiring is identical to the other two.
    /// </summary>
    internal virtual TextBox txtInt234A
    {
        get
        {
            return _txtInt234A;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler eventHandler = txtInt234A_TextChanged;
            TextBox txtInt234A = _txtInt234A;
            if (txtInt234A != null)
            {
                txtInt234A.TextChanged -= eventHandler;
            }
            _txtInt234A = value;
            txtInt234A = _txtInt234A;
            if (txtInt234A != null)
            {
                txtInt234A.TextChanged += eventHandler;
            }
        }
    }

    /// <summary>
    /// One of three relief boxes, with txtRelief90 and txtRelief89, that share
    /// txtRelief89_TextChanged.
    /// </summary>
    internal virtual TextBox txtRelief91
    {
        get
        {
            return _txtRelief91;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            // The local is named txtRelief, not after the property, but it plays the same role: it
            // holds the old control for detaching and then the new one for attaching.
            EventHandler eventHandler = txtRelief89_TextChanged;
            TextBox txtRelief = _txtRelief91;
            if (txtRelief != null)
            {
                txtRelief.TextChanged -= eventHandler;
            }
            _txtRelief91 = value;
            txtRelief = _txtRelief91;
            if (txtRelief != null)
            {
                txtRelief.TextChanged += eventHandler;
            }
        }
    }

    /// <summary>
    /// Second relief box bound to txtRelief89_TextChanged.
    /// </summary>
    internal virtual TextBox txtRelief90
    {
        get
        {
            return _txtRelief90;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler eventHandler = txtRelief89_TextChanged;
            TextBox txtRelief = _txtRelief90;
            if (txtRelief != null)
            {
                txtRelief.TextChanged -= eventHandler;
            }
            _txtRelief90 = value;
            txtRelief = _txtRelief90;
            if (txtRelief != null)
            {
                txtRelief.TextChanged += eventHandler;
            }
        }
    }

    /// <summary>
    /// The relief box the shared handler is named after.
    /// </summary>
    internal virtual TextBox txtRelief89
    {
        get
        {
            return _txtRelief89;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler eventHandler = txtRelief89_TextChanged;
            TextBox txtRelief = _txtRelief89;
            if (txtRelief != null)
            {
                txtRelief.TextChanged -= eventHandler;
            }
            _txtRelief89 = value;
            txtRelief = _txtRelief89;
            if (txtRelief != null)
            {
                txtRelief.TextChanged += eventHandler;
            }
        }
    }

    /// <summary>
    /// Plain label store with no event wiring.
    /// </summary>
    internal virtual Label Label110
    {
        get
        {
            return _Label110;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label110 = value;
        }
    }

    /// <summary>
    /// Bound only to its own txtGrossTaxLiability_TextChanged handler.
    /// </summary>
    internal virtual TextBox txtGrossTaxLiability
    {
        get
        {
            return _txtGrossTaxLiability;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler eventHandler = txtGrossTaxLiability_TextChanged;
            TextBox txtGrossTaxLiability = _txtGrossTaxLiability;
            if (txtGrossTaxLiability != null)
            {
                txtGrossTaxLiability.TextChanged -= eventHandler;
            }
            _txtGrossTaxLiability = value;
            txtGrossTaxLiability = _txtGrossTaxLiability;
            if (txtGrossTaxLiability != null)
            {
                txtGrossTaxLiability.TextChanged += eventHandler;
            }
        }
    }

    /// <summary>
    /// Bound only to txtEduCess_TextChanged.
    /// </summary>
    internal virtual TextBox txtEduCess
    {
        get
        {
            return _txtEduCess;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler eventHandler = txtEduCess_TextChanged;
            TextBox txtEduCess = _txtEduCess;
            if (txtEduCess != null)
            {
                txtEduCess.TextChanged -= eventHandler;
            }
            _txtEduCess = value;
            txtEduCess = _txtEduCess;
            if (txtEduCess != null)
            {
                txtEduCess.TextChanged += eventHandler;
            }
        }
    }

    /// <summary>
    /// Bound only to txtTaxPayableOnTotalIncome_TextChanged.
    /// </summary>
    internal virtual TextBox txtTaxPayableOnTotalIncome
    {
        get
        {
            return _txtTaxPayableOnTotalIncome;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler eventHandler = txtTaxPayableOnTotalIncome_TextChanged;
            TextBox txtTaxPayableOnTotalIncome = _txtTaxPayableOnTotalIncome;
            if (txtTaxPayableOnTotalIncome != null)
            {
                txtTaxPayableOnTotalIncome.TextChanged -= eventHandler;
            }
            _txtTaxPayableOnTotalIncome = value;
            txtTaxPayableOnTotalIncome = _txtTaxPayableOnTotalIncome;
            if (txtTaxPayableOnTotalIncome != null)
            {
                txtTaxPayableOnTotalIncome.TextChanged += eventHandler;
            }
        }
    }

    /// <summary>
    /// One of three boxes, with txtSplRateTax and txtNormalRateTax, that all raise
    /// txtNormalRateTax_TextChanged.
    /// </summary>
    internal virtual TextBox txtRebate
    {
        get
        {
            return _txtRebate;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            // A handler named for a different box, so this box's edits share the normal-rate box's
            // routine.
            EventHandler eventHandler = txtNormalRateTax_TextChanged;
            TextBox txtRebate = _txtRebate;
            if (txtRebate != null)
            {
                txtRebate.TextChanged -= eventHandler;
            }
            _txtRebate = value;
            txtRebate = _txtRebate;
            if (txtRebate != null)
            {
                txtRebate.TextChanged += eventHandler;
            }
        }
    }

    /// <summary>
    /// Second of the boxes bound to txtNormalRateTax_TextChanged.
    /// </summary>
    internal virtual TextBox txtSplRateTax
    {
        get
        {
            return _txtSplRateTax;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler eventHandler = txtNormalRateTax_TextChanged;
            TextBox txtSplRateTax = _txtSplRateTax;
            if (txtSplRateTax != null)
            {
                txtSplRateTax.TextChanged -= eventHandler;
            }
            _txtSplRateTax = value;
            txtSplRateTax = _txtSplRateTax;
            if (txtSplRateTax != null)
            {
                txtSplRateTax.TextChanged += eventHandler;
            }
        }
    }

    /// <summary>
    /// The box the shared handler is named after.
    /// </summary>
    internal virtual TextBox txtNormalRateTax
    {
        get
        {
            return _txtNormalRateTax;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler eventHandler = txtNormalRateTax_TextChanged;
            TextBox txtNormalRateTax = _txtNormalRateTax;
            if (txtNormalRateTax != null)
            {
                txtNormalRateTax.TextChanged -= eventHandler;
            }
            _txtNormalRateTax = value;
            txtNormalRateTax = _txtNormalRateTax;
            if (txtNormalRateTax != null)
            {
                txtNormalRateTax.TextChanged += eventHandler;
            }
        }
    }

    /// <summary>
    /// Shares txtAdvTaxPaid_TextChanged with txtAdvTaxPaid, so a change in either box runs one
    /// routine.
    /// </summary>
    internal virtual TextBox txtTDSPaid
    {
        get
        {
            return _txtTDSPaid;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            // The delegate is the advance-tax handler, not a handler named for this box.
            EventHandler eventHandler = txtAdvTaxPaid_TextChanged;
            TextBox txtTDSPaid = _txtTDSPaid;
            if (txtTDSPaid != null)
            {
                txtTDSPaid.TextChanged -= eventHandler;
            }
            _txtTDSPaid = value;
            txtTDSPaid = _txtTDSPaid;
            if (txtTDSPaid != null)
            {
                txtTDSPaid.TextChanged += eventHandler;
            }
        }
    }

    /// <summary>
    /// The box that gives the shared handler its name.
    /// </summary>
    internal virtual TextBox txtAdvTaxPaid
    {
        get
        {
            return _txtAdvTaxPaid;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler eventHandler = txtAdvTaxPaid_TextChanged;
            TextBox txtAdvTaxPaid = _txtAdvTaxPaid;
            if (txtAdvTaxPaid != null)
            {
                txtAdvTaxPaid.TextChanged -= eventHandler;
            }
            _txtAdvTaxPaid = value;
            txtAdvTaxPaid = _txtAdvTaxPaid;
            if (txtAdvTaxPaid != null)
            {
                txtAdvTaxPaid.TextChanged += eventHandler;
            }
        }
    }

    /// <summary>
    /// Bound only to txtAggregateLiability_TextChanged.
    /// </summary>
    internal virtual TextBox txtAggregateLiability
    {
        get
        {
            return _txtAggregateLiability;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler eventHandler = txtAggregateLiability_TextChanged;
            TextBox txtAggregateLiability = _txtAggregateLiability;
            if (txtAggregateLiability != null)
            {
                txtAggregateLiability.TextChanged -= eventHandler;
            }
            _txtAggregateLiability = value;
            txtAggregateLiability = _txtAggregateLiability;
            if (txtAggregateLiability != null)
            {
                txtAggregateLiability.TextChanged += eventHandler;
            }
        }
    }

    /// <summary>
    /// Bound only to txtTotalInterest_TextChanged.
    /// </summary>
    internal virtual TextBox txtTotalInterest
    {
        get
        {
            return _txtTotalInterest;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler eventHandler = txtTotalInterest_TextChanged;
            TextBox txtTotalInterest = _txtTotalInterest;
            if (txtTotalInterest != null)
            {
                txtTotalInterest.TextChanged -= eventHandler;
            }
            _txtTotalInterest = value;
            txtTotalInterest = _txtTotalInterest;
            if (txtTotalInterest != null)
            {
                txtTotalInterest.TextChanged += eventHandler;
            }
        }
    }

    /// <summary>
    /// Bound only to txtNetTaxLiability_TextChanged.
    /// </summary>
    internal virtual TextBox txtNetTaxLiability
    {
        get
        {
            return _txtNetTaxLiability;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler eventHandler = txtNetTaxLiability_TextChanged;
            TextBox txtNetTaxLiability = _txtNetTaxLiability;
            if (txtNetTaxLiability != null)
            {
                txtNetTaxLiability.TextChanged -= eventHandler;
            }
            _txtNetTaxLiability = value;
            txtNetTaxLiability = _txtNetTaxLiability;
            if (txtNetTaxLiability != null)
            {
                txtNetTaxLiability.TextChanged += eventHandler;
            }
        }
    }

    /// <summary>
    /// The only property in this file that wires two handlers to one box.
    /// </summary>
    internal virtual TextBox txtTotalRelief
    {
        get
        {
            return _txtTotalRelief;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            // Subscribed first, so on each TextChanged it runs before the second handler. A
            // multicast event calls its handlers in the order they were added.
            EventHandler eventHandler = txtTotalRelief_TextChanged;
            // Added after the first handler, so it sees any state the first one has already
            // changed.
            EventHandler eventHandler2 = txtTaxPayable115JD_TextChanged;
            TextBox txtTotalRelief = _txtTotalRelief;
            if (txtTotalRelief != null)
            {
                // Both handlers come off the old control, so a replaced box fires neither of them.
                txtTotalRelief.TextChanged -= eventHandler;
                txtTotalRelief.TextChanged -= eventHandler2;
            }
            // The new control is stored before either handler is attached, the same as in the
            // single-handler setters.
            _txtTotalRelief = value;
            txtTotalRelief = _txtTotalRelief;
            if (txtTotalRelief != null)
            {
                // Attached in this order to keep txtTotalRelief_TextChanged ahead of
                // txtTaxPayable115JD_TextChanged. Swapping the two lines would reverse the order
                // they run in.
                txtTotalRelief.TextChanged += eventHandler;
                // Because both are detached first, reassigning the same box still leaves one
                // subscription of each handler.
                txtTotalRelief.TextChanged += eventHandler2;
            }
        }
    }

    /// <summary>
    /// Plain store with no event wiring. Changing this box's text runs no handler through this
    /// property.
    /// </summary>
    internal virtual TextBox txtRefund
    {
        get
        {
            return _txtRefund;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _txtRefund = value;
        }
    }

    /// <summary>
    /// Plain store with no event wiring, like txtRefund.
    /// </summary>
    internal virtual TextBox txtTaxPayable
    {
        get
        {
            return _txtTaxPayable;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _txtTaxPayable = value;
        }
    }

    /// <summary>
    /// Bound only to txtTotalTaxesPaid_TextChanged.
    /// </summary>
    internal virtual TextBox txtTotalTaxesPaid
    {
        get
        {
            return _txtTotalTaxesPaid;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            // The same detach, assign, attach order as the other setters. Without it, reassigning
            // the box could leave a stale subscription on the old control or a second one on the
            // new.
            EventHandler eventHandler = txtTotalTaxesPaid_TextChanged;
            TextBox txtTotalTaxesPaid = _txtTotalTaxesPaid;
            if (txtTotalTaxesPaid != null)
            {
                txtTotalTaxesPaid.TextChanged -= eventHandler;
            }
            _txtTotalTaxesPaid = value;
            txtTotalTaxesPaid = _txtTotalTaxesPaid;
            if (txtTotalTaxesPaid != null)
            {
                txtTotalTaxesPaid.TextChanged += eventHandler;
            }
        }
    }
}
