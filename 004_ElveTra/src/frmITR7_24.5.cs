/*
 * Exposes the form's controls and spreadsheet sheets as properties over private backing fields, so
 * that replacing a control also moves its event subscriptions with it. Most setters only store the
 * new reference. The others first detach this form's handlers from the control currently held,
 * then store the new control, then attach the same handlers to it, so events always come from
 * whichever instance the property holds. Each setter is marked Synchronized, which for an instance
 * member locks on the form object itself; getters read the field without that lock. Several text
 * boxes share one handler, so editing any one of them runs the same recalculation method.
 */
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Syncfusion.DocIO;
using Syncfusion.DocToPDFConverter;
using BriteRex.API21;
using Syncfusion.DocIO.DLS;
using Syncfusion.Pdf;
using MySql.Data.MySqlClient;
using ElvaTec;

namespace ElveTra
{
    public partial class frmITR7_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Plain store for a sheet object, with no event wiring. Assigning a different SheetView
        /// only changes the field; nothing here attaches that sheet to any spread control.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprSchITR2FA3_Sheet1
        {
            get
            {
                return _sprSchITR2FA3_Sheet1;
            }

            // Synchronized on an instance setter holds the lock on this form for the setter's
            // body, so two setters on the same form never run at once. The getter takes no lock,
            // but a reference read is atomic, so a caller sees either the old or the new sheet,
            // never a mix.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSchITR2FA3_Sheet1 = value;
            }
        }

        /// <summary>
        /// Spread whose Advance, ComboCloseUp, Enter and Leave events go to this form's
        /// sprSchITR2FA2 handlers. All four are moved together whenever the control is replaced.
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
                // New delegate objects are built on every set, yet the -= below still removes the
                // earlier subscriptions, because delegates compare equal when they share target
                // and method. Here the target is always this form, so each fresh delegate matches
                // the one added last time.
                var advanceEventHandler = new AdvanceEventHandler(sprSchITR2FA2_Advance);
                var editorNotifyEventHandler = new EditorNotifyEventHandler(sprSchITR2FA2_ComboCloseUp);
                var eventHandler = new EventHandler(sprSchITR2FA2_Enter);
                var eventHandler2 = new EventHandler(sprSchITR2FA2_Leave);
                // The old control must be read before the field is overwritten. Once the
                // assignment runs, the old reference is gone and its subscriptions could no longer
                // be removed, so the old spread would keep calling these handlers.
                var fpSpread = _sprSchITR2FA2;
                // On the first assignment the backing field still holds its default null, so the
                // detach step is skipped and only the attach step below takes effect.
                if (fpSpread != null)
                {
                    fpSpread.Advance -= advanceEventHandler;
                    fpSpread.ComboCloseUp -= editorNotifyEventHandler;
                    fpSpread.Enter -= eventHandler;
                    fpSpread.Leave -= eventHandler2;
                }

                // Assigning null is allowed: the old spread is detached and nothing is attached.
                // The property then returns null until a control is set again.
                _sprSchITR2FA2 = value;
                fpSpread = _sprSchITR2FA2;
                // Worked case: assigning the same spread twice detaches all four handlers and
                // attaches them again. Each Advance, ComboCloseUp, Enter or Leave event then
                // reaches its handler exactly once, not twice.
                if (fpSpread != null)
                {
                    fpSpread.Advance += advanceEventHandler;
                    fpSpread.ComboCloseUp += editorNotifyEventHandler;
                    fpSpread.Enter += eventHandler;
                    fpSpread.Leave += eventHandler2;
                }
            }
        }

        /// <summary>
        /// Sheet belonging to the sprSchITR2FA2 spread as its name reads. Only the field is stored;
        /// changing it does not touch the spread's event wiring.
        /// </summary>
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
        /// Pass-through label properties like this one hold no handlers. Replacing the label does
        /// not move any behavior, only the reference the form uses.
        /// </summary>
        internal virtual System.Windows.Forms.Label Label397
        {
            get
            {
                return _Label397;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label397 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label400
        {
            get
            {
                return _Label400;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label400 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label401
        {
            get
            {
                return _Label401;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label401 = value;
            }
        }

        /// <summary>
        /// Combo box with no handlers attached through this property. A change in its selection is
        /// not reported by any code here; other code has to read SelectedItem or Text when it needs
        /// the value.
        /// </summary>
        internal virtual System.Windows.Forms.ComboBox cboIE2AnyIncomeTaxable
        {
            get
            {
                return _cboIE2AnyIncomeTaxable;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboIE2AnyIncomeTaxable = value;
            }
        }

        /// <summary>
        /// Text box whose TextChanged runs txtSchAIOthers_TextChanged, the same method wired to
        /// txtPassThroughIncome. Typing in either box runs that method, and the method has no way
        /// to tell from the wiring which box changed except through its sender argument.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtSchAINetConsdrnTrnsfrCapAsst
        {
            get
            {
                return _txtSchAINetConsdrnTrnsfrCapAsst;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Fresh delegate for the shared handler. It compares equal to the one attached on
                // the previous set, so the removal below finds and drops it.
                var eventHandler = new EventHandler(txtSchAIOthers_TextChanged);
                var textBox = _txtSchAINetConsdrnTrnsfrCapAsst;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }

                // Stored only after the old box is detached. Reversing these steps would leave the
                // replaced box still raising the shared handler.
                _txtSchAINetConsdrnTrnsfrCapAsst = value;
                textBox = _txtSchAINetConsdrnTrnsfrCapAsst;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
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
        /// Group box stored without handlers. Its child controls have properties of their own, so
        /// replacing the group box does not rewire them.
        /// </summary>
        internal virtual System.Windows.Forms.GroupBox grbITRDetails
        {
            get
            {
                return _grbITRDetails;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _grbITRDetails = value;
            }
        }

        /// <summary>
        /// Button whose Click runs btnITRDetails_Click. Replacing the button moves that single
        /// subscription to the new instance.
        /// </summary>
        internal virtual System.Windows.Forms.Button btnITRDetails
        {
            get
            {
                return _btnITRDetails;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Same detach, store, attach order as the other wired setters. A null old value
                // skips the detach, and a null new value skips the attach.
                var eventHandler = new EventHandler(btnITRDetails_Click);
                var button = _btnITRDetails;
                if (button != null)
                {
                    button.Click -= eventHandler;
                }

                _btnITRDetails = value;
                button = _btnITRDetails;
                if (button != null)
                {
                    button.Click += eventHandler;
                }
            }
        }

        /// <summary>
        /// Text box stored without handlers, so edits in it trigger nothing through this property.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtITRDetails
        {
            get
            {
                return _txtITRDetails;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtITRDetails = value;
            }
        }

        /// <summary>
        /// Spread whose Change, MouseDown and Advance events go to this form's sprITRDetails
        /// handlers. The three are detached and attached together, so they cannot end up split
        /// across two spread instances.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprITRDetails
        {
            get
            {
                return _sprITRDetails;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var changeEventHandler = new ChangeEventHandler(sprITRDetails_Change);
                // The mouse delegate type is written with its full Windows Forms namespace, which
                // guarantees it binds to that delegate type alongside the spreadsheet library's
                // own handler types used on the neighboring lines.
                var mouseEventHandler = new System.Windows.Forms.MouseEventHandler(sprITRDetails_MouseDown);
                var advanceEventHandler = new AdvanceEventHandler(sprITRDetails_Advance);
                var fpSpread = _sprITRDetails;
                if (fpSpread != null)
                {
                    fpSpread.Change -= changeEventHandler;
                    fpSpread.MouseDown -= mouseEventHandler;
                    fpSpread.Advance -= advanceEventHandler;
                }

                // Replacing the spread here does not replace sprITRDetails_Sheet1. The sheet
                // property below is stored separately and keeps its old value until it is assigned
                // too.
                _sprITRDetails = value;
                fpSpread = _sprITRDetails;
                if (fpSpread != null)
                {
                    fpSpread.Change += changeEventHandler;
                    fpSpread.MouseDown += mouseEventHandler;
                    fpSpread.Advance += advanceEventHandler;
                }
            }
        }

        /// <summary>
        /// Sheet for the ITR details spread as named. It is a plain store, with no handler wiring.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprITRDetails_Sheet1
        {
            get
            {
                return _sprITRDetails_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprITRDetails_Sheet1 = value;
            }
        }

        /// <summary>
        /// Button whose Click runs btnSchAI_Click, moved to each new instance through the usual
        /// detach, store and attach steps.
        /// </summary>
        internal virtual System.Windows.Forms.Button btnSchAI
        {
            get
            {
                return _btnSchAI;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // If this setter ran twice with different buttons, only the second button would
                // keep the subscription, because the first one is detached before the field
                // changes.
                var eventHandler = new EventHandler(btnSchAI_Click);
                var button = _btnSchAI;
                if (button != null)
                {
                    button.Click -= eventHandler;
                }

                _btnSchAI = value;
                button = _btnSchAI;
                if (button != null)
                {
                    button.Click += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label402
        {
            get
            {
                return _Label402;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label402 = value;
            }
        }

        /// <summary>
        /// Combo box with no event wiring. Its value only matters to code that reads it directly.
        /// </summary>
        internal virtual System.Windows.Forms.ComboBox cbo92E
        {
            get
            {
                return _cbo92E;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cbo92E = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtSchKPartE3
        {
            get
            {
                return _txtSchKPartE3;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtSchKPartE3 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label431
        {
            get
            {
                return _Label431;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label431 = value;
            }
        }

        /// <summary>
        /// Combo box stored without handlers, like the other combos in this part of the form.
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
        /// Label whose Click is wired to the method named Label411_Click. The Label411 property
        /// further down stores its label without attaching that method, so in the code shown only
        /// the label held here raises it.
        /// </summary>
        internal virtual System.Windows.Forms.Label lblInstruction
        {
            get
            {
                return _lblInstruction;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The handler delegate is tied to this label property, not to Label411.
                // Reassigning Label411 has no effect on which label raises Label411_Click.
                var eventHandler = new EventHandler(Label411_Click);
                var label = _lblInstruction;
                if (label != null)
                {
                    label.Click -= eventHandler;
                }

                _lblInstruction = value;
                label = _lblInstruction;
                if (label != null)
                {
                    label.Click += eventHandler;
                }
            }
        }

        /// <summary>
        /// Combo box stored without handlers.
        /// </summary>
        internal virtual System.Windows.Forms.ComboBox cboBankFlag
        {
            get
            {
                return _cboBankFlag;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboBankFlag = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label33
        {
            get
            {
                return _Label33;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label33 = value;
            }
        }

        /// <summary>
        /// Text box stored without handlers. Its value changes only when other code writes Text or
        /// the user types, and neither raises any handler from this property.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtNetTaxPyblOn115TDInc
        {
            get
            {
                return _txtNetTaxPyblOn115TDInc;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtNetTaxPyblOn115TDInc = value;
            }
        }

        /// <summary>
        /// Plain store. No Click handler is attached here, unlike lblInstruction above.
        /// </summary>
        internal virtual System.Windows.Forms.Label Label411
        {
            get
            {
                return _Label411;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label411 = value;
            }
        }

        /// <summary>
        /// Text box whose TextChanged runs txtFMVTotTrustInst_TextChanged. That method is also
        /// wired to txtLessTotLiaTrustInst, so a change in either of the two boxes runs the same
        /// method.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtFMVTotTrustInst
        {
            get
            {
                return _txtFMVTotTrustInst;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Fresh delegate for the handler shared with txtLessTotLiaTrustInst. Equality by
                // target and method lets the removal below drop the earlier subscription.
                var eventHandler = new EventHandler(txtFMVTotTrustInst_TextChanged);
                var textBox = _txtFMVTotTrustInst;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }

                _txtFMVTotTrustInst = value;
                textBox = _txtFMVTotTrustInst;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label601
        {
            get
            {
                return _Label601;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label601 = value;
            }
        }

        /// <summary>
        /// Text box stored without handlers. Edits to it do not trigger the recalculation methods
        /// wired to the neighboring boxes.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtFMVAsstTrnfsrdSec115TD2
        {
            get
            {
                return _txtFMVAsstTrnfsrdSec115TD2;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtFMVAsstTrnfsrdSec115TD2 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label600
        {
            get
            {
                return _Label600;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label600 = value;
            }
        }

        /// <summary>
        /// Text box whose TextChanged runs txtNetValAsst_TextChanged, the method also wired to
        /// txtNetValAsst and txtFMVTotal. Editing any of these three boxes runs it.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtLiabilityRespectofAsset4Above
        {
            get
            {
                return _txtLiabilityRespectofAsset4Above;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Delegate for the method shared by three text boxes. Removing it from this box
                // leaves the subscriptions on the other two boxes in place, since each is a
                // separate event on a separate control.
                var eventHandler = new EventHandler(txtNetValAsst_TextChanged);
                var textBox = _txtLiabilityRespectofAsset4Above;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }

                _txtLiabilityRespectofAsset4Above = value;
                textBox = _txtLiabilityRespectofAsset4Above;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label599
        {
            get
            {
                return _Label599;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label599 = value;
            }
        }

        /// <summary>
        /// Text box stored without handlers. Edits to it do not start any recalculation through
        /// this property.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtInterestPayable115TE
        {
            get
            {
                return _txtInterestPayable115TE;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtInterestPayable115TE = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label598
        {
            get
            {
                return _Label598;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label598 = value;
            }
        }

        /// <summary>
        /// Plain store, with no TextChanged subscription.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtAccretedIncomeSection115TD
        {
            get
            {
                return _txtAccretedIncomeSection115TD;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtAccretedIncomeSection115TD = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label597
        {
            get
            {
                return _Label597;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label597 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label596
        {
            get
            {
                return _Label596;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label596 = value;
            }
        }

        /// <summary>
        /// Text box stored without handlers.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtAddIncIntstPayb
        {
            get
            {
                return _txtAddIncIntstPayb;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtAddIncIntstPayb = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label561
        {
            get
            {
                return _Label561;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label561 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label560
        {
            get
            {
                return _Label560;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label560 = value;
            }
        }

        /// <summary>
        /// Plain text box store. Only other code reading Text sees changes here.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtFMVAsstAcqPeriodFromDateCrtn
        {
            get
            {
                return _txtFMVAsstAcqPeriodFromDateCrtn;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtFMVAsstAcqPeriodFromDateCrtn = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label559
        {
            get
            {
                return _Label559;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label559 = value;
            }
        }

        /// <summary>
        /// Text box whose TextChanged runs its own txtFMVAsstAcqrdRfrdSec101_TextChanged method,
        /// which is not shared with any other control in this code.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtFMVAsstAcqrdRfrdSec101
        {
            get
            {
                return _txtFMVAsstAcqrdRfrdSec101;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Same detach, store, attach sequence as elsewhere. It keeps exactly one
                // subscription on whichever box the property holds.
                var eventHandler = new EventHandler(txtFMVAsstAcqrdRfrdSec101_TextChanged);
                var textBox = _txtFMVAsstAcqrdRfrdSec101;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }

                _txtFMVAsstAcqrdRfrdSec101 = value;
                textBox = _txtFMVAsstAcqrdRfrdSec101;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label426
        {
            get
            {
                return _Label426;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label426 = value;
            }
        }

        /// <summary>
        /// Second text box wired to txtFMVTotTrustInst_TextChanged. Replacing this box does not
        /// affect the subscription held by txtFMVTotTrustInst.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtLessTotLiaTrustInst
        {
            get
            {
                return _txtLessTotLiaTrustInst;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The delegate matches the one built in the txtFMVTotTrustInst setter by target
                // and method. Each control's event list is separate, though, so this removal only
                // affects this box.
                var eventHandler = new EventHandler(txtFMVTotTrustInst_TextChanged);
                var textBox = _txtLessTotLiaTrustInst;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }

                _txtLessTotLiaTrustInst = value;
                textBox = _txtLessTotLiaTrustInst;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label414
        {
            get
            {
                return _Label414;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label414 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label737
        {
            get
            {
                return _Label737;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label737 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label736
        {
            get
            {
                return _Label736;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label736 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label735
        {
            get
            {
                return _Label735;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label735 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label708
        {
            get
            {
                return _Label708;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label708 = value;
            }
        }

        /// <summary>
        /// Text box stored without handlers. Writing to it programmatically triggers nothing from
        /// this property.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtNetPaybleRefble
        {
            get
            {
                return _txtNetPaybleRefble;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtNetPaybleRefble = value;
            }
        }

        /// <summary>
        /// Plain text box store with no event wiring.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtTaxIntstPaid
        {
            get
            {
                return _txtTaxIntstPaid;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTaxIntstPaid = value;
            }
        }

        /// <summary>
        /// Text box whose TextChanged runs txtAddIncPay115TDMarginalRate_TextChanged, a method
        /// wired to no other control in this code.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtAddIncPay115TDMarginalRate
        {
            get
            {
                return _txtAddIncPay115TDMarginalRate;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Rebuilding the delegate on every set is harmless. The removal matches by target
                // and method, so repeated sets never pile up duplicate subscriptions.
                var eventHandler = new EventHandler(txtAddIncPay115TDMarginalRate_TextChanged);
                var textBox = _txtAddIncPay115TDMarginalRate;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }

                _txtAddIncPay115TDMarginalRate = value;
                textBox = _txtAddIncPay115TDMarginalRate;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                }
            }
        }

        /// <summary>
        /// Text box wired to txtNetValAsst_TextChanged, like txtLiabilityRespectofAsset4Above and
        /// txtFMVTotal. If that method writes Text back into a box that is wired to it, TextChanged
        /// is raised again, and whether that repeats depends on the method's own checks.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtNetValAsst
        {
            get
            {
                return _txtNetValAsst;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Detaching first means a replaced box stops raising the shared method once the
                // new one is stored.
                var eventHandler = new EventHandler(txtNetValAsst_TextChanged);
                var textBox = _txtNetValAsst;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }

                _txtNetValAsst = value;
                textBox = _txtNetValAsst;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                }
            }
        }

        /// <summary>
        /// Third text box wired to txtNetValAsst_TextChanged. The method runs whenever the Text of
        /// this box changes, including changes made by code rather than typing.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtFMVTotal
        {
            get
            {
                return _txtFMVTotal;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Same shared delegate pattern. Removing it from an old total box does not unhook
                // the other two boxes.
                var eventHandler = new EventHandler(txtNetValAsst_TextChanged);
                var textBox = _txtFMVTotal;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }

                _txtFMVTotal = value;
                textBox = _txtFMVTotal;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                }
            }
        }

        /// <summary>
        /// Masked text box stored without handlers. Any parsing of its date text has to happen in
        /// code that reads it.
        /// </summary>
        internal virtual System.Windows.Forms.MaskedTextBox mskSpecifiedDateUs115TD
        {
            get
            {
                return _mskSpecifiedDateUs115TD;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _mskSpecifiedDateUs115TD = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label602
        {
            get
            {
                return _Label602;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label602 = value;
            }
        }

        /// <summary>
        /// Text box wired to txtSchAIOthers_TextChanged, shared with
        /// txtSchAINetConsdrnTrnsfrCapAsst, so an edit in either box runs the same method.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtPassThroughIncome
        {
            get
            {
                return _txtPassThroughIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Delegate for the shared handler. Its equality by target and method lets the
                // removal below drop the subscription made on the previous set.
                var eventHandler = new EventHandler(txtSchAIOthers_TextChanged);
                var textBox = _txtPassThroughIncome;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }

                // Stored between detach and attach. With a null value the old box loses the
                // handler and nothing new is wired.
                _txtPassThroughIncome = value;
                textBox = _txtPassThroughIncome;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                }
            }
        }

        /// <summary>
        /// Combo box stored without handlers.
        /// </summary>
        internal virtual System.Windows.Forms.ComboBox cboFirstReturnFlag
        {
            get
            {
                return _cboFirstReturnFlag;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboFirstReturnFlag = value;
            }
        }

        /// <summary>
        /// Masked text box stored without handlers. Its contents only matter to code that reads
        /// them directly.
        /// </summary>
        internal virtual System.Windows.Forms.MaskedTextBox mskDateOfFreshReg
        {
            get
            {
                return _mskDateOfFreshReg;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _mskDateOfFreshReg = value;
            }
        }
    }
}
