/*
 * Exposes the form's combo boxes, text boxes, labels, tab pages and FpSpread grids with their
 * sheets through properties, each backed by a private field. Most setters only store the new
 * reference. The setters for several grids and text boxes also move this form's event handlers off
 * the control being replaced and onto the new one, so the handlers follow whichever instance the
 * property holds. Every setter shown carries MethodImplOptions.Synchronized, so assignments on one
 * form instance run one at a time. Writing a backing field directly skips the handler wiring these
 * setters perform.
 */
namespace ElveTra
{
    using FarPoint.CalcEngine;
    using FarPoint.Win;
    using FarPoint.Win.Spread;
    using FarPoint.Win.Spread.CellType;
    using Microsoft.VisualBasic;
    using Microsoft.VisualBasic.CompilerServices;
    using MySql.Data.MySqlClient;
    using Newtonsoft.Json;
    using OpenQA.Selenium;
    using OpenQA.Selenium.Chrome;
    using OpenQA.Selenium.Interactions;
    using OpenQA.Selenium.Support.UI;
    using Syncfusion.DocIO;
    using Syncfusion.DocIO.DLS;
    using Syncfusion.DocToPDFConverter;
    using System;
    using System.Drawing.Printing;
    using System.IO.Compression;
    using System.Runtime.CompilerServices;
    using System.Windows.Forms;
    using System.Xml.Serialization;
    using BriteRex.API21;
    using Word = Microsoft.Office.Interop.Word;

    public partial class frmITR7_24 : Form
    {
        /// <summary>
        /// Plain wrapper: the getter hands back the backing field and the setter stores the new
        /// combo box without attaching any handler here.
        /// </summary>
        internal virtual ComboBox cboChangeInAccounting
        {
            get
            {
                return this._cboChangeInAccounting;
            }
            // Synchronized makes the setter hold a lock on this form instance while it runs. The
            // getter has no such attribute, so a read is not blocked by a setter running on
            // another thread.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._cboChangeInAccounting = value;
            }
        }

        /// <summary>
        /// Same plain pattern as cboChangeInAccounting: no events are attached when a new combo box
        /// is assigned.
        /// </summary>
        internal virtual ComboBox cboAccountingMethod
        {
            get
            {
                return this._cboAccountingMethod;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._cboAccountingMethod = value;
            }
        }

        /// <summary>
        /// Stores the text box as given. Nothing here reacts to its text changing, unlike
        /// txtSellerTDS or txtTDS16A further down.
        /// </summary>
        internal virtual TextBox txtNoOfBranches
        {
            get
            {
                return this._txtNoOfBranches;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtNoOfBranches = value;
            }
        }

        /// <summary>
        /// Tab pages are stored without wiring any events, so assigning one only swaps the
        /// reference.
        /// </summary>
        internal virtual TabPage TabPage14
        {
            get
            {
                return this._TabPage14;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._TabPage14 = value;
            }
        }

        internal virtual FpSpread sprCurrYearSetoff
        {
            get
            {
                return this._sprCurrYearSetoff;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // A new delegate is built on every call. Removing it from the old grid still takes
                // off the earlier handler, because delegates compare equal when they share the
                // same target object and method.
                ChangeEventHandler handler = new ChangeEventHandler(this.sprCurrYearSetoff_Change);
                // Detaching first keeps a replaced grid from still calling
                // sprCurrYearSetoff_Change on this form. Assigning the same grid twice runs detach
                // and then attach, which leaves exactly one subscription rather than two.
                if (this._sprCurrYearSetoff != null)
                {
                    this._sprCurrYearSetoff.Change -= handler;
                }
                this._sprCurrYearSetoff = value;
                // When null is assigned, the field becomes null and this attach step is skipped,
                // so clearing the property leaves no change handler on any grid.
                if (this._sprCurrYearSetoff != null)
                {
                    this._sprCurrYearSetoff.Change += handler;
                }
            }
        }

        /// <summary>
        /// The sheet is kept in its own field. Setting it neither wires events nor checks that the
        /// sheet belongs to sprCurrYearSetoff.
        /// </summary>
        internal virtual SheetView sprCurrYearSetoff_Sheet1
        {
            get
            {
                return this._sprCurrYearSetoff_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._sprCurrYearSetoff_Sheet1 = value;
            }
        }

        /// <summary>
        /// Labels are stored as given. None of the label setters in this class attach handlers.
        /// </summary>
        internal virtual Label Label590
        {
            get
            {
                return this._Label590;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label590 = value;
            }
        }

        internal virtual Label Label48
        {
            get
            {
                return this._Label48;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label48 = value;
            }
        }

        internal virtual Label Label49
        {
            get
            {
                return this._Label49;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label49 = value;
            }
        }

        internal virtual Label Label50
        {
            get
            {
                return this._Label50;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label50 = value;
            }
        }

        /// <summary>
        /// Only stores the reference. This box has no TextChanged wiring here, so edits to it raise
        /// no form code through this property.
        /// </summary>
        internal virtual TextBox txtIncChargableSal
        {
            get
            {
                return this._txtIncChargableSal;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtIncChargableSal = value;
            }
        }

        /// <summary>
        /// Plain wrapper for the text box. No handler is attached on assignment.
        /// </summary>
        internal virtual TextBox txtTotalTDS16
        {
            get
            {
                return this._txtTotalTDS16;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtTotalTDS16 = value;
            }
        }

        internal virtual Label Label604
        {
            get
            {
                return this._Label604;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label604 = value;
            }
        }

        internal virtual Label Label605
        {
            get
            {
                return this._Label605;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label605 = value;
            }
        }

        internal virtual Label Label606
        {
            get
            {
                return this._Label606;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label606 = value;
            }
        }

        internal virtual Label Label607
        {
            get
            {
                return this._Label607;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label607 = value;
            }
        }

        internal virtual Label Label608
        {
            get
            {
                return this._Label608;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label608 = value;
            }
        }

        internal virtual Label Label609
        {
            get
            {
                return this._Label609;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label609 = value;
            }
        }

        internal virtual Label Label610
        {
            get
            {
                return this._Label610;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label610 = value;
            }
        }

        internal virtual FpSpread sprTDS16
        {
            get
            {
                return this._sprTDS16;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // This grid gets only a mouse-down handler. The subscription goes through the
                // Control-typed view of the grid, so the MouseDown event declared on Control is
                // the one used.
                MouseEventHandler handler = new MouseEventHandler(this.sprTDS16_MouseDown);
                // The handler is removed from the previous grid through the same Control cast used
                // when it was added. Without this, a replaced grid would keep routing clicks to
                // sprTDS16_MouseDown.
                if (this._sprTDS16 != null)
                {
                    ((Control)this._sprTDS16).MouseDown -= handler;
                }
                this._sprTDS16 = value;
                // As with the other wired grids, null skips attachment, so clearing the property
                // also removes the mouse handler from the old grid.
                if (this._sprTDS16 != null)
                {
                    ((Control)this._sprTDS16).MouseDown += handler;
                }
            }
        }

        /// <summary>
        /// The sheet is assigned independently of sprTDS16, and no events are wired on it.
        /// </summary>
        internal virtual SheetView sprTDS16_Sheet1
        {
            get
            {
                return this._sprTDS16_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._sprTDS16_Sheet1 = value;
            }
        }

        internal virtual Label Label611
        {
            get
            {
                return this._Label611;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label611 = value;
            }
        }

        /// <summary>
        /// Stores the text box only, with no change handler.
        /// </summary>
        internal virtual TextBox txtTotalSATax
        {
            get
            {
                return this._txtTotalSATax;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtTotalSATax = value;
            }
        }

        internal virtual Label Label616
        {
            get
            {
                return this._Label616;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label616 = value;
            }
        }

        internal virtual FpSpread sprAdvanceTax
        {
            get
            {
                return this._sprAdvanceTax;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Three delegates are built up front so the same set is removed from the old grid
                // and added to the new one. Keeping the remove list and the add list matched keeps
                // any handler from staying on a replaced grid or being attached twice to the same
                // one.
                AdvanceEventHandler handler = new AdvanceEventHandler(this.sprAdvanceTax_Advance);
                ChangeEventHandler handler2 = new ChangeEventHandler(this.sprAdvanceTax_Change);
                MouseEventHandler handler3 = new MouseEventHandler(this.sprAdvanceTax_MouseDown);
                if (this._sprAdvanceTax != null)
                {
                    // Each event is detached with the delegate type it was attached with: Advance,
                    // Change, and MouseDown through the Control cast.
                    this._sprAdvanceTax.Advance -= handler;
                    this._sprAdvanceTax.Change -= handler2;
                    ((Control)this._sprAdvanceTax).MouseDown -= handler3;
                }
                this._sprAdvanceTax = value;
                // Attachment happens only after the field has been updated, so the handlers are
                // bound to the grid the property now returns.
                if (this._sprAdvanceTax != null)
                {
                    this._sprAdvanceTax.Advance += handler;
                    this._sprAdvanceTax.Change += handler2;
                    ((Control)this._sprAdvanceTax).MouseDown += handler3;
                }
            }
        }

        /// <summary>
        /// The sheet setter stores the reference only.
        /// </summary>
        internal virtual SheetView sprAdvanceTax_Sheet1
        {
            get
            {
                return this._sprAdvanceTax_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._sprAdvanceTax_Sheet1 = value;
            }
        }

        internal virtual TextBox txtSellerTDS
        {
            get
            {
                return this._txtSellerTDS;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // After attachment, TextChanged fires both for typing and for code that sets Text.
                // Assigning Text on this box from elsewhere therefore also runs
                // txtSellerTDS_TextChanged.
                EventHandler handler = new EventHandler(this.txtSellerTDS_TextChanged);
                if (this._txtSellerTDS != null)
                {
                    // Unhooking from the old box stops a replaced text box from triggering
                    // txtSellerTDS_TextChanged.
                    this._txtSellerTDS.TextChanged -= handler;
                }
                this._txtSellerTDS = value;
                if (this._txtSellerTDS != null)
                {
                    this._txtSellerTDS.TextChanged += handler;
                }
            }
        }

        internal virtual Label Label614
        {
            get
            {
                return this._Label614;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label614 = value;
            }
        }

        internal virtual TextBox txtTDS16A
        {
            get
            {
                return this._txtTDS16A;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Same detach-then-attach pattern as txtSellerTDS, for txtTDS16A_TextChanged.
                // Reassigning the same box leaves one subscription.
                EventHandler handler = new EventHandler(this.txtTDS16A_TextChanged);
                if (this._txtTDS16A != null)
                {
                    this._txtTDS16A.TextChanged -= handler;
                }
                // The field is updated between the two null checks, so the second check tests the
                // incoming value, not the old one.
                this._txtTDS16A = value;
                if (this._txtTDS16A != null)
                {
                    this._txtTDS16A.TextChanged += handler;
                }
            }
        }

        internal virtual Label Label615
        {
            get
            {
                return this._Label615;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label615 = value;
            }
        }

        internal virtual Label Label617
        {
            get
            {
                return this._Label617;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label617 = value;
            }
        }

        internal virtual Label Label618
        {
            get
            {
                return this._Label618;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label618 = value;
            }
        }

        /// <summary>
        /// This grid has the most event wiring in this class: seven handlers covering advance,
        /// change, mouse-down, focus enter and leave, combo close-up and edit change.
        /// </summary>
        internal virtual FpSpread sprTCS
        {
            get
            {
                return this._sprTCS;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler handler = new AdvanceEventHandler(this.sprTCS_Advance);
                ChangeEventHandler handler2 = new ChangeEventHandler(this.sprTCS_Change);
                MouseEventHandler handler3 = new MouseEventHandler(this.sprTCS_MouseDown);
                // Enter and Leave are Control events, so, like MouseDown, they are reached through
                // the Control cast in the blocks below.
                EventHandler handler4 = new EventHandler(this.sprTCS_Enter);
                EventHandler handler5 = new EventHandler(this.sprTCS_Leave);
                // ComboCloseUp and EditChange use EditorNotifyEventHandler, so sprTCS_ComboCloseUp
                // and sprTCS_EditChange must keep that delegate's signature for these lines to
                // bind.
                EditorNotifyEventHandler handler6 = new EditorNotifyEventHandler(this.sprTCS_ComboCloseUp);
                EditorNotifyEventHandler handler7 = new EditorNotifyEventHandler(this.sprTCS_EditChange);
                // Every event added in the second block has a matching removal here. An event
                // added without a removal would stay on a replaced grid and fire on this form
                // after the swap.
                if (this._sprTCS != null)
                {
                    this._sprTCS.Advance -= handler;
                    this._sprTCS.Change -= handler2;
                    ((Control)this._sprTCS).MouseDown -= handler3;
                    ((Control)this._sprTCS).Enter -= handler4;
                    ((Control)this._sprTCS).Leave -= handler5;
                    this._sprTCS.ComboCloseUp -= handler6;
                    this._sprTCS.EditChange -= handler7;
                }
                // Swapping the reference between the two blocks means that, for a moment, no grid
                // is wired. Because the setter is synchronized, another synchronized assignment
                // cannot interleave with that moment.
                this._sprTCS = value;
                if (this._sprTCS != null)
                {
                    // With seven subscriptions attached, assigning the same grid again removes all
                    // seven and adds them back, ending with one of each.
                    this._sprTCS.Advance += handler;
                    this._sprTCS.Change += handler2;
                    ((Control)this._sprTCS).MouseDown += handler3;
                    ((Control)this._sprTCS).Enter += handler4;
                    ((Control)this._sprTCS).Leave += handler5;
                    this._sprTCS.ComboCloseUp += handler6;
                    this._sprTCS.EditChange += handler7;
                }
            }
        }

        /// <summary>
        /// Stores the sheet without event wiring or any check that it belongs to sprTCS.
        /// </summary>
        internal virtual SheetView sprTCS_Sheet1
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

        internal virtual TextBox txtTotalTCS
        {
            get
            {
                return this._txtTotalTCS;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // A text-changed handler is wired for the total box, so setting its Text from code
                // also runs txtTotalTCS_TextChanged.
                EventHandler handler = new EventHandler(this.txtTotalTCS_TextChanged);
                if (this._txtTotalTCS != null)
                {
                    // Removing the handler from the previous box keeps its edits from reaching
                    // txtTotalTCS_TextChanged after replacement.
                    this._txtTotalTCS.TextChanged -= handler;
                }
                this._txtTotalTCS = value;
                if (this._txtTotalTCS != null)
                {
                    this._txtTotalTCS.TextChanged += handler;
                }
            }
        }

        internal virtual Label Label619
        {
            get
            {
                return this._Label619;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label619 = value;
            }
        }

        internal virtual Label Label620
        {
            get
            {
                return this._Label620;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label620 = value;
            }
        }

        /// <summary>
        /// Tab pages are plain references here. Assigning one does not add it to any tab control.
        /// </summary>
        internal virtual TabPage TabPage17
        {
            get
            {
                return this._TabPage17;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._TabPage17 = value;
            }
        }

        internal virtual TabPage TabPage18
        {
            get
            {
                return this._TabPage18;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._TabPage18 = value;
            }
        }

        /// <summary>
        /// Combo box stored as given, with no selection handler wired on assignment.
        /// </summary>
        internal virtual ComboBox cboTR
        {
            get
            {
                return this._cboTR;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._cboTR = value;
            }
        }

        internal virtual Label Label60
        {
            get
            {
                return this._Label60;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label60 = value;
            }
        }

        internal virtual Label Label80
        {
            get
            {
                return this._Label80;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label80 = value;
            }
        }

        /// <summary>
        /// Stores the refund text box only. No handler is attached here, so changes to it do not
        /// call form code through this property.
        /// </summary>
        internal virtual TextBox txtTotalTaxRefund
        {
            get
            {
                return this._txtTotalTaxRefund;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtTotalTaxRefund = value;
            }
        }

        internal virtual Label Label81
        {
            get
            {
                return this._Label81;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label81 = value;
            }
        }

        internal virtual TextBox txtTaxReliefAY
        {
            get
            {
                return this._txtTaxReliefAY;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtTaxReliefAY = value;
            }
        }

        internal virtual Label Label82
        {
            get
            {
                return this._Label82;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label82 = value;
            }
        }

        /// <summary>
        /// Plain wrapper. The text box is stored without wiring TextChanged.
        /// </summary>
        internal virtual TextBox txtTxReliefUS90A
        {
            get
            {
                return this._txtTxReliefUS90A;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtTxReliefUS90A = value;
            }
        }

        internal virtual TextBox txtTotTaxOnFSI
        {
            get
            {
                return this._txtTotTaxOnFSI;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtTotTaxOnFSI = value;
            }
        }

        internal virtual Label Label83
        {
            get
            {
                return this._Label83;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label83 = value;
            }
        }

        internal virtual TextBox txtTotIncDTANotAppl
        {
            get
            {
                return this._txtTotIncDTANotAppl;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Wires txtTotIncDTANotAppl_TextChanged with the detach-then-attach pattern, so
                // the handler follows whatever box the property holds.
                EventHandler handler = new EventHandler(this.txtTotIncDTANotAppl_TextChanged);
                if (this._txtTotIncDTANotAppl != null)
                {
                    // Runs only when a box was already assigned. On first assignment the old field
                    // is null and nothing is removed.
                    this._txtTotIncDTANotAppl.TextChanged -= handler;
                }
                this._txtTotIncDTANotAppl = value;
                if (this._txtTotIncDTANotAppl != null)
                {
                    this._txtTotIncDTANotAppl.TextChanged += handler;
                }
            }
        }

        internal virtual TextBox txtTotIncDTAAppl
        {
            get
            {
                return this._txtTotIncDTAAppl;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Mirrors the txtTotIncDTANotAppl setter for txtTotIncDTAAppl_TextChanged. Each
                // box has its own handler method, and neither setter touches the other's box.
                EventHandler handler = new EventHandler(this.txtTotIncDTAAppl_TextChanged);
                if (this._txtTotIncDTAAppl != null)
                {
                    this._txtTotIncDTAAppl.TextChanged -= handler;
                }
                this._txtTotIncDTAAppl = value;
                // Null leaves the field cleared and skips attachment, so the previous box is
                // unhooked and no new one is hooked.
                if (this._txtTotIncDTAAppl != null)
                {
                    this._txtTotIncDTAAppl.TextChanged += handler;
                }
            }
        }

        internal virtual Label Label84
        {
            get
            {
                return this._Label84;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label84 = value;
            }
        }

        internal virtual Label Label621
        {
            get
            {
                return this._Label621;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label621 = value;
            }
        }

        internal virtual Label Label622
        {
            get
            {
                return this._Label622;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label622 = value;
            }
        }

        /// <summary>
        /// Tab page reference only. No events are attached.
        /// </summary>
        internal virtual TabPage TabPage19
        {
            get
            {
                return this._TabPage19;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._TabPage19 = value;
            }
        }

        internal virtual Label Label630
        {
            get
            {
                return this._Label630;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label630 = value;
            }
        }

        internal virtual TabPage TabPage20
        {
            get
            {
                return this._TabPage20;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._TabPage20 = value;
            }
        }

        internal virtual Label Label631
        {
            get
            {
                return this._Label631;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label631 = value;
            }
        }

        internal virtual FpSpread sprSchBP
        {
            get
            {
                return this._sprSchBP;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Two handlers are wired: Change for edits to cell values and ButtonClicked for
                // button cells. ButtonClicked uses EditorNotifyEventHandler, the same delegate
                // type as the sprTCS editor events.
                ChangeEventHandler handler = new ChangeEventHandler(this.sprSchBP_Change);
                EditorNotifyEventHandler handler2 = new EditorNotifyEventHandler(this.sprSchBP_ButtonClicked);
                // Both events are removed together from the old grid, so neither handler keeps
                // firing from a grid this property no longer returns.
                if (this._sprSchBP != null)
                {
                    this._sprSchBP.Change -= handler;
                    this._sprSchBP.ButtonClicked -= handler2;
                }
                // Storing the new grid before attaching makes sprSchBP return the instance the
                // handlers are bound to.
                this._sprSchBP = value;
                if (this._sprSchBP != null)
                {
                    this._sprSchBP.Change += handler;
                    this._sprSchBP.ButtonClicked += handler2;
                }
            }
        }

        /// <summary>
        /// The sheet is set independently of sprSchBP and carries no event wiring.
        /// </summary>
        internal virtual SheetView sprSchBP_Sheet1
        {
            get
            {
                return this._sprSchBP_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._sprSchBP_Sheet1 = value;
            }
        }

        /// <summary>
        /// Last label in this class, stored as given with no handlers.
        /// </summary>
        internal virtual Label Label633
        {
            get
            {
                return this._Label633;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label633 = value;
            }
        }
    }
}
