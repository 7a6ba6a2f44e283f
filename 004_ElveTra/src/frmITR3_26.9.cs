/*
 * Exposes part of a Windows Forms form's controls (tab pages, labels, text boxes, combo boxes, a
 * masked text box, a group box and spreadsheet grids with their sheet views) as internal virtual
 * properties over private backing fields. Each getter returns its field directly, and each setter
 * runs under a lock on the form instance. For most controls the setter only stores the reference.
 * For the controls whose events the form handles, the setter first unsubscribes the handlers from
 * the control being replaced, then stores the new control and subscribes the same handlers to it.
 * Swapping or clearing a control therefore moves its event wiring with it.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR3_26 : Form
    {

        /// <summary>
        /// Plain property: the setter only swaps the reference and subscribes to nothing, so
        /// assigning another TabPage moves no event wiring. The old page stays wherever it was
        /// placed in the control tree.
        /// </summary>
        internal virtual TabPage TabPage32
        {
            get
            {
                return this._TabPage32;
            }
            // Synchronized on an instance setter locks the form object while the assignment runs.
            // The getter has no lock, so a read can overlap a write from another thread and see
            // either the old or the new reference.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._TabPage32 = value;
            }
        }

        internal virtual Label Label379
        {
            get
            {
                return this._Label379;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label379 = value;
            }
        }

        /// <summary>
        /// Text changes in this box are routed to txtCGC2_TextChanged, the same handler the txtCGC2
        /// setter attaches. That handler runs for edits in either box and receives the edited box
        /// as its sender.
        /// </summary>
        internal virtual TextBox txtTotalVDACG
        {
            get
            {
                return this._txtTotalVDACG;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // A new delegate is built on each call. Removal still works because delegates
                // compare equal when they have the same target object and method, so this instance
                // removes the one added by an earlier assignment.
                EventHandler eventHandler = new EventHandler(this.txtCGC2_TextChanged);
                // This local shadows the property name and holds the previous control read from
                // the backing field, not the incoming value.
                TextBox txtTotalVDACG = this._txtTotalVDACG;
                // The field starts as null, so on the first assignment there is nothing to detach
                // and this step is skipped.
                if (txtTotalVDACG != null)
                {
                    ((Control)txtTotalVDACG).TextChanged -= eventHandler;
                }
                // The new control is stored before subscribing, and the field is read back into
                // the local, so the handler is attached to exactly the control the property now
                // returns.
                this._txtTotalVDACG = value;
                txtTotalVDACG = this._txtTotalVDACG;
                // Assigning null leaves the field empty with no subscription. Assigning the same
                // box again removes the handler and adds it back, so it stays attached once rather
                // than twice.
                if (txtTotalVDACG != null)
                {
                    ((Control)txtTotalVDACG).TextChanged += eventHandler;
                }
            }
        }

        internal virtual Label Label155
        {
            get
            {
                return this._Label155;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label155 = value;
            }
        }

        /// <summary>
        /// Unlike txtTotalVDACG, this box has no handler attached here, so changing its text raises
        /// nothing that this property wires up.
        /// </summary>
        internal virtual TextBox txtTotalVDABP
        {
            get
            {
                return this._txtTotalVDABP;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtTotalVDABP = value;
            }
        }

        internal virtual Label Label252
        {
            get
            {
                return this._Label252;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label252 = value;
            }
        }

        /// <summary>
        /// Wires three grid events to this form's handlers: Advance, Change and MouseDown (from the
        /// Control base class). Replacing the grid moves all three to the new instance.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprVDA
        {
            get
            {
                return this._sprVDA;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The three delegates are created before the swap so that the same set is used
                // both to detach from the old grid and to attach to the new one.
                FarPoint.Win.Spread.AdvanceEventHandler value2 = new FarPoint.Win.Spread.AdvanceEventHandler(sprVDA_Advance);
                FarPoint.Win.Spread.ChangeEventHandler value3 = new FarPoint.Win.Spread.ChangeEventHandler(sprVDA_Change);
                MouseEventHandler value4 = new MouseEventHandler(sprVDA_MouseDown);
                FarPoint.Win.Spread.FpSpread sprVDA = this._sprVDA;
                // The cast to object makes this a plain reference comparison, so any == operator
                // the grid type defines is not used for the null test.
                if ((object)sprVDA != null)
                {
                    // All three handlers are detached before the field changes. Without this, a
                    // replaced grid would keep calling this form's handlers, and its subscriptions
                    // would keep the form reachable through that grid.
                    sprVDA.Advance -= value2;
                    sprVDA.Change -= value3;
                    ((Control)sprVDA).MouseDown -= value4;
                }
                // The local is reloaded from the field after storing, mirroring the text box
                // setters, so subscriptions go to the stored reference.
                this._sprVDA = value;
                sprVDA = this._sprVDA;
                if ((object)sprVDA != null)
                {
                    // Handlers added to one event run in the order they were added, but these
                    // handlers belong to different events, so the order of these lines does not
                    // decide which runs first.
                    sprVDA.Advance += value2;
                    sprVDA.Change += value3;
                    ((Control)sprVDA).MouseDown += value4;
                }
            }
        }

        /// <summary>
        /// The sheet view is held separately from the grid. Setting sprVDA does not update this
        /// property, so a caller that replaces the grid must also assign the matching sheet here.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprVDA_Sheet1
        {
            get
            {
                return this._sprVDA_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._sprVDA_Sheet1 = value;
            }
        }

        internal virtual Label Label400
        {
            get
            {
                return this._Label400;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label400 = value;
            }
        }

        internal virtual Label Label457
        {
            get
            {
                return this._Label457;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label457 = value;
            }
        }

        /// <summary>
        /// No handler is attached here, unlike txtCGC2, so edits in this box do not trigger the
        /// txtCGC2 or total handlers through this property.
        /// </summary>
        internal virtual TextBox txtCGC3
        {
            get
            {
                return this._txtCGC3;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtCGC3 = value;
            }
        }

        internal virtual Label Label458
        {
            get
            {
                return this._Label458;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label458 = value;
            }
        }

        /// <summary>
        /// Attaches two TextChanged handlers to the same box. Both are detached from the old box
        /// and reattached to the new one as a pair.
        /// </summary>
        internal virtual TextBox txtCGC2
        {
            get
            {
                return this._txtCGC2;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // txtCGC2_TextChanged is also attached to txtTotalVDACG by its own setter, so this
                // delegate equals the one that box uses; each setter adds and removes it only on
                // its own control.
                EventHandler eventHandler = new EventHandler(this.txtCGC2_TextChanged);
                EventHandler eventHandler2 = new EventHandler(this.txtTotalCG_TextChanged);
                // The local name differs from the property here, but it still holds the previous
                // control taken from the backing field.
                TextBox txtCGC = this._txtCGC2;
                if (txtCGC != null)
                {
                    ((Control)txtCGC).TextChanged -= eventHandler;
                    ((Control)txtCGC).TextChanged -= eventHandler2;
                }
                this._txtCGC2 = value;
                txtCGC = this._txtCGC2;
                // Both handlers are added to the same event, so on every text change
                // txtCGC2_TextChanged runs first and txtTotalCG_TextChanged second. Swapping these
                // two lines would swap that order.
                if (txtCGC != null)
                {
                    ((Control)txtCGC).TextChanged += eventHandler;
                    ((Control)txtCGC).TextChanged += eventHandler2;
                }
            }
        }

        internal virtual Label Label459
        {
            get
            {
                return this._Label459;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label459 = value;
            }
        }

        /// <summary>
        /// Routes this box's TextChanged to txtBTI4d_TextChanged, using the same detach, store and
        /// reattach steps as the other wired text boxes.
        /// </summary>
        internal virtual TextBox txtBTI4d
        {
            get
            {
                return this._txtBTI4d;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtBTI4d_TextChanged);
                TextBox txtBTI4d = this._txtBTI4d;
                if (txtBTI4d != null)
                {
                    ((Control)txtBTI4d).TextChanged -= eventHandler;
                }
                this._txtBTI4d = value;
                txtBTI4d = this._txtBTI4d;
                if (txtBTI4d != null)
                {
                    ((Control)txtBTI4d).TextChanged += eventHandler;
                }
            }
        }

        internal virtual Label Label461
        {
            get
            {
                return this._Label461;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label461 = value;
            }
        }

        /// <summary>
        /// The handler attached here is txtSalIncome_TextChanged, not a method named after this
        /// box, so edits in this box run that handler.
        /// </summary>
        internal virtual TextBox txtBTI4e
        {
            get
            {
                return this._txtBTI4e;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // If no other setter attaches txtSalIncome_TextChanged, the handler fires only for
                // this box. Other controls that share it would each need their own subscription.
                EventHandler eventHandler = new EventHandler(this.txtSalIncome_TextChanged);
                TextBox txtBTI4e = this._txtBTI4e;
                if (txtBTI4e != null)
                {
                    ((Control)txtBTI4e).TextChanged -= eventHandler;
                }
                this._txtBTI4e = value;
                txtBTI4e = this._txtBTI4e;
                if (txtBTI4e != null)
                {
                    ((Control)txtBTI4e).TextChanged += eventHandler;
                }
            }
        }

        internal virtual Label Label460
        {
            get
            {
                return this._Label460;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label460 = value;
            }
        }

        /// <summary>
        /// Wires six events of this grid: Change, Advance, MouseDown, Enter, Leave and
        /// ComboCloseUp. A replacement grid takes over all six, and the old one loses all six.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprTCS
        {
            get
            {
                return this._sprTCS;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler value2 = new FarPoint.Win.Spread.ChangeEventHandler(sprTCS_Change);
                FarPoint.Win.Spread.AdvanceEventHandler value3 = new FarPoint.Win.Spread.AdvanceEventHandler(sprTCS_Advance);
                MouseEventHandler value4 = new MouseEventHandler(sprTCS_MouseDown);
                // Enter and Leave use the standard EventHandler signature and come from the
                // Control base class, so the cast below selects those members.
                EventHandler value5 = new EventHandler(sprTCS_Enter);
                EventHandler value6 = new EventHandler(sprTCS_Leave);
                // ComboCloseUp uses the grid library's EditorNotifyEventHandler, the signature
                // used for events raised by a cell editor.
                FarPoint.Win.Spread.EditorNotifyEventHandler value7 = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprTCS_ComboCloseUp);
                FarPoint.Win.Spread.FpSpread sprTCS = this._sprTCS;
                // Detaching happens only when a grid was already stored. When the field is null,
                // the new grid is simply stored and subscribed.
                if ((object)sprTCS != null)
                {
                    sprTCS.Change -= value2;
                    sprTCS.Advance -= value3;
                    ((Control)sprTCS).MouseDown -= value4;
                    ((Control)sprTCS).Enter -= value5;
                    ((Control)sprTCS).Leave -= value6;
                    sprTCS.ComboCloseUp -= value7;
                }
                // The field is replaced only after every handler has been removed from the old
                // grid, so no event from the outgoing grid reaches a handler after the swap
                // finishes.
                this._sprTCS = value;
                sprTCS = this._sprTCS;
                if ((object)sprTCS != null)
                {
                    sprTCS.Change += value2;
                    sprTCS.Advance += value3;
                    ((Control)sprTCS).MouseDown += value4;
                    ((Control)sprTCS).Enter += value5;
                    ((Control)sprTCS).Leave += value6;
                    // When the grid raises events, each one calls its own handler. Nothing here
                    // orders the handlers across different events.
                    sprTCS.ComboCloseUp += value7;
                }
            }
        }

        /// <summary>
        /// Like sprVDA_Sheet1, this sheet reference is not tied to sprTCS by any code here, so both
        /// properties have to be kept in step by the caller.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprTCS_Sheet1
        {
            get
            {
                return this._sprTCS_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._sprTCS_Sheet1 = value;
            }
        }

        internal virtual TabPage TabPage1
        {
            get
            {
                return this._TabPage1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._TabPage1 = value;
            }
        }

        /// <summary>
        /// The masked text box is stored with no event wiring, so its mask and text changes raise
        /// nothing through this property.
        /// </summary>
        internal virtual MaskedTextBox mskDOBC
        {
            get
            {
                return this._mskDOBC;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._mskDOBC = value;
            }
        }

        /// <summary>
        /// Plain text box property. Changes to its text are not observed by any handler attached
        /// here.
        /// </summary>
        internal virtual TextBox txtAggrPaymentTrans
        {
            get
            {
                return this._txtAggrPaymentTrans;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtAggrPaymentTrans = value;
            }
        }

        internal virtual TextBox txtNumberOfUsers
        {
            get
            {
                return this._txtNumberOfUsers;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtNumberOfUsers = value;
            }
        }

        internal virtual Label Label423
        {
            get
            {
                return this._Label423;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label423 = value;
            }
        }

        internal virtual Label Label422
        {
            get
            {
                return this._Label422;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label422 = value;
            }
        }

        internal virtual Label Label421
        {
            get
            {
                return this._Label421;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label421 = value;
            }
        }

        /// <summary>
        /// Plain combo box property: a change of selection triggers no handler through this setter,
        /// unlike cboSubResident and cboSevenProvo.
        /// </summary>
        internal virtual ComboBox cboSEP
        {
            get
            {
                return this._cboSEP;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._cboSEP = value;
            }
        }

        internal virtual Label Label419
        {
            get
            {
                return this._Label419;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label419 = value;
            }
        }

        /// <summary>
        /// Wires two events of this grid, MouseDown (from Control) and Advance. It has no Change
        /// handler, unlike the other two grids.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprclauseiv7provisio139iType
        {
            get
            {
                return this._sprclauseiv7provisio139iType;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                MouseEventHandler value2 = new MouseEventHandler(sprclauseiv7provisio139iType_MouseDown);
                FarPoint.Win.Spread.AdvanceEventHandler value3 = new FarPoint.Win.Spread.AdvanceEventHandler(sprclauseiv7provisio139iType_Advance);
                // The local shadows the property and holds the grid being replaced, so the detach
                // below targets the old instance.
                FarPoint.Win.Spread.FpSpread sprclauseiv7provisio139iType = this._sprclauseiv7provisio139iType;
                if ((object)sprclauseiv7provisio139iType != null)
                {
                    ((Control)sprclauseiv7provisio139iType).MouseDown -= value2;
                    sprclauseiv7provisio139iType.Advance -= value3;
                }
                // After the store the field is read back, and only a non-null grid receives the
                // two handlers.
                this._sprclauseiv7provisio139iType = value;
                sprclauseiv7provisio139iType = this._sprclauseiv7provisio139iType;
                if ((object)sprclauseiv7provisio139iType != null)
                {
                    ((Control)sprclauseiv7provisio139iType).MouseDown += value2;
                    sprclauseiv7provisio139iType.Advance += value3;
                }
            }
        }

        /// <summary>
        /// Sheet view for the grid above, stored independently. Replacing the grid leaves this
        /// reference unchanged.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprclauseiv7provisio139iType_Sheet1
        {
            get
            {
                return this._sprclauseiv7provisio139iType_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._sprclauseiv7provisio139iType_Sheet1 = value;
            }
        }

        /// <summary>
        /// No SelectedIndexChanged handler is attached here, so picking a value in this combo box
        /// does not notify the form through this property.
        /// </summary>
        internal virtual ComboBox cboclauseiv7provisio139i
        {
            get
            {
                return this._cboclauseiv7provisio139i;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._cboclauseiv7provisio139i = value;
            }
        }

        internal virtual Label Label420
        {
            get
            {
                return this._Label420;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label420 = value;
            }
        }

        internal virtual Label Label448
        {
            get
            {
                return this._Label448;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label448 = value;
            }
        }

        /// <summary>
        /// Plain combo box property with no event wiring.
        /// </summary>
        internal virtual ComboBox cboNewTaxRegime
        {
            get
            {
                return this._cboNewTaxRegime;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._cboNewTaxRegime = value;
            }
        }

        /// <summary>
        /// Routes SelectedIndexChanged to cboSubResident_SelectedIndexChanged. Replacing the combo
        /// box moves that subscription to the new instance.
        /// </summary>
        internal virtual ComboBox cboSubResident
        {
            get
            {
                return this._cboSubResident;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Built anew each call. Delegate equality by target and method lets this instance
                // remove the handler added on an earlier assignment.
                EventHandler value2 = new EventHandler(cboSubResident_SelectedIndexChanged);
                ComboBox cboSubResident = this._cboSubResident;
                // Skipped on first assignment, when the field is still null.
                if (cboSubResident != null)
                {
                    cboSubResident.SelectedIndexChanged -= value2;
                }
                this._cboSubResident = value;
                cboSubResident = this._cboSubResident;
                // Setting the property to null only detaches, leaving no subscription on any combo
                // box.
                if (cboSubResident != null)
                {
                    cboSubResident.SelectedIndexChanged += value2;
                }
            }
        }

        /// <summary>
        /// Group box property with no wiring. Replacing it does not move any child controls from
        /// the old group box to the new one.
        /// </summary>
        internal virtual GroupBox grbnonResident
        {
            get
            {
                return this._grbnonResident;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._grbnonResident = value;
            }
        }

        internal virtual Label Label352
        {
            get
            {
                return this._Label352;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label352 = value;
            }
        }

        internal virtual ComboBox cboNonResJuri
        {
            get
            {
                return this._cboNonResJuri;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._cboNonResJuri = value;
            }
        }

        internal virtual Label Label353
        {
            get
            {
                return this._Label353;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label353 = value;
            }
        }

        /// <summary>
        /// Plain text box property: no handler, no validation and no lock on reads.
        /// </summary>
        internal virtual TextBox txtNonResPeriod
        {
            get
            {
                return this._txtNonResPeriod;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtNonResPeriod = value;
            }
        }

        internal virtual TextBox txtNonResTIN
        {
            get
            {
                return this._txtNonResTIN;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtNonResTIN = value;
            }
        }

        internal virtual Label Label354
        {
            get
            {
                return this._Label354;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label354 = value;
            }
        }

        internal virtual Label Label29
        {
            get
            {
                return this._Label29;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label29 = value;
            }
        }

        internal virtual Label Label228
        {
            get
            {
                return this._Label228;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label228 = value;
            }
        }

        internal virtual TextBox txtNonResTIN2
        {
            get
            {
                return this._txtNonResTIN2;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtNonResTIN2 = value;
            }
        }

        internal virtual Label Label203
        {
            get
            {
                return this._Label203;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label203 = value;
            }
        }

        /// <summary>
        /// Plain combo box property. No selection handler is subscribed here.
        /// </summary>
        internal virtual ComboBox cboRep
        {
            get
            {
                return this._cboRep;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._cboRep = value;
            }
        }

        internal virtual TextBox txtReprAadhar
        {
            get
            {
                return this._txtReprAadhar;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtReprAadhar = value;
            }
        }

        internal virtual Label Label429
        {
            get
            {
                return this._Label429;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label429 = value;
            }
        }

        internal virtual Label Label415
        {
            get
            {
                return this._Label415;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label415 = value;
            }
        }

        internal virtual TextBox txtNoticeNumber
        {
            get
            {
                return this._txtNoticeNumber;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtNoticeNumber = value;
            }
        }

        /// <summary>
        /// The combo box and the text box txtElectric are separate properties with no link in this
        /// code, so setting one does not touch the other.
        /// </summary>
        internal virtual ComboBox cboElectric
        {
            get
            {
                return this._cboElectric;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._cboElectric = value;
            }
        }

        internal virtual ComboBox cboTravelExpenses
        {
            get
            {
                return this._cboTravelExpenses;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._cboTravelExpenses = value;
            }
        }

        /// <summary>
        /// Plain combo box property, stored with no event subscription. Its paired text box is
        /// likewise unwired.
        /// </summary>
        internal virtual ComboBox cboDiposited1Crore
        {
            get
            {
                return this._cboDiposited1Crore;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._cboDiposited1Crore = value;
            }
        }

        internal virtual TextBox txtElectric
        {
            get
            {
                return this._txtElectric;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtElectric = value;
            }
        }

        internal virtual TextBox txtTravelExpenses
        {
            get
            {
                return this._txtTravelExpenses;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtTravelExpenses = value;
            }
        }

        internal virtual TextBox txtDiposited1Crore
        {
            get
            {
                return this._txtDiposited1Crore;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtDiposited1Crore = value;
            }
        }

        internal virtual Label Label410
        {
            get
            {
                return this._Label410;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label410 = value;
            }
        }

        internal virtual Label Label411
        {
            get
            {
                return this._Label411;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label411 = value;
            }
        }

        internal virtual Label Label412
        {
            get
            {
                return this._Label412;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label412 = value;
            }
        }

        internal virtual Label Label413
        {
            get
            {
                return this._Label413;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label413 = value;
            }
        }

        /// <summary>
        /// Routes SelectedIndexChanged to cboSevenProvo_SelectedIndexChanged, using the same
        /// detach, store and reattach steps as cboSubResident.
        /// </summary>
        internal virtual ComboBox cboSevenProvo
        {
            get
            {
                return this._cboSevenProvo;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The delegate is created before the swap so that one instance serves both the
                // removal from the old box and the addition to the new one.
                EventHandler value2 = new EventHandler(cboSevenProvo_SelectedIndexChanged);
                ComboBox cboSevenProvo = this._cboSevenProvo;
                if (cboSevenProvo != null)
                {
                    cboSevenProvo.SelectedIndexChanged -= value2;
                }
                // Storing happens between unsubscribe and subscribe, so the handler is never
                // attached to both the old and the new combo box at once.
                this._cboSevenProvo = value;
                cboSevenProvo = this._cboSevenProvo;
                if (cboSevenProvo != null)
                {
                    cboSevenProvo.SelectedIndexChanged += value2;
                }
            }
        }
    }
}
