/*
 * Declares part of the frmITR2U_24 form's controls. Each control sits in a private field behind an
 * internal virtual property, and where events matter the setter moves the form's handler methods
 * from the old control to the new one. The members cover text boxes for salary, house property,
 * exempt income and 80GGA amounts, several FpSpread grids with their SheetView objects, two
 * buttons, group boxes, labels and one combo box. Several text boxes share one TextChanged
 * handler, so editing any of them runs the same form method. Each setter is Synchronized and holds
 * the form instance's lock while it swaps the field and its subscriptions; getters take no lock.
 * Handlers are attached only when a control is assigned through its property, so writing a backing
 * field directly leaves the new control with no events wired.
 */
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Threading;

using System.Windows.Forms;
using System.IO.Compression;
using System.Runtime.CompilerServices;
using System.Security.Cryptography;
using Newtonsoft.Json.Linq;
using System.Data.OleDb;

using MySql.Data.MySqlClient;

using static System.Threading.Thread;
using Microsoft.Office.Interop.Word;

namespace ElveTra
{
    public partial class frmITR2U_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Backing field for txtdeemedIncome; code should assign the property, not this field, so
        /// the TextChanged subscription follows the control.
        /// </summary>
        private System.Windows.Forms.TextBox _txtdeemedIncome;
        /// <summary>
        /// Backing field for txtHPPassInc; the same rule holds: assign through the property so its
        /// handler is moved.
        /// </summary>
        private System.Windows.Forms.TextBox _txtHPPassInc;
        /// <summary>
        /// Wraps the text box in a property whose setter subscribes txtDeemedSurcharge_TextChanged,
        /// a handler named after a different field; use the name as it stands.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtdeemedIncome
        {
            get
            {
                return _txtdeemedIncome;
            }

            // Synchronized on an instance member locks the form object for the whole setter, so
            // two threads cannot interleave the detach, assign and attach steps and leave a
            // handler on the wrong control.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // A new delegate object is built on every set, but delegates compare equal when
                // their target and method match, so the later -= still removes the one an earlier
                // set added.
                EventHandler eventHandler = txtDeemedSurcharge_TextChanged;
                // Skipped on the first assignment, when the field is still null, so there is
                // nothing to detach.
                if (_txtdeemedIncome != null)
                {
                    // Detaching first keeps the replaced control from still calling into the form.
                    // If the same box is assigned twice, the -= then += leaves one subscription,
                    // not two.
                    _txtdeemedIncome.TextChanged -= eventHandler;
                }

                // Assigning null is allowed: the old control is detached above, and the check
                // below skips the attach, so the property ends up holding no control.
                _txtdeemedIncome = value;
                if (_txtdeemedIncome != null)
                {
                    // The handler is added only to a non-null control; from here on, every change
                    // to this box's text, including a Text set made in code, raises TextChanged
                    // and runs the handler.
                    _txtdeemedIncome.TextChanged += eventHandler;
                }
            }
        }

        /// <summary>
        /// Its setter moves txtTotalHousePropIncome_TextChanged between controls, using the same
        /// detach-then-attach steps as txtdeemedIncome.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtHPPassInc
        {
            get
            {
                return _txtHPPassInc;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Delegate equality rests on the method and the form instance, so this local
                // delegate can remove the subscription that an earlier call to this setter added.
                EventHandler eventHandler = txtTotalHousePropIncome_TextChanged;
                if (_txtHPPassInc != null)
                {
                    // Without this step, a replaced text box would keep raising TextChanged into
                    // the form.
                    _txtHPPassInc.TextChanged -= eventHandler;
                }

                _txtHPPassInc = value;
                if (_txtHPPassInc != null)
                {
                    // Attached after the field is set, so when the handler runs it can read the
                    // new control through the property.
                    _txtHPPassInc.TextChanged += eventHandler;
                }
            }
        }

        /// <summary>
        /// Backing field for a house property text box that no handler is attached to in this file.
        /// </summary>
        private System.Windows.Forms.TextBox _txtHPArrears;

        /// <summary>
        /// Its setter only stores the reference, so editing this box raises no form handler set up
        /// here, unlike txtHPPassInc.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtHPArrears
        {
            get
            {
                return _txtHPArrears;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtHPArrears = value;
            }
        }
        /// <summary>
        /// Backing field for the 80GGA grid; it is the most heavily wired control here, with four
        /// events.
        /// </summary>
        private FarPoint.Win.Spread.FpSpread _spr80GGA;

        /// <summary>
        /// The setter subscribes four handlers (Advance, Change, EditChange and MouseDown) and
        /// moves all four together whenever the grid is replaced.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread spr80GGA
        {
            get
            {
                return _spr80GGA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Four delegates are built up front so that the removals and additions below use
                // the same handler for each event.
                FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = spr80GGA_Advance;
                FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = spr80GGA_Change;
                FarPoint.Win.Spread.EditorNotifyEventHandler editorNotifyEventHandler = spr80GGA_EditChange;
                System.Windows.Forms.MouseEventHandler mouseEventHandler = spr80GGA_MouseDown;
                // When the grid is first assigned the field is null, so the removals are skipped
                // and only the additions run.
                if (_spr80GGA != null)
                {
                    // All four events are detached before the swap. If one were left out, the old
                    // grid would keep calling that handler after replacement.
                    _spr80GGA.Advance -= advanceEventHandler;
                    _spr80GGA.Change -= changeEventHandler;
                    _spr80GGA.EditChange -= editorNotifyEventHandler;
                    _spr80GGA.MouseDown -= mouseEventHandler;
                }

                // Assigning null detaches all four handlers and leaves the grid unwired.
                _spr80GGA = value;
                if (_spr80GGA != null)
                {
                    // The events are attached in the order they were detached. Each event gets one
                    // subscription, so a repeated assignment of the same grid does not fire a
                    // handler twice.
                    _spr80GGA.Advance += advanceEventHandler;
                    _spr80GGA.Change += changeEventHandler;
                    _spr80GGA.EditChange += editorNotifyEventHandler;
                    _spr80GGA.MouseDown += mouseEventHandler;
                }
            }
        }
        /// <summary>
        /// Backing field for the grid's sheet, kept apart from the FpSpread itself.
        /// </summary>
        private FarPoint.Win.Spread.SheetView _spr80GGA_Sheet1;

        /// <summary>
        /// Stored without event wiring. Replacing the grid does not update this property and
        /// replacing this property does not update the grid, so the two must be assigned to match.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView spr80GGA_Sheet1
        {
            get
            {
                return _spr80GGA_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _spr80GGA_Sheet1 = value;
            }
        }
        /// <summary>
        /// Holds a label reference only; no events.
        /// </summary>
        private System.Windows.Forms.Label _Label139;

        /// <summary>
        /// Plain pass-through property: the setter stores the label and does nothing else.
        /// </summary>
        internal virtual System.Windows.Forms.Label Label139
        {
            get
            {
                return _Label139;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label139 = value;
            }
        }
        /// <summary>
        /// The 80GGA amount boxes from here to txt80GGADonation have no handlers wired in this
        /// file, so changes to their text reach the form only through code that reads them.
        /// </summary>
        private System.Windows.Forms.TextBox _txt80GGAOthMode;

        /// <summary>
        /// Store-only setter: editing this box fires no handler set up here.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txt80GGAOthMode
        {
            get
            {
                return _txt80GGAOthMode;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txt80GGAOthMode = value;
            }
        }
        private System.Windows.Forms.TextBox _txt80GGACash;

        /// <summary>
        /// Store-only setter, like txt80GGAOthMode.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txt80GGACash
        {
            get
            {
                return _txt80GGACash;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txt80GGACash = value;
            }
        }
        private System.Windows.Forms.TextBox _txt80GGAEligibleDon;

        /// <summary>
        /// Store-only setter; nothing in this file writes its text or reacts to it.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txt80GGAEligibleDon
        {
            get
            {
                return _txt80GGAEligibleDon;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txt80GGAEligibleDon = value;
            }
        }
        private System.Windows.Forms.TextBox _txt80GGADonation;

        /// <summary>
        /// Store-only setter, matching the other 80GGA text boxes.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txt80GGADonation
        {
            get
            {
                return _txt80GGADonation;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txt80GGADonation = value;
            }
        }
        /// <summary>
        /// Backing field for a combo box that this file wires to no selection event.
        /// </summary>
        private System.Windows.Forms.ComboBox _cboRepCapacity;

        /// <summary>
        /// The setter only keeps the reference; changing the selected item runs no handler declared
        /// here.
        /// </summary>
        internal virtual System.Windows.Forms.ComboBox cboRepCapacity
        {
            get
            {
                return _cboRepCapacity;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboRepCapacity = value;
            }
        }
        /// <summary>
        /// Label reference with no behaviour.
        /// </summary>
        private System.Windows.Forms.Label _Label140;

        internal virtual System.Windows.Forms.Label Label140
        {
            get
            {
                return _Label140;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label140 = value;
            }
        }
        /// <summary>
        /// Backing field for an exempt-income text box.
        /// </summary>
        private System.Windows.Forms.TextBox _txtExemptDTAA;

        /// <summary>
        /// Shares txtGrossAgri_TextChanged with txtExemptPass, so a text change in either box runs
        /// the same method.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtExemptDTAA
        {
            get
            {
                return _txtExemptDTAA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The handler is named after a different box; the same method serves several
                // exempt-income fields.
                EventHandler eventHandler = txtGrossAgri_TextChanged;
                if (_txtExemptDTAA != null)
                {
                    // Removing from the old control stops a box that was replaced from still
                    // triggering the shared handler.
                    _txtExemptDTAA.TextChanged -= eventHandler;
                }

                _txtExemptDTAA = value;
                if (_txtExemptDTAA != null)
                {
                    // Subscribed only for a non-null control, as in the other wired setters.
                    _txtExemptDTAA.TextChanged += eventHandler;
                }
            }
        }

        /// <summary>
        /// Backing field for the second box that feeds txtGrossAgri_TextChanged.
        /// </summary>
        private System.Windows.Forms.TextBox _txtExemptPass;

        /// <summary>
        /// Same wiring as txtExemptDTAA. Because the two boxes share one handler, that handler
        /// cannot tell from the subscription alone which box changed; only its sender argument
        /// does.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtExemptPass
        {
            get
            {
                return _txtExemptPass;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Same delegate target as in txtExemptDTAA, so equality-based removal works on
                // this box's own subscription only.
                EventHandler eventHandler = txtGrossAgri_TextChanged;
                if (_txtExemptPass != null)
                {
                    _txtExemptPass.TextChanged -= eventHandler;
                }

                _txtExemptPass = value;
                if (_txtExemptPass != null)
                {
                    _txtExemptPass.TextChanged += eventHandler;
                }
            }
        }
        /// <summary>
        /// Backing field for a grid that gets no event handlers in this file.
        /// </summary>
        private FarPoint.Win.Spread.FpSpread _sprOSAccruDtls;

        /// <summary>
        /// Unlike the other grids here, its setter wires nothing, so edits or clicks in it call no
        /// form method from this file.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprOSAccruDtls
        {
            get
            {
                return _sprOSAccruDtls;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprOSAccruDtls = value;
            }
        }
        /// <summary>
        /// Sheet for sprOSAccruDtls; it must be assigned in step with the grid, as with the other
        /// sheet properties.
        /// </summary>
        private FarPoint.Win.Spread.SheetView _sprOSAccruDtls_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprOSAccruDtls_Sheet1
        {
            get
            {
                return _sprOSAccruDtls_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprOSAccruDtls_Sheet1 = value;
            }
        }
        /// <summary>
        /// Label reference only.
        /// </summary>
        private System.Windows.Forms.Label _Label315;

        internal virtual System.Windows.Forms.Label Label315
        {
            get
            {
                return _Label315;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label315 = value;
            }
        }
        /// <summary>
        /// Backing field for one of the three FA schedule grids, which share a wiring pattern.
        /// </summary>
        private FarPoint.Win.Spread.FpSpread _sprSchITR2FA2;

        /// <summary>
        /// The setter wires ComboCloseUp, MouseDown and Advance to this grid's own handlers and
        /// moves all three on reassignment.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprSchITR2FA2
        {
            get
            {
                return _sprSchITR2FA2;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // ComboCloseUp uses the EditorNotifyEventHandler signature, the same type that
                // spr80GGA uses for EditChange.
                FarPoint.Win.Spread.EditorNotifyEventHandler editorNotifyEventHandler = sprSchITR2FA2_ComboCloseUp;
                System.Windows.Forms.MouseEventHandler mouseEventHandler = sprSchITR2FA2_MouseDown;
                FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = sprSchITR2FA2_Advance;
                // Skipped when no grid was held before, so a first assignment only attaches.
                if (_sprSchITR2FA2 != null)
                {
                    _sprSchITR2FA2.ComboCloseUp -= editorNotifyEventHandler;
                    _sprSchITR2FA2.MouseDown -= mouseEventHandler;
                    _sprSchITR2FA2.Advance -= advanceEventHandler;
                }

                // Assigning null here detaches all three handlers and leaves the property empty.
                _sprSchITR2FA2 = value;
                if (_sprSchITR2FA2 != null)
                {
                    // One subscription per event. Assigning the same grid again detaches first, so
                    // nothing fires twice.
                    _sprSchITR2FA2.ComboCloseUp += editorNotifyEventHandler;
                    _sprSchITR2FA2.MouseDown += mouseEventHandler;
                    _sprSchITR2FA2.Advance += advanceEventHandler;
                }
            }
        }
        /// <summary>
        /// Sheet for the FA2 grid, stored without events.
        /// </summary>
        private FarPoint.Win.Spread.SheetView _sprSchITR2FA2_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprSchITR2FA2_Sheet1
        {
            get
            {
                return _sprSchITR2FA2_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSchITR2FA2_Sheet1 = value;
            }
        }
        /// <summary>
        /// Label references with no events.
        /// </summary>
        private System.Windows.Forms.Label _Label111;

        internal virtual System.Windows.Forms.Label Label111
        {
            get
            {
                return _Label111;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label111 = value;
            }
        }
        private System.Windows.Forms.Label _Label316;

        internal virtual System.Windows.Forms.Label Label316
        {
            get
            {
                return _Label316;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label316 = value;
            }
        }
        /// <summary>
        /// Second FA schedule grid, wired like sprSchITR2FA2 but to its own handler methods.
        /// </summary>
        private FarPoint.Win.Spread.FpSpread _sprSchITR2FA3;

        internal virtual FarPoint.Win.Spread.FpSpread sprSchITR2FA3
        {
            get
            {
                return _sprSchITR2FA3;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Each FA grid binds its own methods (the FA3 ones here), so changing one grid's
                // handler does not affect the others.
                FarPoint.Win.Spread.EditorNotifyEventHandler editorNotifyEventHandler = sprSchITR2FA3_ComboCloseUp;
                System.Windows.Forms.MouseEventHandler mouseEventHandler = sprSchITR2FA3_MouseDown;
                FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = sprSchITR2FA3_Advance;
                // Detach step for the grid being replaced; it does nothing on the first
                // assignment.
                if (_sprSchITR2FA3 != null)
                {
                    _sprSchITR2FA3.ComboCloseUp -= editorNotifyEventHandler;
                    _sprSchITR2FA3.MouseDown -= mouseEventHandler;
                    _sprSchITR2FA3.Advance -= advanceEventHandler;
                }

                _sprSchITR2FA3 = value;
                if (_sprSchITR2FA3 != null)
                {
                    // Attached only to a non-null grid.
                    _sprSchITR2FA3.ComboCloseUp += editorNotifyEventHandler;
                    _sprSchITR2FA3.MouseDown += mouseEventHandler;
                    _sprSchITR2FA3.Advance += advanceEventHandler;
                }
            }
        }
        /// <summary>
        /// Sheet for the FA3 grid; it is assigned separately from the grid.
        /// </summary>
        private FarPoint.Win.Spread.SheetView _sprSchITR2FA3_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprSchITR2FA3_Sheet1
        {
            get
            {
                return _sprSchITR2FA3_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSchITR2FA3_Sheet1 = value;
            }
        }
        /// <summary>
        /// Label reference only.
        /// </summary>
        private System.Windows.Forms.Label _Label393;

        internal virtual System.Windows.Forms.Label Label393
        {
            get
            {
                return _Label393;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label393 = value;
            }
        }
        /// <summary>
        /// Third FA schedule grid, with the same three-event pattern and its own handlers.
        /// </summary>
        private FarPoint.Win.Spread.FpSpread _sprSchITR2FA4;

        internal virtual FarPoint.Win.Spread.FpSpread sprSchITR2FA4
        {
            get
            {
                return _sprSchITR2FA4;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Delegates bound to the FA4 methods. They match the earlier subscription by
                // method and instance, so the removal below works.
                FarPoint.Win.Spread.EditorNotifyEventHandler editorNotifyEventHandler = sprSchITR2FA4_ComboCloseUp;
                System.Windows.Forms.MouseEventHandler mouseEventHandler = sprSchITR2FA4_MouseDown;
                FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = sprSchITR2FA4_Advance;
                if (_sprSchITR2FA4 != null)
                {
                    // Keeps a replaced FA4 grid from calling the form after the swap.
                    _sprSchITR2FA4.ComboCloseUp -= editorNotifyEventHandler;
                    _sprSchITR2FA4.MouseDown -= mouseEventHandler;
                    _sprSchITR2FA4.Advance -= advanceEventHandler;
                }

                _sprSchITR2FA4 = value;
                if (_sprSchITR2FA4 != null)
                {
                    // Re-adds all three events to the new grid.
                    _sprSchITR2FA4.ComboCloseUp += editorNotifyEventHandler;
                    _sprSchITR2FA4.MouseDown += mouseEventHandler;
                    _sprSchITR2FA4.Advance += advanceEventHandler;
                }
            }
        }
        /// <summary>
        /// Sheet for the FA4 grid, stored without events.
        /// </summary>
        private FarPoint.Win.Spread.SheetView _sprSchITR2FA4_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprSchITR2FA4_Sheet1
        {
            get
            {
                return _sprSchITR2FA4_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSchITR2FA4_Sheet1 = value;
            }
        }
        /// <summary>
        /// Backing field for the long-term buyer grid.
        /// </summary>
        private FarPoint.Win.Spread.FpSpread _sprLTCGBuyer;

        /// <summary>
        /// Only MouseDown is wired, to sprlTCGBuyer_MouseDown, whose name has a lowercase l; use
        /// the name as it stands.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprLTCGBuyer
        {
            get
            {
                return _sprLTCGBuyer;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // One delegate is enough because this grid has just the one subscription.
                System.Windows.Forms.MouseEventHandler mouseEventHandler = sprlTCGBuyer_MouseDown;
                if (_sprLTCGBuyer != null)
                {
                    // Removes the click handler from the previous grid so that only the current
                    // one responds.
                    _sprLTCGBuyer.MouseDown -= mouseEventHandler;
                }

                _sprLTCGBuyer = value;
                if (_sprLTCGBuyer != null)
                {
                    // Attached only to a non-null grid.
                    _sprLTCGBuyer.MouseDown += mouseEventHandler;
                }
            }
        }
        /// <summary>
        /// Sheet for the long-term buyer grid, stored without events.
        /// </summary>
        private FarPoint.Win.Spread.SheetView _sprLTCGBuyer_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprLTCGBuyer_Sheet1
        {
            get
            {
                return _sprLTCGBuyer_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprLTCGBuyer_Sheet1 = value;
            }
        }
        /// <summary>
        /// Group box reference; the setter does not touch its child controls.
        /// </summary>
        private System.Windows.Forms.GroupBox _grbLTCGBuyer;

        internal virtual System.Windows.Forms.GroupBox grbLTCGBuyer
        {
            get
            {
                return _grbLTCGBuyer;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _grbLTCGBuyer = value;
            }
        }
        /// <summary>
        /// Backing field for a button whose Click runs btnCGBuyer_Click.
        /// </summary>
        private System.Windows.Forms.Button _btnCGBuyer;

        /// <summary>
        /// Detach-then-attach wiring for Click, so the handler follows whichever button is
        /// assigned.
        /// </summary>
        internal virtual System.Windows.Forms.Button btnCGBuyer
        {
            get
            {
                return _btnCGBuyer;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = btnCGBuyer_Click;
                if (_btnCGBuyer != null)
                {
                    // Without this removal, a replaced button would still run btnCGBuyer_Click
                    // when clicked.
                    _btnCGBuyer.Click -= eventHandler;
                }

                _btnCGBuyer = value;
                if (_btnCGBuyer != null)
                {
                    // One Click subscription per assignment. Setting the same button twice still
                    // leaves one.
                    _btnCGBuyer.Click += eventHandler;
                }
            }
        }
        /// <summary>
        /// Group box reference only.
        /// </summary>
        private System.Windows.Forms.GroupBox _grbSTCGBuyer;

        internal virtual System.Windows.Forms.GroupBox grbSTCGBuyer
        {
            get
            {
                return _grbSTCGBuyer;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _grbSTCGBuyer = value;
            }
        }
        /// <summary>
        /// Backing field for the button wired to btnSTCGLand_Click.
        /// </summary>
        private System.Windows.Forms.Button _btnSTCGLand;

        /// <summary>
        /// Same Click wiring pattern as btnCGBuyer, with its own handler.
        /// </summary>
        internal virtual System.Windows.Forms.Button btnSTCGLand
        {
            get
            {
                return _btnSTCGLand;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = btnSTCGLand_Click;
                if (_btnSTCGLand != null)
                {
                    // Moves the subscription off the old button before the field changes.
                    _btnSTCGLand.Click -= eventHandler;
                }

                _btnSTCGLand = value;
                if (_btnSTCGLand != null)
                {
                    _btnSTCGLand.Click += eventHandler;
                }
            }
        }
        /// <summary>
        /// Backing field for the short-term buyer grid.
        /// </summary>
        private FarPoint.Win.Spread.FpSpread _sprSTCGBuyer;

        /// <summary>
        /// Only MouseDown is wired here, to sprSTCGBuyer_MouseDown, the counterpart of the
        /// long-term grid's single handler.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprSTCGBuyer
        {
            get
            {
                return _sprSTCGBuyer;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.Windows.Forms.MouseEventHandler mouseEventHandler = sprSTCGBuyer_MouseDown;
                if (_sprSTCGBuyer != null)
                {
                    // Skipped when no grid was held before.
                    _sprSTCGBuyer.MouseDown -= mouseEventHandler;
                }

                _sprSTCGBuyer = value;
                if (_sprSTCGBuyer != null)
                {
                    _sprSTCGBuyer.MouseDown += mouseEventHandler;
                }
            }
        }
        /// <summary>
        /// Sheet for the short-term buyer grid.
        /// </summary>
        private FarPoint.Win.Spread.SheetView _sprSTCGBuyer_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprSTCGBuyer_Sheet1
        {
            get
            {
                return _sprSTCGBuyer_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSTCGBuyer_Sheet1 = value;
            }
        }
        /// <summary>
        /// Backing field for the gross salary text box.
        /// </summary>
        private System.Windows.Forms.TextBox _txtTotalGrossSalary;

        /// <summary>
        /// The setter subscribes txtTotalGrossSalary_TextChanged. Because TextChanged also fires
        /// when code sets Text, filling this box from code runs the handler too.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtTotalGrossSalary
        {
            get
            {
                return _txtTotalGrossSalary;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtTotalGrossSalary_TextChanged;
                if (_txtTotalGrossSalary != null)
                {
                    // Keeps the old box from still calling the handler after a swap.
                    _txtTotalGrossSalary.TextChanged -= eventHandler;
                }

                _txtTotalGrossSalary = value;
                if (_txtTotalGrossSalary != null)
                {
                    _txtTotalGrossSalary.TextChanged += eventHandler;
                }
            }
        }
        /// <summary>
        /// Labels from here to Label231 hold references only and have no events.
        /// </summary>
        private System.Windows.Forms.Label _Label16;

        internal virtual System.Windows.Forms.Label Label16
        {
            get
            {
                return _Label16;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label16 = value;
            }
        }
        private System.Windows.Forms.Label _Label23;

        internal virtual System.Windows.Forms.Label Label23
        {
            get
            {
                return _Label23;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label23 = value;
            }
        }
        private System.Windows.Forms.Label _Label6;

        internal virtual System.Windows.Forms.Label Label6
        {
            get
            {
                return _Label6;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label6 = value;
            }
        }
        /// <summary>
        /// Backing field for the net salary text box.
        /// </summary>
        private System.Windows.Forms.TextBox _txtNetSalary;

        /// <summary>
        /// Shares txtNetSalary_TextChanged with txtDeductionUS16, so a text change in either box
        /// runs the same method.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtNetSalary
        {
            get
            {
                return _txtNetSalary;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Same delegate target as txtDeductionUS16. Removal matches by method and form
                // instance, so only this box's subscription is touched.
                EventHandler eventHandler = txtNetSalary_TextChanged;
                if (_txtNetSalary != null)
                {
                    _txtNetSalary.TextChanged -= eventHandler;
                }

                _txtNetSalary = value;
                if (_txtNetSalary != null)
                {
                    // If the shared handler writes to this box's Text, that write raises
                    // TextChanged again and runs the handler once more.
                    _txtNetSalary.TextChanged += eventHandler;
                }
            }
        }
        private System.Windows.Forms.Label _Label396;

        internal virtual System.Windows.Forms.Label Label396
        {
            get
            {
                return _Label396;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label396 = value;
            }
        }
        private System.Windows.Forms.Label _Label395;

        internal virtual System.Windows.Forms.Label Label395
        {
            get
            {
                return _Label395;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label395 = value;
            }
        }
        private System.Windows.Forms.Label _Label394;

        internal virtual System.Windows.Forms.Label Label394
        {
            get
            {
                return _Label394;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label394 = value;
            }
        }
        private System.Windows.Forms.Label _Label231;

        internal virtual System.Windows.Forms.Label Label231
        {
            get
            {
                return _Label231;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label231 = value;
            }
        }
        /// <summary>
        /// Backing field for the deduction text box, which feeds the same handler as txtNetSalary.
        /// </summary>
        private System.Windows.Forms.TextBox _txtDeductionUS16;

        /// <summary>
        /// Wired to txtNetSalary_TextChanged, not to a method named after this box.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtDeductionUS16
        {
            get
            {
                return _txtDeductionUS16;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Delegate for the shared net-salary handler.
                EventHandler eventHandler = txtNetSalary_TextChanged;
                if (_txtDeductionUS16 != null)
                {
                    _txtDeductionUS16.TextChanged -= eventHandler;
                }

                _txtDeductionUS16 = value;
                if (_txtDeductionUS16 != null)
                {
                    // After this line, editing the deduction runs the same method as editing the
                    // net salary.
                    _txtDeductionUS16.TextChanged += eventHandler;
                }
            }
        }
        /// <summary>
        /// First of three salary text boxes that share one handler.
        /// </summary>
        private System.Windows.Forms.TextBox _txtSal16ii;

        /// <summary>
        /// txtSal16ii, txtSal16iii and txtSal16ia all subscribe txtSal16ia_TextChanged, so a change
        /// in any of the three runs that method.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtSal16ii
        {
            get
            {
                return _txtSal16ii;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The handler is named after txtSal16ia even though this setter belongs to
                // txtSal16ii.
                EventHandler eventHandler = txtSal16ia_TextChanged;
                if (_txtSal16ii != null)
                {
                    // Only this box's subscription is removed; the other two boxes keep theirs.
                    _txtSal16ii.TextChanged -= eventHandler;
                }

                _txtSal16ii = value;
                if (_txtSal16ii != null)
                {
                    _txtSal16ii.TextChanged += eventHandler;
                }
            }
        }
        /// <summary>
        /// Second of the three boxes sharing txtSal16ia_TextChanged.
        /// </summary>
        private System.Windows.Forms.TextBox _txtSal16iii;

        /// <summary>
        /// Wired the same way as txtSal16ii.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtSal16iii
        {
            get
            {
                return _txtSal16iii;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtSal16ia_TextChanged;
                if (_txtSal16iii != null)
                {
                    _txtSal16iii.TextChanged -= eventHandler;
                }

                _txtSal16iii = value;
                if (_txtSal16iii != null)
                {
                    _txtSal16iii.TextChanged += eventHandler;
                }
            }
        }
        /// <summary>
        /// Third box, the one the shared handler is named after.
        /// </summary>
        private System.Windows.Forms.TextBox _txtSal16ia;

        /// <summary>
        /// Uses the same detach-then-attach steps, so replacing any one of the three boxes leaves
        /// the other two wired.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtSal16ia
        {
            get
            {
                return _txtSal16ia;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtSal16ia_TextChanged;
                if (_txtSal16ia != null)
                {
                    _txtSal16ia.TextChanged -= eventHandler;
                }

                _txtSal16ia = value;
                if (_txtSal16ia != null)
                {
                    _txtSal16ia.TextChanged += eventHandler;
                }
            }
        }
        /// <summary>
        /// Group box reference only.
        /// </summary>
        private System.Windows.Forms.GroupBox _grbSal171;

        internal virtual System.Windows.Forms.GroupBox grbSal171
        {
            get
            {
                return _grbSal171;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _grbSal171 = value;
            }
        }
        /// <summary>
        /// Backing field for a salary grid with three events.
        /// </summary>
        private FarPoint.Win.Spread.FpSpread _sprsal171;

        /// <summary>
        /// Wires Change, MouseDown and Advance to their sprsal171 handlers and moves all three when
        /// the grid is replaced.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprsal171
        {
            get
            {
                return _sprsal171;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Three delegates for the handlers, built before the detach step so that removal
                // and addition use the same methods.
                FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = sprsal171_Change;
                System.Windows.Forms.MouseEventHandler mouseEventHandler = sprsal171_MouseDown;
                FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = sprsal171_Advance;
                // Nothing to detach the first time the grid is assigned.
                if (_sprsal171 != null)
                {
                    _sprsal171.Change -= changeEventHandler;
                    _sprsal171.MouseDown -= mouseEventHandler;
                    _sprsal171.Advance -= advanceEventHandler;
                }

                // Assigning null leaves the grid reference empty and all three handlers detached.
                _sprsal171 = value;
                if (_sprsal171 != null)
                {
                    // Each event gets one subscription on the new grid.
                    _sprsal171.Change += changeEventHandler;
                    _sprsal171.MouseDown += mouseEventHandler;
                    _sprsal171.Advance += advanceEventHandler;
                }
            }
        }
        /// <summary>
        /// Sheet for the salary grid, stored without events; keep it assigned in step with
        /// sprsal171.
        /// </summary>
        private FarPoint.Win.Spread.SheetView _sprsal171_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprsal171_Sheet1
        {
            get
            {
                return _sprsal171_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprsal171_Sheet1 = value;
            }
        }
    }
}
