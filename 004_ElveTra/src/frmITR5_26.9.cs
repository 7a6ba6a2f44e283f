/*
 * Exposes this form's controls through properties, each backed by a field named after it with a
 * leading underscore. Most setters only store the control. The setters for txtLTCG125Per,
 * txtSTCG20Per, txtDividend22f, sprHPInterest, LinkLabel1, LinkRefBFLA and cboSec115UB also move
 * the form's event handlers from the old control to the new one. All of these setters are
 * synchronized on the form instance, and no getter is. Assigning null to a wired property detaches
 * its handlers and leaves no subscription behind.
 */
namespace ElveTra
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Windows.Forms;
    using FarPoint.Win.Spread;

    public partial class frmITR5_26 : Form
    {
        /// <summary>
        /// Plain wrapper: the getter returns _Label546 and the setter stores the new control
        /// without subscribing to any event, so replacing the label changes only the field.
        /// </summary>
        internal virtual Label Label546
        {
            get => this._Label546;
            // On an instance member, Synchronized locks the form object for the whole set.
            // Concurrent assignments to any synchronized setter of the same form therefore run one
            // at a time. Reads through the getter take no lock.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => this._Label546 = value;
        }

        internal virtual Label Label545
        {
            get => this._Label545;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => this._Label545 = value;
        }

        /// <summary>
        /// Stores the masked text box only, so it raises no form-level handler when its text
        /// changes.
        /// </summary>
        internal virtual MaskedTextBox txt115TD_9
        {
            get => this._txt115TD_9;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => this._txt115TD_9 = value;
        }

        /// <summary>
        /// Plain check box wrapper with no event wiring. Its Checked state matters only where other
        /// code reads it.
        /// </summary>
        internal virtual CheckBox chkprintdate
        {
            get => this._chkprintdate;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => this._chkprintdate = value;
        }

        /// <summary>
        /// Like chkprintdate, this setter attaches nothing, so toggling the box runs no handler
        /// from this class.
        /// </summary>
        internal virtual CheckBox ChkuploadITR
        {
            get => this._ChkuploadITR;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => this._ChkuploadITR = value;
        }

        internal virtual Label Label540
        {
            get => this._Label540;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => this._Label540 = value;
        }

        internal virtual Label Label539
        {
            get => this._Label539;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => this._Label539 = value;
        }

        internal virtual Label Label2
        {
            get => this._Label2;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => this._Label2 = value;
        }

        internal virtual Label Label541
        {
            get => this._Label541;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => this._Label541 = value;
        }

        internal virtual Label Label547
        {
            get => this._Label547;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => this._Label547 = value;
        }

        internal virtual Label Label553
        {
            get => this._Label553;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => this._Label553 = value;
        }

        /// <summary>
        /// Stores the check box only. Replacing it attaches no CheckedChanged handler.
        /// </summary>
        internal virtual CheckBox chkEditGCSetoff
        {
            get => this._chkEditGCSetoff;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => this._chkEditGCSetoff = value;
        }

        internal virtual CheckBox chkPDF
        {
            get => this._chkPDF;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => this._chkPDF = value;
        }

        internal virtual Label Label554
        {
            get => this._Label554;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => this._Label554 = value;
        }

        internal virtual Label Label555
        {
            get => this._Label555;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => this._Label555 = value;
        }

        /// <summary>
        /// Unlike the plain wrappers above, this setter keeps exactly one TextChanged subscription
        /// on whichever text box is current.
        /// </summary>
        internal virtual TextBox txtLTCG125Per
        {
            get => this._txtLTCG125Per;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // A new delegate is built on every set. Removal in the next step still works
                // because delegate equality compares the target and the method, not the instance.
                EventHandler value2 = new EventHandler(this.txtLTCG125Per_TextChanged);
                TextBox txtLTCG125Per = this._txtLTCG125Per;
                if (txtLTCG125Per != null)
                {
                    // Detaching first stops the replaced text box from calling
                    // txtLTCG125Per_TextChanged after it is swapped out. If the same box is
                    // assigned twice, it is removed and added back, so it ends up with one
                    // subscription rather than two.
                    txtLTCG125Per.TextChanged -= value2;
                }
                // The field is written before the re-subscribe, so the subscription goes to the
                // control now stored in the field. If value is null, the null check below skips
                // subscribing.
                this._txtLTCG125Per = value;
                txtLTCG125Per = this._txtLTCG125Per;
                if (txtLTCG125Per != null)
                {
                    txtLTCG125Per.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label497
        {
            get => this._Label497;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => this._Label497 = value;
        }

        /// <summary>
        /// The setter follows the same detach, store and attach order. The handler it subscribes is
        /// txtSTCG30Per_TextChanged, so editing this box runs that method.
        /// </summary>
        internal virtual TextBox txtSTCG20Per
        {
            get => this._txtSTCG20Per;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The handler is taken as written, so rename it here only together with the method
                // it refers to.
                EventHandler value2 = new EventHandler(this.txtSTCG30Per_TextChanged);
                TextBox txtSTCG20Per = this._txtSTCG20Per;
                if (txtSTCG20Per != null)
                {
                    txtSTCG20Per.TextChanged -= value2;
                }
                this._txtSTCG20Per = value;
                txtSTCG20Per = this._txtSTCG20Per;
                if (txtSTCG20Per != null)
                {
                    txtSTCG20Per.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label426
        {
            get => this._Label426;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => this._Label426 = value;
        }

        internal virtual Label Label568
        {
            get => this._Label568;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => this._Label568 = value;
        }

        internal virtual Label Label427
        {
            get => this._Label427;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => this._Label427 = value;
        }

        internal virtual Label Label574
        {
            get => this._Label574;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => this._Label574 = value;
        }

        internal virtual Label Label575
        {
            get => this._Label575;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => this._Label575 = value;
        }

        internal virtual Label Label582
        {
            get => this._Label582;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => this._Label582 = value;
        }

        /// <summary>
        /// Text changes in this box run txtDividendOthThan22e_TextChanged, the method this setter
        /// binds.
        /// </summary>
        internal virtual TextBox txtDividend22f
        {
            get => this._txtDividend22f;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Because the delegate compares equal to the one added earlier, the removal below
                // finds it even though this is a fresh instance.
                EventHandler value2 = new EventHandler(this.txtDividendOthThan22e_TextChanged);
                TextBox txtDividend22f = this._txtDividend22f;
                if (txtDividend22f != null)
                {
                    txtDividend22f.TextChanged -= value2;
                }
                this._txtDividend22f = value;
                txtDividend22f = this._txtDividend22f;
                if (txtDividend22f != null)
                {
                    txtDividend22f.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label583
        {
            get => this._Label583;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => this._Label583 = value;
        }

        internal virtual Label Label584
        {
            get => this._Label584;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => this._Label584 = value;
        }

        /// <summary>
        /// Both tax-regime combo boxes, this one and cboNewtax115BAENo, are stored without any
        /// SelectedIndexChanged wiring.
        /// </summary>
        internal virtual ComboBox cboNewtax115BAEYes
        {
            get => this._cboNewtax115BAEYes;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => this._cboNewtax115BAEYes = value;
        }

        internal virtual Label Label585
        {
            get => this._Label585;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => this._Label585 = value;
        }

        internal virtual ComboBox cboNewtax115BAENo
        {
            get => this._cboNewtax115BAENo;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => this._cboNewtax115BAENo = value;
        }

        internal virtual Label Label586
        {
            get => this._Label586;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => this._Label586 = value;
        }

        /// <summary>
        /// Plain wrapper. Nothing in this setter recalculates when this total box changes.
        /// </summary>
        internal virtual TextBox txtTotalLTCGImmblPrprty
        {
            get => this._txtTotalLTCGImmblPrprty;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => this._txtTotalLTCGImmblPrprty = value;
        }

        internal virtual Label Label498
        {
            get => this._Label498;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => this._Label498 = value;
        }

        /// <summary>
        /// Stores the interest-total text box only. No handler is attached, so any value it shows
        /// must be written by other code.
        /// </summary>
        internal virtual TextBox txttotHPInt
        {
            get => this._txttotHPInt;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => this._txttotHPInt = value;
        }

        internal virtual Label Label499
        {
            get => this._Label499;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => this._Label499 = value;
        }

        /// <summary>
        /// The spreadsheet control carries three handlers, Change, Advance and MouseDown, and all
        /// three move together whenever the control is replaced.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprHPInterest
        {
            get => this._sprHPInterest;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                ChangeEventHandler value2 = new ChangeEventHandler(this.sprHPInterest_Change);
                AdvanceEventHandler value3 = new AdvanceEventHandler(this.sprHPInterest_Advance);
                // MouseDown is a Control event, so it is added and removed through a cast to
                // Control. The Change and Advance events are used directly on FpSpread.
                MouseEventHandler value4 = new MouseEventHandler(this.sprHPInterest_MouseDown);
                FarPoint.Win.Spread.FpSpread sprHPInterest = this._sprHPInterest;
                // The pattern test "is object" is a null check. A null old control is skipped, so
                // the first assignment adds handlers without trying to remove any.
                if (sprHPInterest is object)
                {
                    // All three removals run before the field changes. Otherwise the old spread
                    // would keep calling sprHPInterest_Change, sprHPInterest_Advance and
                    // sprHPInterest_MouseDown after being replaced.
                    sprHPInterest.Change -= value2;
                    sprHPInterest.Advance -= value3;
                    ((Control)sprHPInterest).MouseDown -= value4;
                }
                this._sprHPInterest = value;
                sprHPInterest = this._sprHPInterest;
                // If value is null, nothing is attached. Setting the property to null is therefore
                // a way to detach all three handlers.
                if (sprHPInterest is object)
                {
                    sprHPInterest.Change += value2;
                    sprHPInterest.Advance += value3;
                    ((Control)sprHPInterest).MouseDown += value4;
                }
            }
        }

        /// <summary>
        /// The sheet view has its own field. Assigning sprHPInterest does not update this property,
        /// so the two must be set separately.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprHPInterest_Sheet1
        {
            get => this._sprHPInterest_Sheet1;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => this._sprHPInterest_Sheet1 = value;
        }

        internal virtual Label Label587
        {
            get => this._Label587;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => this._Label587 = value;
        }

        /// <summary>
        /// Keeps exactly one LinkClicked subscription, to LinkLabel1_LinkClicked, on the current
        /// link label.
        /// </summary>
        internal virtual LinkLabel LinkLabel1
        {
            get => this._LinkLabel1;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                LinkLabelLinkClickedEventHandler value2 = new LinkLabelLinkClickedEventHandler(this.LinkLabel1_LinkClicked);
                LinkLabel linkLabel = this._LinkLabel1;
                if (linkLabel is object)
                {
                    // Removal uses an equal delegate, so it detaches the handler added by the
                    // previous assignment.
                    linkLabel.LinkClicked -= value2;
                }
                this._LinkLabel1 = value;
                linkLabel = this._LinkLabel1;
                if (linkLabel is object)
                {
                    linkLabel.LinkClicked += value2;
                }
            }
        }

        /// <summary>
        /// Same detach, store and attach sequence as LinkLabel1, but bound to
        /// LinkRefBFLA_LinkClicked.
        /// </summary>
        internal virtual LinkLabel LinkRefBFLA
        {
            get => this._LinkRefBFLA;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The delegate targets this form instance. A LinkRefBFLA shared with another form
                // would still call this form's handler.
                LinkLabelLinkClickedEventHandler value2 = new LinkLabelLinkClickedEventHandler(this.LinkRefBFLA_LinkClicked);
                LinkLabel linkLabel = this._LinkRefBFLA;
                if (linkLabel is object)
                {
                    linkLabel.LinkClicked -= value2;
                }
                this._LinkRefBFLA = value;
                linkLabel = this._LinkRefBFLA;
                if (linkLabel is object)
                {
                    linkLabel.LinkClicked += value2;
                }
            }
        }

        /// <summary>
        /// Moves the SelectedIndexChanged subscription, bound to cboSec115UB_SelectedIndexChanged,
        /// to the new combo box.
        /// </summary>
        internal virtual ComboBox cboSec115UB
        {
            get => this._cboSec115UB;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(this.cboSec115UB_SelectedIndexChanged);
                ComboBox cboSec115UB = this._cboSec115UB;
                if (cboSec115UB is object)
                {
                    // Without this removal, the previous combo box would still call the handler
                    // after being replaced.
                    cboSec115UB.SelectedIndexChanged -= value2;
                }
                this._cboSec115UB = value;
                cboSec115UB = this._cboSec115UB;
                if (cboSec115UB is object)
                {
                    // This subscription is added only after the field holds the new control, so
                    // the handler is bound to the control the property now returns.
                    cboSec115UB.SelectedIndexChanged += value2;
                }
            }
        }

        /// <summary>
        /// Plain check box wrapper. The setter attaches nothing to CheckedChanged.
        /// </summary>
        internal virtual CheckBox ChkManual
        {
            get => this._ChkManual;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => this._ChkManual = value;
        }

        internal virtual Label Label365
        {
            get => this._Label365;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => this._Label365 = value;
        }

        /// <summary>
        /// The country and state combo boxes (cboCountry1, cboState1) store the control only, so
        /// choosing an entry runs no handler from this class.
        /// </summary>
        internal virtual ComboBox cboCountry1
        {
            get => this._cboCountry1;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => this._cboCountry1 = value;
        }

        internal virtual Label Label419
        {
            get => this._Label419;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => this._Label419 = value;
        }

        internal virtual Label Label549
        {
            get => this._Label549;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => this._Label549 = value;
        }

        /// <summary>
        /// The four secondary address text boxes, together with txtCity1 and txtPIN1, are plain
        /// wrappers with no TextChanged wiring.
        /// </summary>
        internal virtual TextBox txtSecAddress2
        {
            get => this._txtSecAddress2;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => this._txtSecAddress2 = value;
        }

        internal virtual Label Label550
        {
            get => this._Label550;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => this._Label550 = value;
        }

        internal virtual ComboBox cboState1
        {
            get => this._cboState1;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => this._cboState1 = value;
        }

        internal virtual TextBox txtSecAddress4
        {
            get => this._txtSecAddress4;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => this._txtSecAddress4 = value;
        }

        /// <summary>
        /// Stores the PIN text box without validation or events. Any length or format rule comes
        /// from the control's own settings.
        /// </summary>
        internal virtual TextBox txtPIN1
        {
            get => this._txtPIN1;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => this._txtPIN1 = value;
        }

        internal virtual TextBox txtCity1
        {
            get => this._txtCity1;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => this._txtCity1 = value;
        }

        internal virtual TextBox txtSecAddress3
        {
            get => this._txtSecAddress3;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => this._txtSecAddress3 = value;
        }

        internal virtual TextBox txtSecAddress1
        {
            get => this._txtSecAddress1;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => this._txtSecAddress1 = value;
        }

        internal virtual Label Label551
        {
            get => this._Label551;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => this._Label551 = value;
        }

        internal virtual Label Label552
        {
            get => this._Label552;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => this._Label552 = value;
        }

        internal virtual Label Label560
        {
            get => this._Label560;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => this._Label560 = value;
        }

        internal virtual Label Label588
        {
            get => this._Label588;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => this._Label588 = value;
        }

        internal virtual Label Label589
        {
            get => this._Label589;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => this._Label589 = value;
        }

        internal virtual Label Label590
        {
            get => this._Label590;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => this._Label590 = value;
        }

        internal virtual Label Label591
        {
            get => this._Label591;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => this._Label591 = value;
        }

        internal virtual Label Label592
        {
            get => this._Label592;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => this._Label592 = value;
        }

        /// <summary>
        /// Holds the panel reference only. Moving controls into or out of it is done elsewhere, not
        /// by this setter.
        /// </summary>
        internal virtual Panel PnlTaxRegime
        {
            get => this._PnlTaxRegime;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => this._PnlTaxRegime = value;
        }

        /// <summary>
        /// Stored without event wiring, so a change of selection triggers nothing from this setter.
        /// </summary>
        internal virtual ComboBox cboIsBusinessIncome
        {
            get => this._cboIsBusinessIncome;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => this._cboIsBusinessIncome = value;
        }

        internal virtual Label Label191
        {
            get => this._Label191;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => this._Label191 = value;
        }

        /// <summary>
        /// cboAY2 and cboAY1 are independent fields. Setting one does not touch the other or link
        /// their selections.
        /// </summary>
        internal virtual ComboBox cboAY2
        {
            get => this._cboAY2;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => this._cboAY2 = value;
        }

        internal virtual ComboBox cboAY1
        {
            get => this._cboAY1;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => this._cboAY1 = value;
        }

        internal virtual Label Label192
        {
            get => this._Label192;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => this._Label192 = value;
        }

        /// <summary>
        /// Last plain wrapper: it stores the label under the same synchronized setter as the
        /// others.
        /// </summary>
        internal virtual Label Label556
        {
            get => this._Label556;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => this._Label556 = value;
        }
    }
}
