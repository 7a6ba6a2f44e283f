/*
 * Exposes the form's controls as properties whose setters attach the form's event handlers to
 * whichever control is assigned and detach them from the control being replaced. Each
 * event-bearing setter builds delegates to form methods, removes them from the old control when
 * there is one, stores the new control in its backing field, then adds them to the new control, so
 * the handlers move with the control rather than staying with the property. Text boxes report
 * TextChanged, buttons report Click, and the FpSpread grids report their own mix of Change,
 * Advance, ButtonClicked, ComboCloseUp, MouseDown, Enter and Leave. Several text boxes share a
 * single handler, so editing any of them runs the same method. Labels, group boxes, a tab page,
 * the sheet views and some text boxes carry no events, and their setters only store the field.
 */
namespace ElveTra
{
    using Microsoft.VisualBasic;
    using Microsoft.VisualBasic.CompilerServices;
    using System;
    using System.Runtime.CompilerServices;
    using System.Windows.Forms;
    using FarPoint.Win.Spread;

    public partial class frmITR6U_25 : Form
    {
        /// <summary>
        /// Storing a SheetView here only updates the field and does not attach the sheet to any
        /// FpSpread. The grid and this property agree only when the code that assigns them sets
        /// both.
        /// </summary>
        internal virtual SheetView sprOtherExemptDetails_Sheet1
        {
            get { return this._sprOtherExemptDetails_Sheet1; }
            // Synchronized on an instance accessor locks on this for the length of the setter. The
            // getter has no such attribute, so a read can run while another thread is inside a
            // setter.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._sprOtherExemptDetails_Sheet1 = value; }
        }

        /// <summary>
        /// The TextChanged handler hooked here is the one named for txtInterestExmptIncome. The
        /// same method also serves txtInterestExmptIncome and txtOtherExemptIncome, so a change in
        /// any of the three reaches one handler.
        /// </summary>
        internal virtual TextBox txtNetAgriIncome
        {
            get { return this._txtNetAgriIncome; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // A fresh delegate is built on every set. Delegates compare equal when their
                // target and method match, so the -= below removes the one added by an earlier set
                // even though it is a different instance.
                EventHandler value2 = new EventHandler(this.txtInterestExmptIncome_TextChanged);
                // The field is null on first assignment, so there is nothing to remove. Assigning
                // null runs only this removal and leaves no control subscribed.
                if (this._txtNetAgriIncome != null)
                {
                    TextBox textBox = this._txtNetAgriIncome;
                    textBox.TextChanged -= value2;
                }
                // The steps must run in this order: unhook the old box, replace the field, hook
                // the new box. Reading the field for removal after it has been overwritten would
                // leave the old box still wired to the handler.
                this._txtNetAgriIncome = value;
                if (this._txtNetAgriIncome != null)
                {
                    TextBox textBox = this._txtNetAgriIncome;
                    // If the same instance is assigned again, it is unhooked and then rehooked,
                    // which leaves one subscription rather than two.
                    textBox.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Plain holder with no event wiring. The setter stores the field and nothing else.
        /// </summary>
        internal virtual Label Label194
        {
            get { return this._Label194; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._Label194 = value; }
        }

        /// <summary>
        /// Wired to txtGrossAgri_TextChanged, the handler also used by txtGrossAgri and
        /// txtExpenditureIncome, so edits to any of the three go through the same method.
        /// </summary>
        internal virtual TextBox txtUnabsorbedAgriIncome
        {
            get { return this._txtUnabsorbedAgriIncome; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The delegate is built before the null check so that the same value serves both
                // the removal and the addition below.
                EventHandler value2 = new EventHandler(this.txtGrossAgri_TextChanged);
                if (this._txtUnabsorbedAgriIncome != null)
                {
                    TextBox textBox = this._txtUnabsorbedAgriIncome;
                    textBox.TextChanged -= value2;
                }
                // After this assignment the getter returns the new box, even though its handler is
                // only attached on the next lines.
                this._txtUnabsorbedAgriIncome = value;
                if (this._txtUnabsorbedAgriIncome != null)
                {
                    TextBox textBox = this._txtUnabsorbedAgriIncome;
                    textBox.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label359
        {
            get { return this._Label359; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._Label359 = value; }
        }

        /// <summary>
        /// Shares txtGrossAgri_TextChanged with txtGrossAgri and txtUnabsorbedAgriIncome, using the
        /// same remove, store, add sequence.
        /// </summary>
        internal virtual TextBox txtExpenditureIncome
        {
            get { return this._txtExpenditureIncome; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Written with the fully qualified System.EventHandler. This is the same type as
                // the unqualified EventHandler used in other setters.
                EventHandler value2 = new System.EventHandler(this.txtGrossAgri_TextChanged);
                if (this._txtExpenditureIncome != null)
                {
                    TextBox textBox = this._txtExpenditureIncome;
                    textBox.TextChanged -= value2;
                }
                this._txtExpenditureIncome = value;
                if (this._txtExpenditureIncome != null)
                {
                    TextBox textBox = this._txtExpenditureIncome;
                    textBox.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Plain holder with no events, like the other Label properties.
        /// </summary>
        internal virtual Label Label360
        {
            get { return this._Label360; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._Label360 = value; }
        }

        internal virtual Label Label361
        {
            get { return this._Label361; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._Label361 = value; }
        }

        internal virtual Label Label438
        {
            get { return this._Label438; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._Label438 = value; }
        }

        /// <summary>
        /// No handler is attached, so a change to this box's text triggers nothing through this
        /// property.
        /// </summary>
        internal virtual TextBox txtISchEITotal
        {
            get { return this._txtISchEITotal; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._txtISchEITotal = value; }
        }

        /// <summary>
        /// Both delegates here point at txtInterestExmptIncome_TextChanged, the same handler used
        /// by txtInterestExmptIncome and txtNetAgriIncome.
        /// </summary>
        internal virtual TextBox txtOtherExemptIncome
        {
            get { return this._txtOtherExemptIncome; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // value2 and value3 are separate instances, but they compare equal because they
                // share a target and a method.
                EventHandler value2 = new EventHandler(this.txtInterestExmptIncome_TextChanged);
                EventHandler value3 = new EventHandler(this.txtInterestExmptIncome_TextChanged);
                if (this._txtOtherExemptIncome != null)
                {
                    // Both removals run against the outgoing box, one for each addition made when
                    // it was assigned, so a replaced box keeps none of these entries.
                    TextBox textBox = this._txtOtherExemptIncome;
                    textBox.TextChanged -= value2;
                    textBox.TextChanged -= value3;
                }
                this._txtOtherExemptIncome = value;
                if (this._txtOtherExemptIncome != null)
                {
                    // Each += adds its own entry to the TextChanged invocation list, in the order
                    // written.
                    TextBox textBox = this._txtOtherExemptIncome;
                    textBox.TextChanged += value2;
                    textBox.TextChanged += value3;
                }
            }
        }

        /// <summary>
        /// txtGrossAgri_TextChanged is attached here and also to txtUnabsorbedAgriIncome and
        /// txtExpenditureIncome.
        /// </summary>
        internal virtual TextBox txtGrossAgri
        {
            get { return this._txtGrossAgri; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Built once per set and used for both the removal and the addition, so the two
                // always refer to the same method.
                EventHandler value2 = new System.EventHandler(this.txtGrossAgri_TextChanged);
                if (this._txtGrossAgri != null)
                {
                    TextBox textBox = this._txtGrossAgri;
                    textBox.TextChanged -= value2;
                }
                this._txtGrossAgri = value;
                if (this._txtGrossAgri != null)
                {
                    TextBox textBox = this._txtGrossAgri;
                    textBox.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// The handler named after this box is also attached to txtNetAgriIncome and
        /// txtOtherExemptIncome.
        /// </summary>
        internal virtual TextBox txtInterestExmptIncome
        {
            get { return this._txtInterestExmptIncome; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Removal relies on delegate equality, not on reference identity, so building a
                // new instance here still matches the one added earlier.
                EventHandler value2 = new System.EventHandler(this.txtInterestExmptIncome_TextChanged);
                if (this._txtInterestExmptIncome != null)
                {
                    TextBox textBox = this._txtInterestExmptIncome;
                    textBox.TextChanged -= value2;
                }
                this._txtInterestExmptIncome = value;
                if (this._txtInterestExmptIncome != null)
                {
                    TextBox textBox = this._txtInterestExmptIncome;
                    textBox.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label439
        {
            get { return this._Label439; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._Label439 = value; }
        }

        /// <summary>
        /// Container property with no events. Replacing the group box does not move its child
        /// controls.
        /// </summary>
        internal virtual GroupBox grbITRDetails
        {
            get { return this._grbITRDetails; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._grbITRDetails = value; }
        }

        /// <summary>
        /// Stores the text box only. No TextChanged handler is attached through this property.
        /// </summary>
        internal virtual TextBox txtSalRemrtnToPartnerFirm
        {
            get { return this._txtSalRemrtnToPartnerFirm; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._txtSalRemrtnToPartnerFirm = value; }
        }

        internal virtual Label lbl44AESal
        {
            get { return this._lbl44AESal; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._lbl44AESal = value; }
        }

        /// <summary>
        /// Click is routed to btnITRDetails_Click. Only the button currently held in the field is
        /// subscribed.
        /// </summary>
        internal virtual Button btnITRDetails
        {
            get { return this._btnITRDetails; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Detaching before the field changes stops a replaced button from still running
                // the handler when it is clicked.
                EventHandler value2 = new EventHandler(this.btnITRDetails_Click);
                if (this._btnITRDetails != null)
                {
                    Button button = this._btnITRDetails;
                    button.Click -= value2;
                }
                this._btnITRDetails = value;
                if (this._btnITRDetails != null)
                {
                    Button button = this._btnITRDetails;
                    button.Click += value2;
                }
            }
        }

        /// <summary>
        /// Plain holder for a text box with no event wiring.
        /// </summary>
        internal virtual TextBox txtITRDetails
        {
            get { return this._txtITRDetails; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._txtITRDetails = value; }
        }

        /// <summary>
        /// Three handlers of different delegate types are attached: ChangeEventHandler for Change,
        /// MouseEventHandler for MouseDown and AdvanceEventHandler for Advance.
        /// </summary>
        internal virtual FpSpread sprITRDetails
        {
            get { return this._sprITRDetails; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // All three delegates are created before the null checks so that removal and
                // addition use matching sets.
                ChangeEventHandler value2 = new ChangeEventHandler(this.sprITRDetails_Change);
                MouseEventHandler value3 = new MouseEventHandler(this.sprITRDetails_MouseDown);
                AdvanceEventHandler value4 = new AdvanceEventHandler(this.sprITRDetails_Advance);
                if (this._sprITRDetails != null)
                {
                    // MouseDown is reached through a cast to Control, which binds the subscription
                    // to the event as declared on Control. Change and Advance are taken from
                    // FpSpread itself.
                    FpSpread spr = this._sprITRDetails;
                    spr.Change -= value2;
                    ((Control)spr).MouseDown -= value3;
                    spr.Advance -= value4;
                }
                // The field is replaced only after every handler is off the old grid, so no grid
                // is left half-wired.
                this._sprITRDetails = value;
                if (this._sprITRDetails != null)
                {
                    FpSpread spr = this._sprITRDetails;
                    spr.Change += value2;
                    ((Control)spr).MouseDown += value3;
                    spr.Advance += value4;
                }
            }
        }

        /// <summary>
        /// The sheet view is stored separately from sprITRDetails, and nothing here links the two.
        /// </summary>
        internal virtual SheetView sprITRDetails_Sheet1
        {
            get { return this._sprITRDetails_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._sprITRDetails_Sheet1 = value; }
        }

        /// <summary>
        /// Hooks ComboCloseUp, MouseDown, Enter and Leave. The ComboCloseUp handler is the method
        /// with the 1 suffix as named.
        /// </summary>
        internal virtual FpSpread sprSchITR2FA4
        {
            get { return this._sprSchITR2FA4; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // ComboCloseUp takes an EditorNotifyEventHandler, so its delegate type differs
                // from the MouseEventHandler and EventHandler used for the Control events.
                EditorNotifyEventHandler value2 = new EditorNotifyEventHandler(this.sprSchITR2FA4_ComboCloseUp1);
                MouseEventHandler value3 = new MouseEventHandler(this.sprSchITR2FA4_MouseDown);
                EventHandler value4 = new EventHandler(this.sprSchITR2FA4_Enter);
                EventHandler value5 = new EventHandler(this.sprSchITR2FA4_Leave);
                // All four removals sit under one null check, so either every handler is detached
                // from the old grid or, when there is none, nothing is.
                if (this._sprSchITR2FA4 != null)
                {
                    FpSpread spr = this._sprSchITR2FA4;
                    spr.ComboCloseUp -= value2;
                    ((Control)spr).MouseDown -= value3;
                    ((Control)spr).Enter -= value4;
                    ((Control)spr).Leave -= value5;
                }
                // Between this store and the additions below, the getter already returns the new
                // grid, although that grid is not yet subscribed.
                this._sprSchITR2FA4 = value;
                if (this._sprSchITR2FA4 != null)
                {
                    FpSpread spr = this._sprSchITR2FA4;
                    spr.ComboCloseUp += value2;
                    ((Control)spr).MouseDown += value3;
                    ((Control)spr).Enter += value4;
                    ((Control)spr).Leave += value5;
                }
            }
        }

        /// <summary>
        /// Plain holder for the sheet view. Assigning it does not touch sprSchITR2FA4.
        /// </summary>
        internal virtual SheetView sprSchITR2FA4_Sheet1
        {
            get { return this._sprSchITR2FA4_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._sprSchITR2FA4_Sheet1 = value; }
        }

        /// <summary>
        /// Same four events as sprSchITR2FA4, wired to the FA3 handlers. Leave is added before
        /// Enter here, which has no effect because each event keeps its own list.
        /// </summary>
        internal virtual FpSpread sprSchITR2FA3
        {
            get { return this._sprSchITR2FA3; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The EditorNotifyEventHandler for ComboCloseUp goes straight onto the FpSpread
                // event without a cast.
                EditorNotifyEventHandler value2 = new EditorNotifyEventHandler(this.sprSchITR2FA3_ComboCloseUp1);
                MouseEventHandler value3 = new MouseEventHandler(this.sprSchITR2FA3_MouseDown);
                EventHandler value4 = new EventHandler(this.sprSchITR2FA3_Leave);
                EventHandler value5 = new EventHandler(this.sprSchITR2FA3_Enter);
                if (this._sprSchITR2FA3 != null)
                {
                    FpSpread spr = this._sprSchITR2FA3;
                    spr.ComboCloseUp -= value2;
                    ((Control)spr).MouseDown -= value3;
                    ((Control)spr).Leave -= value4;
                    ((Control)spr).Enter -= value5;
                }
                // Overwrites the field only after the old grid has dropped all four handlers.
                this._sprSchITR2FA3 = value;
                if (this._sprSchITR2FA3 != null)
                {
                    FpSpread spr = this._sprSchITR2FA3;
                    spr.ComboCloseUp += value2;
                    ((Control)spr).MouseDown += value3;
                    ((Control)spr).Leave += value4;
                    ((Control)spr).Enter += value5;
                }
            }
        }

        /// <summary>
        /// Sheet view holder. It stores the value without event wiring.
        /// </summary>
        internal virtual SheetView sprSchITR2FA3_Sheet1
        {
            get { return this._sprSchITR2FA3_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._sprSchITR2FA3_Sheet1 = value; }
        }

        /// <summary>
        /// Wired like sprSchITR2FA3: ComboCloseUp, MouseDown, Leave and Enter go to the FA2
        /// handlers.
        /// </summary>
        internal virtual FpSpread sprSchITR2FA2
        {
            get { return this._sprSchITR2FA2; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Each handler gets its own delegate. A control event expects EventHandler or
                // MouseEventHandler, while ComboCloseUp expects EditorNotifyEventHandler.
                EditorNotifyEventHandler value2 = new EditorNotifyEventHandler(this.sprSchITR2FA2_ComboCloseUp1);
                MouseEventHandler value3 = new MouseEventHandler(this.sprSchITR2FA2_MouseDown);
                EventHandler value4 = new EventHandler(this.sprSchITR2FA2_Leave);
                EventHandler value5 = new EventHandler(this.sprSchITR2FA2_Enter);
                if (this._sprSchITR2FA2 != null)
                {
                    FpSpread spr = this._sprSchITR2FA2;
                    spr.ComboCloseUp -= value2;
                    ((Control)spr).MouseDown -= value3;
                    ((Control)spr).Leave -= value4;
                    ((Control)spr).Enter -= value5;
                }
                // Assigning null here unhooks the previous grid and leaves the property empty with
                // no subscriptions.
                this._sprSchITR2FA2 = value;
                if (this._sprSchITR2FA2 != null)
                {
                    FpSpread spr = this._sprSchITR2FA2;
                    spr.ComboCloseUp += value2;
                    ((Control)spr).MouseDown += value3;
                    ((Control)spr).Leave += value4;
                    ((Control)spr).Enter += value5;
                }
            }
        }

        /// <summary>
        /// Holds the FA2 sheet view. There are no events on this property.
        /// </summary>
        internal virtual SheetView sprSchITR2FA2_Sheet1
        {
            get { return this._sprSchITR2FA2_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._sprSchITR2FA2_Sheet1 = value; }
        }

        internal virtual Label Label440
        {
            get { return this._Label440; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._Label440 = value; }
        }

        internal virtual Label Label441
        {
            get { return this._Label441; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._Label441 = value; }
        }

        internal virtual Label Label442
        {
            get { return this._Label442; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._Label442 = value; }
        }

        /// <summary>
        /// Tab page holder. Storing it neither adds nor removes the page from any TabControl.
        /// </summary>
        internal virtual TabPage TabPage32
        {
            get { return this._TabPage32; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._TabPage32 = value; }
        }

        /// <summary>
        /// Attaches ButtonClicked and Change, which routes button-cell clicks and cell changes on
        /// this grid to the two sprIndPL handlers.
        /// </summary>
        internal virtual FpSpread sprIndPL
        {
            get { return this._sprIndPL; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // ButtonClicked uses EditorNotifyEventHandler and Change uses ChangeEventHandler,
                // so two delegates of different types are built.
                EditorNotifyEventHandler value2 = new EditorNotifyEventHandler(this.sprIndPL_ButtonClicked);
                ChangeEventHandler value3 = new ChangeEventHandler(this.sprIndPL_Change);
                if (this._sprIndPL != null)
                {
                    FpSpread spr = this._sprIndPL;
                    spr.ButtonClicked -= value2;
                    spr.Change -= value3;
                }
                // The field is updated between removal and addition, keeping the handler pair on
                // exactly one grid at a time.
                this._sprIndPL = value;
                if (this._sprIndPL != null)
                {
                    FpSpread spr = this._sprIndPL;
                    spr.ButtonClicked += value2;
                    spr.Change += value3;
                }
            }
        }

        internal virtual SheetView sprIndPL_Sheet1
        {
            get { return this._sprIndPL_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._sprIndPL_Sheet1 = value; }
        }

        /// <summary>
        /// Only Change is wired on this grid. Clicks, focus and advance events are not routed
        /// through this property.
        /// </summary>
        internal virtual FpSpread sprManu_Ac_Ind
        {
            get { return this._sprManu_Ac_Ind; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Single delegate reused for the paired removal and addition, so the unhook always
                // matches what was hooked.
                ChangeEventHandler value2 = new ChangeEventHandler(this.sprManu_Ac_Ind_Change);
                if (this._sprManu_Ac_Ind != null)
                {
                    FpSpread spr = this._sprManu_Ac_Ind;
                    spr.Change -= value2;
                }
                this._sprManu_Ac_Ind = value;
                if (this._sprManu_Ac_Ind != null)
                {
                    FpSpread spr = this._sprManu_Ac_Ind;
                    spr.Change += value2;
                }
            }
        }

        internal virtual SheetView sprManu_Ac_Ind_Sheet1
        {
            get { return this._sprManu_Ac_Ind_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._sprManu_Ac_Ind_Sheet1 = value; }
        }

        /// <summary>
        /// Same event pair as sprIndPL, ButtonClicked and Change, routed to the spr_Trading_Ind
        /// handlers.
        /// </summary>
        internal virtual FpSpread spr_Trading_Ind
        {
            get { return this._spr_Trading_Ind; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Both delegates are created up front so that the old grid and the new grid see
                // the same handler set.
                EditorNotifyEventHandler value2 = new EditorNotifyEventHandler(this.spr_Trading_Ind_ButtonClicked);
                ChangeEventHandler value3 = new ChangeEventHandler(this.spr_Trading_Ind_Change);
                if (this._spr_Trading_Ind != null)
                {
                    FpSpread spr = this._spr_Trading_Ind;
                    spr.ButtonClicked -= value2;
                    spr.Change -= value3;
                }
                this._spr_Trading_Ind = value;
                if (this._spr_Trading_Ind != null)
                {
                    FpSpread spr = this._spr_Trading_Ind;
                    spr.ButtonClicked += value2;
                    spr.Change += value3;
                }
            }
        }

        /// <summary>
        /// Sheet view holder with no wiring. It does not reattach the sheet to spr_Trading_Ind.
        /// </summary>
        internal virtual SheetView spr_Trading_Ind_Sheet1
        {
            get { return this._spr_Trading_Ind_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._spr_Trading_Ind_Sheet1 = value; }
        }

        internal virtual Label Label443
        {
            get { return this._Label443; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._Label443 = value; }
        }

        /// <summary>
        /// Hooks MouseDown, Leave, Enter and Advance. The first three go through Control, and
        /// Advance comes from FpSpread.
        /// </summary>
        internal virtual FpSpread sprFrnCompImmediatePrntCompDtls
        {
            get { return this._sprFrnCompImmediatePrntCompDtls; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Four delegates are built each time the setter runs, one for each event detached
                // or attached below.
                MouseEventHandler value2 = new MouseEventHandler(this.sprFrnCompImmediatePrntCompDtls_MouseDown);
                EventHandler value3 = new EventHandler(this.sprFrnCompImmediatePrntCompDtls_Leave);
                EventHandler value4 = new EventHandler(this.sprFrnCompImmediatePrntCompDtls_Enter);
                AdvanceEventHandler value5 = new AdvanceEventHandler(this.sprFrnCompImmediatePrntCompDtls_Advance);
                // A null old grid skips all four removals, so the first assignment only adds.
                if (this._sprFrnCompImmediatePrntCompDtls != null)
                {
                    FpSpread spr = this._sprFrnCompImmediatePrntCompDtls;
                    ((Control)spr).MouseDown -= value2;
                    ((Control)spr).Leave -= value3;
                    ((Control)spr).Enter -= value4;
                    spr.Advance -= value5;
                }
                // Replacing the grid here means the getter never returns a grid whose handlers are
                // still attached to another one.
                this._sprFrnCompImmediatePrntCompDtls = value;
                if (this._sprFrnCompImmediatePrntCompDtls != null)
                {
                    FpSpread spr = this._sprFrnCompImmediatePrntCompDtls;
                    ((Control)spr).MouseDown += value2;
                    ((Control)spr).Leave += value3;
                    ((Control)spr).Enter += value4;
                    spr.Advance += value5;
                }
            }
        }

        internal virtual SheetView sprFrnCompImmediatePrntCompDtls_Sheet1
        {
            get { return this._sprFrnCompImmediatePrntCompDtls_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._sprFrnCompImmediatePrntCompDtls_Sheet1 = value; }
        }

        /// <summary>
        /// Wired the same way as the immediate-parent grid: MouseDown, Leave, Enter and Advance go
        /// to this grid's own handlers.
        /// </summary>
        internal virtual FpSpread sprFrnCompUltimatePrntCompDtls
        {
            get { return this._sprFrnCompUltimatePrntCompDtls; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The delegates target the Ultimate handlers, so the two grids share no handler
                // methods.
                MouseEventHandler value2 = new MouseEventHandler(this.sprFrnCompUltimatePrntCompDtls_MouseDown);
                EventHandler value3 = new EventHandler(this.sprFrnCompUltimatePrntCompDtls_Leave);
                EventHandler value4 = new EventHandler(this.sprFrnCompUltimatePrntCompDtls_Enter);
                AdvanceEventHandler value5 = new AdvanceEventHandler(this.sprFrnCompUltimatePrntCompDtls_Advance);
                if (this._sprFrnCompUltimatePrntCompDtls != null)
                {
                    FpSpread spr = this._sprFrnCompUltimatePrntCompDtls;
                    ((Control)spr).MouseDown -= value2;
                    ((Control)spr).Leave -= value3;
                    ((Control)spr).Enter -= value4;
                    spr.Advance -= value5;
                }
                // The store sits between the detach and attach blocks, like every other
                // event-bearing setter here.
                this._sprFrnCompUltimatePrntCompDtls = value;
                if (this._sprFrnCompUltimatePrntCompDtls != null)
                {
                    FpSpread spr = this._sprFrnCompUltimatePrntCompDtls;
                    ((Control)spr).MouseDown += value2;
                    ((Control)spr).Leave += value3;
                    ((Control)spr).Enter += value4;
                    spr.Advance += value5;
                }
            }
        }

        internal virtual SheetView sprFrnCompUltimatePrntCompDtls_Sheet1
        {
            get { return this._sprFrnCompUltimatePrntCompDtls_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._sprFrnCompUltimatePrntCompDtls_Sheet1 = value; }
        }

        internal virtual Label Label444
        {
            get { return this._Label444; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._Label444 = value; }
        }

        /// <summary>
        /// Group box holder without events. The setter only records the reference.
        /// </summary>
        internal virtual GroupBox grbBSDetail
        {
            get { return this._grbBSDetail; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._grbBSDetail = value; }
        }

        /// <summary>
        /// Click goes to btnSave_Click, and only the button currently held in the field raises it
        /// into the form.
        /// </summary>
        internal virtual Button btnSave
        {
            get { return this._btnSave; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Matching -= and += on the same delegate means that swapping buttons moves the
                // Click handler rather than duplicating it.
                EventHandler value2 = new EventHandler(this.btnSave_Click);
                if (this._btnSave != null)
                {
                    Button button = this._btnSave;
                    button.Click -= value2;
                }
                this._btnSave = value;
                if (this._btnSave != null)
                {
                    Button button = this._btnSave;
                    button.Click += value2;
                }
            }
        }
    }
}
