/*
 * Holds many of the form's controls as internal virtual properties: text boxes, labels, a combo
 * box, group boxes, buttons, and FarPoint spread grids with their sheet views. A control whose
 * events the form handles is kept in a private backing field. Each time that property is assigned,
 * the form's handlers are removed from the control being replaced and added to the new one, so
 * only the control currently stored sends its events to the form. Several text boxes share one
 * TextChanged handler, so editing any of them runs the same method. Controls with no handlers are
 * auto-properties that only store the reference, and every setter here is synchronized on the form
 * instance.
 */
using System.Drawing.Imaging;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using ElvaTec;
using ElveTra;

namespace ElveTra
{
    public partial class frmITR2U_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Backing field for txtGrossTaxPayable. The attribute names the property that must be used
        /// to reach it, and only that property's setter keeps the TextChanged subscription in step
        /// with the stored box.
        /// </summary>
        [AccessedThroughProperty("txtGrossTaxPayable")]
        private TextBox _txtGrossTaxPayable;

        /// <summary>
        /// Reading returns whatever was last assigned, which may be null before the form's controls
        /// are created. Assigning moves the TextChanged handler from the old box to the new one.
        /// </summary>
        internal virtual TextBox txtGrossTaxPayable
        {
            get { return _txtGrossTaxPayable; }
            // On an instance member, Synchronized locks on the form object itself. This serializes
            // concurrent assignments, so one caller's unhook, store and hook steps finish before
            // another's begin.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The old box has to be unhooked before the field is overwritten. Once the
                // reference is gone, the handler can no longer be removed, and a replaced box that
                // is still alive would keep firing it. On the first assignment the field is null,
                // so there is nothing to remove.
                if (_txtGrossTaxPayable != null)
                    _txtGrossTaxPayable.TextChanged -= txtGrossTaxPayable_TextChanged;
                // If the same box is assigned again, it is unhooked above and hooked again below,
                // so its handler stays attached exactly once and is not doubled.
                _txtGrossTaxPayable = value;
                // Assigning null leaves the field null and attaches nothing, which detaches this
                // property from any box.
                if (_txtGrossTaxPayable != null)
                    _txtGrossTaxPayable.TextChanged += txtGrossTaxPayable_TextChanged;
            }
        }

        /// <summary>
        /// The field-targeted attribute goes on the auto-property's backing field. No events are
        /// wired here, so the setter only stores the label.
        /// </summary>
        [field: AccessedThroughProperty("Label390")]
        internal virtual Label Label390 { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        [AccessedThroughProperty("txtTaxPayable115JD")]
        private TextBox _txtTaxPayable115JD;

        /// <summary>
        /// Same replace-and-rewire scheme as txtGrossTaxPayable, with its own TextChanged handler.
        /// </summary>
        internal virtual TextBox txtTaxPayable115JD
        {
            get { return _txtTaxPayable115JD; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtTaxPayable115JD != null)
                    _txtTaxPayable115JD.TextChanged -= txtTaxPayable115JD_TextChanged;
                _txtTaxPayable115JD = value;
                if (_txtTaxPayable115JD != null)
                    _txtTaxPayable115JD.TextChanged += txtTaxPayable115JD_TextChanged;
            }
        }

        [AccessedThroughProperty("txtOSPassInc")]
        private TextBox _txtOSPassInc;

        /// <summary>
        /// This box's TextChanged is routed to txtOSbnksaving_TextChanged, a handler named after a
        /// different box. A change here runs that handler, not one specific to this control.
        /// </summary>
        internal virtual TextBox txtOSPassInc
        {
            get { return _txtOSPassInc; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Uses the same handler name as the hook below, so the handler attached last time
                // is the one removed.
                if (_txtOSPassInc != null)
                    _txtOSPassInc.TextChanged -= txtOSbnksaving_TextChanged;
                _txtOSPassInc = value;
                if (_txtOSPassInc != null)
                    _txtOSPassInc.TextChanged += txtOSbnksaving_TextChanged;
            }
        }

        [AccessedThroughProperty("txtdeemedIncome")]
        private TextBox _txtdeemedIncome;

        /// <summary>
        /// TextChanged on this box runs txtDeemedSurcharge_TextChanged, not a handler of its own.
        /// </summary>
        internal virtual TextBox txtdeemedIncome
        {
            get { return _txtdeemedIncome; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtdeemedIncome != null)
                    _txtdeemedIncome.TextChanged -= txtDeemedSurcharge_TextChanged;
                _txtdeemedIncome = value;
                if (_txtdeemedIncome != null)
                    _txtdeemedIncome.TextChanged += txtDeemedSurcharge_TextChanged;
            }
        }

        [AccessedThroughProperty("txtHPPassInc")]
        private TextBox _txtHPPassInc;

        /// <summary>
        /// TextChanged on this box runs txtTotalHousePropIncome_TextChanged.
        /// </summary>
        internal virtual TextBox txtHPPassInc
        {
            get { return _txtHPPassInc; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtHPPassInc != null)
                    _txtHPPassInc.TextChanged -= txtTotalHousePropIncome_TextChanged;
                _txtHPPassInc = value;
                if (_txtHPPassInc != null)
                    _txtHPPassInc.TextChanged += txtTotalHousePropIncome_TextChanged;
            }
        }

        /// <summary>
        /// No handlers are attached to this box, so replacing it changes no subscriptions.
        /// </summary>
        [field: AccessedThroughProperty("txtHPArrears")]
        internal virtual TextBox txtHPArrears { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        [AccessedThroughProperty("spr80GGA")]
        private FpSpread _spr80GGA;

        /// <summary>
        /// Four subscriptions travel with this grid: Advance, Change, EditChange and MouseDown. All
        /// four are removed from the outgoing grid and added to the incoming one, so a grid that is
        /// swapped out stops reaching the form on every one of these events.
        /// </summary>
        internal virtual FpSpread spr80GGA
        {
            get { return _spr80GGA; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Removal is grouped under a single null check, so a null field skips all four
                // removals together.
                if (_spr80GGA != null)
                {
                    _spr80GGA.Advance -= spr80GGA_Advance;
                    _spr80GGA.Change -= spr80GGA_Change;
                    _spr80GGA.EditChange -= spr80GGA_EditChange;
                    ((Control)_spr80GGA).MouseDown -= spr80GGA_MouseDown;
                }
                // If a removal throws, the field is never overwritten and the new grid gets no
                // handlers. The remove block therefore has to finish before the store.
                _spr80GGA = value;
                if (_spr80GGA != null)
                {
                    // The add order matches the remove order, so a maintainer can compare the two
                    // blocks line by line when adding or dropping an event.
                    _spr80GGA.Advance += spr80GGA_Advance;
                    _spr80GGA.Change += spr80GGA_Change;
                    _spr80GGA.EditChange += spr80GGA_EditChange;
                    ((Control)_spr80GGA).MouseDown += spr80GGA_MouseDown;
                }
            }
        }

        /// <summary>
        /// The sheet view has its own property and is not tied to spr80GGA here. Assigning one does
        /// not update the other.
        /// </summary>
        [field: AccessedThroughProperty("spr80GGA_Sheet1")]
        internal virtual SheetView spr80GGA_Sheet1 { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        [field: AccessedThroughProperty("Label139")]
        internal virtual Label Label139 { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        [field: AccessedThroughProperty("txt80GGAOthMode")]
        internal virtual TextBox txt80GGAOthMode { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        [field: AccessedThroughProperty("txt80GGACash")]
        internal virtual TextBox txt80GGACash { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        [field: AccessedThroughProperty("txt80GGAEligibleDon")]
        internal virtual TextBox txt80GGAEligibleDon { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        [field: AccessedThroughProperty("txt80GGADonation")]
        internal virtual TextBox txt80GGADonation { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        /// <summary>
        /// A plain stored reference. No selection event is wired, so changing the selection raises
        /// nothing in this partial class.
        /// </summary>
        [field: AccessedThroughProperty("cboRepCapacity")]
        internal virtual ComboBox cboRepCapacity { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        [field: AccessedThroughProperty("Label140")]
        internal virtual Label Label140 { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        [AccessedThroughProperty("txtExemptDTAA")]
        private TextBox _txtExemptDTAA;

        /// <summary>
        /// This box shares txtGrossAgri_TextChanged with txtExemptPass, so an edit in either one
        /// runs the same handler.
        /// </summary>
        internal virtual TextBox txtExemptDTAA
        {
            get { return _txtExemptDTAA; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Only this box's own subscription is removed. txtExemptPass keeps its separate
                // subscription to the shared handler.
                if (_txtExemptDTAA != null)
                    _txtExemptDTAA.TextChanged -= txtGrossAgri_TextChanged;
                _txtExemptDTAA = value;
                if (_txtExemptDTAA != null)
                    _txtExemptDTAA.TextChanged += txtGrossAgri_TextChanged;
            }
        }

        [AccessedThroughProperty("txtExemptPass")]
        private TextBox _txtExemptPass;

        /// <summary>
        /// Second of the two boxes wired to txtGrossAgri_TextChanged.
        /// </summary>
        internal virtual TextBox txtExemptPass
        {
            get { return _txtExemptPass; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtExemptPass != null)
                    _txtExemptPass.TextChanged -= txtGrossAgri_TextChanged;
                _txtExemptPass = value;
                if (_txtExemptPass != null)
                    _txtExemptPass.TextChanged += txtGrossAgri_TextChanged;
            }
        }

        /// <summary>
        /// This grid has no handlers attached through its property, unlike the FA2 to FA4 schedule
        /// grids below.
        /// </summary>
        [field: AccessedThroughProperty("sprOSAccruDtls")]
        internal virtual FpSpread sprOSAccruDtls { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        [field: AccessedThroughProperty("sprOSAccruDtls_Sheet1")]
        internal virtual SheetView sprOSAccruDtls_Sheet1 { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        [field: AccessedThroughProperty("Label315")]
        internal virtual Label Label315 { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        [AccessedThroughProperty("sprSchITR2FA2")]
        private FpSpread _sprSchITR2FA2;

        /// <summary>
        /// ComboCloseUp, MouseDown and Advance move with this grid. The FA3 and FA4 grids below
        /// follow the same pattern, each with its own set of handlers.
        /// </summary>
        internal virtual FpSpread sprSchITR2FA2
        {
            get { return _sprSchITR2FA2; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_sprSchITR2FA2 != null)
                {
                    // MouseDown is reached through a cast to Control, so the subscription uses the
                    // MouseDown event declared on the base Control class, both here and in the
                    // matching add below.
                    _sprSchITR2FA2.ComboCloseUp -= sprSchITR2FA2_ComboCloseUp;
                    ((Control)_sprSchITR2FA2).MouseDown -= sprSchITR2FA2_MouseDown;
                    _sprSchITR2FA2.Advance -= sprSchITR2FA2_Advance;
                }
                // Swapping this grid keeps ComboCloseUp handling on whichever grid is current, so
                // closing a dropdown on a discarded grid no longer reaches the form.
                _sprSchITR2FA2 = value;
                if (_sprSchITR2FA2 != null)
                {
                    _sprSchITR2FA2.ComboCloseUp += sprSchITR2FA2_ComboCloseUp;
                    ((Control)_sprSchITR2FA2).MouseDown += sprSchITR2FA2_MouseDown;
                    _sprSchITR2FA2.Advance += sprSchITR2FA2_Advance;
                }
            }
        }

        [field: AccessedThroughProperty("sprSchITR2FA2_Sheet1")]
        internal virtual SheetView sprSchITR2FA2_Sheet1 { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        [field: AccessedThroughProperty("Label111")]
        internal virtual Label Label111 { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        [field: AccessedThroughProperty("Label316")]
        internal virtual Label Label316 { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        [AccessedThroughProperty("sprSchITR2FA3")]
        private FpSpread _sprSchITR2FA3;

        /// <summary>
        /// Same three-event wiring as sprSchITR2FA2, bound to the FA3 handlers.
        /// </summary>
        internal virtual FpSpread sprSchITR2FA3
        {
            get { return _sprSchITR2FA3; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_sprSchITR2FA3 != null)
                {
                    _sprSchITR2FA3.ComboCloseUp -= sprSchITR2FA3_ComboCloseUp;
                    ((Control)_sprSchITR2FA3).MouseDown -= sprSchITR2FA3_MouseDown;
                    _sprSchITR2FA3.Advance -= sprSchITR2FA3_Advance;
                }
                _sprSchITR2FA3 = value;
                if (_sprSchITR2FA3 != null)
                {
                    _sprSchITR2FA3.ComboCloseUp += sprSchITR2FA3_ComboCloseUp;
                    ((Control)_sprSchITR2FA3).MouseDown += sprSchITR2FA3_MouseDown;
                    _sprSchITR2FA3.Advance += sprSchITR2FA3_Advance;
                }
            }
        }

        [field: AccessedThroughProperty("sprSchITR2FA3_Sheet1")]
        internal virtual SheetView sprSchITR2FA3_Sheet1 { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        [field: AccessedThroughProperty("Label393")]
        internal virtual Label Label393 { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        [AccessedThroughProperty("sprSchITR2FA4")]
        private FpSpread _sprSchITR2FA4;

        /// <summary>
        /// Same three-event wiring again, bound to the FA4 handlers.
        /// </summary>
        internal virtual FpSpread sprSchITR2FA4
        {
            get { return _sprSchITR2FA4; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_sprSchITR2FA4 != null)
                {
                    _sprSchITR2FA4.ComboCloseUp -= sprSchITR2FA4_ComboCloseUp;
                    ((Control)_sprSchITR2FA4).MouseDown -= sprSchITR2FA4_MouseDown;
                    _sprSchITR2FA4.Advance -= sprSchITR2FA4_Advance;
                }
                _sprSchITR2FA4 = value;
                if (_sprSchITR2FA4 != null)
                {
                    _sprSchITR2FA4.ComboCloseUp += sprSchITR2FA4_ComboCloseUp;
                    ((Control)_sprSchITR2FA4).MouseDown += sprSchITR2FA4_MouseDown;
                    _sprSchITR2FA4.Advance += sprSchITR2FA4_Advance;
                }
            }
        }

        [field: AccessedThroughProperty("sprSchITR2FA4_Sheet1")]
        internal virtual SheetView sprSchITR2FA4_Sheet1 { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        [AccessedThroughProperty("sprLTCGBuyer")]
        private FpSpread _sprLTCGBuyer;

        /// <summary>
        /// Only MouseDown is wired for this grid, through the base Control event. The handler name
        /// sprlTCGBuyer_MouseDown is used exactly as written in both the remove and the add.
        /// </summary>
        internal virtual FpSpread sprLTCGBuyer
        {
            get { return _sprLTCGBuyer; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // A null field means no grid was set before, so no removal is attempted.
                if (_sprLTCGBuyer != null)
                    ((Control)_sprLTCGBuyer).MouseDown -= sprlTCGBuyer_MouseDown;
                _sprLTCGBuyer = value;
                if (_sprLTCGBuyer != null)
                    ((Control)_sprLTCGBuyer).MouseDown += sprlTCGBuyer_MouseDown;
            }
        }

        [field: AccessedThroughProperty("sprLTCGBuyer_Sheet1")]
        internal virtual SheetView sprLTCGBuyer_Sheet1 { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        /// <summary>
        /// The group box is only stored. Showing or hiding it is left to code that reads this
        /// property.
        /// </summary>
        [field: AccessedThroughProperty("grbLTCGBuyer")]
        internal virtual GroupBox grbLTCGBuyer { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        [AccessedThroughProperty("btnCGBuyer")]
        private Button _btnCGBuyer;

        /// <summary>
        /// Click is moved between buttons on assignment, so only the button currently stored runs
        /// btnCGBuyer_Click.
        /// </summary>
        internal virtual Button btnCGBuyer
        {
            get { return _btnCGBuyer; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // If the old button were not unhooked, clicking it, for example while it is still
                // on screen, would keep calling the handler after replacement.
                if (_btnCGBuyer != null)
                    _btnCGBuyer.Click -= btnCGBuyer_Click;
                _btnCGBuyer = value;
                if (_btnCGBuyer != null)
                    _btnCGBuyer.Click += btnCGBuyer_Click;
            }
        }

        [field: AccessedThroughProperty("grbSTCGBuyer")]
        internal virtual GroupBox grbSTCGBuyer { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        [AccessedThroughProperty("btnSTCGLand")]
        private Button _btnSTCGLand;

        /// <summary>
        /// Same Click rewiring as btnCGBuyer, bound to btnSTCGLand_Click.
        /// </summary>
        internal virtual Button btnSTCGLand
        {
            get { return _btnSTCGLand; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_btnSTCGLand != null)
                    _btnSTCGLand.Click -= btnSTCGLand_Click;
                _btnSTCGLand = value;
                if (_btnSTCGLand != null)
                    _btnSTCGLand.Click += btnSTCGLand_Click;
            }
        }

        [AccessedThroughProperty("sprSTCGBuyer")]
        private FpSpread _sprSTCGBuyer;

        /// <summary>
        /// Mirrors sprLTCGBuyer: only MouseDown is wired, through the base Control event.
        /// </summary>
        internal virtual FpSpread sprSTCGBuyer
        {
            get { return _sprSTCGBuyer; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_sprSTCGBuyer != null)
                    ((Control)_sprSTCGBuyer).MouseDown -= sprSTCGBuyer_MouseDown;
                _sprSTCGBuyer = value;
                if (_sprSTCGBuyer != null)
                    ((Control)_sprSTCGBuyer).MouseDown += sprSTCGBuyer_MouseDown;
            }
        }

        [field: AccessedThroughProperty("sprSTCGBuyer_Sheet1")]
        internal virtual SheetView sprSTCGBuyer_Sheet1 { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        [AccessedThroughProperty("txtTotalGrossSalary")]
        private TextBox _txtTotalGrossSalary;

        /// <summary>
        /// TextChanged is moved between boxes on assignment, so typing into the current box runs
        /// txtTotalGrossSalary_TextChanged.
        /// </summary>
        internal virtual TextBox txtTotalGrossSalary
        {
            get { return _txtTotalGrossSalary; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtTotalGrossSalary != null)
                    _txtTotalGrossSalary.TextChanged -= txtTotalGrossSalary_TextChanged;
                _txtTotalGrossSalary = value;
                if (_txtTotalGrossSalary != null)
                    _txtTotalGrossSalary.TextChanged += txtTotalGrossSalary_TextChanged;
            }
        }

        [field: AccessedThroughProperty("Label16")]
        internal virtual Label Label16 { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        [field: AccessedThroughProperty("Label23")]
        internal virtual Label Label23 { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        [field: AccessedThroughProperty("Label6")]
        internal virtual Label Label6 { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        [AccessedThroughProperty("txtNetSalary")]
        private TextBox _txtNetSalary;

        /// <summary>
        /// This box and txtDeductionUS16 both route TextChanged to txtNetSalary_TextChanged. The
        /// handler therefore runs when either box changes, including when the handler itself sets
        /// this box's text.
        /// </summary>
        internal virtual TextBox txtNetSalary
        {
            get { return _txtNetSalary; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtNetSalary != null)
                    _txtNetSalary.TextChanged -= txtNetSalary_TextChanged;
                _txtNetSalary = value;
                if (_txtNetSalary != null)
                    _txtNetSalary.TextChanged += txtNetSalary_TextChanged;
            }
        }

        [field: AccessedThroughProperty("Label396")]
        internal virtual Label Label396 { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        [field: AccessedThroughProperty("Label395")]
        internal virtual Label Label395 { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        [field: AccessedThroughProperty("Label394")]
        internal virtual Label Label394 { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        [field: AccessedThroughProperty("Label231")]
        internal virtual Label Label231 { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        [AccessedThroughProperty("txtDeductionUS16")]
        private TextBox _txtDeductionUS16;

        /// <summary>
        /// The second box wired to txtNetSalary_TextChanged. An edit here runs the same handler as
        /// an edit in txtNetSalary.
        /// </summary>
        internal virtual TextBox txtDeductionUS16
        {
            get { return _txtDeductionUS16; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // This removes only this box's subscription. Replacing it leaves txtNetSalary's
                // own subscription in place.
                if (_txtDeductionUS16 != null)
                    _txtDeductionUS16.TextChanged -= txtNetSalary_TextChanged;
                _txtDeductionUS16 = value;
                if (_txtDeductionUS16 != null)
                    _txtDeductionUS16.TextChanged += txtNetSalary_TextChanged;
            }
        }

        [AccessedThroughProperty("txtSal16ii")]
        private TextBox _txtSal16ii;

        /// <summary>
        /// One of three boxes, with txtSal16iii and txtSal16ia, that share txtSal16ia_TextChanged.
        /// An edit in any of the three runs that one handler.
        /// </summary>
        internal virtual TextBox txtSal16ii
        {
            get { return _txtSal16ii; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The removal and the add below name the same shared handler, so replacing this
                // box never leaves it hooked twice or hooked to the wrong method.
                if (_txtSal16ii != null)
                    _txtSal16ii.TextChanged -= txtSal16ia_TextChanged;
                _txtSal16ii = value;
                if (_txtSal16ii != null)
                    _txtSal16ii.TextChanged += txtSal16ia_TextChanged;
            }
        }

        [AccessedThroughProperty("txtSal16iii")]
        private TextBox _txtSal16iii;

        /// <summary>
        /// Second of the three boxes sharing txtSal16ia_TextChanged.
        /// </summary>
        internal virtual TextBox txtSal16iii
        {
            get { return _txtSal16iii; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtSal16iii != null)
                    _txtSal16iii.TextChanged -= txtSal16ia_TextChanged;
                _txtSal16iii = value;
                if (_txtSal16iii != null)
                    _txtSal16iii.TextChanged += txtSal16ia_TextChanged;
            }
        }

        [AccessedThroughProperty("txtSal16ia")]
        private TextBox _txtSal16ia;

        /// <summary>
        /// The box the shared handler is named after. Its wiring is identical to txtSal16ii and
        /// txtSal16iii, so renaming the handler means changing all three properties.
        /// </summary>
        internal virtual TextBox txtSal16ia
        {
            get { return _txtSal16ia; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Each of the three boxes keeps its own subscription. Replacing this one leaves
                // the other two still calling the shared handler.
                if (_txtSal16ia != null)
                    _txtSal16ia.TextChanged -= txtSal16ia_TextChanged;
                _txtSal16ia = value;
                if (_txtSal16ia != null)
                    _txtSal16ia.TextChanged += txtSal16ia_TextChanged;
            }
        }
    }
}
