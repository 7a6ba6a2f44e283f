/*
 * Holds the form's grid, text box, label and tab page controls in private fields, each reached
 * through an internal property that also keeps event subscriptions in step with the control it
 * holds. When a control property is set, its setter first removes this form's handlers from the
 * control it held before, then stores the new control and adds the same handlers to it. Several
 * text boxes share one TextChanged handler, so an edit in any of them runs the same code. Sheet,
 * label, tab page and some grid and text box properties only store the value and wire no events.
 * Every setter is marked synchronized, so for these instance members the runtime takes a lock on
 * the form while the setter runs.
 */
using System;
using System.Windows.Forms;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocIO;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using MySql.Data.MySqlClient;
using BriteRex.API21;

using System.Data.Common;
using System.Resources;

namespace ElveTra
{
    public partial class frmITR3_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Backing field for the grid below; other code should assign through the property so the
        /// Change, Advance and MouseDown handlers move with the control.
        /// </summary>
        private FarPoint.Win.Spread.FpSpread _sprSchUD;

        /// <summary>
        /// Virtual, so a derived form could override how the grid is stored or wired.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprSchUD
        {
            get { return _sprSchUD; }
            // The lock covers only the setter; the getter reads the field without taking it.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // A new delegate is built on each call, yet removal still works, because delegates
                // compare equal when they point at the same method on the same target. The one
                // built here matches the one added by an earlier set.
                FarPoint.Win.Spread.ChangeEventHandler value_Change = new FarPoint.Win.Spread.ChangeEventHandler(sprSchUD_Change);
                FarPoint.Win.Spread.AdvanceEventHandler value_Advance = new FarPoint.Win.Spread.AdvanceEventHandler(sprSchUD_Advance);
                MouseEventHandler value_MouseDown = new MouseEventHandler(sprSchUD_MouseDown);
                // The old control is read before the field is overwritten so its handlers can be
                // removed first; without this step a replaced grid would keep calling this form's
                // handlers.
                FpSpread sprSchUDVal = _sprSchUD;
                if (sprSchUDVal != null)
                {
                    sprSchUDVal.Change -= value_Change;
                    sprSchUDVal.Advance -= value_Advance;
                    sprSchUDVal.MouseDown -= value_MouseDown;
                }

                // Removal always runs before addition. Assigning the same grid twice leaves
                // exactly one subscription per event, not two. Assigning null removes the handlers
                // and adds none, because the null check below skips the add.
                _sprSchUD = value;
                // Re-read from the field so the add step acts on what was actually stored.
                sprSchUDVal = _sprSchUD;
                if (sprSchUDVal != null)
                {
                    sprSchUDVal.Change += value_Change;
                    sprSchUDVal.Advance += value_Advance;
                    sprSchUDVal.MouseDown += value_MouseDown;
                }
            }
        }
        /// <summary>
        /// Sheet properties store the value only; replacing a sheet does not touch any event
        /// wiring, which lives on the grid control.
        /// </summary>
        private FarPoint.Win.Spread.SheetView _sprSchUD_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprSchUD_Sheet1
        {
            get { return _sprSchUD_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprSchUD_Sheet1 = value; }
        }
        /// <summary>
        /// Backing field for a grid whose property wires only the Change event.
        /// </summary>
        private FarPoint.Win.Spread.FpSpread _sprSetoffBfLosses;

        internal virtual FarPoint.Win.Spread.FpSpread sprSetoffBfLosses
        {
            get { return _sprSetoffBfLosses; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Same remove-then-add pattern as the grid above, with Change as the only event.
                FarPoint.Win.Spread.ChangeEventHandler value_Change = new FarPoint.Win.Spread.ChangeEventHandler(sprSetoffBfLosses_Change);
                FpSpread sprSetoffBfLossesVal = _sprSetoffBfLosses;
                if (sprSetoffBfLossesVal != null)
                {
                    // Only runs when a grid was held before, so the first assignment skips
                    // straight to adding the handler.
                    sprSetoffBfLossesVal.Change -= value_Change;
                }

                _sprSetoffBfLosses = value;
                sprSetoffBfLossesVal = _sprSetoffBfLosses;
                if (sprSetoffBfLossesVal != null)
                {
                    sprSetoffBfLossesVal.Change += value_Change;
                }
            }
        }
        private FarPoint.Win.Spread.SheetView _sprSetoffBfLosses_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprSetoffBfLosses_Sheet1
        {
            get { return _sprSetoffBfLosses_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprSetoffBfLosses_Sheet1 = value; }
        }
        /// <summary>
        /// Plain text box properties: they store the control and attach nothing, so edits in these
        /// boxes raise no handler through this wiring.
        /// </summary>
        private System.Windows.Forms.TextBox _txtUD5;

        internal virtual System.Windows.Forms.TextBox txtUD5
        {
            get { return _txtUD5; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtUD5 = value; }
        }
        private System.Windows.Forms.TextBox _txtUD6;

        internal virtual System.Windows.Forms.TextBox txtUD6
        {
            get { return _txtUD6; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtUD6 = value; }
        }
        private System.Windows.Forms.TextBox _txtUD4;

        internal virtual System.Windows.Forms.TextBox txtUD4
        {
            get { return _txtUD4; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtUD4 = value; }
        }
        private System.Windows.Forms.TextBox _txtUD3;

        internal virtual System.Windows.Forms.TextBox txtUD3
        {
            get { return _txtUD3; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtUD3 = value; }
        }
        private System.Windows.Forms.TextBox _txtUD2;

        internal virtual System.Windows.Forms.TextBox txtUD2
        {
            get { return _txtUD2; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtUD2 = value; }
        }
        private System.Windows.Forms.TextBox _txtUD1;

        internal virtual System.Windows.Forms.TextBox txtUD1
        {
            get { return _txtUD1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtUD1 = value; }
        }
        /// <summary>
        /// Label properties only store the control; labels here carry no event wiring.
        /// </summary>
        private System.Windows.Forms.Label _Label174;

        internal virtual System.Windows.Forms.Label Label174
        {
            get { return _Label174; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label174 = value; }
        }
        /// <summary>
        /// Backing field for a grid whose property wires Change and ButtonClicked.
        /// </summary>
        private FarPoint.Win.Spread.FpSpread _sprPLAccount;

        internal virtual FarPoint.Win.Spread.FpSpread sprPLAccount
        {
            get { return _sprPLAccount; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // ButtonClicked uses the grid's editor-notify delegate type, unlike Change; both
                // are removed from the old grid and added to the new one as a pair.
                FarPoint.Win.Spread.ChangeEventHandler value_Change = new FarPoint.Win.Spread.ChangeEventHandler(sprPLAccount_Change);
                FarPoint.Win.Spread.EditorNotifyEventHandler value_ButtonClicked = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprPLAccount_ButtonClicked);
                FpSpread sprPLAccountVal = _sprPLAccount;
                if (sprPLAccountVal != null)
                {
                    sprPLAccountVal.Change -= value_Change;
                    sprPLAccountVal.ButtonClicked -= value_ButtonClicked;
                }

                _sprPLAccount = value;
                sprPLAccountVal = _sprPLAccount;
                if (sprPLAccountVal != null)
                {
                    sprPLAccountVal.Change += value_Change;
                    sprPLAccountVal.ButtonClicked += value_ButtonClicked;
                }
            }
        }
        /// <summary>
        /// Backing field for a text box whose TextChanged runs the handler named for gross total
        /// income rather than one named for this box.
        /// </summary>
        private System.Windows.Forms.TextBox _txtDeduction10A;

        internal virtual System.Windows.Forms.TextBox txtDeduction10A
        {
            get { return _txtDeduction10A; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // This same handler is also attached by the txtDeductionChapVIA setter, so an edit
                // in either box runs the same code.
                System.EventHandler value_TextChanged = new System.EventHandler(txtGrossTotalIncome_TextChanged);
                TextBox txtDeduction10AVal = _txtDeduction10A;
                if (txtDeduction10AVal != null)
                {
                    txtDeduction10AVal.TextChanged -= value_TextChanged;
                }

                _txtDeduction10A = value;
                txtDeduction10AVal = _txtDeduction10A;
                if (txtDeduction10AVal != null)
                {
                    txtDeduction10AVal.TextChanged += value_TextChanged;
                }
            }
        }
        /// <summary>
        /// Backing field for a text box that carries two TextChanged handlers.
        /// </summary>
        private System.Windows.Forms.TextBox _txtDeductionChapVIA;

        internal virtual System.Windows.Forms.TextBox txtDeductionChapVIA
        {
            get { return _txtDeductionChapVIA; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value_TextChanged = new System.EventHandler(txtGrossTotalIncome_TextChanged);
                // Two different handlers go on one event. They run in the order added, the
                // gross-total one first and then the box's own. Each is removed separately, so
                // both come off a replaced box.
                System.EventHandler value_TextChanged1 = new System.EventHandler(txtDeductionChapVIA_TextChanged);
                TextBox txtDeductionChapVIAVal = _txtDeductionChapVIA;
                if (txtDeductionChapVIAVal != null)
                {
                    // Both removals are needed; removing only one would leave the other still
                    // calling this form from the old box.
                    txtDeductionChapVIAVal.TextChanged -= value_TextChanged;
                    txtDeductionChapVIAVal.TextChanged -= value_TextChanged1;
                }

                _txtDeductionChapVIA = value;
                txtDeductionChapVIAVal = _txtDeductionChapVIA;
                if (txtDeductionChapVIAVal != null)
                {
                    txtDeductionChapVIAVal.TextChanged += value_TextChanged;
                    txtDeductionChapVIAVal.TextChanged += value_TextChanged1;
                }
            }
        }
        /// <summary>
        /// Backing field for a text box that shares its TextChanged handler with txtDeductVIAI.
        /// </summary>
        private System.Windows.Forms.TextBox _txtDeductVIAII;

        internal virtual System.Windows.Forms.TextBox txtDeductVIAII
        {
            get { return _txtDeductVIAII; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The handler is named for txtDeductVIAI, not for this box; edits in either box
                // reach the same method.
                System.EventHandler value_TextChanged = new System.EventHandler(txtDeductVIAI_TextChanged);
                TextBox txtDeductVIAIIVal = _txtDeductVIAII;
                if (txtDeductVIAIIVal != null)
                {
                    txtDeductVIAIIVal.TextChanged -= value_TextChanged;
                }

                _txtDeductVIAII = value;
                txtDeductVIAIIVal = _txtDeductVIAII;
                if (txtDeductVIAIIVal != null)
                {
                    txtDeductVIAIIVal.TextChanged += value_TextChanged;
                }
            }
        }
        /// <summary>
        /// Backing field for the text box whose handler is also used by txtDeductVIAII.
        /// </summary>
        private System.Windows.Forms.TextBox _txtDeductVIAI;

        internal virtual System.Windows.Forms.TextBox txtDeductVIAI
        {
            get { return _txtDeductVIAI; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Same handler as the txtDeductVIAII setter, so it is wired the same way on both
                // boxes.
                System.EventHandler value_TextChanged = new System.EventHandler(txtDeductVIAI_TextChanged);
                TextBox txtDeductVIAIVal = _txtDeductVIAI;
                if (txtDeductVIAIVal != null)
                {
                    txtDeductVIAIVal.TextChanged -= value_TextChanged;
                }

                _txtDeductVIAI = value;
                txtDeductVIAIVal = _txtDeductVIAI;
                if (txtDeductVIAIVal != null)
                {
                    txtDeductVIAIVal.TextChanged += value_TextChanged;
                }
            }
        }
        /// <summary>
        /// Backing field for a text box whose TextChanged goes to the handler named for salary
        /// income.
        /// </summary>
        private System.Windows.Forms.TextBox _txtBusinessIncome;

        internal virtual System.Windows.Forms.TextBox txtBusinessIncome
        {
            get { return _txtBusinessIncome; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The handler is chosen by method, not by the box's own name. Changing the
                // business income text runs the same code as the handler named for salary income.
                System.EventHandler value_TextChanged = new System.EventHandler(txtSalIncome_TextChanged);
                TextBox txtBusinessIncomeVal = _txtBusinessIncome;
                if (txtBusinessIncomeVal != null)
                {
                    txtBusinessIncomeVal.TextChanged -= value_TextChanged;
                }

                _txtBusinessIncome = value;
                txtBusinessIncomeVal = _txtBusinessIncome;
                if (txtBusinessIncomeVal != null)
                {
                    txtBusinessIncomeVal.TextChanged += value_TextChanged;
                }
            }
        }
        private System.Windows.Forms.Label _Label178;

        internal virtual System.Windows.Forms.Label Label178
        {
            get { return _Label178; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label178 = value; }
        }
        /// <summary>
        /// Backing field for one of three text boxes that share the handler named for
        /// txtPGFromBusiness.
        /// </summary>
        private System.Windows.Forms.TextBox _txtPFFromSpecifiedBusiness;

        internal virtual System.Windows.Forms.TextBox txtPFFromSpecifiedBusiness
        {
            get { return _txtPFFromSpecifiedBusiness; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Assigns the method group directly. This is the same as constructing an
                // EventHandler, so the removal below still matches the delegate added on an
                // earlier set.
                System.EventHandler value_TextChanged = txtPGFromBusiness_TextChanged;
                TextBox txtPFFromSpecifiedBusinessVal = _txtPFFromSpecifiedBusiness;
                if (txtPFFromSpecifiedBusinessVal != null)
                {
                    txtPFFromSpecifiedBusinessVal.TextChanged -= value_TextChanged;
                }

                _txtPFFromSpecifiedBusiness = value;
                txtPFFromSpecifiedBusinessVal = _txtPFFromSpecifiedBusiness;
                if (txtPFFromSpecifiedBusinessVal != null)
                {
                    txtPFFromSpecifiedBusinessVal.TextChanged += value_TextChanged;
                }
            }
        }
        /// <summary>
        /// Second of the three boxes wired to the txtPGFromBusiness handler; an edit in any of them
        /// runs that one method.
        /// </summary>
        private System.Windows.Forms.TextBox _txtPFFromSpeculativeBusiness;

        internal virtual System.Windows.Forms.TextBox txtPFFromSpeculativeBusiness
        {
            get { return _txtPFFromSpeculativeBusiness; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value_TextChanged = txtPGFromBusiness_TextChanged;
                TextBox txtPFFromSpeculativeBusinessVal = _txtPFFromSpeculativeBusiness;
                if (txtPFFromSpeculativeBusinessVal != null)
                {
                    txtPFFromSpeculativeBusinessVal.TextChanged -= value_TextChanged;
                }

                _txtPFFromSpeculativeBusiness = value;
                txtPFFromSpeculativeBusinessVal = _txtPFFromSpeculativeBusiness;
                if (txtPFFromSpeculativeBusinessVal != null)
                {
                    txtPFFromSpeculativeBusinessVal.TextChanged += value_TextChanged;
                }
            }
        }
        /// <summary>
        /// Third box in the group, the one the shared handler is named after.
        /// </summary>
        private System.Windows.Forms.TextBox _txtPGFromBusiness;

        internal virtual System.Windows.Forms.TextBox txtPGFromBusiness
        {
            get { return _txtPGFromBusiness; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Same shared handler as the two setters above, so all three boxes stay wired
                // alike when any is replaced.
                System.EventHandler value_TextChanged = txtPGFromBusiness_TextChanged;
                TextBox txtPGFromBusinessVal = _txtPGFromBusiness;
                if (txtPGFromBusinessVal != null)
                {
                    txtPGFromBusinessVal.TextChanged -= value_TextChanged;
                }

                _txtPGFromBusiness = value;
                txtPGFromBusinessVal = _txtPGFromBusiness;
                if (txtPGFromBusinessVal != null)
                {
                    txtPGFromBusinessVal.TextChanged += value_TextChanged;
                }
            }
        }
        /// <summary>
        /// Tab page property: it stores the page only and wires no events.
        /// </summary>
        private System.Windows.Forms.TabPage _TabPage8;

        internal virtual System.Windows.Forms.TabPage TabPage8
        {
            get { return _TabPage8; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TabPage8 = value; }
        }
        /// <summary>
        /// Backing field for a grid whose property wires Change and ButtonClicked, in the same way
        /// as the grid for sprPLAccount.
        /// </summary>
        private FarPoint.Win.Spread.FpSpread _sprSchBP;

        internal virtual FarPoint.Win.Spread.FpSpread sprSchBP
        {
            get { return _sprSchBP; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Handlers come from this grid's own methods, so its edits and button clicks are
                // handled apart from the other grids.
                FarPoint.Win.Spread.ChangeEventHandler value_Change = new FarPoint.Win.Spread.ChangeEventHandler(sprSchBP_Change);
                FarPoint.Win.Spread.EditorNotifyEventHandler value_ButtonClicked = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprSchBP_ButtonClicked);
                FpSpread sprSchBPVal = _sprSchBP;
                if (sprSchBPVal != null)
                {
                    sprSchBPVal.Change -= value_Change;
                    sprSchBPVal.ButtonClicked -= value_ButtonClicked;
                }

                _sprSchBP = value;
                sprSchBPVal = _sprSchBP;
                if (sprSchBPVal != null)
                {
                    sprSchBPVal.Change += value_Change;
                    sprSchBPVal.ButtonClicked += value_ButtonClicked;
                }
            }
        }
        private System.Windows.Forms.Label _Label179;

        internal virtual System.Windows.Forms.Label Label179
        {
            get { return _Label179; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label179 = value; }
        }
        /// <summary>
        /// Unlike most grids here, this one has no events wired by its property; setting it only
        /// stores the control.
        /// </summary>
        private FarPoint.Win.Spread.FpSpread _sprBPSetOff;

        internal virtual FarPoint.Win.Spread.FpSpread sprBPSetOff
        {
            get { return _sprBPSetOff; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprBPSetOff = value; }
        }
        private FarPoint.Win.Spread.SheetView _sprBPSetOff_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprBPSetOff_Sheet1
        {
            get { return _sprBPSetOff_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprBPSetOff_Sheet1 = value; }
        }
        /// <summary>
        /// Text box with no handler attached by its property; edits to it trigger nothing through
        /// this wiring.
        /// </summary>
        private System.Windows.Forms.TextBox _txtNetTotalFromBP;

        internal virtual System.Windows.Forms.TextBox txtNetTotalFromBP
        {
            get { return _txtNetTotalFromBP; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtNetTotalFromBP = value; }
        }
        private System.Windows.Forms.Label _Label270;

        internal virtual System.Windows.Forms.Label Label270
        {
            get { return _Label270; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label270 = value; }
        }
        /// <summary>
        /// Backing field for a grid whose property wires only Change.
        /// </summary>
        private FarPoint.Win.Spread.FpSpread _sprDPM;

        internal virtual FarPoint.Win.Spread.FpSpread sprDPM
        {
            get { return _sprDPM; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Only Change is tracked for this grid, so other grid events are not routed to
                // this form by the setter.
                FarPoint.Win.Spread.ChangeEventHandler value_Change = new FarPoint.Win.Spread.ChangeEventHandler(sprDPM_Change);
                FpSpread sprDPMVal = _sprDPM;
                if (sprDPMVal != null)
                {
                    sprDPMVal.Change -= value_Change;
                }

                _sprDPM = value;
                sprDPMVal = _sprDPM;
                if (sprDPMVal != null)
                {
                    sprDPMVal.Change += value_Change;
                }
            }
        }
        /// <summary>
        /// Sheet of the grid above; stored only, with no wiring.
        /// </summary>
        private FarPoint.Win.Spread.SheetView _sprDPM_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprDPM_Sheet1
        {
            get { return _sprDPM_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprDPM_Sheet1 = value; }
        }
        private System.Windows.Forms.Label _Label167;

        internal virtual System.Windows.Forms.Label Label167
        {
            get { return _Label167; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label167 = value; }
        }
        private System.Windows.Forms.Label _Label168;

        internal virtual System.Windows.Forms.Label Label168
        {
            get { return _Label168; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label168 = value; }
        }
        /// <summary>
        /// Backing field for a grid whose property wires only Change, to its own handler.
        /// </summary>
        private FarPoint.Win.Spread.FpSpread _sprDOA;

        internal virtual FarPoint.Win.Spread.FpSpread sprDOA
        {
            get { return _sprDOA; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Same single-event pattern as the grid above, with a handler of its own.
                FarPoint.Win.Spread.ChangeEventHandler value_Change = new FarPoint.Win.Spread.ChangeEventHandler(sprDOA_Change);
                FpSpread sprDOAVal = _sprDOA;
                if (sprDOAVal != null)
                {
                    sprDOAVal.Change -= value_Change;
                }

                _sprDOA = value;
                sprDOAVal = _sprDOA;
                if (sprDOAVal != null)
                {
                    sprDOAVal.Change += value_Change;
                }
            }
        }
        private FarPoint.Win.Spread.SheetView _sprDOA_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprDOA_Sheet1
        {
            get { return _sprDOA_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprDOA_Sheet1 = value; }
        }
        /// <summary>
        /// Second tab page property; like the first, it stores the page only.
        /// </summary>
        private System.Windows.Forms.TabPage _TabPage17;

        internal virtual System.Windows.Forms.TabPage TabPage17
        {
            get { return _TabPage17; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TabPage17 = value; }
        }
        private System.Windows.Forms.Label _Label169;

        internal virtual System.Windows.Forms.Label Label169
        {
            get { return _Label169; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label169 = value; }
        }
        /// <summary>
        /// Backing field for another grid with only its Change event wired.
        /// </summary>
        private FarPoint.Win.Spread.FpSpread _sprDEP;

        internal virtual FarPoint.Win.Spread.FpSpread sprDEP
        {
            get { return _sprDEP; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Its Change handler is its own method, so edits here do not run another grid's
                // handler.
                FarPoint.Win.Spread.ChangeEventHandler value_Change = new FarPoint.Win.Spread.ChangeEventHandler(sprDEP_Change);
                FpSpread sprDEPVal = _sprDEP;
                if (sprDEPVal != null)
                {
                    sprDEPVal.Change -= value_Change;
                }

                _sprDEP = value;
                sprDEPVal = _sprDEP;
                if (sprDEPVal != null)
                {
                    sprDEPVal.Change += value_Change;
                }
            }
        }
        private FarPoint.Win.Spread.SheetView _sprDEP_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprDEP_Sheet1
        {
            get { return _sprDEP_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprDEP_Sheet1 = value; }
        }
        private System.Windows.Forms.Label _Label170;

        internal virtual System.Windows.Forms.Label Label170
        {
            get { return _Label170; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label170 = value; }
        }
        /// <summary>
        /// Grid stored without event wiring, unlike the grids with Change handlers around it.
        /// </summary>
        private FarPoint.Win.Spread.FpSpread _sprDCG;

        internal virtual FarPoint.Win.Spread.FpSpread sprDCG
        {
            get { return _sprDCG; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprDCG = value; }
        }
        private FarPoint.Win.Spread.SheetView _sprDCG_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprDCG_Sheet1
        {
            get { return _sprDCG_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprDCG_Sheet1 = value; }
        }
        private System.Windows.Forms.Label _Label271;

        internal virtual System.Windows.Forms.Label Label271
        {
            get { return _Label271; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label271 = value; }
        }
        /// <summary>
        /// Another grid with no events wired; assigning it only replaces the field.
        /// </summary>
        private FarPoint.Win.Spread.FpSpread _sprDeduction35;

        internal virtual FarPoint.Win.Spread.FpSpread sprDeduction35
        {
            get { return _sprDeduction35; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprDeduction35 = value; }
        }
        private FarPoint.Win.Spread.SheetView _sprDeduction35_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprDeduction35_Sheet1
        {
            get { return _sprDeduction35_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprDeduction35_Sheet1 = value; }
        }
        /// <summary>
        /// Backing field for the grid with the most wiring in this part of the form: Change,
        /// ButtonClicked, MouseEnter and CellClick.
        /// </summary>
        private FarPoint.Win.Spread.FpSpread _sprLTCG;

        internal virtual FarPoint.Win.Spread.FpSpread sprLTCG
        {
            get { return _sprLTCG; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Four handlers of three delegate types. MouseEnter uses the plain EventHandler,
                // and CellClick has its own delegate type.
                FarPoint.Win.Spread.ChangeEventHandler value_Change = new FarPoint.Win.Spread.ChangeEventHandler(sprLTCG_Change);
                FarPoint.Win.Spread.EditorNotifyEventHandler value_ButtonClicked = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprLTCG_ButtonClicked);
                System.EventHandler value_MouseEnter = new System.EventHandler(sprLTCG_MouseEnter);
                FarPoint.Win.Spread.CellClickEventHandler value_CellClick = new FarPoint.Win.Spread.CellClickEventHandler(sprLTCG_CellClick);
                FpSpread sprLTCGVal = _sprLTCG;
                if (sprLTCGVal != null)
                {
                    // All four must be removed from the old grid. Leaving any one attached would
                    // keep that event calling this form after the grid is replaced.
                    sprLTCGVal.Change -= value_Change;
                    sprLTCGVal.ButtonClicked -= value_ButtonClicked;
                    sprLTCGVal.MouseEnter -= value_MouseEnter;
                    sprLTCGVal.CellClick -= value_CellClick;
                }

                _sprLTCG = value;
                sprLTCGVal = _sprLTCG;
                if (sprLTCGVal != null)
                {
                    // Added in the same order as removed, which keeps each pair matched. Order
                    // does not affect removal, since each event is separate.
                    sprLTCGVal.Change += value_Change;
                    sprLTCGVal.ButtonClicked += value_ButtonClicked;
                    sprLTCGVal.MouseEnter += value_MouseEnter;
                    sprLTCGVal.CellClick += value_CellClick;
                }
            }
        }
        private FarPoint.Win.Spread.SheetView _sprLTCG_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprLTCG_Sheet1
        {
            get { return _sprLTCG_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprLTCG_Sheet1 = value; }
        }
        /// <summary>
        /// Backing field for a text box with a TextChanged handler of its own.
        /// </summary>
        private System.Windows.Forms.TextBox _txtTaxPayable115JD;

        internal virtual System.Windows.Forms.TextBox txtTaxPayable115JD
        {
            get { return _txtTaxPayable115JD; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Method-group assignment again. It matches on removal just as an explicitly built
                // delegate would.
                System.EventHandler value_TextChanged = txtTaxPayable115JD_TextChanged;

                TextBox txtTaxPayable115JDVal = _txtTaxPayable115JD;
                if (txtTaxPayable115JDVal != null)
                {
                    txtTaxPayable115JDVal.TextChanged -= value_TextChanged;
                }

                _txtTaxPayable115JD = value;
                txtTaxPayable115JDVal = _txtTaxPayable115JD;
                if (txtTaxPayable115JDVal != null)
                {
                    txtTaxPayable115JDVal.TextChanged += value_TextChanged;
                }
            }
        }
        private System.Windows.Forms.Label _Label80;

        internal virtual System.Windows.Forms.Label Label80
        {
            get { return _Label80; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label80 = value; }
        }
        /// <summary>
        /// Backing field for a text box whose TextChanged runs the handler named for
        /// txtGrossTaxPayable.
        /// </summary>
        private System.Windows.Forms.TextBox _txtTaxPaid115JD;

        internal virtual System.Windows.Forms.TextBox txtTaxPaid115JD
        {
            get { return _txtTaxPaid115JD; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Shared with the txtGrossTaxPayable setter, so an edit in either box runs one
                // method.
                System.EventHandler value_TextChanged = txtGrossTaxPayable_TextChanged;

                TextBox txtTaxPaid115JDVal = _txtTaxPaid115JD;
                if (txtTaxPaid115JDVal != null)
                {
                    txtTaxPaid115JDVal.TextChanged -= value_TextChanged;
                }

                _txtTaxPaid115JD = value;
                txtTaxPaid115JDVal = _txtTaxPaid115JD;
                if (txtTaxPaid115JDVal != null)
                {
                    txtTaxPaid115JDVal.TextChanged += value_TextChanged;
                }
            }
        }
        private System.Windows.Forms.Label _Label81;

        internal virtual System.Windows.Forms.Label Label81
        {
            get { return _Label81; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label81 = value; }
        }
        /// <summary>
        /// Backing field for the box the shared handler above is named after.
        /// </summary>
        private System.Windows.Forms.TextBox _txtGrossTaxPayable;

        internal virtual System.Windows.Forms.TextBox txtGrossTaxPayable
        {
            get { return _txtGrossTaxPayable; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Same handler as the txtTaxPaid115JD setter. Replacing either box moves only that
                // box's subscription and leaves the other box wired.
                System.EventHandler value_TextChanged = txtGrossTaxPayable_TextChanged;

                TextBox txtGrossTaxPayableVal = _txtGrossTaxPayable;
                if (txtGrossTaxPayableVal != null)
                {
                    txtGrossTaxPayableVal.TextChanged -= value_TextChanged;
                }

                _txtGrossTaxPayable = value;
                txtGrossTaxPayableVal = _txtGrossTaxPayable;
                if (txtGrossTaxPayableVal != null)
                {
                    txtGrossTaxPayableVal.TextChanged += value_TextChanged;
                }
            }
        }
        /// <summary>
        /// Label property at the end of the group; it stores the control only.
        /// </summary>
        private System.Windows.Forms.Label _Label82;

        internal virtual System.Windows.Forms.Label Label82
        {
            get { return _Label82; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label82 = value; }
        }
    }
}
