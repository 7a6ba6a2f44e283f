/*
 * Wraps each control of the form in a property over its backing field, so that assigning a control
 * keeps its change handler attached to whichever instance is current. Each text box that has a
 * handler follows the same setter steps: take the form's lock, detach the handler from the old
 * box, store the new box, then attach the handler to it. Several boxes share one handler, so an
 * edit in any box of such a group runs the same method of this form, for example the three
 * interest boxes or the TDS and advance tax pair. Labels and a few text boxes have plain setters
 * that only store the reference, so their edits start no handler through this wiring. Getters only
 * read the field and take no lock.
 */
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;


namespace ElveTra
{
    public partial class frmITR2U_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Any assignment moves txtTotal_TextChanged from the old box to the new one, so the form
        /// holds exactly one subscription for this slot and edits in the losses box run that
        /// handler.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtLossesOfCurrentYear
        {
            // Reads take no lock. A reference read is atomic, so a read during a concurrent set
            // returns either the old box or the new one, never a torn value.
            get
            {
                return _txtLossesOfCurrentYear;
            }

            // Synchronized on an instance member locks on the form object itself for the whole
            // setter, so two concurrent assignments cannot interleave their detach and attach
            // steps and leave a handler on both boxes.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // A new delegate is built on each call. Removing it from the old box still works
                // because delegates over the same target and method compare equal.
                EventHandler value2 = txtTotal_TextChanged;
                TextBox textBox = _txtLossesOfCurrentYear;
                // The field is null before any box has been assigned, and after null is assigned,
                // so there is then nothing to detach.
                if (textBox != null)
                {
                    // Detaching first stops the replaced box from still running the handler on
                    // this form after it has been swapped out, and it stops the old box's event
                    // list from keeping a reference to the form.
                    textBox.TextChanged -= value2;
                }

                // Null is accepted here. Storing it leaves the handler attached to no box until a
                // real one is assigned.
                _txtLossesOfCurrentYear = value;
                // The field is read back under the same lock, so the box that gets the handler is
                // the one just stored.
                textBox = _txtLossesOfCurrentYear;
                if (textBox != null)
                {
                    // Attaching after the store means the handler runs only for text changes made
                    // from now on. Text already in the box when it is assigned raises no event, so
                    // it does not trigger the handler.
                    textBox.TextChanged += value2;
                }
            }
        }


        /// <summary>
        /// The total-other-source box is wired to txtSalIncome_TextChanged, not to a handler of its
        /// own, so edits here run the same method that handles the salary-income edits.
        /// </summary>
        internal virtual TextBox txtTotalOtherSourceIncome
        {
            get
            {
                return _txtTotalOtherSourceIncome;
            }
            // The same instance lock guards the swap as in every other setter of this form.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // This handler name differs from the property name. Any change to the wiring must
                // keep this pairing, or edits in this box will run a different handler.
                EventHandler value2 = txtSalIncome_TextChanged;
                TextBox textBox = _txtTotalOtherSourceIncome;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtTotalOtherSourceIncome = value;
                textBox = _txtTotalOtherSourceIncome;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }


        /// <summary>
        /// The race-horse income box shares txtOtherIncome_TextChanged with txtOtherIncome, so an
        /// edit in either box runs one handler. That handler therefore cannot tell from the wiring
        /// alone which of the two boxes changed, unless it inspects its sender argument.
        /// </summary>
        internal virtual TextBox txtRaceHorseIncome
        {
            get
            {
                return _txtRaceHorseIncome;
            }
            // The setter is synchronized so that the detach, store and attach steps run as one
            // unit per form instance.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtOtherIncome_TextChanged;
                TextBox textBox = _txtRaceHorseIncome;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtRaceHorseIncome = value;
                textBox = _txtRaceHorseIncome;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }


        /// <summary>
        /// The special-rate income box has a handler of its own, txtIncSplRate_TextChanged, and
        /// follows the same detach, store, attach order.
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
                // The delegate is bound to this form instance, so it keeps working on this form no
                // matter which box raised the event.
                EventHandler value2 = txtIncSplRate_TextChanged;
                TextBox textBox = _txtIncSplRate;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtIncSplRate = value;
                textBox = _txtIncSplRate;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }


        /// <summary>
        /// The other-income box runs txtOtherIncome_TextChanged, the handler it shares with
        /// txtRaceHorseIncome.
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
                // Assigning the same box twice first removes the existing subscription and then
                // adds one back, so repeated sets do not stack duplicate handler calls.
                EventHandler value2 = txtOtherIncome_TextChanged;
                TextBox textBox = _txtOtherIncome;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtOtherIncome = value;
                textBox = _txtOtherIncome;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }


        /// <summary>
        /// The setter only stores the reference and wires no TextChanged handler, so text written
        /// into the aggregate income box starts no handler through this property.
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
                _txtAggregateIncome = value;
            }
        }

        /// <summary>
        /// The agricultural income box and txtSchSITotalIncome both run
        /// txtBalanceTotalIncome_TextChanged, so a change in either box goes through one handler.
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
                // This is the same handler that txtSchSITotalIncome attaches. Detaching it here
                // removes only this box's subscription, because each box has its own TextChanged
                // event list.
                EventHandler value2 = txtBalanceTotalIncome_TextChanged;
                TextBox textBox = _txtAgriIncome;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtAgriIncome = value;
                textBox = _txtAgriIncome;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }


        /// <summary>
        /// This box is the second member of the balance-total pair that shares
        /// txtBalanceTotalIncome_TextChanged.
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
                EventHandler value2 = txtBalanceTotalIncome_TextChanged;
                TextBox textBox = _txtSchSITotalIncome;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtSchSITotalIncome = value;
                textBox = _txtSchSITotalIncome;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Label properties from here on only store the control. They subscribe to nothing, so
        /// assigning, replacing or clearing a label leaves every handler of the form unchanged.
        /// </summary>
        internal virtual Label Label95
        {
            get
            {
                return _Label95;
            }
            // Label setters still take the instance lock, so a label assignment waits while
            // another setter of the same form holds it.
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
        /// Another run of labels begins here. Like the others, each one holds a reference and wires
        /// no event.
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
        /// The three interest boxes, 234C, 234B and 234A, all run txtInt234A_TextChanged, so an
        /// edit in any one of them runs the same handler.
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
                // Binding txtInt234A_TextChanged here rather than a 234C handler is what joins
                // this box to the shared interest group.
                EventHandler value2 = txtInt234A_TextChanged;
                TextBox textBox = _txtInt234C;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtInt234C = value;
                textBox = _txtInt234C;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Second member of the interest group. It detaches and re-attaches the same shared handler
        /// as its two peers.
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
                EventHandler value2 = txtInt234A_TextChanged;
                TextBox textBox = _txtInt234B;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtInt234B = value;
                textBox = _txtInt234B;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// The 234A box supplies the name of the shared handler, but it is wired exactly like 234B
        /// and 234C.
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
                EventHandler value2 = txtInt234A_TextChanged;
                TextBox textBox = _txtInt234A;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtInt234A = value;
                textBox = _txtInt234A;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Relief boxes 91, 90 and 89 share txtRelief89_TextChanged, so a change to any of the
        /// three relief amounts runs one handler.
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
                EventHandler value2 = txtRelief89_TextChanged;
                TextBox textBox = _txtRelief91;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtRelief91 = value;
                textBox = _txtRelief91;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Middle member of the relief group, wired to the same shared handler.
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
                EventHandler value2 = txtRelief89_TextChanged;
                TextBox textBox = _txtRelief90;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtRelief90 = value;
                textBox = _txtRelief90;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// The 89 relief box gives the shared handler its name and otherwise behaves like its two
        /// peers.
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
                EventHandler value2 = txtRelief89_TextChanged;
                TextBox textBox = _txtRelief89;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtRelief89 = value;
                textBox = _txtRelief89;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Plain label holder. It stores the reference and subscribes to nothing.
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
        /// The gross tax liability box has its own handler, so a change here runs
        /// txtGrossTaxLiability_TextChanged.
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
                EventHandler value2 = txtGrossTaxLiability_TextChanged;
                TextBox textBox = _txtGrossTaxLiability;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtGrossTaxLiability = value;
                textBox = _txtGrossTaxLiability;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// The education cess box runs txtEduCess_TextChanged on each text change after assignment.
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
                EventHandler value2 = txtEduCess_TextChanged;
                TextBox textBox = _txtEduCess;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtEduCess = value;
                textBox = _txtEduCess;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Each edit of the tax payable on total income box runs
        /// txtTaxPayableOnTotalIncome_TextChanged.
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
                EventHandler value2 = txtTaxPayableOnTotalIncome_TextChanged;
                TextBox textBox = _txtTaxPayableOnTotalIncome;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtTaxPayableOnTotalIncome = value;
                textBox = _txtTaxPayableOnTotalIncome;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }


        /// <summary>
        /// The rebate box, txtSplRateTax and txtNormalRateTax all run txtNormalRateTax_TextChanged,
        /// so a change to the rebate goes through the same handler as a change to either rate tax.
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
                EventHandler value2 = txtNormalRateTax_TextChanged;
                TextBox textBox = _txtRebate;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtRebate = value;
                textBox = _txtRebate;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// The special-rate tax box is the second member of the group sharing
        /// txtNormalRateTax_TextChanged.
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
                EventHandler value2 = txtNormalRateTax_TextChanged;
                TextBox textBox = _txtSplRateTax;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtSplRateTax = value;
                textBox = _txtSplRateTax;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }


        /// <summary>
        /// The normal-rate tax box gives the shared handler its name and follows the same swap
        /// steps as the rebate and special-rate boxes.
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
                EventHandler value2 = txtNormalRateTax_TextChanged;
                TextBox textBox = _txtNormalRateTax;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtNormalRateTax = value;
                textBox = _txtNormalRateTax;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }


        /// <summary>
        /// The TDS box and txtAdvTaxPaid share txtAdvTaxPaid_TextChanged, so a change to TDS runs
        /// the same handler as a change to advance tax.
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
                EventHandler value2 = txtAdvTaxPaid_TextChanged;
                TextBox textBox = _txtTDSPaid;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtTDSPaid = value;
                textBox = _txtTDSPaid;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Advance tax box, the other member of the pair that shares txtAdvTaxPaid_TextChanged.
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
                EventHandler value2 = txtAdvTaxPaid_TextChanged;
                TextBox textBox = _txtAdvTaxPaid;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtAdvTaxPaid = value;
                textBox = _txtAdvTaxPaid;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// A change in the aggregate liability box runs txtAggregateLiability_TextChanged.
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
                EventHandler value2 = txtAggregateLiability_TextChanged;
                TextBox textBox = _txtAggregateLiability;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtAggregateLiability = value;
                textBox = _txtAggregateLiability;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// A change in the total interest box runs txtTotalInterest_TextChanged.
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
                EventHandler value2 = txtTotalInterest_TextChanged;
                TextBox textBox = _txtTotalInterest;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtTotalInterest = value;
                textBox = _txtTotalInterest;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// A change in the net tax liability box runs txtNetTaxLiability_TextChanged.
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
                EventHandler value2 = txtNetTaxLiability_TextChanged;
                TextBox textBox = _txtNetTaxLiability;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtNetTaxLiability = value;
                textBox = _txtNetTaxLiability;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// This is the only setter shown that wires two handlers to one box. Each text change in
        /// total relief runs both txtTotalRelief_TextChanged and txtTaxPayable115JD_TextChanged.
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
                EventHandler value2 = txtTotalRelief_TextChanged;
                // Both delegates are built before the lock-protected swap, so the same pair is
                // removed from the old box and added to the new one.
                EventHandler value3 = txtTaxPayable115JD_TextChanged;
                TextBox textBox = _txtTotalRelief;
                if (textBox != null)
                {
                    // Both removals must happen. If either were dropped, the old box would keep
                    // running that handler after it was replaced.
                    textBox.TextChanged -= value2;
                    textBox.TextChanged -= value3;
                }

                _txtTotalRelief = value;
                textBox = _txtTotalRelief;
                if (textBox != null)
                {
                    // Multicast delegates run in the order they were subscribed, so on each change
                    // txtTotalRelief_TextChanged runs before txtTaxPayable115JD_TextChanged.
                    // Swapping these two lines would reverse that order.
                    textBox.TextChanged += value2;
                    textBox.TextChanged += value3;
                }
            }
        }

        /// <summary>
        /// The refund box only stores the reference and wires no handler, so its text changes start
        /// no handler through this property.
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
        /// The tax payable box likewise has a plain setter, so edits in it start no handler through
        /// this wiring.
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
        /// A change in the total taxes paid box runs txtTotalTaxesPaid_TextChanged. This is the
        /// last handler wired in this part of the form.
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
                // The same detach, store and attach order applies here, so the handler never stays
                // on a replaced box and is never attached twice.
                EventHandler value2 = txtTotalTaxesPaid_TextChanged;
                TextBox textBox = _txtTotalTaxesPaid;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtTotalTaxesPaid = value;
                textBox = _txtTotalTaxesPaid;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }
    }
}
