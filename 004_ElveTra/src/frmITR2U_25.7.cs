/*
 * Wraps the form's child controls in properties whose setters keep event subscriptions tied to
 * whichever control is stored at the moment. Each setter that has handlers first unhooks them from
 * the control already in the backing field, then stores the new value, then hooks the same
 * handlers onto it, so only the stored control calls back into the form. Several text boxes share
 * one TextChanged handler, so an edit in any box of such a group runs the same method. Labels,
 * sheet views, the tab page and some text boxes only store the value and wire nothing. Every
 * setter locks on the form instance; getters read the field without a lock.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR2U_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Text box whose TextChanged runs txtIncomeFrmOthSrc_TextChanged, so a search for a
        /// handler named after txtOSTotSI finds nothing; any change to its text, typed or set from
        /// code, enters that method.
        /// </summary>
        internal virtual TextBox txtOSTotSI
        {
            // DebuggerNonUserCode makes the debugger step over this accessor, so stepping into a
            // read of the property goes straight back to the caller.
            [System.Diagnostics.DebuggerNonUserCode]
            get
            {
                // Returns null until the setter has run with a control, so callers that read it
                // earlier get null.
                return _txtOSTotSI;
            }
            // Synchronized on an instance member locks on the form object for the whole setter, so
            // two assignments on different threads cannot interleave their detach and attach
            // steps; the getter takes no such lock.
            [MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode]
            set
            {
                // A fresh delegate is built on each call, yet -= still removes the earlier
                // subscription because delegate equality compares target object and method, not
                // the delegate instance.
                EventHandler handler = this.txtIncomeFrmOthSrc_TextChanged;
                // The field is null before the first assignment and after null is assigned;
                // reading an event on a null reference would throw NullReferenceException, so the
                // detach is skipped then.
                if (this._txtOSTotSI != null)
                {
                    // Detaching must happen before the field is overwritten; once the field holds
                    // the new control, the old one can no longer be reached here and would keep
                    // calling the handler.
                    this._txtOSTotSI.TextChanged -= handler;
                }

                // Example: assigning the same box that is already stored runs the detach, then
                // this store, then the attach, leaving exactly one subscription rather than two.
                this._txtOSTotSI = value;
                // When null is assigned, this check fails, so the property ends with no control
                // and no subscription; that is how the handler is fully released.
                if (this._txtOSTotSI != null)
                {
                    this._txtOSTotSI.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// TextChanged is bound to txtOS68_TextChanged, following the same detach, store, attach
        /// order as txtOSTotSI.
        /// </summary>
        internal virtual TextBox txtOS69D
        {
            [System.Diagnostics.DebuggerNonUserCode]
            get
            {
                return _txtOS69D;
            }
            [MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode]
            set
            {
                EventHandler handler = this.txtOS68_TextChanged;
                if (this._txtOS69D != null)
                {
                    this._txtOS69D.TextChanged -= handler;
                }

                this._txtOS69D = value;
                if (this._txtOS69D != null)
                {
                    this._txtOS69D.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Edits in this box run txtWinningFromLotteries_TextChanged, so anything that method reads
        /// or writes reacts to this box as well.
        /// </summary>
        internal virtual TextBox txtOS_SI_PassIncome
        {
            [System.Diagnostics.DebuggerNonUserCode]
            get
            {
                return _txtOS_SI_PassIncome;
            }
            [MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode]
            set
            {
                EventHandler handler = this.txtWinningFromLotteries_TextChanged;
                if (this._txtOS_SI_PassIncome != null)
                {
                    this._txtOS_SI_PassIncome.TextChanged -= handler;
                }

                this._txtOS_SI_PassIncome = value;
                if (this._txtOS_SI_PassIncome != null)
                {
                    this._txtOS_SI_PassIncome.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// TextChanged here runs txtDividendsIncome_TextChanged; renaming that method means
        /// changing this setter too, since the binding is by method group.
        /// </summary>
        internal virtual TextBox txtOSOthers
        {
            [System.Diagnostics.DebuggerNonUserCode]
            get
            {
                return _txtOSOthers;
            }
            [MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode]
            set
            {
                EventHandler handler = this.txtDividendsIncome_TextChanged;
                if (this._txtOSOthers != null)
                {
                    this._txtOSOthers.TextChanged -= handler;
                }

                this._txtOSOthers = value;
                if (this._txtOSOthers != null)
                {
                    this._txtOSOthers.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Label with no events: the setter only stores, so replacing it leaves nothing subscribed
        /// on the previous label.
        /// </summary>
        internal virtual Label Label149
        {
            [System.Diagnostics.DebuggerNonUserCode]
            get
            {
                return _Label149;
            }
            [MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode]
            set
            {
                _Label149 = value;
            }
        }

        internal virtual Label Label175
        {
            [System.Diagnostics.DebuggerNonUserCode]
            get
            {
                return _Label175;
            }
            [MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode]
            set
            {
                _Label175 = value;
            }
        }

        /// <summary>
        /// Edits here run txt80CAllowable_TextChanged.
        /// </summary>
        internal virtual TextBox txt80TTBAllowable
        {
            [System.Diagnostics.DebuggerNonUserCode]
            get
            {
                return _txt80TTBAllowable;
            }
            [MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode]
            set
            {
                EventHandler handler = this.txt80CAllowable_TextChanged;
                if (this._txt80TTBAllowable != null)
                {
                    this._txt80TTBAllowable.TextChanged -= handler;
                }

                this._txt80TTBAllowable = value;
                if (this._txt80TTBAllowable != null)
                {
                    this._txt80TTBAllowable.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Edits here run txt80CAmt_TextChanged; the pattern matches txt80TTBAllowable, with amount
        /// and allowable boxes each bound to a handler of their own.
        /// </summary>
        internal virtual TextBox txt80TTBAmt
        {
            [System.Diagnostics.DebuggerNonUserCode]
            get
            {
                return _txt80TTBAmt;
            }
            [MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode]
            set
            {
                EventHandler handler = this.txt80CAmt_TextChanged;
                if (this._txt80TTBAmt != null)
                {
                    this._txt80TTBAmt.TextChanged -= handler;
                }

                this._txt80TTBAmt = value;
                if (this._txt80TTBAmt != null)
                {
                    this._txt80TTBAmt.TextChanged += handler;
                }
            }
        }

        internal virtual Label Label235
        {
            [System.Diagnostics.DebuggerNonUserCode]
            get
            {
                return _Label235;
            }
            [MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode]
            set
            {
                _Label235 = value;
            }
        }

        /// <summary>
        /// No handler is wired, so changing this box's text runs no code from this property.
        /// </summary>
        internal virtual TextBox txtTotalOthDonat80G
        {
            [System.Diagnostics.DebuggerNonUserCode]
            get
            {
                return _txtTotalOthDonat80G;
            }
            [MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode]
            set
            {
                _txtTotalOthDonat80G = value;
            }
        }

        /// <summary>
        /// Stores only, like txtTotalOthDonat80G; its TextChanged is not subscribed here.
        /// </summary>
        internal virtual TextBox txtTotalCashDonat80G
        {
            [System.Diagnostics.DebuggerNonUserCode]
            get
            {
                return _txtTotalCashDonat80G;
            }
            [MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode]
            set
            {
                _txtTotalCashDonat80G = value;
            }
        }

        /// <summary>
        /// One of four boxes, txtOthDonationA through txtOthDonationD, that all bind
        /// txtOthDonationA_TextChanged; example: typing in D runs the same method as typing in A.
        /// </summary>
        internal virtual TextBox txtOthDonationD
        {
            [System.Diagnostics.DebuggerNonUserCode]
            get
            {
                return _txtOthDonationD;
            }
            [MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode]
            set
            {
                // Because the handler is shared, that method cannot tell from the binding alone
                // which of the four boxes changed; it would have to inspect the sender or read all
                // four.
                EventHandler handler = this.txtOthDonationA_TextChanged;
                if (this._txtOthDonationD != null)
                {
                    this._txtOthDonationD.TextChanged -= handler;
                }

                this._txtOthDonationD = value;
                if (this._txtOthDonationD != null)
                {
                    this._txtOthDonationD.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Despite the lowercase final letter, this is the D box of the cash group; it binds
        /// txtCashDonationA_TextChanged together with the A, B and C boxes.
        /// </summary>
        internal virtual TextBox txtCashDonationd
        {
            [System.Diagnostics.DebuggerNonUserCode]
            get
            {
                return _txtCashDonationd;
            }
            [MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode]
            set
            {
                EventHandler handler = this.txtCashDonationA_TextChanged;
                if (this._txtCashDonationd != null)
                {
                    this._txtCashDonationd.TextChanged -= handler;
                }

                this._txtCashDonationd = value;
                if (this._txtCashDonationd != null)
                {
                    this._txtCashDonationd.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// C box of the group bound to txtOthDonationA_TextChanged.
        /// </summary>
        internal virtual TextBox txtOthDonationC
        {
            [System.Diagnostics.DebuggerNonUserCode]
            get
            {
                return _txtOthDonationC;
            }
            [MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode]
            set
            {
                EventHandler handler = this.txtOthDonationA_TextChanged;
                if (this._txtOthDonationC != null)
                {
                    this._txtOthDonationC.TextChanged -= handler;
                }

                this._txtOthDonationC = value;
                if (this._txtOthDonationC != null)
                {
                    this._txtOthDonationC.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// C box of the group bound to txtCashDonationA_TextChanged.
        /// </summary>
        internal virtual TextBox txtCashDonationC
        {
            [System.Diagnostics.DebuggerNonUserCode]
            get
            {
                return _txtCashDonationC;
            }
            [MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode]
            set
            {
                EventHandler handler = this.txtCashDonationA_TextChanged;
                if (this._txtCashDonationC != null)
                {
                    this._txtCashDonationC.TextChanged -= handler;
                }

                this._txtCashDonationC = value;
                if (this._txtCashDonationC != null)
                {
                    this._txtCashDonationC.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// B box of the cash group; same shared handler as the other three.
        /// </summary>
        internal virtual TextBox txtCashDonationB
        {
            [System.Diagnostics.DebuggerNonUserCode]
            get
            {
                return _txtCashDonationB;
            }
            [MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode]
            set
            {
                EventHandler handler = this.txtCashDonationA_TextChanged;
                if (this._txtCashDonationB != null)
                {
                    this._txtCashDonationB.TextChanged -= handler;
                }

                this._txtCashDonationB = value;
                if (this._txtCashDonationB != null)
                {
                    this._txtCashDonationB.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// B box of the group sharing txtOthDonationA_TextChanged.
        /// </summary>
        internal virtual TextBox txtOthDonationB
        {
            [System.Diagnostics.DebuggerNonUserCode]
            get
            {
                return _txtOthDonationB;
            }
            [MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode]
            set
            {
                EventHandler handler = this.txtOthDonationA_TextChanged;
                if (this._txtOthDonationB != null)
                {
                    this._txtOthDonationB.TextChanged -= handler;
                }

                this._txtOthDonationB = value;
                if (this._txtOthDonationB != null)
                {
                    this._txtOthDonationB.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// The A box whose handler the other three boxes in its group reuse.
        /// </summary>
        internal virtual TextBox txtOthDonationA
        {
            [System.Diagnostics.DebuggerNonUserCode]
            get
            {
                return _txtOthDonationA;
            }
            [MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode]
            set
            {
                EventHandler handler = this.txtOthDonationA_TextChanged;
                if (this._txtOthDonationA != null)
                {
                    this._txtOthDonationA.TextChanged -= handler;
                }

                this._txtOthDonationA = value;
                if (this._txtOthDonationA != null)
                {
                    this._txtOthDonationA.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// The A box whose handler the B, C and D cash boxes reuse; an edit in any of the four runs
        /// txtCashDonationA_TextChanged once.
        /// </summary>
        internal virtual TextBox txtCashDonationA
        {
            [System.Diagnostics.DebuggerNonUserCode]
            get
            {
                return _txtCashDonationA;
            }
            [MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode]
            set
            {
                EventHandler handler = this.txtCashDonationA_TextChanged;
                if (this._txtCashDonationA != null)
                {
                    this._txtCashDonationA.TextChanged -= handler;
                }

                this._txtCashDonationA = value;
                if (this._txtCashDonationA != null)
                {
                    this._txtCashDonationA.TextChanged += handler;
                }
            }
        }
        /// <summary>
        /// Spread grid with four subscriptions: Enter and Leave use EventHandler, Advance uses the
        /// grid's AdvanceEventHandler and MouseDown uses MouseEventHandler.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprEIagri
        {

            [System.Diagnostics.DebuggerNonUserCode]
            get
            {
                return _sprEIagri;
            }
            [MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode]
            set
            {
                // The four delegates are built once per call and used for both removal and
                // addition, so each pair targets the same method.
                EventHandler handler = this.sprEIagri_Enter;
                EventHandler handler2 = this.sprEIagri_Leave;
                FarPoint.Win.Spread.AdvanceEventHandler handler3 = this.sprEIagri_Advance;
                MouseEventHandler handler4 = this.sprEIagri_MouseDown;
                // The removal block mirrors the addition block one for one; an event added below
                // without a matching removal here would stay on a grid after it is replaced.
                if (_sprEIagri != null)
                {
                    _sprEIagri.Enter -= handler;
                    _sprEIagri.Leave -= handler2;
                    _sprEIagri.Advance -= handler3;
                    _sprEIagri.MouseDown -= handler4;
                }
                // The store sits between the two blocks so that all four handlers leave the old
                // grid before any attach to the new one.
                _sprEIagri = value;
                if (_sprEIagri != null)
                {
                    _sprEIagri.Enter += handler;
                    _sprEIagri.Leave += handler2;
                    _sprEIagri.Advance += handler3;
                    _sprEIagri.MouseDown += handler4;
                }
            }
        }

        /// <summary>
        /// Stores only; events come through the sprEIagri grid, not through this sheet object.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprEIagri_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode]
            get
            {
                return _sprEIagri_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode]
            set
            {
                _sprEIagri_Sheet1 = value;
            }
        }
        internal virtual Label Label188
        {
            [System.Diagnostics.DebuggerNonUserCode]
            get
            {
                return _Label188;
            }
            [MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode]
            set
            {
                _Label188 = value;
            }
        }

        /// <summary>
        /// Spread grid wired to Change, Advance, MouseDown and ComboCloseUp, which is a different
        /// set from sprEIagri's, having no Enter or Leave.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprEmtDTAA
        {

            [System.Diagnostics.DebuggerNonUserCode]
            get
            {
                return _sprEmtDTAA;
            }
            [MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler handler = this.sprEmtDTAA_Change;
                FarPoint.Win.Spread.AdvanceEventHandler handler2 = this.sprEmtDTAA_Advance;
                MouseEventHandler handler3 = this.sprEmtDTAA_MouseDown;
                // ComboCloseUp uses the grid's EditorNotifyEventHandler type, so its handler takes
                // those event arguments and not plain EventArgs.
                FarPoint.Win.Spread.EditorNotifyEventHandler handler4 = this.sprEmtDTAA_ComboCloseUp;
                // All four removals happen only when a grid is already stored; the first
                // assignment goes straight to the store and attach.
                if (this._sprEmtDTAA != null)
                {
                    this._sprEmtDTAA.Change -= handler;
                    this._sprEmtDTAA.Advance -= handler2;
                    this._sprEmtDTAA.MouseDown -= handler3;
                    this._sprEmtDTAA.ComboCloseUp -= handler4;
                }
                this._sprEmtDTAA = value;
                if (this._sprEmtDTAA != null)
                {
                    this._sprEmtDTAA.Change += handler;
                    this._sprEmtDTAA.Advance += handler2;
                    this._sprEmtDTAA.MouseDown += handler3;
                    this._sprEmtDTAA.ComboCloseUp += handler4;
                }
            }
        }

        /// <summary>
        /// Sheet of sprEmtDTAA; plain store with no events.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprEmtDTAA_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode]
            get
            {
                return _sprEmtDTAA_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode]
            set
            {
                _sprEmtDTAA_Sheet1 = value;
            }
        }
        internal virtual Label Label236
        {
            [System.Diagnostics.DebuggerNonUserCode]
            get
            {
                return _Label236;
            }
            [MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode]
            set
            {
                _Label236 = value;
            }
        }

        internal virtual Label Label293
        {
            [System.Diagnostics.DebuggerNonUserCode]
            get
            {
                return _Label293;
            }
            [MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode]
            set
            {
                _Label293 = value;
            }
        }

        /// <summary>
        /// Tab page stored with no events; its child controls are wired through their own
        /// properties.
        /// </summary>
        internal virtual TabPage TabPage20
        {
            [System.Diagnostics.DebuggerNonUserCode]
            get
            {
                return _TabPage20;
            }
            [MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode]
            set
            {
                _TabPage20 = value;
            }
        }

        internal virtual Label Label381
        {
            [System.Diagnostics.DebuggerNonUserCode]
            get
            {
                return _Label381;
            }
            [MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode]
            set
            {
                _Label381 = value;
            }
        }

        internal virtual Label Label380
        {
            [System.Diagnostics.DebuggerNonUserCode]
            get
            {
                return _Label380;
            }
            [MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode]
            set
            {
                _Label380 = value;
            }
        }

        internal virtual Label Label379
        {
            [System.Diagnostics.DebuggerNonUserCode]
            get
            {
                return _Label379;
            }
            [MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode]
            set
            {
                _Label379 = value;
            }
        }

        /// <summary>
        /// Only Change is subscribed on this grid, so cell edits reach sprSchAMTC_Change while
        /// mouse and navigation events run no form code.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprSchAMTC
        {
            [System.Diagnostics.DebuggerNonUserCode]
            get
            {
                return _sprSchAMTC;
            }
            [MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler handler = this.sprSchAMTC_Change;
                if (this._sprSchAMTC != null)
                {
                    this._sprSchAMTC.Change -= handler;
                }

                this._sprSchAMTC = value;
                if (this._sprSchAMTC != null)
                {
                    this._sprSchAMTC.Change += handler;
                }
            }
        }

        /// <summary>
        /// Sheet of sprSchAMTC; plain store.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprSchAMTC_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode]
            get
            {
                return _sprSchAMTC_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode]
            set
            {
                _sprSchAMTC_Sheet1 = value;
            }
        }

        internal virtual Label Label294
        {
            [System.Diagnostics.DebuggerNonUserCode]
            get
            {
                return _Label294;
            }
            [MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode]
            set
            {
                _Label294 = value;
            }
        }

        internal virtual Label Label295
        {
            [System.Diagnostics.DebuggerNonUserCode]
            get
            {
                return _Label295;
            }
            [MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode]
            set
            {
                _Label295 = value;
            }
        }

        internal virtual Label Label384
        {
            [System.Diagnostics.DebuggerNonUserCode]
            get
            {
                return _Label384;
            }
            [MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode]
            set
            {
                _Label384 = value;
            }
        }

        internal virtual Label Label383
        {
            [System.Diagnostics.DebuggerNonUserCode]
            get
            {
                return _Label383;
            }
            [MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode]
            set
            {
                _Label383 = value;
            }
        }

        internal virtual Label Label382
        {
            [System.Diagnostics.DebuggerNonUserCode]
            get
            {
                return _Label382;
            }
            [MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode]
            set
            {
                _Label382 = value;
            }
        }

        /// <summary>
        /// Edits here run a handler named after this box, txtAMTJC_TextChanged.
        /// </summary>
        internal virtual TextBox txtAMTJC
        {
            [System.Diagnostics.DebuggerNonUserCode]
            get
            {
                return _txtAMTJC;
            }
            [MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode]
            set
            {
                EventHandler handler = this.txtAMTJC_TextChanged;
                if (this._txtAMTJC != null)
                {
                    this._txtAMTJC.TextChanged -= handler;
                }

                this._txtAMTJC = value;
                if (this._txtAMTJC != null)
                {
                    this._txtAMTJC.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Three boxes, txtAMTTotInc, txtAMTAdj and this one, share txtAMTTotInc_TextChanged; an
        /// edit in any of them runs that one method.
        /// </summary>
        internal virtual TextBox txtAMTTotAdj
        {
            [System.Diagnostics.DebuggerNonUserCode]
            get
            {
                return _txtAMTTotAdj;
            }
            [MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode]
            set
            {
                // If that shared handler writes a different value into one of these three boxes,
                // WinForms raises TextChanged again and the handler re-enters.
                EventHandler handler = this.txtAMTTotInc_TextChanged;
                if (this._txtAMTTotAdj != null)
                {
                    this._txtAMTTotAdj.TextChanged -= handler;
                }

                this._txtAMTTotAdj = value;
                if (this._txtAMTTotAdj != null)
                {
                    this._txtAMTTotAdj.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Second member of the group sharing txtAMTTotInc_TextChanged.
        /// </summary>
        internal virtual TextBox txtAMTAdj
        {
            [System.Diagnostics.DebuggerNonUserCode]
            get
            {
                return _txtAMTAdj;
            }
            [MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode]
            set
            {
                EventHandler handler = this.txtAMTTotInc_TextChanged;
                if (this._txtAMTAdj != null)
                {
                    this._txtAMTAdj.TextChanged -= handler;
                }

                this._txtAMTAdj = value;
                if (this._txtAMTAdj != null)
                {
                    this._txtAMTAdj.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// The box whose handler name the group shares; same detach, store, attach order.
        /// </summary>
        internal virtual TextBox txtAMTTotInc
        {
            [System.Diagnostics.DebuggerNonUserCode]
            get
            {
                return _txtAMTTotInc;
            }
            [MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode]
            set
            {
                EventHandler handler = this.txtAMTTotInc_TextChanged;
                if (this._txtAMTTotInc != null)
                {
                    this._txtAMTTotInc.TextChanged -= handler;
                }

                this._txtAMTTotInc = value;
                if (this._txtAMTTotInc != null)
                {
                    this._txtAMTTotInc.TextChanged += handler;
                }
            }
        }

        internal virtual Label Label385
        {
            [System.Diagnostics.DebuggerNonUserCode]
            get
            {
                return _Label385;
            }
            [MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode]
            set
            {
                _Label385 = value;
            }
        }

        /// <summary>
        /// Stores only; its text can change without running any handler from this property.
        /// </summary>
        internal virtual TextBox txtTI115JC
        {
            [System.Diagnostics.DebuggerNonUserCode]
            get
            {
                return _txtTI115JC;
            }
            [MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode]
            set
            {
                _txtTI115JC = value;
            }
        }

        /// <summary>
        /// Edits here run txtGrossTaxLiability_TextChanged.
        /// </summary>
        internal virtual TextBox txtdeemedTax
        {
            [System.Diagnostics.DebuggerNonUserCode]
            get
            {
                return _txtdeemedTax;
            }
            [MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode]
            set
            {
                EventHandler handler = this.txtGrossTaxLiability_TextChanged;
                if (this._txtdeemedTax != null)
                {
                    this._txtdeemedTax.TextChanged -= handler;
                }

                this._txtdeemedTax = value;
                if (this._txtdeemedTax != null)
                {
                    this._txtdeemedTax.TextChanged += handler;
                }
            }
        }

        internal virtual Label Label386
        {
            [System.Diagnostics.DebuggerNonUserCode]
            get
            {
                return _Label386;
            }
            [MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode]
            set
            {
                _Label386 = value;
            }
        }

        /// <summary>
        /// Plain store with no handler.
        /// </summary>
        internal virtual TextBox txtdeemedEducation
        {
            [System.Diagnostics.DebuggerNonUserCode]
            get
            {
                return _txtdeemedEducation;
            }
            [MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode]
            set
            {
                _txtdeemedEducation = value;
            }
        }

        internal virtual Label Label387
        {
            [System.Diagnostics.DebuggerNonUserCode]
            get
            {
                return _Label387;
            }
            [MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode]
            set
            {
                _Label387 = value;
            }
        }

        /// <summary>
        /// Bound to its own txtDeemedSurcharge_TextChanged.
        /// </summary>
        internal virtual TextBox txtDeemedSurcharge
        {
            [System.Diagnostics.DebuggerNonUserCode]
            get
            {
                return _txtDeemedSurcharge;
            }
            [MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode]
            set
            {
                EventHandler handler = this.txtDeemedSurcharge_TextChanged;
                if (this._txtDeemedSurcharge != null)
                {
                    this._txtDeemedSurcharge.TextChanged -= handler;
                }

                this._txtDeemedSurcharge = value;
                if (this._txtDeemedSurcharge != null)
                {
                    this._txtDeemedSurcharge.TextChanged += handler;
                }
            }
        }

        internal virtual Label Label388
        {
            [System.Diagnostics.DebuggerNonUserCode]
            get
            {
                return _Label388;
            }
            [MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode]
            set
            {
                _Label388 = value;
            }
        }

        internal virtual Label Label389
        {
            [System.Diagnostics.DebuggerNonUserCode]
            get
            {
                return _Label389;
            }
            [MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode]
            set
            {
                _Label389 = value;
            }
        }

        internal virtual Label Label392
        {
            [System.Diagnostics.DebuggerNonUserCode]
            get
            {
                return _Label392;
            }
            [MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode]
            set
            {
                _Label392 = value;
            }
        }

        /// <summary>
        /// Edits here run txtGrossTaxPayable_TextChanged.
        /// </summary>
        internal virtual TextBox txtTaxPaid115JD
        {
            [System.Diagnostics.DebuggerNonUserCode]
            get
            {
                return _txtTaxPaid115JD;
            }
            [MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode]
            set
            {
                EventHandler handler = this.txtGrossTaxPayable_TextChanged;
                if (this._txtTaxPaid115JD != null)
                {
                    this._txtTaxPaid115JD.TextChanged -= handler;
                }

                this._txtTaxPaid115JD = value;
                if (this._txtTaxPaid115JD != null)
                {
                    this._txtTaxPaid115JD.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Label with no events; plain store under the same instance lock as the other setters.
        /// </summary>
        internal virtual Label Label391
        {
            [System.Diagnostics.DebuggerNonUserCode]
            get
            {
                return _Label391;
            }
            [MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode]
            set
            {
                _Label391 = value;
            }
        }

    }
}
