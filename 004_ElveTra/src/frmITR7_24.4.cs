/*
 * Exposes a block of this form's labels, text boxes, spreadsheet controls and sheet views as
 * properties over backing fields, so that replacing a control keeps its event wiring on whichever
 * instance is current. Plain properties only store and return their field. Wired properties first
 * unhook the handler from the old control, then store the new one, then hook the handler to it,
 * skipping either step when the control is null. Several text boxes share one TextChanged handler,
 * so an edit in any of them runs the same code. Every setter carries
 * MethodImplOptions.Synchronized, which serialises it on the form instance, while no getter takes
 * a lock.
 */
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using OpenQA.Selenium;
using OpenQA.Selenium.Chrome;
using BriteRex.API21;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;
using Newtonsoft.Json;
using Syncfusion.DocIO;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf;
using ElvaTec;
namespace ElveTra
{
    public partial class frmITR7_24 : Form
    {

        /// <summary>
        /// Plain holder: the setter only stores the reference, so assigning a different label never
        /// adds or removes any event subscription, and nothing has to be cleaned up when it is
        /// swapped.
        /// </summary>
        internal virtual Label Label419
        {
            get { return _Label419; }
            // Synchronized on an instance member locks on the form object itself, so concurrent
            // assignments to any two properties of the same form wait for each other, while reads
            // through the getter do not wait.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label419 = value; }
        }

        /// <summary>
        /// Same plain pattern as Label419: store and return the field, no events, no checks, and
        /// null is accepted and simply stored.
        /// </summary>
        internal virtual Label Label612
        {
            get { return _Label612; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label612 = value; }
        }

        internal virtual Label Label635
        {
            get { return _Label635; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label635 = value; }
        }

        internal virtual Label Label636
        {
            get { return _Label636; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label636 = value; }
        }

        internal virtual Label Label637
        {
            get { return _Label637; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label637 = value; }
        }

        internal virtual Label Label639
        {
            get { return _Label639; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label639 = value; }
        }

        internal virtual Label Label641
        {
            get { return _Label641; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label641 = value; }
        }

        internal virtual Label Label642
        {
            get { return _Label642; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label642 = value; }
        }

        internal virtual Label Label643
        {
            get { return _Label643; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label643 = value; }
        }

        internal virtual Label Label644
        {
            get { return _Label644; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label644 = value; }
        }

        internal virtual Label Label655
        {
            get { return _Label655; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label655 = value; }
        }

        /// <summary>
        /// Only label in this block that reacts to input: the setter keeps its Click event routed
        /// to lblDITLogin_Click on whichever label instance is current.
        /// </summary>
        internal virtual Label lblDITLogin
        {
            get { return _lblDITLogin; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Detaching from the previous label first means a replaced label that is still
                // alive elsewhere no longer runs lblDITLogin_Click when clicked.
                if (_lblDITLogin != null)
                {
                    _lblDITLogin.Click -= lblDITLogin_Click;
                }
                _lblDITLogin = value;
                // The null check lets the property be cleared: assigning null detaches from the
                // old label and attaches nothing, leaving the field null.
                if (_lblDITLogin != null)
                {
                    _lblDITLogin.Click += lblDITLogin_Click;
                }
            }
        }

        internal virtual Label Label638
        {
            get { return _Label638; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label638 = value; }
        }

        internal virtual Label Label656
        {
            get { return _Label656; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label656 = value; }
        }

        /// <summary>
        /// Plain holder with no TextChanged wiring, unlike txtSurcharge25 below, so edits typed
        /// into this box trigger nothing set up here.
        /// </summary>
        internal virtual TextBox txtTotSurcharge
        {
            get { return _txtTotSurcharge; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtTotSurcharge = value; }
        }

        internal virtual Label Label658
        {
            get { return _Label658; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label658 = value; }
        }

        /// <summary>
        /// Reassigning the same TextBox is harmless: the -= removes its one subscription and the +=
        /// adds it back, leaving exactly one txtSurcharge25_TextChanged call per edit.
        /// </summary>
        internal virtual TextBox txtSurcharge25
        {
            get { return _txtSurcharge25; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Without this detach, swapping in a new box would leave the old one still raising
                // txtSurcharge25_TextChanged whenever its text changed.
                if (_txtSurcharge25 != null)
                {
                    _txtSurcharge25.TextChanged -= txtSurcharge25_TextChanged;
                }
                _txtSurcharge25 = value;
                if (_txtSurcharge25 != null)
                {
                    _txtSurcharge25.TextChanged += txtSurcharge25_TextChanged;
                }
            }
        }

        internal virtual Label Label657
        {
            get { return _Label657; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label657 = value; }
        }

        internal virtual Label Label155
        {
            get { return _Label155; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label155 = value; }
        }

        internal virtual Label Label666
        {
            get { return _Label666; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label666 = value; }
        }

        internal virtual Label Label665
        {
            get { return _Label665; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label665 = value; }
        }

        internal virtual Label Label664
        {
            get { return _Label664; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label664 = value; }
        }

        internal virtual Label Label663
        {
            get { return _Label663; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label663 = value; }
        }

        internal virtual Label Label662
        {
            get { return _Label662; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label662 = value; }
        }

        internal virtual Label Label661
        {
            get { return _Label661; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label661 = value; }
        }

        internal virtual Label Label659
        {
            get { return _Label659; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label659 = value; }
        }

        internal virtual Label Label427
        {
            get { return _Label427; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label427 = value; }
        }

        /// <summary>
        /// This total box has its own handler, txtSchAITotal_TextChanged, separate from the one
        /// shared by the component boxes that follow.
        /// </summary>
        internal virtual TextBox txtSchAITotal
        {
            get { return _txtSchAITotal; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtSchAITotal != null)
                {
                    _txtSchAITotal.TextChanged -= txtSchAITotal_TextChanged;
                }
                _txtSchAITotal = value;
                if (_txtSchAITotal != null)
                {
                    _txtSchAITotal.TextChanged += txtSchAITotal_TextChanged;
                }
            }
        }

        /// <summary>
        /// First of the boxes wired to the shared txtSchAIOthers_TextChanged handler (Agri,
        /// Interest, Divident, Commission, Rent, Incidental, MainObject, Others); editing any one
        /// of them runs that same handler, which receives the edited box as its sender.
        /// </summary>
        internal virtual TextBox txtSchAIAgri
        {
            get { return _txtSchAIAgri; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtSchAIAgri != null)
                {
                    // Removal has to name the same method that was added; naming any other method
                    // would leave the old subscription in place and the discarded box would keep
                    // firing the shared handler.
                    _txtSchAIAgri.TextChanged -= txtSchAIOthers_TextChanged;
                }
                _txtSchAIAgri = value;
                if (_txtSchAIAgri != null)
                {
                    _txtSchAIAgri.TextChanged += txtSchAIOthers_TextChanged;
                }
            }
        }

        /// <summary>
        /// Same shared handler as txtSchAIAgri, so an edit here goes through the identical path as
        /// an edit in any of the other component boxes.
        /// </summary>
        internal virtual TextBox txtSchAIInterest
        {
            get { return _txtSchAIInterest; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtSchAIInterest != null)
                {
                    _txtSchAIInterest.TextChanged -= txtSchAIOthers_TextChanged;
                }
                _txtSchAIInterest = value;
                if (_txtSchAIInterest != null)
                {
                    _txtSchAIInterest.TextChanged += txtSchAIOthers_TextChanged;
                }
            }
        }

        /// <summary>
        /// Wired to the shared handler like its siblings; the detach-then-attach order is repeated
        /// so this box can be swapped on its own without touching the others.
        /// </summary>
        internal virtual TextBox txtSchAIDivident
        {
            get { return _txtSchAIDivident; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtSchAIDivident != null)
                {
                    _txtSchAIDivident.TextChanged -= txtSchAIOthers_TextChanged;
                }
                _txtSchAIDivident = value;
                if (_txtSchAIDivident != null)
                {
                    _txtSchAIDivident.TextChanged += txtSchAIOthers_TextChanged;
                }
            }
        }

        internal virtual TextBox txtSchAICommission
        {
            get { return _txtSchAICommission; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtSchAICommission != null)
                {
                    _txtSchAICommission.TextChanged -= txtSchAIOthers_TextChanged;
                }
                _txtSchAICommission = value;
                if (_txtSchAICommission != null)
                {
                    _txtSchAICommission.TextChanged += txtSchAIOthers_TextChanged;
                }
            }
        }

        /// <summary>
        /// Another member of the shared-handler group; the null checks on both sides allow clearing
        /// the property or setting it for the first time.
        /// </summary>
        internal virtual TextBox txtSchAIRent
        {
            get { return _txtSchAIRent; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtSchAIRent != null)
                {
                    _txtSchAIRent.TextChanged -= txtSchAIOthers_TextChanged;
                }
                _txtSchAIRent = value;
                if (_txtSchAIRent != null)
                {
                    _txtSchAIRent.TextChanged += txtSchAIOthers_TextChanged;
                }
            }
        }

        /// <summary>
        /// Shared-handler group again: replacing this box moves the subscription to the new
        /// instance and leaves the other group members' subscriptions untouched.
        /// </summary>
        internal virtual TextBox txtSchAIIncidental
        {
            get { return _txtSchAIIncidental; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtSchAIIncidental != null)
                {
                    _txtSchAIIncidental.TextChanged -= txtSchAIOthers_TextChanged;
                }
                _txtSchAIIncidental = value;
                if (_txtSchAIIncidental != null)
                {
                    _txtSchAIIncidental.TextChanged += txtSchAIOthers_TextChanged;
                }
            }
        }

        /// <summary>
        /// Last single-subscription member of the shared group before txtSchAIOthers, following the
        /// same unhook, store, rehook order.
        /// </summary>
        internal virtual TextBox txtSchAIMainObject
        {
            get { return _txtSchAIMainObject; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtSchAIMainObject != null)
                {
                    _txtSchAIMainObject.TextChanged -= txtSchAIOthers_TextChanged;
                }
                _txtSchAIMainObject = value;
                if (_txtSchAIMainObject != null)
                {
                    _txtSchAIMainObject.TextChanged += txtSchAIOthers_TextChanged;
                }
            }
        }

        internal virtual TextBox txtSchAIOthers
        {
            get { return _txtSchAIOthers; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtSchAIOthers != null)
                {
                    _txtSchAIOthers.TextChanged -= txtSchAIOthers_TextChanged;
                    _txtSchAIOthers.TextChanged -= txtSchAIOthers_TextChanged;
                }
                _txtSchAIOthers = value;
                if (_txtSchAIOthers != null)
                {
                    _txtSchAIOthers.TextChanged += txtSchAIOthers_TextChanged;
                    _txtSchAIOthers.TextChanged += txtSchAIOthers_TextChanged;
                }
            }
        }

        /// <summary>
        /// Plain holder for the tab page; setting it changes only the stored reference.
        /// </summary>
        internal virtual TabPage TabPage22
        {
            get { return _TabPage22; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TabPage22 = value; }
        }

        /// <summary>
        /// Two events are kept in step: ButtonClicked goes to sprSchER_ButtonClicked and Change
        /// goes to sprSchER_Change, and both are moved together whenever the spreadsheet is
        /// replaced.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprSchER
        {
            get { return _sprSchER; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Both events are detached as a pair so that the old spreadsheet raises neither a
                // button click nor a cell change into this form after it is replaced; adding a
                // third event means adding it to both blocks.
                if (_sprSchER != null)
                {
                    _sprSchER.ButtonClicked -= sprSchER_ButtonClicked;
                    _sprSchER.Change -= sprSchER_Change;
                }
                _sprSchER = value;
                if (_sprSchER != null)
                {
                    _sprSchER.ButtonClicked += sprSchER_ButtonClicked;
                    _sprSchER.Change += sprSchER_Change;
                }
            }
        }

        /// <summary>
        /// The sheet view is held in its own field and is not updated by the sprSchER setter, so
        /// replacing the spreadsheet leaves this reference unchanged until it is assigned as well.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprSchER_Sheet1
        {
            get { return _sprSchER_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprSchER_Sheet1 = value; }
        }

        /// <summary>
        /// Routed to txtGrantsReceivedFormGovt_TextChanged, the handler named after another box, so
        /// an edit here runs the same code as an edit to either grants box.
        /// </summary>
        internal virtual TextBox txtOtherDonation
        {
            get { return _txtOtherDonation; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtOtherDonation != null)
                {
                    _txtOtherDonation.TextChanged -= txtGrantsReceivedFormGovt_TextChanged;
                }
                _txtOtherDonation = value;
                if (_txtOtherDonation != null)
                {
                    _txtOtherDonation.TextChanged += txtGrantsReceivedFormGovt_TextChanged;
                }
            }
        }

        /// <summary>
        /// Owner of the handler name shared by txtOtherDonation and txtGrantsReceivedFromCompanie;
        /// all three boxes end up calling the same method on each text change.
        /// </summary>
        internal virtual TextBox txtGrantsReceivedFormGovt
        {
            get { return _txtGrantsReceivedFormGovt; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtGrantsReceivedFormGovt != null)
                {
                    _txtGrantsReceivedFormGovt.TextChanged -= txtGrantsReceivedFormGovt_TextChanged;
                }
                _txtGrantsReceivedFormGovt = value;
                if (_txtGrantsReceivedFormGovt != null)
                {
                    _txtGrantsReceivedFormGovt.TextChanged += txtGrantsReceivedFormGovt_TextChanged;
                }
            }
        }

        internal virtual Label Label536
        {
            get { return _Label536; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label536 = value; }
        }

        /// <summary>
        /// Third member of the grants group: detaching and reattaching
        /// txtGrantsReceivedFormGovt_TextChanged keeps the group's wiring on the current instance.
        /// </summary>
        internal virtual TextBox txtGrantsReceivedFromCompanie
        {
            get { return _txtGrantsReceivedFromCompanie; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtGrantsReceivedFromCompanie != null)
                {
                    _txtGrantsReceivedFromCompanie.TextChanged -= txtGrantsReceivedFormGovt_TextChanged;
                }
                _txtGrantsReceivedFromCompanie = value;
                if (_txtGrantsReceivedFromCompanie != null)
                {
                    _txtGrantsReceivedFromCompanie.TextChanged += txtGrantsReceivedFormGovt_TextChanged;
                }
            }
        }

        internal virtual Label Label676
        {
            get { return _Label676; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label676 = value; }
        }

        internal virtual Label Label678
        {
            get { return _Label678; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label678 = value; }
        }

        /// <summary>
        /// Routed to txtCorpusFundDonation_TextChanged, a handler named after a different control,
        /// so editing this box runs that handler's code.
        /// </summary>
        internal virtual TextBox txtOthCurpusTotal
        {
            get { return _txtOthCurpusTotal; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtOthCurpusTotal != null)
                {
                    _txtOthCurpusTotal.TextChanged -= txtCorpusFundDonation_TextChanged;
                }
                _txtOthCurpusTotal = value;
                if (_txtOthCurpusTotal != null)
                {
                    _txtOthCurpusTotal.TextChanged += txtCorpusFundDonation_TextChanged;
                }
            }
        }

        internal virtual Label Label677
        {
            get { return _Label677; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label677 = value; }
        }

        internal virtual Label Label680
        {
            get { return _Label680; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label680 = value; }
        }

        /// <summary>
        /// Only the Change event is wired here; the spreadsheet's other events raise nothing set up
        /// by this setter.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprSch115TDetail
        {
            get { return _sprSch115TDetail; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_sprSch115TDetail != null)
                {
                    _sprSch115TDetail.Change -= sprSch115TDetail_Change;
                }
                _sprSch115TDetail = value;
                if (_sprSch115TDetail != null)
                {
                    _sprSch115TDetail.Change += sprSch115TDetail_Change;
                }
            }
        }

        /// <summary>
        /// Only the Advance event is wired, going to sprOtherAudit_Advance; replacing the control
        /// moves that single subscription.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprOtherAudit
        {
            get { return _sprOtherAudit; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_sprOtherAudit != null)
                {
                    _sprOtherAudit.Advance -= sprOtherAudit_Advance;
                }
                _sprOtherAudit = value;
                if (_sprOtherAudit != null)
                {
                    _sprOtherAudit.Advance += sprOtherAudit_Advance;
                }
            }
        }

        /// <summary>
        /// Plain holder for the sheet view, independent of the sprOtherAudit setter.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprOtherAudit_Sheet1
        {
            get { return _sprOtherAudit_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprOtherAudit_Sheet1 = value; }
        }

        internal virtual Label Label544
        {
            get { return _Label544; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label544 = value; }
        }

        internal virtual Label Label679
        {
            get { return _Label679; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label679 = value; }
        }

        /// <summary>
        /// Same single-event pattern as sprOtherAudit: Advance goes to sprMember_Advance on the
        /// current spreadsheet only.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprMember
        {
            get { return _sprMember; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_sprMember != null)
                {
                    _sprMember.Advance -= sprMember_Advance;
                }
                _sprMember = value;
                if (_sprMember != null)
                {
                    _sprMember.Advance += sprMember_Advance;
                }
            }
        }

        /// <summary>
        /// Plain holder; the sprMember setter does not touch this sheet view, so the two references
        /// are kept in step only by whatever assigns them.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprMember_Sheet1
        {
            get { return _sprMember_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprMember_Sheet1 = value; }
        }

        /// <summary>
        /// Plain holder for the sheet view paired by name with sprSch115TDetail, likewise
        /// unaffected by that spreadsheet's setter.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprSch115TDetail_Sheet1
        {
            get { return _sprSch115TDetail_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprSch115TDetail_Sheet1 = value; }
        }

        /// <summary>
        /// The most heavily wired control in this block: Advance, Change and MouseHover each go to
        /// their own sprExmpIncomeUS1021 handler, and all three move together when the spreadsheet
        /// is replaced.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprExmpIncomeUS1021
        {
            get { return _sprExmpIncomeUS1021; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // MouseHover is reached through a cast to Control, the base type that declares it;
                // the same cast is used in the detach and attach blocks so both address the same
                // event.
                if (_sprExmpIncomeUS1021 != null)
                {
                    // Detaching all three before storing the new value keeps the old spreadsheet
                    // from raising advance, change or hover calls into this form.
                    _sprExmpIncomeUS1021.Advance -= sprExmpIncomeUS1021_Advance;
                    _sprExmpIncomeUS1021.Change -= sprExmpIncomeUS1021_Change;
                    ((Control)_sprExmpIncomeUS1021).MouseHover -= sprExmpIncomeUS1021_MouseHover;
                }
                // Between the detach and the attach the field already holds the new value, and
                // because the setter is Synchronized no other setter on this form runs during the
                // swap.
                _sprExmpIncomeUS1021 = value;
                if (_sprExmpIncomeUS1021 != null)
                {
                    // Attach order here does not affect behaviour: each event has its own single
                    // handler, so hooking Advance before Change has no bearing on which runs first
                    // for a given user action.
                    _sprExmpIncomeUS1021.Advance += sprExmpIncomeUS1021_Advance;
                    _sprExmpIncomeUS1021.Change += sprExmpIncomeUS1021_Change;
                    ((Control)_sprExmpIncomeUS1021).MouseHover += sprExmpIncomeUS1021_MouseHover;
                }
            }
        }
    }
}
