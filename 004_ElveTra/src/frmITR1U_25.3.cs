/*
 * Exposes the form's labels, text boxes, combo box, button, picture box and FarPoint spreads as
 * properties over backing fields, and keeps event handlers attached to whichever control instance
 * is currently assigned. Each wiring setter first detaches its handlers from the control it holds,
 * then stores the new value, then attaches the same handlers to it. Reassigning the same control
 * therefore still leaves one subscription per event. Several text boxes share one TextChanged
 * handler, so an edit in any box of such a group enters the same method. Setters lock on the form
 * instance, while getters take no lock and just return the field.
 */
using System.Runtime.CompilerServices;
using System.Windows.Forms;

using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
namespace ElveTra
{
    public partial class frmITR1U_25 : System.Windows.Forms.Form
    {
        #region "Class Variable"
        /// <summary>
        /// Plain label holder: the setter only stores the value and wires no events, so replacing
        /// this label changes no handler wiring.
        /// </summary>
        internal virtual System.Windows.Forms.Label Label109
        {
            get
            {
                return _Label109;
            }
            // MethodImplOptions.Synchronized on an instance accessor locks the form object itself
            // for the whole set, so two threads assigning controls to this form run one after the
            // other; the getter above reads the field without that lock.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label109 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label108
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
        /// <summary>
        /// Unlike the four boxes that follow, this box is routed to txtHPRent_TextChanged rather
        /// than to txtHPAnnu_TextChanged, so its edits take that handler's path.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtHPMuncipal
        {
            get
            {
                return _txtHPMuncipal;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Skipped on the first assignment, while the field is still null; afterwards it
                // removes the handler from the outgoing box, so that box no longer calls into this
                // form if it stays alive.
                if (_txtHPMuncipal != null)
                {
                    _txtHPMuncipal.TextChanged -= txtHPRent_TextChanged;
                }
                // Stored between the detach and the attach so that the attach below acts on the
                // incoming box; assigning null leaves the property empty with no handler attached,
                // because the second null check skips the +=.
                _txtHPMuncipal = value;
                // Example: assigning the same TextBox twice runs -= and then += on it, leaving
                // exactly one subscription, so one text change calls the handler once rather than
                // twice.
                if (_txtHPMuncipal != null)
                {
                    _txtHPMuncipal.TextChanged += txtHPRent_TextChanged;
                }
            }
        }
        /// <summary>
        /// First of four boxes, with txtHP30, txtHpInterest and txtHPUnrealiseRent, whose
        /// TextChanged goes to txtHPAnnu_TextChanged, so a change to any of the four enters that
        /// one method.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtHPAnnu
        {
            get
            {
                return _txtHPAnnu;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtHPAnnu != null)
                {
                    // The delegate removed here has to match the one added below; removing a
                    // different method would leave the old box's subscription in place, and the
                    // handler would then fire for both the old and the new box.
                    _txtHPAnnu.TextChanged -= txtHPAnnu_TextChanged;
                }
                _txtHPAnnu = value;
                if (_txtHPAnnu != null)
                {
                    _txtHPAnnu.TextChanged += txtHPAnnu_TextChanged;
                }
            }
        }
        /// <summary>
        /// Shares txtHPAnnu_TextChanged with txtHPAnnu, so the handler cannot tell from its method
        /// alone which of the boxes changed.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtHP30
        {
            get
            {
                return _txtHP30;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtHP30 != null)
                {
                    _txtHP30.TextChanged -= txtHPAnnu_TextChanged;
                }
                _txtHP30 = value;
                if (_txtHP30 != null)
                {
                    _txtHP30.TextChanged += txtHPAnnu_TextChanged;
                }
            }
        }
        /// <summary>
        /// Third member of the group that raises txtHPAnnu_TextChanged.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtHpInterest
        {
            get
            {
                return _txtHpInterest;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtHpInterest != null)
                {
                    _txtHpInterest.TextChanged -= txtHPAnnu_TextChanged;
                }
                _txtHpInterest = value;
                if (_txtHpInterest != null)
                {
                    _txtHpInterest.TextChanged += txtHPAnnu_TextChanged;
                }
            }
        }
        /// <summary>
        /// Header label with no events; its setter only stores the reference.
        /// </summary>
        internal virtual System.Windows.Forms.Label lblHeader
        {
            get
            {
                return _lblHeader;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _lblHeader = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label285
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
        /// <summary>
        /// Two events are wired for this picture box, one for hovering and one for clicking.
        /// </summary>
        internal virtual System.Windows.Forms.PictureBox PicPrint
        {
            get
            {
                return _PicPrint;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_PicPrint != null)
                {
                    // Both handlers are removed together so the outgoing picture box keeps neither
                    // its hover wiring nor its click wiring; when adding an event here, add it to
                    // this list and to the attach list below.
                    _PicPrint.MouseEnter -= PicPrint_MouseEnter;
                    _PicPrint.Click -= PicPrint_Click;
                }
                _PicPrint = value;
                if (_PicPrint != null)
                {
                    _PicPrint.MouseEnter += PicPrint_MouseEnter;
                    _PicPrint.Click += PicPrint_Click;
                }
            }
        }
        /// <summary>
        /// Routed to txtSal_TextChanged, a different handler from the txtSalNet_TextChanged used by
        /// the deduction boxes and the net box further down.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtSalLieu
        {
            get
            {
                return _txtSalLieu;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtSalLieu != null)
                {
                    _txtSalLieu.TextChanged -= txtSal_TextChanged;
                }
                _txtSalLieu = value;
                if (_txtSalLieu != null)
                {
                    _txtSalLieu.TextChanged += txtSal_TextChanged;
                }
            }
        }
        internal virtual System.Windows.Forms.Label Label69
        {
            get
            {
                return _Label69;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label69 = value;
            }
        }
        /// <summary>
        /// The spread gets three handlers: Advance, Change and MouseDown.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprTCS
        {
            get
            {
                return _sprTCS;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_sprTCS != null)
                {
                    // This detach list names the same three handlers as the attach list below, so
                    // a replaced spread keeps none of them.
                    _sprTCS.Advance -= sprTCS_Advance;
                    _sprTCS.Change -= sprTCS_Change;
                    _sprTCS.MouseDown -= sprTCS_MouseDown;
                }
                _sprTCS = value;
                if (_sprTCS != null)
                {
                    _sprTCS.Advance += sprTCS_Advance;
                    _sprTCS.Change += sprTCS_Change;
                    _sprTCS.MouseDown += sprTCS_MouseDown;
                }
            }
        }
        /// <summary>
        /// Holds the sheet object only; the events live on the spread above, so swapping the sheet
        /// through this setter rewires nothing.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprTCS_Sheet1
        {
            get
            {
                return _sprTCS_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprTCS_Sheet1 = value;
            }
        }
        /// <summary>
        /// The total box has its own TextChanged handler, so code that writes a new total into it
        /// also runs that handler.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtTotalTCS
        {
            get
            {
                return _txtTotalTCS;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtTotalTCS != null)
                {
                    _txtTotalTCS.TextChanged -= txtTotalTCS_TextChanged;
                }
                _txtTotalTCS = value;
                if (_txtTotalTCS != null)
                {
                    _txtTotalTCS.TextChanged += txtTotalTCS_TextChanged;
                }
            }
        }
        internal virtual System.Windows.Forms.Label Label172
        {
            get
            {
                return _Label172;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label172 = value;
            }
        }
        /// <summary>
        /// Unlike most text boxes in this region, this one gets no TextChanged handler from its
        /// setter.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtExemptOth
        {
            get
            {
                return _txtExemptOth;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtExemptOth = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label7
        {
            get
            {
                return _Label7;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label7 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label21
        {
            get
            {
                return _Label21;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label21 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label18
        {
            get
            {
                return _Label18;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label18 = value;
            }
        }
        /// <summary>
        /// Same three events as sprTCS, attached in the order Change, MouseDown, Advance; each
        /// handler belongs to a different event, so the order of the += lines has no effect on
        /// which runs first.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprTDS26QC
        {
            get
            {
                return _sprTDS26QC;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_sprTDS26QC != null)
                {
                    _sprTDS26QC.Change -= sprTDS26QC_Change;
                    _sprTDS26QC.MouseDown -= sprTDS26QC_MouseDown;
                    _sprTDS26QC.Advance -= sprTDS26QC_Advance;
                }
                _sprTDS26QC = value;
                if (_sprTDS26QC != null)
                {
                    _sprTDS26QC.Change += sprTDS26QC_Change;
                    _sprTDS26QC.MouseDown += sprTDS26QC_MouseDown;
                    _sprTDS26QC.Advance += sprTDS26QC_Advance;
                }
            }
        }
        /// <summary>
        /// Sheet holder for the spread above; like the other sheet properties it wires no events.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprTDS26QC_Sheet1
        {
            get
            {
                return _sprTDS26QC_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprTDS26QC_Sheet1 = value;
            }
        }
        /// <summary>
        /// No handler is attached, so changes to this box's text raise nothing through this
        /// property.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtTDS26QC
        {
            get
            {
                return _txtTDS26QC;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTDS26QC = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label158
        {
            get
            {
                return _Label158;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label158 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label25
        {
            get
            {
                return _Label25;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label25 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label26
        {
            get
            {
                return _Label26;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label26 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label19
        {
            get
            {
                return _Label19;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label19 = value;
            }
        }
        /// <summary>
        /// The combo box's setter wires no selection event, so choosing an item triggers nothing
        /// through this property.
        /// </summary>
        internal virtual System.Windows.Forms.ComboBox cboCapacity
        {
            get
            {
                return _cboCapacity;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboCapacity = value;
            }
        }
        /// <summary>
        /// The button's only wiring is its Click handler; a new button assigned here gets that
        /// handler and the old one loses it.
        /// </summary>
        internal virtual System.Windows.Forms.Button btnSaveToComputation
        {
            get
            {
                return _btnSaveToComputation;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_btnSaveToComputation != null)
                {
                    // Without this removal the outgoing button would still run the save handler
                    // when clicked.
                    _btnSaveToComputation.Click -= btnSaveToComputation_Click;
                }
                _btnSaveToComputation = value;
                if (_btnSaveToComputation != null)
                {
                    _btnSaveToComputation.Click += btnSaveToComputation_Click;
                }
            }
        }
        internal virtual System.Windows.Forms.Label Label30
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
        internal virtual System.Windows.Forms.Label Label85
        {
            get
            {
                return _Label85;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label85 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label63
        {
            get
            {
                return _Label63;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label63 = value;
            }
        }
        /// <summary>
        /// One of three boxes, with txtSal16iiiDed and txtSalNet, whose TextChanged goes to
        /// txtSalNet_TextChanged.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtSal16iiDed
        {
            get
            {
                return _txtSal16iiDed;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtSal16iiDed != null)
                {
                    _txtSal16iiDed.TextChanged -= txtSalNet_TextChanged;
                }
                _txtSal16iiDed = value;
                if (_txtSal16iiDed != null)
                {
                    _txtSal16iiDed.TextChanged += txtSalNet_TextChanged;
                }
            }
        }
        /// <summary>
        /// Second deduction box feeding the shared txtSalNet_TextChanged handler.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtSal16iiiDed
        {
            get
            {
                return _txtSal16iiiDed;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtSal16iiiDed != null)
                {
                    _txtSal16iiiDed.TextChanged -= txtSalNet_TextChanged;
                }
                _txtSal16iiiDed = value;
                if (_txtSal16iiiDed != null)
                {
                    _txtSal16iiiDed.TextChanged += txtSalNet_TextChanged;
                }
            }
        }
        internal virtual System.Windows.Forms.Label Label95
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
        /// <summary>
        /// The net box subscribes the same handler as the two deduction boxes, so setting its Text
        /// from code also enters txtSalNet_TextChanged.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtSalNet
        {
            get
            {
                return _txtSalNet;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtSalNet != null)
                {
                    _txtSalNet.TextChanged -= txtSalNet_TextChanged;
                }
                _txtSalNet = value;
                if (_txtSalNet != null)
                {
                    _txtSalNet.TextChanged += txtSalNet_TextChanged;
                }
            }
        }
        internal virtual System.Windows.Forms.Label Label96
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
        /// Joins the txtHPAnnu_TextChanged group, so an edit here runs the same method as edits in
        /// txtHPAnnu, txtHP30 and txtHpInterest.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtHPUnrealiseRent
        {
            get
            {
                return _txtHPUnrealiseRent;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtHPUnrealiseRent != null)
                {
                    _txtHPUnrealiseRent.TextChanged -= txtHPAnnu_TextChanged;
                }
                _txtHPUnrealiseRent = value;
                if (_txtHPUnrealiseRent != null)
                {
                    _txtHPUnrealiseRent.TextChanged += txtHPAnnu_TextChanged;
                }
            }
        }
        internal virtual System.Windows.Forms.Label Label97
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
        /// Has its own TextChanged handler, shared with no other box in this region.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtDed57iia
        {
            get
            {
                return _txtDed57iia;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtDed57iia != null)
                {
                    _txtDed57iia.TextChanged -= txtDed57iia_TextChanged;
                }
                _txtDed57iia = value;
                if (_txtDed57iia != null)
                {
                    _txtDed57iia.TextChanged += txtDed57iia_TextChanged;
                }
            }
        }
        /// <summary>
        /// Five events are wired here: Change, Enter, Leave, MouseDown and Advance, so focus
        /// entering and leaving the spread also runs code on this form.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprSalAllowance
        {
            get
            {
                return _sprSalAllowance;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_sprSalAllowance != null)
                {
                    // The detach list mirrors the attach list below one for one; an event added to
                    // only one of the two lists would either leak onto an old spread or be missing
                    // from the new one.
                    _sprSalAllowance.Change -= sprSalAllowance_Change;
                    _sprSalAllowance.Enter -= sprSalAllowance_Enter;
                    _sprSalAllowance.Leave -= sprSalAllowance_Leave;
                    _sprSalAllowance.MouseDown -= sprSalAllowance_MouseDown;
                    _sprSalAllowance.Advance -= sprSalAllowance_Advance;
                }
                _sprSalAllowance = value;
                if (_sprSalAllowance != null)
                {
                    _sprSalAllowance.Change += sprSalAllowance_Change;
                    _sprSalAllowance.Enter += sprSalAllowance_Enter;
                    _sprSalAllowance.Leave += sprSalAllowance_Leave;
                    _sprSalAllowance.MouseDown += sprSalAllowance_MouseDown;
                    _sprSalAllowance.Advance += sprSalAllowance_Advance;
                }
            }
        }
        /// <summary>
        /// Sheet holder for the allowance spread; it stores the value only.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprSalAllowance_Sheet1
        {
            get
            {
                return _sprSalAllowance_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSalAllowance_Sheet1 = value;
            }
        }
        /// <summary>
        /// This spread has the most wiring in the region, six events, including ComboCloseUp, which
        /// is raised when a combo cell's drop-down closes.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprOS
        {
            get
            {
                return _sprOS;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_sprOS != null)
                {
                    _sprOS.Enter -= sprOS_Enter;
                    _sprOS.Leave -= sprOS_Leave;
                    _sprOS.MouseDown -= sprOS_MouseDown;
                    _sprOS.Change -= sprOS_Change;
                    _sprOS.Advance -= sprOS_Advance;
                    // Removing ComboCloseUp with the others keeps the old spread from calling
                    // sprOS_ComboCloseUp after it is replaced.
                    _sprOS.ComboCloseUp -= sprOS_ComboCloseUp;
                }
                _sprOS = value;
                if (_sprOS != null)
                {
                    _sprOS.Enter += sprOS_Enter;
                    _sprOS.Leave += sprOS_Leave;
                    _sprOS.MouseDown += sprOS_MouseDown;
                    _sprOS.Change += sprOS_Change;
                    _sprOS.Advance += sprOS_Advance;
                    _sprOS.ComboCloseUp += sprOS_ComboCloseUp;
                }
            }
        }
        /// <summary>
        /// Sheet holder for sprOS; it stores the value without wiring events.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprOS_Sheet1
        {
            get
            {
                return _sprOS_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprOS_Sheet1 = value;
            }
        }
        /// <summary>
        /// Starts a group of three, with txtOthDonationB and txtOthDonationC, whose edits all go to
        /// txtOthDonationA_TextChanged.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtOthDonationA
        {
            get
            {
                return _txtOthDonationA;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtOthDonationA != null)
                {
                    _txtOthDonationA.TextChanged -= txtOthDonationA_TextChanged;
                }
                _txtOthDonationA = value;
                if (_txtOthDonationA != null)
                {
                    _txtOthDonationA.TextChanged += txtOthDonationA_TextChanged;
                }
            }
        }
        /// <summary>
        /// Starts the cash group of three, with txtCashDonationB and txtCashDonationC, whose edits
        /// all go to txtCashDonationA_TextChanged.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtCashDonationA
        {
            get
            {
                return _txtCashDonationA;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtCashDonationA != null)
                {
                    _txtCashDonationA.TextChanged -= txtCashDonationA_TextChanged;
                }
                _txtCashDonationA = value;
                if (_txtCashDonationA != null)
                {
                    _txtCashDonationA.TextChanged += txtCashDonationA_TextChanged;
                }
            }
        }
        /// <summary>
        /// The B box reuses the A box's handler, so this group uses one method for its three boxes.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtCashDonationB
        {
            get
            {
                return _txtCashDonationB;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtCashDonationB != null)
                {
                    _txtCashDonationB.TextChanged -= txtCashDonationA_TextChanged;
                }
                _txtCashDonationB = value;
                if (_txtCashDonationB != null)
                {
                    _txtCashDonationB.TextChanged += txtCashDonationA_TextChanged;
                }
            }
        }
        internal virtual System.Windows.Forms.TextBox txtOthDonationB
        {
            get
            {
                return _txtOthDonationB;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtOthDonationB != null)
                {
                    _txtOthDonationB.TextChanged -= txtOthDonationA_TextChanged;
                }
                _txtOthDonationB = value;
                if (_txtOthDonationB != null)
                {
                    _txtOthDonationB.TextChanged += txtOthDonationA_TextChanged;
                }
            }
        }
        /// <summary>
        /// Third box routed to txtOthDonationA_TextChanged.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtOthDonationC
        {
            get
            {
                return _txtOthDonationC;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtOthDonationC != null)
                {
                    _txtOthDonationC.TextChanged -= txtOthDonationA_TextChanged;
                }
                _txtOthDonationC = value;
                if (_txtOthDonationC != null)
                {
                    _txtOthDonationC.TextChanged += txtOthDonationA_TextChanged;
                }
            }
        }
        /// <summary>
        /// Third box routed to txtCashDonationA_TextChanged.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtCashDonationC
        {
            get
            {
                return _txtCashDonationC;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtCashDonationC != null)
                {
                    _txtCashDonationC.TextChanged -= txtCashDonationA_TextChanged;
                }
                _txtCashDonationC = value;
                if (_txtCashDonationC != null)
                {
                    _txtCashDonationC.TextChanged += txtCashDonationA_TextChanged;
                }
            }
        }
        /// <summary>
        /// The total box wires no handler, so writing a total into it does not re-enter either
        /// donation handler.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtTotalOthDonat80G
        {
            get
            {
                return _txtTotalOthDonat80G;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalOthDonat80G = value;
            }
        }
        #endregion
    }
}
