/*
 * Wraps the form's child controls in properties whose backing fields hold the actual controls, so
 * the designer and other code assign controls through setters rather than touching the fields
 * directly. For text boxes, buttons and spreadsheets, a setter first detaches this form's handlers
 * from the control currently stored, then stores the new value, then attaches the same handlers to
 * the new control if it is not null. Event wiring therefore follows whichever control sits in the
 * field. Several text boxes share one TextChanged handler, so edits in any of them lead into the
 * same method. Setters are marked Synchronized and lock on the form instance, while getters read
 * the field without a lock.
 */
using ElvaTec;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR6U_24 : Form
    {

        /// <summary>
        /// Sheet of the other-exempt-details spreadsheet; exposed only for reading and replacing,
        /// with no events wired, so swapping it changes no subscriptions.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprOtherExemptDetails_Sheet1
        {
            get { return _sprOtherExemptDetails_Sheet1; }
            // Synchronized on an instance member locks on the form object itself, so setters on
            // this form run one at a time. The getter above is not marked and can run while a
            // setter holds the lock.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprOtherExemptDetails_Sheet1 = value; }
        }

        /// <summary>
        /// Text changes here run txtInterestExmptIncome_TextChanged, the same handler used by
        /// txtInterestExmptIncome and txtOtherExemptIncome, so editing this box reaches the same
        /// code as editing those.
        /// </summary>
        internal virtual TextBox txtNetAgriIncome
        {
            get { return _txtNetAgriIncome; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The old control must be detached before the field is overwritten, because
                // afterwards no reference to it remains. Without this step a replaced box would
                // keep raising the handler on this form and keep the form reachable through its
                // event list.
                if (_txtNetAgriIncome != null)
                    _txtNetAgriIncome.TextChanged -= txtInterestExmptIncome_TextChanged;
                // Worked case: assigning the same TextBox twice removes one subscription and adds
                // one, so it stays subscribed exactly once. Assigning null detaches the old box
                // and attaches nothing.
                _txtNetAgriIncome = value;
                if (_txtNetAgriIncome != null)
                    _txtNetAgriIncome.TextChanged += txtInterestExmptIncome_TextChanged;
            }
        }

        /// <summary>
        /// Plain label with no events; the setter only stores the reference.
        /// </summary>
        internal virtual Label Label194
        {
            get { return _Label194; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label194 = value; }
        }

        /// <summary>
        /// Shares txtGrossAgri_TextChanged with txtGrossAgri and txtExpenditureIncome, so a change
        /// in any of the three boxes runs the same handler.
        /// </summary>
        internal virtual TextBox txtUnabsorbedAgriIncome
        {
            get { return _txtUnabsorbedAgriIncome; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Removing a handler that was never added is a no-op for a .NET event, so this
                // works even if the stored box was attached elsewhere without this setter.
                if (_txtUnabsorbedAgriIncome != null)
                    _txtUnabsorbedAgriIncome.TextChanged -= txtGrossAgri_TextChanged;
                _txtUnabsorbedAgriIncome = value;
                if (_txtUnabsorbedAgriIncome != null)
                    _txtUnabsorbedAgriIncome.TextChanged += txtGrossAgri_TextChanged;
            }
        }

        internal virtual Label Label359
        {
            get { return _Label359; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label359 = value; }
        }

        /// <summary>
        /// Wired the same way as txtUnabsorbedAgriIncome: TextChanged goes to
        /// txtGrossAgri_TextChanged.
        /// </summary>
        internal virtual TextBox txtExpenditureIncome
        {
            get { return _txtExpenditureIncome; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtExpenditureIncome != null)
                    _txtExpenditureIncome.TextChanged -= txtGrossAgri_TextChanged;
                _txtExpenditureIncome = value;
                if (_txtExpenditureIncome != null)
                    _txtExpenditureIncome.TextChanged += txtGrossAgri_TextChanged;
            }
        }

        internal virtual Label Label360
        {
            get { return _Label360; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label360 = value; }
        }

        internal virtual Label Label361
        {
            get { return _Label361; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label361 = value; }
        }

        internal virtual Label Label438
        {
            get { return _Label438; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label438 = value; }
        }

        /// <summary>
        /// Holds a total and has no handler attached, so writing to it here raises nothing in this
        /// form.
        /// </summary>
        internal virtual TextBox txtISchEITotal
        {
            get { return _txtISchEITotal; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtISchEITotal = value; }
        }

        /// <summary>
        /// Like txtInterestExmptIncome, this box routes TextChanged to
        /// txtInterestExmptIncome_TextChanged; the removal and addition lines are paired so the
        /// detach step undoes what the attach step adds.
        /// </summary>
        internal virtual TextBox txtOtherExemptIncome
        {
            get { return _txtOtherExemptIncome; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtOtherExemptIncome != null)
                {
                    _txtOtherExemptIncome.TextChanged -= txtInterestExmptIncome_TextChanged;
                    _txtOtherExemptIncome.TextChanged -= txtInterestExmptIncome_TextChanged;
                }
                _txtOtherExemptIncome = value;
                if (_txtOtherExemptIncome != null)
                {
                    _txtOtherExemptIncome.TextChanged += txtInterestExmptIncome_TextChanged;
                    _txtOtherExemptIncome.TextChanged += txtInterestExmptIncome_TextChanged;
                }
            }
        }

        /// <summary>
        /// txtGrossAgri_TextChanged is bound through this setter and the two agricultural-income
        /// setters above; replacing any one of these boxes leaves the other two still wired.
        /// </summary>
        internal virtual TextBox txtGrossAgri
        {
            get { return _txtGrossAgri; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtGrossAgri != null)
                    _txtGrossAgri.TextChanged -= txtGrossAgri_TextChanged;
                _txtGrossAgri = value;
                if (_txtGrossAgri != null)
                    _txtGrossAgri.TextChanged += txtGrossAgri_TextChanged;
            }
        }

        /// <summary>
        /// Source box for txtInterestExmptIncome_TextChanged, which txtNetAgriIncome and
        /// txtOtherExemptIncome also use.
        /// </summary>
        internal virtual TextBox txtInterestExmptIncome
        {
            get { return _txtInterestExmptIncome; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtInterestExmptIncome != null)
                    _txtInterestExmptIncome.TextChanged -= txtInterestExmptIncome_TextChanged;
                _txtInterestExmptIncome = value;
                if (_txtInterestExmptIncome != null)
                    _txtInterestExmptIncome.TextChanged += txtInterestExmptIncome_TextChanged;
            }
        }

        internal virtual Label Label439
        {
            get { return _Label439; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label439 = value; }
        }

        /// <summary>
        /// Container group box; it stores the reference only, and child controls keep their own
        /// wiring through their own properties.
        /// </summary>
        internal virtual GroupBox grbITRDetails
        {
            get { return _grbITRDetails; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _grbITRDetails = value; }
        }

        /// <summary>
        /// No events are attached, so any value shown here has to be written by code elsewhere in
        /// the form.
        /// </summary>
        internal virtual TextBox txtSalRemrtnToPartnerFirm
        {
            get { return _txtSalRemrtnToPartnerFirm; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtSalRemrtnToPartnerFirm = value; }
        }

        internal virtual Label lbl44AESal
        {
            get { return _lbl44AESal; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _lbl44AESal = value; }
        }

        /// <summary>
        /// Click is moved from the old button to the new one in the same detach, store, attach
        /// order used for the text boxes, so btnITRDetails_Click fires only from the button
        /// currently held.
        /// </summary>
        internal virtual Button btnITRDetails
        {
            get { return _btnITRDetails; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_btnITRDetails != null)
                    _btnITRDetails.Click -= btnITRDetails_Click;
                _btnITRDetails = value;
                if (_btnITRDetails != null)
                    _btnITRDetails.Click += btnITRDetails_Click;
            }
        }

        /// <summary>
        /// Text box without handlers; the setter only stores the reference.
        /// </summary>
        internal virtual TextBox txtITRDetails
        {
            get { return _txtITRDetails; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtITRDetails = value; }
        }

        /// <summary>
        /// Spreadsheet with three events: Change and Advance are spread events, and MouseDown is
        /// reached through the Control cast.
        /// </summary>
        internal virtual FpSpread sprITRDetails
        {
            get { return _sprITRDetails; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // All three handlers are removed together before the swap, so a replaced
                // spreadsheet stops reporting edits, clicks and advances at once.
                if (_sprITRDetails != null)
                {
                    // The cast to Control on the next line makes the compiler bind MouseDown to
                    // the event as declared on System.Windows.Forms.Control.
                    _sprITRDetails.Change -= sprITRDetails_Change;
                    ((Control)_sprITRDetails).MouseDown -= sprITRDetails_MouseDown;
                    _sprITRDetails.Advance -= sprITRDetails_Advance;
                }
                _sprITRDetails = value;
                // The null check lets the designer clear the field during teardown without
                // throwing when handlers are attached.
                if (_sprITRDetails != null)
                {
                    _sprITRDetails.Change += sprITRDetails_Change;
                    ((Control)_sprITRDetails).MouseDown += sprITRDetails_MouseDown;
                    _sprITRDetails.Advance += sprITRDetails_Advance;
                }
            }
        }

        /// <summary>
        /// Sheet of sprITRDetails; setting it here stores the field only and does not attach it to
        /// the spreadsheet.
        /// </summary>
        internal virtual SheetView sprITRDetails_Sheet1
        {
            get { return _sprITRDetails_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprITRDetails_Sheet1 = value; }
        }

        /// <summary>
        /// Wires ComboCloseUp from the spreadsheet, plus MouseDown, Enter and Leave through the
        /// Control cast, each to a handler specific to this grid.
        /// </summary>
        internal virtual FpSpread sprSchITR2FA4
        {
            get { return _sprSchITR2FA4; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_sprSchITR2FA4 != null)
                {
                    // Detach order does not matter, but every event added below must also be
                    // removed here, or a replaced grid keeps calling into this form.
                    _sprSchITR2FA4.ComboCloseUp -= sprSchITR2FA4_ComboCloseUp1;
                    ((Control)_sprSchITR2FA4).MouseDown -= sprSchITR2FA4_MouseDown;
                    ((Control)_sprSchITR2FA4).Enter -= sprSchITR2FA4_Enter;
                    ((Control)_sprSchITR2FA4).Leave -= sprSchITR2FA4_Leave;
                }
                _sprSchITR2FA4 = value;
                if (_sprSchITR2FA4 != null)
                {
                    _sprSchITR2FA4.ComboCloseUp += sprSchITR2FA4_ComboCloseUp1;
                    ((Control)_sprSchITR2FA4).MouseDown += sprSchITR2FA4_MouseDown;
                    ((Control)_sprSchITR2FA4).Enter += sprSchITR2FA4_Enter;
                    ((Control)_sprSchITR2FA4).Leave += sprSchITR2FA4_Leave;
                }
            }
        }

        internal virtual SheetView sprSchITR2FA4_Sheet1
        {
            get { return _sprSchITR2FA4_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprSchITR2FA4_Sheet1 = value; }
        }

        /// <summary>
        /// Same four events as sprSchITR2FA4, bound to this grid's own handlers; only the order of
        /// Leave and Enter in the list differs, which has no effect on behaviour.
        /// </summary>
        internal virtual FpSpread sprSchITR2FA3
        {
            get { return _sprSchITR2FA3; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_sprSchITR2FA3 != null)
                {
                    _sprSchITR2FA3.ComboCloseUp -= sprSchITR2FA3_ComboCloseUp1;
                    ((Control)_sprSchITR2FA3).MouseDown -= sprSchITR2FA3_MouseDown;
                    ((Control)_sprSchITR2FA3).Leave -= sprSchITR2FA3_Leave;
                    ((Control)_sprSchITR2FA3).Enter -= sprSchITR2FA3_Enter;
                }
                _sprSchITR2FA3 = value;
                if (_sprSchITR2FA3 != null)
                {
                    _sprSchITR2FA3.ComboCloseUp += sprSchITR2FA3_ComboCloseUp1;
                    ((Control)_sprSchITR2FA3).MouseDown += sprSchITR2FA3_MouseDown;
                    ((Control)_sprSchITR2FA3).Leave += sprSchITR2FA3_Leave;
                    ((Control)_sprSchITR2FA3).Enter += sprSchITR2FA3_Enter;
                }
            }
        }

        internal virtual SheetView sprSchITR2FA3_Sheet1
        {
            get { return _sprSchITR2FA3_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprSchITR2FA3_Sheet1 = value; }
        }

        /// <summary>
        /// Third grid in this group, with the same four-event pattern as the two above and its own
        /// handler set.
        /// </summary>
        internal virtual FpSpread sprSchITR2FA2
        {
            get { return _sprSchITR2FA2; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_sprSchITR2FA2 != null)
                {
                    _sprSchITR2FA2.ComboCloseUp -= sprSchITR2FA2_ComboCloseUp1;
                    ((Control)_sprSchITR2FA2).MouseDown -= sprSchITR2FA2_MouseDown;
                    ((Control)_sprSchITR2FA2).Leave -= sprSchITR2FA2_Leave;
                    ((Control)_sprSchITR2FA2).Enter -= sprSchITR2FA2_Enter;
                }
                _sprSchITR2FA2 = value;
                if (_sprSchITR2FA2 != null)
                {
                    _sprSchITR2FA2.ComboCloseUp += sprSchITR2FA2_ComboCloseUp1;
                    ((Control)_sprSchITR2FA2).MouseDown += sprSchITR2FA2_MouseDown;
                    ((Control)_sprSchITR2FA2).Leave += sprSchITR2FA2_Leave;
                    ((Control)_sprSchITR2FA2).Enter += sprSchITR2FA2_Enter;
                }
            }
        }

        internal virtual SheetView sprSchITR2FA2_Sheet1
        {
            get { return _sprSchITR2FA2_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprSchITR2FA2_Sheet1 = value; }
        }

        internal virtual Label Label440
        {
            get { return _Label440; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label440 = value; }
        }

        internal virtual Label Label441
        {
            get { return _Label441; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label441 = value; }
        }

        internal virtual Label Label442
        {
            get { return _Label442; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label442 = value; }
        }

        /// <summary>
        /// Tab page holding other controls; assigning it wires nothing.
        /// </summary>
        internal virtual TabPage TabPage32
        {
            get { return _TabPage32; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TabPage32 = value; }
        }

        /// <summary>
        /// ButtonClicked fires for button cells in the sheet, and Change fires for edited cells;
        /// both are moved together when the spreadsheet is replaced.
        /// </summary>
        internal virtual FpSpread sprIndPL
        {
            get { return _sprIndPL; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_sprIndPL != null)
                {
                    // Both handlers are removed before the field changes, keeping the pair in step
                    // with the two additions further down.
                    _sprIndPL.ButtonClicked -= sprIndPL_ButtonClicked;
                    _sprIndPL.Change -= sprIndPL_Change;
                }
                _sprIndPL = value;
                if (_sprIndPL != null)
                {
                    _sprIndPL.ButtonClicked += sprIndPL_ButtonClicked;
                    _sprIndPL.Change += sprIndPL_Change;
                }
            }
        }

        internal virtual SheetView sprIndPL_Sheet1
        {
            get { return _sprIndPL_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprIndPL_Sheet1 = value; }
        }

        /// <summary>
        /// Only Change is wired here, so button cells in this spreadsheet, if any, raise nothing in
        /// this form.
        /// </summary>
        internal virtual FpSpread sprManu_Ac_Ind
        {
            get { return _sprManu_Ac_Ind; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_sprManu_Ac_Ind != null)
                    _sprManu_Ac_Ind.Change -= sprManu_Ac_Ind_Change;
                _sprManu_Ac_Ind = value;
                if (_sprManu_Ac_Ind != null)
                    _sprManu_Ac_Ind.Change += sprManu_Ac_Ind_Change;
            }
        }

        internal virtual SheetView sprManu_Ac_Ind_Sheet1
        {
            get { return _sprManu_Ac_Ind_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprManu_Ac_Ind_Sheet1 = value; }
        }

        /// <summary>
        /// Wired like sprIndPL, with ButtonClicked and Change, but bound to its own handlers.
        /// </summary>
        internal virtual FpSpread spr_Trading_Ind
        {
            get { return _spr_Trading_Ind; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_spr_Trading_Ind != null)
                {
                    _spr_Trading_Ind.ButtonClicked -= spr_Trading_Ind_ButtonClicked;
                    _spr_Trading_Ind.Change -= spr_Trading_Ind_Change;
                }
                _spr_Trading_Ind = value;
                if (_spr_Trading_Ind != null)
                {
                    _spr_Trading_Ind.ButtonClicked += spr_Trading_Ind_ButtonClicked;
                    _spr_Trading_Ind.Change += spr_Trading_Ind_Change;
                }
            }
        }

        internal virtual SheetView spr_Trading_Ind_Sheet1
        {
            get { return _spr_Trading_Ind_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _spr_Trading_Ind_Sheet1 = value; }
        }

        internal virtual Label Label443
        {
            get { return _Label443; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label443 = value; }
        }

        /// <summary>
        /// Enter, Leave and MouseDown go through the Control cast, while Advance is the
        /// spreadsheet's own event, raised when the active cell moves past an edge of the sheet.
        /// </summary>
        internal virtual FpSpread sprFrnCompImmediatePrntCompDtls
        {
            get { return _sprFrnCompImmediatePrntCompDtls; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The four removals mirror the four additions below; adding an event in one block
                // without the other would leave a handler attached after the grid is replaced.
                if (_sprFrnCompImmediatePrntCompDtls != null)
                {
                    ((Control)_sprFrnCompImmediatePrntCompDtls).MouseDown -= sprFrnCompImmediatePrntCompDtls_MouseDown;
                    ((Control)_sprFrnCompImmediatePrntCompDtls).Leave -= sprFrnCompImmediatePrntCompDtls_Leave;
                    ((Control)_sprFrnCompImmediatePrntCompDtls).Enter -= sprFrnCompImmediatePrntCompDtls_Enter;
                    _sprFrnCompImmediatePrntCompDtls.Advance -= sprFrnCompImmediatePrntCompDtls_Advance;
                }
                _sprFrnCompImmediatePrntCompDtls = value;
                if (_sprFrnCompImmediatePrntCompDtls != null)
                {
                    ((Control)_sprFrnCompImmediatePrntCompDtls).MouseDown += sprFrnCompImmediatePrntCompDtls_MouseDown;
                    ((Control)_sprFrnCompImmediatePrntCompDtls).Leave += sprFrnCompImmediatePrntCompDtls_Leave;
                    ((Control)_sprFrnCompImmediatePrntCompDtls).Enter += sprFrnCompImmediatePrntCompDtls_Enter;
                    _sprFrnCompImmediatePrntCompDtls.Advance += sprFrnCompImmediatePrntCompDtls_Advance;
                }
            }
        }

        internal virtual SheetView sprFrnCompImmediatePrntCompDtls_Sheet1
        {
            get { return _sprFrnCompImmediatePrntCompDtls_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprFrnCompImmediatePrntCompDtls_Sheet1 = value; }
        }

        /// <summary>
        /// Same four-event wiring as the immediate-parent grid, bound to this grid's own handlers.
        /// </summary>
        internal virtual FpSpread sprFrnCompUltimatePrntCompDtls
        {
            get { return _sprFrnCompUltimatePrntCompDtls; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_sprFrnCompUltimatePrntCompDtls != null)
                {
                    ((Control)_sprFrnCompUltimatePrntCompDtls).MouseDown -= sprFrnCompUltimatePrntCompDtls_MouseDown;
                    ((Control)_sprFrnCompUltimatePrntCompDtls).Leave -= sprFrnCompUltimatePrntCompDtls_Leave;
                    ((Control)_sprFrnCompUltimatePrntCompDtls).Enter -= sprFrnCompUltimatePrntCompDtls_Enter;
                    _sprFrnCompUltimatePrntCompDtls.Advance -= sprFrnCompUltimatePrntCompDtls_Advance;
                }
                _sprFrnCompUltimatePrntCompDtls = value;
                if (_sprFrnCompUltimatePrntCompDtls != null)
                {
                    ((Control)_sprFrnCompUltimatePrntCompDtls).MouseDown += sprFrnCompUltimatePrntCompDtls_MouseDown;
                    ((Control)_sprFrnCompUltimatePrntCompDtls).Leave += sprFrnCompUltimatePrntCompDtls_Leave;
                    ((Control)_sprFrnCompUltimatePrntCompDtls).Enter += sprFrnCompUltimatePrntCompDtls_Enter;
                    _sprFrnCompUltimatePrntCompDtls.Advance += sprFrnCompUltimatePrntCompDtls_Advance;
                }
            }
        }

        internal virtual SheetView sprFrnCompUltimatePrntCompDtls_Sheet1
        {
            get { return _sprFrnCompUltimatePrntCompDtls_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprFrnCompUltimatePrntCompDtls_Sheet1 = value; }
        }

        internal virtual Label Label444
        {
            get { return _Label444; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label444 = value; }
        }

        /// <summary>
        /// Group box reference only; no events.
        /// </summary>
        internal virtual GroupBox grbBSDetail
        {
            get { return _grbBSDetail; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _grbBSDetail = value; }
        }

        /// <summary>
        /// Save button: Click goes to btnSave_Click, and only while this button is the one stored.
        /// </summary>
        internal virtual Button btnSave
        {
            get { return _btnSave; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Detaching first means that assigning a new button, or null, before disposal
                // cannot leave btnSave_Click bound to an old button.
                if (_btnSave != null)
                    _btnSave.Click -= btnSave_Click;
                _btnSave = value;
                if (_btnSave != null)
                    _btnSave.Click += btnSave_Click;
            }
        }

    }
}
