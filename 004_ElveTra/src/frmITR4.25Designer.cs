/*
 * Exposes the form's labels, text boxes, tab pages and a spreadsheet sheet through internal
 * virtual properties, each stored in its own backing field. Every setter carries
 * MethodImplOptions.Synchronized, so setting any of these properties on one form instance takes
 * the same lock on that instance, one caller at a time. Most setters only store the value. The
 * setters for the DIT login label and for several numeric text boxes also move Click or
 * TextChanged handlers from the old control to the new one. Several text boxes share one
 * recalculation handler, so an edit in any of them runs the same routine.
 */
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR4_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Spreadsheet sheet for the tax-payment grid; the property only stores and returns the
        /// sheet object held in its backing field and wires no events, so any grid events must be
        /// attached elsewhere.
        /// </summary>
        internal virtual global::FarPoint.Win.Spread.SheetView sprTaxPayment_Sheet1
        {
            get
            {
                return _sprTaxPayment_Sheet1;
            }

            // Synchronized on an instance accessor locks on the form object itself, so this setter
            // and every other synchronized setter in the class exclude one another while they run.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprTaxPayment_Sheet1 = value;
            }
        }

        /// <summary>
        /// Plain caption label: the setter only stores the reference, so replacing the label needs
        /// no handler cleanup and leaves no subscriptions behind on the old control.
        /// </summary>
        internal virtual Label Label280
        {
            get
            {
                return _Label280;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label280 = value;
            }
        }

        internal virtual Label Label279
        {
            get
            {
                return _Label279;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label279 = value;
            }
        }

        /// <summary>
        /// Same plain store-and-return pattern as the other numbered labels; nothing else in this
        /// file reads or changes this label.
        /// </summary>
        internal virtual Label Label287
        {
            get
            {
                return _Label287;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label287 = value;
            }
        }

        internal virtual Label Label286
        {
            get
            {
                return _Label286;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label286 = value;
            }
        }

        internal virtual Label Label96
        {
            get
            {
                return _Label96;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label96 = value;
            }
        }

        /// <summary>
        /// The numbered labels carry no behaviour of their own here, so reordering or renaming
        /// their properties only matters to the code that reads them.
        /// </summary>
        internal virtual Label Label289
        {
            get
            {
                return _Label289;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label289 = value;
            }
        }

        internal virtual Label Label285
        {
            get
            {
                return _Label285;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label285 = value;
            }
        }

        internal virtual Label Label284
        {
            get
            {
                return _Label284;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label284 = value;
            }
        }

        internal virtual Label Label283
        {
            get
            {
                return _Label283;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label283 = value;
            }
        }

        internal virtual Label Label282
        {
            get
            {
                return _Label282;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label282 = value;
            }
        }

        internal virtual Label Label281
        {
            get
            {
                return _Label281;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label281 = value;
            }
        }

        /// <summary>
        /// Label that reacts to a click: the setter keeps lblDITLogin_Click attached to whichever
        /// label object the property currently holds.
        /// </summary>
        internal virtual Label lblDITLogin
        {
            get
            {
                return _lblDITLogin;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // A delegate built from the same method on the same form compares equal to the one
                // added earlier, which is what lets the removal below find and drop the earlier
                // subscription.
                EventHandler handler = lblDITLogin_Click;
                // Detach from the outgoing label first; if this were skipped, a label that was
                // swapped out would still run lblDITLogin_Click on this form when clicked.
                if (_lblDITLogin is not null)
                {
                    _lblDITLogin.Click -= handler;
                }

                // Storing the new reference between the two checks means assigning null simply
                // unhooks the old label and attaches nothing.
                _lblDITLogin = value;
                if (_lblDITLogin is not null)
                {
                    // Re-assigning the same label is harmless: the remove above dropped the
                    // earlier subscription, so after this add the label still has exactly one copy
                    // of the handler.
                    _lblDITLogin.Click += handler;
                }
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

        /// <summary>
        /// Percentage text box whose TextChanged runs txtGTO6Per_TextChanged, so every keystroke or
        /// programmatic text change triggers that handler.
        /// </summary>
        internal virtual TextBox txtGTO6Per
        {
            get
            {
                return _txtGTO6Per;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Remove-then-add of one shared handler keeps one subscription per control even
                // when the setter is called repeatedly with the same text box.
                EventHandler handler = txtGTO6Per_TextChanged;
                if (_txtGTO6Per is not null)
                {
                    _txtGTO6Per.TextChanged -= handler;
                }

                _txtGTO6Per = value;
                if (_txtGTO6Per is not null)
                {
                    _txtGTO6Per.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// This setter wires txtGTO6Per_TextChanged, the same handler as txtGTO6Per, so a change in
        /// either box runs that one handler.
        /// </summary>
        internal virtual TextBox txtGTO8Per
        {
            get
            {
                return _txtGTO8Per;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Because both percentage boxes share one delegate target, that handler runs
                // whichever box changed and has to cope with either one.
                EventHandler handler = txtGTO6Per_TextChanged;
                if (_txtGTO8Per is not null)
                {
                    _txtGTO8Per.TextChanged -= handler;
                }

                _txtGTO8Per = value;
                if (_txtGTO8Per is not null)
                {
                    _txtGTO8Per.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// This text box drives two handlers, txtTotal44AE_TextChanged and
        /// txtTotal44AD_TextChanged, both hooked to the same TextChanged event.
        /// </summary>
        internal virtual TextBox txtTotal44AD
        {
            get
            {
                return _txtTotal44AD;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Both delegates are built up front so the same pair is removed from the old
                // control and added to the new one.
                EventHandler txtTotal44AE_TextChangedEventHandler = txtTotal44AE_TextChanged;
                EventHandler txtTotal44AD_TextChangedEventHandler = txtTotal44AD_TextChanged;
                if (_txtTotal44AD is not null)
                {
                    // Both handlers are removed from the outgoing box so neither keeps firing for
                    // a control that has been replaced.
                    _txtTotal44AD.TextChanged -= txtTotal44AE_TextChangedEventHandler;
                    _txtTotal44AD.TextChanged -= txtTotal44AD_TextChangedEventHandler;
                }

                _txtTotal44AD = value;
                if (_txtTotal44AD is not null)
                {
                    // Subscription order is invocation order: on each text change
                    // txtTotal44AE_TextChanged runs first and txtTotal44AD_TextChanged second, so
                    // the second handler sees whatever the first one has already written.
                    _txtTotal44AD.TextChanged += txtTotal44AE_TextChangedEventHandler;
                    _txtTotal44AD.TextChanged += txtTotal44AD_TextChangedEventHandler;
                }
            }
        }

        /// <summary>
        /// Unlike txt44ADA beside it, this box has no TextChanged wiring here, so editing it
        /// triggers no recalculation from this property.
        /// </summary>
        internal virtual TextBox txtGTO44ADA
        {
            get
            {
                return _txtGTO44ADA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtGTO44ADA = value;
            }
        }

        /// <summary>
        /// Shares both handlers with txtTotal44AD, in the same order, so editing either box runs
        /// the same two-step recalculation.
        /// </summary>
        internal virtual TextBox txt44ADA
        {
            get
            {
                return _txt44ADA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler txtTotal44AE_TextChangedEventHandler = txtTotal44AE_TextChanged;
                EventHandler txtTotal44AD_TextChangedEventHandler = txtTotal44AD_TextChanged;
                if (_txt44ADA is not null)
                {
                    // Both subscriptions are removed from the old box so each handler stays
                    // attached to only the box the property currently holds.
                    _txt44ADA.TextChanged -= txtTotal44AE_TextChangedEventHandler;
                    _txt44ADA.TextChanged -= txtTotal44AD_TextChangedEventHandler;
                }

                _txt44ADA = value;
                if (_txt44ADA is not null)
                {
                    // Added in the same order as on txtTotal44AD, so the 44AE handler again runs
                    // before the 44AD handler on each change.
                    _txt44ADA.TextChanged += txtTotal44AE_TextChangedEventHandler;
                    _txt44ADA.TextChanged += txtTotal44AD_TextChangedEventHandler;
                }
            }
        }

        internal virtual Label Label118
        {
            get
            {
                return _Label118;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label118 = value;
            }
        }

        internal virtual Label Label109
        {
            get
            {
                return _Label109;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label109 = value;
            }
        }

        internal virtual Label Label108
        {
            get
            {
                return _Label108;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label108 = value;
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

        /// <summary>
        /// Text box whose TextChanged runs txtTotalBP_TextChanged; the setter moves that single
        /// handler to the new control and drops it from the old one.
        /// </summary>
        internal virtual TextBox txtTotalBP
        {
            get
            {
                return _txtTotalBP;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Removing before adding makes a repeated assignment leave exactly one
                // subscription, for example two sets with the same box still give one call per
                // change.
                EventHandler handler = txtTotalBP_TextChanged;
                if (_txtTotalBP is not null)
                {
                    _txtTotalBP.TextChanged -= handler;
                }

                _txtTotalBP = value;
                if (_txtTotalBP is not null)
                {
                    _txtTotalBP.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Zip code and the identity number below are plain stores with no handlers, so text
        /// entered in them triggers nothing through these properties.
        /// </summary>
        internal virtual TextBox txtZipCode
        {
            get
            {
                return _txtZipCode;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtZipCode = value;
            }
        }

        internal virtual Label Label128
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

        internal virtual TextBox txtAadharId
        {
            get
            {
                return _txtAadharId;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtAadharId = value;
            }
        }

        internal virtual Label Label130
        {
            get
            {
                return _Label130;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label130 = value;
            }
        }

        /// <summary>
        /// Tab page container; storing it here does not add it to any tab control, that placement
        /// happens wherever the page is built.
        /// </summary>
        internal virtual TabPage TabPage10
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

        internal virtual Label Label46
        {
            get
            {
                return _Label46;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label46 = value;
            }
        }

        /// <summary>
        /// This box is wired to txtHPRent_TextChanged, the same handler as txtHPRent, so changing
        /// either box runs that one handler.
        /// </summary>
        internal virtual TextBox txtHPMuncipal
        {
            get
            {
                return _txtHPMuncipal;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The delegate target is the rent handler, not one named after this box; both
                // boxes fire the same routine.
                EventHandler handler = txtHPRent_TextChanged;
                if (_txtHPMuncipal is not null)
                {
                    _txtHPMuncipal.TextChanged -= handler;
                }

                _txtHPMuncipal = value;
                if (_txtHPMuncipal is not null)
                {
                    _txtHPMuncipal.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// First of three boxes sharing txtHPAnnu_TextChanged; a change in this box, txtHP30 or
        /// txtHpInterest runs that one handler.
        /// </summary>
        internal virtual TextBox txtHPAnnu
        {
            get
            {
                return _txtHPAnnu;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtHPAnnu_TextChanged;
                if (_txtHPAnnu is not null)
                {
                    _txtHPAnnu.TextChanged -= handler;
                }

                _txtHPAnnu = value;
                if (_txtHPAnnu is not null)
                {
                    _txtHPAnnu.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Shares txtHPAnnu_TextChanged, so any change in this box makes that handler run again.
        /// </summary>
        internal virtual TextBox txtHP30
        {
            get
            {
                return _txtHP30;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Same delegate as in the txtHPAnnu setter; because the delegates compare equal,
                // the removal below still finds the subscription added earlier.
                EventHandler handler = txtHPAnnu_TextChanged;
                if (_txtHP30 is not null)
                {
                    _txtHP30.TextChanged -= handler;
                }

                _txtHP30 = value;
                if (_txtHP30 is not null)
                {
                    _txtHP30.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Third box on txtHPAnnu_TextChanged; removing this wiring would stop edits here from
        /// triggering that handler while the other two boxes still would.
        /// </summary>
        internal virtual TextBox txtHpInterest
        {
            get
            {
                return _txtHpInterest;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The remove-then-add on the same delegate keeps a single subscription on this box
                // even when the setter runs more than once.
                EventHandler handler = txtHPAnnu_TextChanged;
                if (_txtHpInterest is not null)
                {
                    _txtHpInterest.TextChanged -= handler;
                }

                _txtHpInterest = value;
                if (_txtHpInterest is not null)
                {
                    _txtHpInterest.TextChanged += handler;
                }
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

        internal virtual Label Label137
        {
            get
            {
                return _Label137;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label137 = value;
            }
        }

        internal virtual Label Label138
        {
            get
            {
                return _Label138;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label138 = value;
            }
        }

        internal virtual Label Label139
        {
            get
            {
                return _Label139;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label139 = value;
            }
        }

        internal virtual Label Label140
        {
            get
            {
                return _Label140;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label140 = value;
            }
        }

        /// <summary>
        /// Rent box feeding txtHPRent_TextChanged, the same handler wired to txtHPMuncipal, so
        /// changes in either box end up in that one method.
        /// </summary>
        internal virtual TextBox txtHPRent
        {
            get
            {
                return _txtHPRent;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtHPRent_TextChanged;
                if (_txtHPRent is not null)
                {
                    _txtHPRent.TextChanged -= handler;
                }

                _txtHPRent = value;
                if (_txtHPRent is not null)
                {
                    _txtHPRent.TextChanged += handler;
                }
            }
        }

        internal virtual Label Label141
        {
            get
            {
                return _Label141;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label141 = value;
            }
        }

        internal virtual Label Label142
        {
            get
            {
                return _Label142;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label142 = value;
            }
        }

        /// <summary>
        /// This box is wired to txtInterest234A_TextChanged rather than to a handler of its own, so
        /// a change here runs that handler.
        /// </summary>
        internal virtual TextBox txtInterest234F
        {
            get
            {
                return _txtInterest234F;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Sharing the handler means the routine cannot tell from the delegate alone which
                // interest box changed; it only has the sender argument.
                EventHandler handler = txtInterest234A_TextChanged;
                if (_txtInterest234F is not null)
                {
                    _txtInterest234F.TextChanged -= handler;
                }

                _txtInterest234F = value;
                if (_txtInterest234F is not null)
                {
                    _txtInterest234F.TextChanged += handler;
                }
            }
        }

        internal virtual Label Label30
        {
            get
            {
                return _Label30;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label30 = value;
            }
        }

        /// <summary>
        /// Total text box with its own handler; the setter keeps txtTotTxplsIntrst_TextChanged
        /// attached to the current control only.
        /// </summary>
        internal virtual TextBox txtTotTxplsIntrst
        {
            get
            {
                return _txtTotTxplsIntrst;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // A text change made by another handler also raises TextChanged here, so writing
                // into this box from elsewhere runs this handler as well.
                EventHandler handler = txtTotTxplsIntrst_TextChanged;
                if (_txtTotTxplsIntrst is not null)
                {
                    _txtTotTxplsIntrst.TextChanged -= handler;
                }

                _txtTotTxplsIntrst = value;
                if (_txtTotTxplsIntrst is not null)
                {
                    _txtTotTxplsIntrst.TextChanged += handler;
                }
            }
        }

        internal virtual Label Label45
        {
            get
            {
                return _Label45;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label45 = value;
            }
        }

        /// <summary>
        /// Second tab page in this part of the form; like TabPage10, the setter only stores the
        /// reference.
        /// </summary>
        internal virtual TabPage TabPage11
        {
            get
            {
                return _TabPage11;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage11 = value;
            }
        }

        internal virtual Label Label148
        {
            get
            {
                return _Label148;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label148 = value;
            }
        }

        internal virtual Label Label146
        {
            get
            {
                return _Label146;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label146 = value;
            }
        }

        internal virtual Label Label145
        {
            get
            {
                return _Label145;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label145 = value;
            }
        }

        internal virtual Label Label144
        {
            get
            {
                return _Label144;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label144 = value;
            }
        }

        internal virtual Label Label143
        {
            get
            {
                return _Label143;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label143 = value;
            }
        }

        internal virtual Label Label123
        {
            get
            {
                return _Label123;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label123 = value;
            }
        }

        internal virtual Label Label112
        {
            get
            {
                return _Label112;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label112 = value;
            }
        }

        internal virtual Label Label111
        {
            get
            {
                return _Label111;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label111 = value;
            }
        }

        internal virtual Label Label147
        {
            get
            {
                return _Label147;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label147 = value;
            }
        }

        /// <summary>
        /// First of three finance boxes that all run txtFinPartner_TextChanged, so an edit in any
        /// of them runs that same handler.
        /// </summary>
        internal virtual TextBox txtFinSecured
        {
            get
            {
                return _txtFinSecured;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The shared delegate is the partner handler; the remove below works because a
                // delegate built again from the same method and form compares equal.
                EventHandler handler = txtFinPartner_TextChanged;
                if (_txtFinSecured is not null)
                {
                    _txtFinSecured.TextChanged -= handler;
                }

                _txtFinSecured = value;
                if (_txtFinSecured is not null)
                {
                    _txtFinSecured.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Shares txtFinPartner_TextChanged with txtFinSecured and txtFinAdvance, so that handler
        /// runs on a change in any of the three boxes.
        /// </summary>
        internal virtual TextBox txtFinUnsecured
        {
            get
            {
                return _txtFinUnsecured;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Detach, store, attach: assigning null unhooks the old box, and assigning a new
                // box moves the single subscription over to it.
                EventHandler handler = txtFinPartner_TextChanged;
                if (_txtFinUnsecured is not null)
                {
                    _txtFinUnsecured.TextChanged -= handler;
                }

                _txtFinUnsecured = value;
                if (_txtFinUnsecured is not null)
                {
                    _txtFinUnsecured.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Last box on the shared partner handler; its setter keeps the same detach, store and
        /// attach order as the other two.
        /// </summary>
        internal virtual TextBox txtFinAdvance
        {
            get
            {
                return _txtFinAdvance;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Detaching from the old box before storing the new one keeps a replaced control
                // from still running txtFinPartner_TextChanged on this form.
                EventHandler handler = txtFinPartner_TextChanged;
                if (_txtFinAdvance is not null)
                {
                    _txtFinAdvance.TextChanged -= handler;
                }

                _txtFinAdvance = value;
                if (_txtFinAdvance is not null)
                {
                    _txtFinAdvance.TextChanged += handler;
                }
            }
        }
    }
}
