/*
 * Holds the form's text boxes, labels and one tab page in properties over private fields, so that
 * swapping a control also moves its TextChanged subscription. Twenty-three text-box setters detach
 * a handler from the control they replace, store the new control, then attach the same handler to
 * it. Nineteen distinct handlers are used, because a few boxes share one: txtSTGCAppRate,
 * txtSTCG15Per and txtSTCG30Per run txtSTGCAppRate_TextChanged, txtTotalSTCG and txtLTCG run
 * txtTotalSTCG_TextChanged, and txtLTCG15Per and txtLTCG20Per run txtLTCG15Per_TextChanged.
 * Labels, TabPage3, txtAgriIncome, txtSplIncome and txtLossesOfCrYear get no handler from these
 * setters. Every setter locks the form instance while it runs, and no getter takes that lock.
 */
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR6_25 : Form
    {

        /// <summary>
        /// Only passes the control through to its field. Unlike txtLossesOfCurrentYear further
        /// down, its setter wires no TextChanged handler, so editing this box runs nothing from
        /// these properties.
        /// </summary>
        internal virtual TextBox txtLossesOfCrYear
        {
            get
            {
                // The getter is not synchronized; only the setter below takes the instance lock,
                // so a read can run while another thread is inside a setter.
                return this._txtLossesOfCrYear;
            }

            // On an instance member, Synchronized locks the form object itself for the whole
            // setter body. Assignments to any of these properties therefore run one at a time per
            // form, because they all contend for that same lock.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtLossesOfCrYear = value;
            }
        }

        /// <summary>
        /// Label setters only store the reference and subscribe to nothing, so replacing a label
        /// has no effect on any handler.
        /// </summary>
        internal virtual Label Label61
        {
            get
            {
                return this._Label61;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label61 = value;
            }
        }

        internal virtual Label Label59
        {
            get
            {
                return this._Label59;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label59 = value;
            }
        }

        internal virtual Label Label34
        {
            get
            {
                return this._Label34;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label34 = value;
            }
        }

        /// <summary>
        /// Shares txtSTGCAppRate_TextChanged with txtSTCG15Per and txtSTCG30Per, so an edit in any
        /// of the three boxes runs the same handler. Inside it, the sender argument is the only
        /// thing that shows which box changed.
        /// </summary>
        internal virtual TextBox txtSTGCAppRate
        {
            get
            {
                return this._txtSTGCAppRate;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // A new delegate is built on each call, yet removal still works: delegates compare
                // equal when they bind the same method on the same target, so -= finds the
                // instance that an earlier assignment added.
                EventHandler value2 = new EventHandler(this.txtSTGCAppRate_TextChanged);
                // The null check covers the first assignment, while the field is still empty, and
                // any earlier assignment of null.
                if (this._txtSTGCAppRate != null)
                {
                    // Detaching first keeps a replaced control that is still alive from calling
                    // the handler after it has left this field.
                    this._txtSTGCAppRate.TextChanged -= value2;
                }
                // Order matters here: the field changes only after the old control is unhooked and
                // before the new one is hooked, so the two null checks test different controls.
                this._txtSTGCAppRate = value;
                // Assigning null leaves the field empty with no subscription. Assigning the same
                // box again removes and then re-adds the handler, so the handler stays attached
                // once rather than twice.
                if (this._txtSTGCAppRate != null)
                {
                    // Attaching after the store means the handler is live only for the control the
                    // field now holds. For example, if the field holds box A and is set to box B,
                    // A loses the handler, B gains it, and typing in A then runs nothing from
                    // here.
                    this._txtSTGCAppRate.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Plain reference holder, with no event wiring.
        /// </summary>
        internal virtual Label Label222
        {
            get
            {
                return this._Label222;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label222 = value;
            }
        }

        /// <summary>
        /// Same plain pattern as the other labels: the setter stores the reference and does nothing
        /// else.
        /// </summary>
        internal virtual Label Label36
        {
            get
            {
                return this._Label36;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label36 = value;
            }
        }

        internal virtual Label Label44
        {
            get
            {
                return this._Label44;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label44 = value;
            }
        }

        internal virtual Label Label45
        {
            get
            {
                return this._Label45;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label45 = value;
            }
        }

        internal virtual Label Label46
        {
            get
            {
                return this._Label46;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label46 = value;
            }
        }

        internal virtual Label Label47
        {
            get
            {
                return this._Label47;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label47 = value;
            }
        }

        internal virtual Label Label48
        {
            get
            {
                return this._Label48;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label48 = value;
            }
        }

        internal virtual Label Label49
        {
            get
            {
                return this._Label49;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label49 = value;
            }
        }

        /// <summary>
        /// No handler is attached, so typing in this box triggers none of the TextChanged handlers
        /// that these properties wire.
        /// </summary>
        internal virtual TextBox txtAgriIncome
        {
            get
            {
                return this._txtAgriIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtAgriIncome = value;
            }
        }

        internal virtual Label Label50
        {
            get
            {
                return this._Label50;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label50 = value;
            }
        }

        /// <summary>
        /// Gets txtSchSITotalIncome_TextChanged, a handler that no other property here attaches.
        /// </summary>
        internal virtual TextBox txtSchSITotalIncome
        {
            get
            {
                return this._txtSchSITotalIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The delegate is built before either check, so the same handler and target are
                // used both to unhook the old box and to hook the new one.
                EventHandler value2 = new EventHandler(this.txtSchSITotalIncome_TextChanged);
                if (this._txtSchSITotalIncome != null)
                {
                    this._txtSchSITotalIncome.TextChanged -= value2;
                }
                this._txtSchSITotalIncome = value;
                if (this._txtSchSITotalIncome != null)
                {
                    this._txtSchSITotalIncome.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Same detach, store, attach sequence as txtSTGCAppRate, with a handler used by this box
        /// alone.
        /// </summary>
        internal virtual TextBox txtHPIncome
        {
            get
            {
                return this._txtHPIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(this.txtHPIncome_TextChanged);
                if (this._txtHPIncome != null)
                {
                    this._txtHPIncome.TextChanged -= value2;
                }
                this._txtHPIncome = value;
                if (this._txtHPIncome != null)
                {
                    this._txtHPIncome.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Wired to txtBalanceTotalIncome_TextChanged alone. Replacing this box moves that single
        /// subscription to the new control.
        /// </summary>
        internal virtual TextBox txtBalanceTotalIncome
        {
            get
            {
                return this._txtBalanceTotalIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(this.txtBalanceTotalIncome_TextChanged);
                if (this._txtBalanceTotalIncome != null)
                {
                    this._txtBalanceTotalIncome.TextChanged -= value2;
                }
                this._txtBalanceTotalIncome = value;
                if (this._txtBalanceTotalIncome != null)
                {
                    this._txtBalanceTotalIncome.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Wires txtSTGCAppRate_TextChanged rather than a handler named after this box, so typing
        /// here runs the same handler as txtSTGCAppRate and txtSTCG30Per.
        /// </summary>
        internal virtual TextBox txtSTCG15Per
        {
            get
            {
                return this._txtSTCG15Per;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Removing this delegate unhooks the shared handler only from this box. The copies
                // on the other two boxes stay, because each subscription belongs to its own
                // control's TextChanged event.
                EventHandler value2 = new EventHandler(this.txtSTGCAppRate_TextChanged);
                if (this._txtSTCG15Per != null)
                {
                    this._txtSTCG15Per.TextChanged -= value2;
                }
                this._txtSTCG15Per = value;
                if (this._txtSTCG15Per != null)
                {
                    this._txtSTCG15Per.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Third box bound to txtSTGCAppRate_TextChanged. Swapping it leaves the subscriptions on
        /// txtSTGCAppRate and txtSTCG15Per untouched.
        /// </summary>
        internal virtual TextBox txtSTCG30Per
        {
            get
            {
                return this._txtSTCG30Per;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(this.txtSTGCAppRate_TextChanged);
                if (this._txtSTCG30Per != null)
                {
                    this._txtSTCG30Per.TextChanged -= value2;
                }
                this._txtSTCG30Per = value;
                if (this._txtSTCG30Per != null)
                {
                    this._txtSTCG30Per.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Plain holder with no handler, like txtAgriIncome.
        /// </summary>
        internal virtual TextBox txtSplIncome
        {
            get
            {
                return this._txtSplIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtSplIncome = value;
            }
        }

        /// <summary>
        /// Its handler is also attached to txtLTCG, so a change in either box leads into
        /// txtTotalSTCG_TextChanged.
        /// </summary>
        internal virtual TextBox txtTotalSTCG
        {
            get
            {
                return this._txtTotalSTCG;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // When this box is replaced, -= removes the handler only from the old txtTotalSTCG
                // control; the subscription on whatever txtLTCG holds stays in place.
                EventHandler value2 = new EventHandler(this.txtTotalSTCG_TextChanged);
                if (this._txtTotalSTCG != null)
                {
                    this._txtTotalSTCG.TextChanged -= value2;
                }
                this._txtTotalSTCG = value;
                if (this._txtTotalSTCG != null)
                {
                    this._txtTotalSTCG.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Bound to its own txtGrossTotalIncome_TextChanged. No other setter here uses that
        /// handler.
        /// </summary>
        internal virtual TextBox txtGrossTotalIncome
        {
            get
            {
                return this._txtGrossTotalIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(this.txtGrossTotalIncome_TextChanged);
                if (this._txtGrossTotalIncome != null)
                {
                    this._txtGrossTotalIncome.TextChanged -= value2;
                }
                this._txtGrossTotalIncome = value;
                if (this._txtGrossTotalIncome != null)
                {
                    this._txtGrossTotalIncome.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// txtLTCG15Per_TextChanged also serves txtLTCG20Per, so both boxes lead into one handler.
        /// </summary>
        internal virtual TextBox txtLTCG15Per
        {
            get
            {
                return this._txtLTCG15Per;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // A null value here leaves txtLTCG15Per unsubscribed, while the shared handler
                // stays live on txtLTCG20Per if that field holds a box.
                EventHandler value2 = new EventHandler(this.txtLTCG15Per_TextChanged);
                if (this._txtLTCG15Per != null)
                {
                    this._txtLTCG15Per.TextChanged -= value2;
                }
                this._txtLTCG15Per = value;
                if (this._txtLTCG15Per != null)
                {
                    this._txtLTCG15Per.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Hooks txtBfLossesSetOff_TextChanged, which is used by this box only.
        /// </summary>
        internal virtual TextBox txtBfLossesSetOff
        {
            get
            {
                return this._txtBfLossesSetOff;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(this.txtBfLossesSetOff_TextChanged);
                if (this._txtBfLossesSetOff != null)
                {
                    this._txtBfLossesSetOff.TextChanged -= value2;
                }
                this._txtBfLossesSetOff = value;
                if (this._txtBfLossesSetOff != null)
                {
                    this._txtBfLossesSetOff.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Second box wired to txtLTCG15Per_TextChanged rather than to a handler of its own.
        /// </summary>
        internal virtual TextBox txtLTCG20Per
        {
            get
            {
                return this._txtLTCG20Per;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Each of the two sharing properties adds and removes the handler only on the
                // control in its own field, so swapping one box never unhooks the other.
                EventHandler value2 = new EventHandler(this.txtLTCG15Per_TextChanged);
                if (this._txtLTCG20Per != null)
                {
                    this._txtLTCG20Per.TextChanged -= value2;
                }
                this._txtLTCG20Per = value;
                if (this._txtLTCG20Per != null)
                {
                    this._txtLTCG20Per.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Hooks txtBalanceAftSetOff_TextChanged with the same detach, store, attach order.
        /// </summary>
        internal virtual TextBox txtBalanceAftSetOff
        {
            get
            {
                return this._txtBalanceAftSetOff;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(this.txtBalanceAftSetOff_TextChanged);
                if (this._txtBalanceAftSetOff != null)
                {
                    this._txtBalanceAftSetOff.TextChanged -= value2;
                }
                this._txtBalanceAftSetOff = value;
                if (this._txtBalanceAftSetOff != null)
                {
                    this._txtBalanceAftSetOff.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Bound to txtTotalSTCG_TextChanged rather than a handler of its own. Assigning a
        /// different box here moves only this subscription and leaves the one on txtTotalSTCG
        /// unchanged.
        /// </summary>
        internal virtual TextBox txtLTCG
        {
            get
            {
                return this._txtLTCG;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(this.txtTotalSTCG_TextChanged);
                if (this._txtLTCG != null)
                {
                    this._txtLTCG.TextChanged -= value2;
                }
                this._txtLTCG = value;
                if (this._txtLTCG != null)
                {
                    this._txtLTCG.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Unlike the similarly named txtLossesOfCrYear near the top, this box has a TextChanged
        /// handler, txtLossesOfCurrentYear_TextChanged.
        /// </summary>
        internal virtual TextBox txtLossesOfCurrentYear
        {
            get
            {
                return this._txtLossesOfCurrentYear;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(this.txtLossesOfCurrentYear_TextChanged);
                if (this._txtLossesOfCurrentYear != null)
                {
                    this._txtLossesOfCurrentYear.TextChanged -= value2;
                }
                this._txtLossesOfCurrentYear = value;
                if (this._txtLossesOfCurrentYear != null)
                {
                    this._txtLossesOfCurrentYear.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Hooks txtTotalOtherSourceIncome_TextChanged, which is used by this box alone.
        /// </summary>
        internal virtual TextBox txtTotalOtherSourceIncome
        {
            get
            {
                return this._txtTotalOtherSourceIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(this.txtTotalOtherSourceIncome_TextChanged);
                if (this._txtTotalOtherSourceIncome != null)
                {
                    this._txtTotalOtherSourceIncome.TextChanged -= value2;
                }
                this._txtTotalOtherSourceIncome = value;
                if (this._txtTotalOtherSourceIncome != null)
                {
                    this._txtTotalOtherSourceIncome.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Hooks txtRaceHorseIncome_TextChanged. Assigning null removes it and attaches nothing.
        /// </summary>
        internal virtual TextBox txtRaceHorseIncome
        {
            get
            {
                return this._txtRaceHorseIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(this.txtRaceHorseIncome_TextChanged);
                if (this._txtRaceHorseIncome != null)
                {
                    this._txtRaceHorseIncome.TextChanged -= value2;
                }
                this._txtRaceHorseIncome = value;
                if (this._txtRaceHorseIncome != null)
                {
                    this._txtRaceHorseIncome.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Attaches txtVDACG_TextChanged, whose name matches no property here. This box is the only
        /// one wired to it.
        /// </summary>
        internal virtual TextBox txtCGIncome
        {
            get
            {
                return this._txtCGIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(this.txtVDACG_TextChanged);
                if (this._txtCGIncome != null)
                {
                    this._txtCGIncome.TextChanged -= value2;
                }
                this._txtCGIncome = value;
                if (this._txtCGIncome != null)
                {
                    this._txtCGIncome.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Hooks txtIncSplRate_TextChanged. The handler moves with the control whenever this
        /// property is reassigned.
        /// </summary>
        internal virtual TextBox txtIncSplRate
        {
            get
            {
                return this._txtIncSplRate;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(this.txtIncSplRate_TextChanged);
                if (this._txtIncSplRate != null)
                {
                    this._txtIncSplRate.TextChanged -= value2;
                }
                this._txtIncSplRate = value;
                if (this._txtIncSplRate != null)
                {
                    this._txtIncSplRate.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Label holder, with no event subscription.
        /// </summary>
        internal virtual Label Label37
        {
            get
            {
                return this._Label37;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label37 = value;
            }
        }

        /// <summary>
        /// Hooks txtOtherIncome_TextChanged, which no other property shares.
        /// </summary>
        internal virtual TextBox txtOtherIncome
        {
            get
            {
                return this._txtOtherIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Like the other wired setters, this one re-creates the delegate on each call;
                // equality on method and target is what lets the removal match the earlier add.
                EventHandler value2 = new EventHandler(this.txtOtherIncome_TextChanged);
                if (this._txtOtherIncome != null)
                {
                    this._txtOtherIncome.TextChanged -= value2;
                }
                this._txtOtherIncome = value;
                if (this._txtOtherIncome != null)
                {
                    this._txtOtherIncome.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label38
        {
            get
            {
                return this._Label38;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label38 = value;
            }
        }

        internal virtual Label Label39
        {
            get
            {
                return this._Label39;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label39 = value;
            }
        }

        internal virtual Label Label40
        {
            get
            {
                return this._Label40;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label40 = value;
            }
        }

        /// <summary>
        /// Label holder; its setter only stores the reference.
        /// </summary>
        internal virtual Label Label60
        {
            get
            {
                return this._Label60;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label60 = value;
            }
        }

        internal virtual Label Label41
        {
            get
            {
                return this._Label41;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label41 = value;
            }
        }

        internal virtual Label Label42
        {
            get
            {
                return this._Label42;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label42 = value;
            }
        }

        internal virtual Label Label58
        {
            get
            {
                return this._Label58;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label58 = value;
            }
        }

        internal virtual Label Label43
        {
            get
            {
                return this._Label43;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label43 = value;
            }
        }

        internal virtual Label Label57
        {
            get
            {
                return this._Label57;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label57 = value;
            }
        }

        internal virtual Label Label51
        {
            get
            {
                return this._Label51;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label51 = value;
            }
        }

        internal virtual Label Label56
        {
            get
            {
                return this._Label56;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label56 = value;
            }
        }

        internal virtual Label Label52
        {
            get
            {
                return this._Label52;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label52 = value;
            }
        }

        internal virtual Label Label55
        {
            get
            {
                return this._Label55;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label55 = value;
            }
        }

        internal virtual Label Label53
        {
            get
            {
                return this._Label53;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label53 = value;
            }
        }

        internal virtual Label Label54
        {
            get
            {
                return this._Label54;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label54 = value;
            }
        }

        /// <summary>
        /// The setter only changes which object the field refers to. It does not add or remove a
        /// page from any tab control, and it does not move the controls on that page.
        /// </summary>
        internal virtual TabPage TabPage3
        {
            get
            {
                return this._TabPage3;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._TabPage3 = value;
            }
        }

        /// <summary>
        /// Hooks txtTaxPayable115JD_TextChanged, a handler of its own.
        /// </summary>
        internal virtual TextBox txtTaxPayable115JD
        {
            get
            {
                return this._txtTaxPayable115JD;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(this.txtTaxPayable115JD_TextChanged);
                if (this._txtTaxPayable115JD != null)
                {
                    this._txtTaxPayable115JD.TextChanged -= value2;
                }
                this._txtTaxPayable115JD = value;
                if (this._txtTaxPayable115JD != null)
                {
                    this._txtTaxPayable115JD.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label80
        {
            get
            {
                return this._Label80;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label80 = value;
            }
        }

        /// <summary>
        /// Hooks txtTaxPaid115JD_TextChanged with the same detach, store, attach order as the other
        /// wired boxes.
        /// </summary>
        internal virtual TextBox txtTaxPaid115JD
        {
            get
            {
                return this._txtTaxPaid115JD;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(this.txtTaxPaid115JD_TextChanged);
                if (this._txtTaxPaid115JD != null)
                {
                    this._txtTaxPaid115JD.TextChanged -= value2;
                }
                this._txtTaxPaid115JD = value;
                if (this._txtTaxPaid115JD != null)
                {
                    this._txtTaxPaid115JD.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label81
        {
            get
            {
                return this._Label81;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label81 = value;
            }
        }

        /// <summary>
        /// Hooks txtGrossTaxPayable_TextChanged. Reassigning the same box leaves exactly one
        /// subscription.
        /// </summary>
        internal virtual TextBox txtGrossTaxPayable
        {
            get
            {
                return this._txtGrossTaxPayable;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(this.txtGrossTaxPayable_TextChanged);
                if (this._txtGrossTaxPayable != null)
                {
                    this._txtGrossTaxPayable.TextChanged -= value2;
                }
                this._txtGrossTaxPayable = value;
                if (this._txtGrossTaxPayable != null)
                {
                    this._txtGrossTaxPayable.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label82
        {
            get
            {
                return this._Label82;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label82 = value;
            }
        }

        /// <summary>
        /// Last of the wired boxes. Its handler stays attached only while this box remains in the
        /// field, because replacing the box unhooks the old one first.
        /// </summary>
        internal virtual TextBox txtdeemedTax
        {
            get
            {
                return this._txtdeemedTax;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(this.txtdeemedTax_TextChanged);
                if (this._txtdeemedTax != null)
                {
                    this._txtdeemedTax.TextChanged -= value2;
                }
                this._txtdeemedTax = value;
                if (this._txtdeemedTax != null)
                {
                    this._txtdeemedTax.TextChanged += value2;
                }
            }
        }
    }
}
