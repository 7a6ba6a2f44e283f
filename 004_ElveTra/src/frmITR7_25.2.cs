/*
 * Holds part of a WinForms form's control references. Each control sits in a private field behind
 * an internal virtual property whose setter is marked Synchronized. For most labels, the tab page
 * and the sheet views, the setter only stores the reference. For several text boxes, one label and
 * five FarPoint spreads, the setter also moves the form's event handlers from the old control to
 * the new one. Several text boxes share one TextChanged handler, so editing any of them runs the
 * same method. Handlers are attached only when a control is assigned through its property; writing
 * a field directly skips all of that wiring.
 */
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;

namespace ElveTra
{
    public partial class frmITR7_25 : Form
    {
        /// <summary>
        /// AccessedThroughProperty records the name of the property that wraps this field, so tools
        /// reading the attribute go through that property rather than the field. Every field below
        /// is paired with its property the same way.
        /// </summary>
        [AccessedThroughProperty("Label419")]
        private Label _Label419;
        [AccessedThroughProperty("Label612")]
        private Label _Label612;
        [AccessedThroughProperty("Label635")]
        private Label _Label635;
        [AccessedThroughProperty("Label636")]
        private Label _Label636;
        [AccessedThroughProperty("Label637")]
        private Label _Label637;
        [AccessedThroughProperty("Label639")]
        private Label _Label639;
        [AccessedThroughProperty("Label641")]
        private Label _Label641;
        [AccessedThroughProperty("Label642")]
        private Label _Label642;
        [AccessedThroughProperty("Label643")]
        private Label _Label643;
        [AccessedThroughProperty("Label644")]
        private Label _Label644;
        [AccessedThroughProperty("Label655")]
        private Label _Label655;
        /// <summary>
        /// Backing field for lblDITLogin. Storing a label here directly, instead of through the
        /// property, leaves it without the Click subscription.
        /// </summary>
        [AccessedThroughProperty("lblDITLogin")]
        private Label _lblDITLogin;
        [AccessedThroughProperty("Label638")]
        private Label _Label638;
        [AccessedThroughProperty("Label656")]
        private Label _Label656;
        /// <summary>
        /// Backing field for a total-surcharge box that has no handler wired in its property, so
        /// changes to its text raise nothing from this code.
        /// </summary>
        [AccessedThroughProperty("txtTotSurcharge")]
        private TextBox _txtTotSurcharge;
        [AccessedThroughProperty("Label658")]
        private Label _Label658;
        /// <summary>
        /// Backing field for txtSurcharge25. Assigning it directly bypasses the property and so
        /// skips the TextChanged wiring.
        /// </summary>
        [AccessedThroughProperty("txtSurcharge25")]
        private TextBox _txtSurcharge25;
        [AccessedThroughProperty("Label657")]
        private Label _Label657;
        [AccessedThroughProperty("Label155")]
        private Label _Label155;
        [AccessedThroughProperty("Label666")]
        private Label _Label666;
        [AccessedThroughProperty("Label665")]
        private Label _Label665;
        [AccessedThroughProperty("Label664")]
        private Label _Label664;
        [AccessedThroughProperty("Label663")]
        private Label _Label663;
        [AccessedThroughProperty("Label662")]
        private Label _Label662;
        [AccessedThroughProperty("Label661")]
        private Label _Label661;
        [AccessedThroughProperty("Label659")]
        private Label _Label659;
        [AccessedThroughProperty("Label427")]
        private Label _Label427;
        /// <summary>
        /// Backing field for the total box of the income group. It has its own TextChanged handler,
        /// distinct from the one the component boxes share.
        /// </summary>
        [AccessedThroughProperty("txtSchAITotal")]
        private TextBox _txtSchAITotal;
        [AccessedThroughProperty("txtSchAIAgri")]
        private TextBox _txtSchAIAgri;
        [AccessedThroughProperty("txtSchAIInterest")]
        private TextBox _txtSchAIInterest;
        [AccessedThroughProperty("txtSchAIDivident")]
        private TextBox _txtSchAIDivident;
        [AccessedThroughProperty("txtSchAICommission")]
        private TextBox _txtSchAICommission;
        [AccessedThroughProperty("txtSchAIRent")]
        private TextBox _txtSchAIRent;
        [AccessedThroughProperty("txtSchAIIncidental")]
        private TextBox _txtSchAIIncidental;
        [AccessedThroughProperty("txtSchAIMainObject")]
        private TextBox _txtSchAIMainObject;
        [AccessedThroughProperty("txtSchAIOthers")]
        private TextBox _txtSchAIOthers;
        [AccessedThroughProperty("TabPage22")]
        private TabPage _TabPage22;
        /// <summary>
        /// Backing field for the sprSchER spread, which carries two subscriptions (ButtonClicked
        /// and Change). Both are lost if this field is written directly.
        /// </summary>
        [AccessedThroughProperty("sprSchER")]
        private FpSpread _sprSchER;
        [AccessedThroughProperty("sprSchER_Sheet1")]
        private SheetView _sprSchER_Sheet1;
        /// <summary>
        /// Backing field for one of three boxes that share the
        /// txtGrantsReceivedFormGovt_TextChanged handler.
        /// </summary>
        [AccessedThroughProperty("txtOtherDonation")]
        private TextBox _txtOtherDonation;
        [AccessedThroughProperty("txtGrantsReceivedFormGovt")]
        private TextBox _txtGrantsReceivedFormGovt;
        [AccessedThroughProperty("Label536")]
        private Label _Label536;
        [AccessedThroughProperty("txtGrantsReceivedFromCompanie")]
        private TextBox _txtGrantsReceivedFromCompanie;
        [AccessedThroughProperty("Label676")]
        private Label _Label676;
        [AccessedThroughProperty("Label678")]
        private Label _Label678;
        /// <summary>
        /// Backing field for a box wired to txtCorpusFundDonation_TextChanged rather than to a
        /// handler named after itself.
        /// </summary>
        [AccessedThroughProperty("txtOthCurpusTotal")]
        private TextBox _txtOthCurpusTotal;
        [AccessedThroughProperty("Label677")]
        private Label _Label677;
        [AccessedThroughProperty("Label680")]
        private Label _Label680;
        [AccessedThroughProperty("sprSch115TDetail")]
        private FpSpread _sprSch115TDetail;
        [AccessedThroughProperty("sprOtherAudit")]
        private FpSpread _sprOtherAudit;
        [AccessedThroughProperty("sprOtherAudit_Sheet1")]
        private SheetView _sprOtherAudit_Sheet1;
        [AccessedThroughProperty("Label544")]
        private Label _Label544;
        [AccessedThroughProperty("Label679")]
        private Label _Label679;
        [AccessedThroughProperty("sprMember")]
        private FpSpread _sprMember;
        [AccessedThroughProperty("sprMember_Sheet1")]
        private SheetView _sprMember_Sheet1;
        [AccessedThroughProperty("sprSch115TDetail_Sheet1")]
        private SheetView _sprSch115TDetail_Sheet1;
        /// <summary>
        /// Backing field for the spread that has the most subscriptions in this file: Advance,
        /// Change and MouseHover.
        /// </summary>
        [AccessedThroughProperty("sprExmpIncomeUS1021")]
        private FpSpread _sprExmpIncomeUS1021;

        /// <summary>
        /// The getter is not synchronized and returns whatever the field holds, which is null until
        /// something assigns the property. The setter only stores the value, so swapping this label
        /// needs no handler cleanup.
        /// </summary>
        internal virtual Label Label419
        {
            get
            {
                return _Label419;
            }

            // On an instance member, Synchronized makes the setter take the form object's own
            // monitor. Concurrent property assignments on one form are therefore serialized
            // against each other, but not against reads, which take no lock.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label419 = value;
            }
        }

        /// <summary>
        /// Plain store with no event wiring, the same as Label419.
        /// </summary>
        internal virtual Label Label612
        {
            get
            {
                return _Label612;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label612 = value;
            }
        }

        internal virtual Label Label635
        {
            get
            {
                return _Label635;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label635 = value;
            }
        }

        internal virtual Label Label636
        {
            get
            {
                return _Label636;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label636 = value;
            }
        }

        internal virtual Label Label637
        {
            get
            {
                return _Label637;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label637 = value;
            }
        }

        internal virtual Label Label639
        {
            get
            {
                return _Label639;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label639 = value;
            }
        }

        internal virtual Label Label641
        {
            get
            {
                return _Label641;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label641 = value;
            }
        }

        internal virtual Label Label642
        {
            get
            {
                return _Label642;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label642 = value;
            }
        }

        internal virtual Label Label643
        {
            get
            {
                return _Label643;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label643 = value;
            }
        }

        internal virtual Label Label644
        {
            get
            {
                return _Label644;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label644 = value;
            }
        }

        internal virtual Label Label655
        {
            get
            {
                return _Label655;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label655 = value;
            }
        }

        /// <summary>
        /// Label whose Click is routed to the form's lblDITLogin_Click. The setter keeps exactly
        /// one subscription, on whichever label is current.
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
                // A new delegate built from the same method and the same form instance compares
                // equal to the one attached earlier. It can therefore unsubscribe that delegate
                // without the original being kept anywhere.
                var handler = new EventHandler(lblDITLogin_Click);
                Label lblDITLogin = _lblDITLogin;
                // Detach from the outgoing label first. Otherwise a click on the old label would
                // still call lblDITLogin_Click, and the old label would keep a reference to this
                // form through the delegate.
                if (lblDITLogin != null)
                {
                    lblDITLogin.Click -= handler;
                }

                // Assigning the same label again removes and then re-adds the handler, so it is
                // not attached twice. Assigning null detaches the old label and wires nothing.
                _lblDITLogin = value;
                lblDITLogin = _lblDITLogin;
                // Only a non-null replacement is subscribed, which is why a null assignment is
                // allowed.
                if (lblDITLogin != null)
                {
                    lblDITLogin.Click += handler;
                }
            }
        }

        internal virtual Label Label638
        {
            get
            {
                return _Label638;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label638 = value;
            }
        }

        internal virtual Label Label656
        {
            get
            {
                return _Label656;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label656 = value;
            }
        }

        /// <summary>
        /// Stores only. Unlike txtSurcharge25, this box's text changes trigger no handler from this
        /// property.
        /// </summary>
        internal virtual TextBox txtTotSurcharge
        {
            get
            {
                return _txtTotSurcharge;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotSurcharge = value;
            }
        }

        internal virtual Label Label658
        {
            get
            {
                return _Label658;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label658 = value;
            }
        }

        /// <summary>
        /// Box whose edits call txtSurcharge25_TextChanged. The setter uses the same detach, store,
        /// attach order as lblDITLogin.
        /// </summary>
        internal virtual TextBox txtSurcharge25
        {
            get
            {
                return _txtSurcharge25;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The delegate is built before the swap so that the same equal instance serves
                // both the removal from the old box and the addition to the new one.
                var handler = new EventHandler(txtSurcharge25_TextChanged);
                TextBox txtSurcharge = _txtSurcharge25;
                if (txtSurcharge != null)
                {
                    txtSurcharge.TextChanged -= handler;
                }

                // The field changes only after the old box is detached. If the order were
                // reversed, the old box would be lost and would keep its subscription.
                _txtSurcharge25 = value;
                txtSurcharge = _txtSurcharge25;
                if (txtSurcharge != null)
                {
                    txtSurcharge.TextChanged += handler;
                }
            }
        }

        internal virtual Label Label657
        {
            get
            {
                return _Label657;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label657 = value;
            }
        }

        internal virtual Label Label155
        {
            get
            {
                return _Label155;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label155 = value;
            }
        }

        internal virtual Label Label666
        {
            get
            {
                return _Label666;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label666 = value;
            }
        }

        internal virtual Label Label665
        {
            get
            {
                return _Label665;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label665 = value;
            }
        }

        internal virtual Label Label664
        {
            get
            {
                return _Label664;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label664 = value;
            }
        }

        internal virtual Label Label663
        {
            get
            {
                return _Label663;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label663 = value;
            }
        }

        internal virtual Label Label662
        {
            get
            {
                return _Label662;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label662 = value;
            }
        }

        internal virtual Label Label661
        {
            get
            {
                return _Label661;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label661 = value;
            }
        }

        internal virtual Label Label659
        {
            get
            {
                return _Label659;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label659 = value;
            }
        }

        /// <summary>
        /// Plain store with no event wiring.
        /// </summary>
        internal virtual Label Label427
        {
            get
            {
                return _Label427;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label427 = value;
            }
        }

        /// <summary>
        /// Total box for the income group, wired to its own txtSchAITotal_TextChanged handler.
        /// </summary>
        internal virtual TextBox txtSchAITotal
        {
            get
            {
                return _txtSchAITotal;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // This handler is distinct from txtSchAIOthers_TextChanged, so editing the total
                // does not run the code that the component boxes trigger.
                var handler = new EventHandler(txtSchAITotal_TextChanged);
                TextBox txtSchAITotal = _txtSchAITotal;
                if (txtSchAITotal != null)
                {
                    txtSchAITotal.TextChanged -= handler;
                }

                _txtSchAITotal = value;
                txtSchAITotal = _txtSchAITotal;
                if (txtSchAITotal != null)
                {
                    txtSchAITotal.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// First of the component boxes (Agri, Interest, Divident, Commission, Rent, Incidental,
        /// MainObject, Others) that are all wired to txtSchAIOthers_TextChanged.
        /// </summary>
        internal virtual TextBox txtSchAIAgri
        {
            get
            {
                return _txtSchAIAgri;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The shared handler is named after the Others box but is used here too. Whichever
                // of the eight boxes changes, the same method runs, with that box as the sender.
                var handler = new EventHandler(txtSchAIOthers_TextChanged);
                TextBox txtSchAIAgri = _txtSchAIAgri;
                if (txtSchAIAgri != null)
                {
                    txtSchAIAgri.TextChanged -= handler;
                }

                // Each text box keeps its own subscription list. Detaching the handler from the
                // old Agri box therefore leaves the other seven boxes still wired.
                _txtSchAIAgri = value;
                txtSchAIAgri = _txtSchAIAgri;
                if (txtSchAIAgri != null)
                {
                    txtSchAIAgri.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Same shared handler as txtSchAIAgri, with the same detach, store, attach order.
        /// </summary>
        internal virtual TextBox txtSchAIInterest
        {
            get
            {
                return _txtSchAIInterest;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var handler = new EventHandler(txtSchAIOthers_TextChanged);
                TextBox txtSchAIInterest = _txtSchAIInterest;
                if (txtSchAIInterest != null)
                {
                    txtSchAIInterest.TextChanged -= handler;
                }

                _txtSchAIInterest = value;
                txtSchAIInterest = _txtSchAIInterest;
                if (txtSchAIInterest != null)
                {
                    txtSchAIInterest.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Wired to the shared component handler like the other income boxes.
        /// </summary>
        internal virtual TextBox txtSchAIDivident
        {
            get
            {
                return _txtSchAIDivident;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var handler = new EventHandler(txtSchAIOthers_TextChanged);
                TextBox txtSchAIDivident = _txtSchAIDivident;
                if (txtSchAIDivident != null)
                {
                    txtSchAIDivident.TextChanged -= handler;
                }

                _txtSchAIDivident = value;
                txtSchAIDivident = _txtSchAIDivident;
                if (txtSchAIDivident != null)
                {
                    txtSchAIDivident.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Wired to the shared component handler. Replacing this box affects only its own
        /// subscription.
        /// </summary>
        internal virtual TextBox txtSchAICommission
        {
            get
            {
                return _txtSchAICommission;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var handler = new EventHandler(txtSchAIOthers_TextChanged);
                TextBox txtSchAICommission = _txtSchAICommission;
                if (txtSchAICommission != null)
                {
                    txtSchAICommission.TextChanged -= handler;
                }

                _txtSchAICommission = value;
                txtSchAICommission = _txtSchAICommission;
                if (txtSchAICommission != null)
                {
                    txtSchAICommission.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Wired to the shared component handler like the boxes above.
        /// </summary>
        internal virtual TextBox txtSchAIRent
        {
            get
            {
                return _txtSchAIRent;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var handler = new EventHandler(txtSchAIOthers_TextChanged);
                TextBox txtSchAIRent = _txtSchAIRent;
                if (txtSchAIRent != null)
                {
                    txtSchAIRent.TextChanged -= handler;
                }

                _txtSchAIRent = value;
                txtSchAIRent = _txtSchAIRent;
                if (txtSchAIRent != null)
                {
                    txtSchAIRent.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Wired to the shared component handler. A null assignment unhooks only this box.
        /// </summary>
        internal virtual TextBox txtSchAIIncidental
        {
            get
            {
                return _txtSchAIIncidental;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var handler = new EventHandler(txtSchAIOthers_TextChanged);
                TextBox txtSchAIIncidental = _txtSchAIIncidental;
                if (txtSchAIIncidental != null)
                {
                    txtSchAIIncidental.TextChanged -= handler;
                }

                _txtSchAIIncidental = value;
                txtSchAIIncidental = _txtSchAIIncidental;
                if (txtSchAIIncidental != null)
                {
                    txtSchAIIncidental.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Last single-subscription box routed to txtSchAIOthers_TextChanged.
        /// </summary>
        internal virtual TextBox txtSchAIMainObject
        {
            get
            {
                return _txtSchAIMainObject;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var handler = new EventHandler(txtSchAIOthers_TextChanged);
                TextBox txtSchAIMainObject = _txtSchAIMainObject;
                if (txtSchAIMainObject != null)
                {
                    txtSchAIMainObject.TextChanged -= handler;
                }

                _txtSchAIMainObject = value;
                txtSchAIMainObject = _txtSchAIMainObject;
                if (txtSchAIMainObject != null)
                {
                    txtSchAIMainObject.TextChanged += handler;
                }
            }
        }

        internal virtual TextBox txtSchAIOthers
        {
            get
            {
                return _txtSchAIOthers;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var handler = new EventHandler(txtSchAIOthers_TextChanged);
                var secondHandler = new EventHandler(txtSchAIOthers_TextChanged);
                TextBox txtSchAIOthers = _txtSchAIOthers;
                if (txtSchAIOthers != null)
                {
                    txtSchAIOthers.TextChanged -= handler;
                    txtSchAIOthers.TextChanged -= secondHandler;
                }

                // The old box is unhooked before the field is overwritten, so after the swap only
                // the new box calls into the form.
                _txtSchAIOthers = value;
                txtSchAIOthers = _txtSchAIOthers;
                if (txtSchAIOthers != null)
                {
                    txtSchAIOthers.TextChanged += handler;
                    txtSchAIOthers.TextChanged += secondHandler;
                }
            }
        }

        /// <summary>
        /// Plain store. The tab page carries no handlers here.
        /// </summary>
        internal virtual TabPage TabPage22
        {
            get
            {
                return _TabPage22;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage22 = value;
            }
        }

        /// <summary>
        /// Spread with two subscriptions, ButtonClicked and Change. Both move together when the
        /// control is replaced.
        /// </summary>
        internal virtual FpSpread sprSchER
        {
            get
            {
                return _sprSchER;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The two events use the spread's own delegate types, EditorNotifyEventHandler and
                // ChangeEventHandler, rather than EventHandler. A mismatched delegate type would
                // not compile against these events.
                var buttonClickedHandler = new EditorNotifyEventHandler(sprSchER_ButtonClicked);
                var changeHandler = new ChangeEventHandler(sprSchER_Change);
                FpSpread sprSchER = _sprSchER;
                // Both handlers are removed from the old spread as a pair, so neither can be left
                // behind on a replaced control.
                if (sprSchER != null)
                {
                    sprSchER.ButtonClicked -= buttonClickedHandler;
                    sprSchER.Change -= changeHandler;
                }

                _sprSchER = value;
                sprSchER = _sprSchER;
                if (sprSchER != null)
                {
                    // Both are added to the new spread, so ButtonClicked and Change always follow
                    // the same control.
                    sprSchER.ButtonClicked += buttonClickedHandler;
                    sprSchER.Change += changeHandler;
                }
            }
        }


        /// <summary>
        /// Donation box wired to txtGrantsReceivedFormGovt_TextChanged. This is one of three boxes,
        /// with the two grants boxes, that share that handler.
        /// </summary>
        internal virtual TextBox txtOtherDonation
        {
            get
            {
                return _txtOtherDonation;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Editing this box runs the same method as editing either grants box, so whatever
                // that method computes is refreshed from any of the three.
                var handler = new EventHandler(txtGrantsReceivedFormGovt_TextChanged);
                TextBox txtOtherDonation = _txtOtherDonation;
                if (txtOtherDonation != null)
                {
                    txtOtherDonation.TextChanged -= handler;
                }

                _txtOtherDonation = value;
                txtOtherDonation = _txtOtherDonation;
                if (txtOtherDonation != null)
                {
                    txtOtherDonation.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Grants box that owns the shared handler's name. It is attached the same way as the other
        /// two boxes in its group.
        /// </summary>
        internal virtual TextBox txtGrantsReceivedFormGovt
        {
            get
            {
                return _txtGrantsReceivedFormGovt;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var handler = new EventHandler(txtGrantsReceivedFormGovt_TextChanged);
                TextBox txtGrantsReceivedFormGovt = _txtGrantsReceivedFormGovt;
                if (txtGrantsReceivedFormGovt != null)
                {
                    txtGrantsReceivedFormGovt.TextChanged -= handler;
                }

                _txtGrantsReceivedFormGovt = value;
                txtGrantsReceivedFormGovt = _txtGrantsReceivedFormGovt;
                if (txtGrantsReceivedFormGovt != null)
                {
                    txtGrantsReceivedFormGovt.TextChanged += handler;
                }
            }
        }

        internal virtual Label Label536
        {
            get
            {
                return _Label536;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label536 = value;
            }
        }

        /// <summary>
        /// Third box routed to txtGrantsReceivedFormGovt_TextChanged. Its subscription is
        /// independent of the other two.
        /// </summary>
        internal virtual TextBox txtGrantsReceivedFromCompanie
        {
            get
            {
                return _txtGrantsReceivedFromCompanie;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var handler = new EventHandler(txtGrantsReceivedFormGovt_TextChanged);
                TextBox txtGrantsReceivedFromCompanie = _txtGrantsReceivedFromCompanie;
                if (txtGrantsReceivedFromCompanie != null)
                {
                    txtGrantsReceivedFromCompanie.TextChanged -= handler;
                }

                _txtGrantsReceivedFromCompanie = value;
                txtGrantsReceivedFromCompanie = _txtGrantsReceivedFromCompanie;
                if (txtGrantsReceivedFromCompanie != null)
                {
                    txtGrantsReceivedFromCompanie.TextChanged += handler;
                }
            }
        }

        internal virtual Label Label676
        {
            get
            {
                return _Label676;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label676 = value;
            }
        }

        internal virtual Label Label678
        {
            get
            {
                return _Label678;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label678 = value;
            }
        }

        /// <summary>
        /// Box wired to txtCorpusFundDonation_TextChanged. The handler name differs from the box
        /// name, so search by handler when tracing what its edits do.
        /// </summary>
        internal virtual TextBox txtOthCurpusTotal
        {
            get
            {
                return _txtOthCurpusTotal;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // As with the other setters, an equal new delegate is enough to remove the one
                // attached to the previous box.
                var handler = new EventHandler(txtCorpusFundDonation_TextChanged);
                TextBox txtOthCurpusTotal = _txtOthCurpusTotal;
                if (txtOthCurpusTotal != null)
                {
                    txtOthCurpusTotal.TextChanged -= handler;
                }

                _txtOthCurpusTotal = value;
                txtOthCurpusTotal = _txtOthCurpusTotal;
                if (txtOthCurpusTotal != null)
                {
                    txtOthCurpusTotal.TextChanged += handler;
                }
            }
        }

        internal virtual Label Label677
        {
            get
            {
                return _Label677;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label677 = value;
            }
        }

        internal virtual Label Label680
        {
            get
            {
                return _Label680;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label680 = value;
            }
        }

        /// <summary>
        /// Spread with only a Change subscription.
        /// </summary>
        internal virtual FpSpread sprSch115TDetail
        {
            get
            {
                return _sprSch115TDetail;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // ChangeEventHandler bound to sprSch115TDetail_Change. It is moved from the old
                // spread to the new one on every assignment.
                var changeHandler = new ChangeEventHandler(sprSch115TDetail_Change);
                FpSpread sprSch115TDetail = _sprSch115TDetail;
                if (sprSch115TDetail != null)
                {
                    sprSch115TDetail.Change -= changeHandler;
                }

                _sprSch115TDetail = value;
                sprSch115TDetail = _sprSch115TDetail;
                if (sprSch115TDetail != null)
                {
                    sprSch115TDetail.Change += changeHandler;
                }
            }
        }

        /// <summary>
        /// Spread with only an Advance subscription, bound to sprOtherAudit_Advance.
        /// </summary>
        internal virtual FpSpread sprOtherAudit
        {
            get
            {
                return _sprOtherAudit;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // AdvanceEventHandler is the spread's own delegate type for Advance. It is rebuilt
                // on each assignment and matched by equality when removed.
                var advanceHandler = new AdvanceEventHandler(sprOtherAudit_Advance);
                FpSpread sprOtherAudit = _sprOtherAudit;
                if (sprOtherAudit != null)
                {
                    sprOtherAudit.Advance -= advanceHandler;
                }

                _sprOtherAudit = value;
                sprOtherAudit = _sprOtherAudit;
                if (sprOtherAudit != null)
                {
                    sprOtherAudit.Advance += advanceHandler;
                }
            }
        }

        internal virtual Label Label544
        {
            get
            {
                return _Label544;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label544 = value;
            }
        }

        internal virtual Label Label679
        {
            get
            {
                return _Label679;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label679 = value;
            }
        }

        /// <summary>
        /// Spread with only an Advance subscription, bound to sprMember_Advance, following the same
        /// order as sprOtherAudit.
        /// </summary>
        internal virtual FpSpread sprMember
        {
            get
            {
                return _sprMember;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var advanceHandler = new AdvanceEventHandler(sprMember_Advance);
                FpSpread sprMember = _sprMember;
                if (sprMember != null)
                {
                    sprMember.Advance -= advanceHandler;
                }

                _sprMember = value;
                sprMember = _sprMember;
                if (sprMember != null)
                {
                    sprMember.Advance += advanceHandler;
                }
            }
        }

        /// <summary>
        /// Spread with three subscriptions (Advance, Change and MouseHover), all detached from the
        /// old control and attached to the new one in one locked setter call.
        /// </summary>
        internal virtual FpSpread sprExmpIncomeUS1021
        {
            get
            {
                return _sprExmpIncomeUS1021;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var advanceHandler = new AdvanceEventHandler(sprExmpIncomeUS1021_Advance);
                var changeHandler = new ChangeEventHandler(sprExmpIncomeUS1021_Change);
                // MouseHover is subscribed through a Control cast, so the handler goes onto the
                // event as declared on the Control base class. Removal uses the same cast, so it
                // targets the same event.
                var mouseHoverHandler = new EventHandler(sprExmpIncomeUS1021_MouseHover);
                FpSpread sprExmpIncomeUS1021 = _sprExmpIncomeUS1021;
                if (sprExmpIncomeUS1021 != null)
                {
                    sprExmpIncomeUS1021.Advance -= advanceHandler;
                    sprExmpIncomeUS1021.Change -= changeHandler;
                    ((Control)sprExmpIncomeUS1021).MouseHover -= mouseHoverHandler;
                }

                // Because the lock is held across detach, store and attach, a second concurrent
                // assignment cannot interleave and leave handlers split between two spreads.
                _sprExmpIncomeUS1021 = value;
                sprExmpIncomeUS1021 = _sprExmpIncomeUS1021;
                if (sprExmpIncomeUS1021 != null)
                {
                    sprExmpIncomeUS1021.Advance += advanceHandler;
                    sprExmpIncomeUS1021.Change += changeHandler;
                    ((Control)sprExmpIncomeUS1021).MouseHover += mouseHoverHandler;
                }
            }
        }

        /// <summary>
        /// Stores the sheet view only. Event handling for this grid is on the sprSchER property,
        /// not on its sheet.
        /// </summary>
        internal virtual SheetView sprSchER_Sheet1
        {
            get
            {
                return _sprSchER_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSchER_Sheet1 = value;
            }
        }

        /// <summary>
        /// Sheet of sprOtherAudit, stored without wiring. Its Advance handling sits on the spread.
        /// </summary>
        internal virtual SheetView sprOtherAudit_Sheet1
        {
            get
            {
                return _sprOtherAudit_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprOtherAudit_Sheet1 = value;
            }
        }

        /// <summary>
        /// Sheet of sprMember, stored without wiring.
        /// </summary>
        internal virtual SheetView sprMember_Sheet1
        {
            get
            {
                return _sprMember_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprMember_Sheet1 = value;
            }
        }

        /// <summary>
        /// Sheet of sprSch115TDetail, stored without wiring. Its Change handling is on the spread
        /// property.
        /// </summary>
        internal virtual SheetView sprSch115TDetail_Sheet1
        {
            get
            {
                return _sprSch115TDetail_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSch115TDetail_Sheet1 = value;
            }
        }
    }
}
