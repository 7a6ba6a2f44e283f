/*
 * Wraps each control field of the frmITR1_26 form in a property, so that event handlers follow
 * whichever control is stored in it. Properties whose controls raise events the form handles (a
 * panel paint, tab drawing, mouse enter, text changed, leave, and the deduction grid's events)
 * unhook the handler from the outgoing control and hook it to the incoming one inside the setter.
 * The other properties just store the value in their backing field. Every setter is marked
 * Synchronized, so assignments on one form instance run one at a time under a lock on that
 * instance, while the getters take no lock. Because subscription happens only in a setter, a
 * handler becomes live when its control is assigned through the property, not when the backing
 * field is written directly.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.CodeDom.Compiler;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
namespace ElveTra
{
    [global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public partial class frmITR1_26 : System.Windows.Forms.Form
    {

        /// <summary>
        /// Assigning this property is what wires Panel1_Paint to the panel. Reads return _Panel1
        /// without taking the lock, so a read can overlap a setter running on another thread.
        /// </summary>
        internal virtual System.Windows.Forms.Panel Panel1
        {
            get
            {
                return _Panel1;
            }

            // Synchronized makes the runtime lock this form instance for the whole setter. Two
            // assignments therefore cannot interleave their detach and attach steps and leave the
            // handler on the wrong panel, or on both.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // A fresh delegate is built on each call, yet -= still finds the earlier
                // subscription, because delegates to the same method on the same target compare
                // equal.
                PaintEventHandler obj = Panel1_Paint;
                // Detaching has to happen before _Panel1 is overwritten. Once the old reference is
                // gone, the old panel would keep calling Panel1_Paint on this form, and its event
                // list would keep a reference to the form.
                if (_Panel1 != null)
                {
                    _Panel1.Paint -= obj;
                }

                // Worked case: assigning the same panel twice runs -= and then +=, so it ends with
                // one subscription rather than two. Assigning null detaches the old panel and
                // leaves nothing subscribed.
                _Panel1 = value;
                // The null check lets null be assigned without += throwing a
                // NullReferenceException.
                if (_Panel1 != null)
                {
                    _Panel1.Paint += obj;
                }
            }
        }

        /// <summary>
        /// No handler is wired for Panel2, so its setter only stores the reference, though it still
        /// runs under the instance lock.
        /// </summary>
        internal virtual System.Windows.Forms.Panel Panel2
        {
            get
            {
                return _Panel2;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Panel2 = value;
            }
        }

        /// <summary>
        /// Uses the same detach-then-attach pattern as Panel1, for the tab control's DrawItem
        /// event. A TabControl raises DrawItem only when its DrawMode is OwnerDrawFixed, so
        /// ITRTab_DrawItem runs only if the control is set up that way.
        /// </summary>
        internal virtual System.Windows.Forms.TabControl ITRTab
        {
            get
            {
                return _ITRTab;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                DrawItemEventHandler obj = ITRTab_DrawItem;
                if (_ITRTab != null)
                {
                    _ITRTab.DrawItem -= obj;
                }

                // Worked case: replacing tab control A with B removes ITRTab_DrawItem from A's
                // DrawItem and adds it to B's. Afterwards only B's tabs reach the handler.
                _ITRTab = value;
                if (_ITRTab != null)
                {
                    _ITRTab.DrawItem += obj;
                }
            }
        }

        /// <summary>
        /// TabPage1 through TabPage6 are stored references only. No handler is hooked on any page
        /// here, so replacing a page needs no unhooking.
        /// </summary>
        internal virtual System.Windows.Forms.TabPage TabPage1
        {
            get
            {
                return _TabPage1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage1 = value;
            }
        }

        internal virtual System.Windows.Forms.TabPage TabPage2
        {
            get
            {
                return _TabPage2;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage2 = value;
            }
        }

        internal virtual System.Windows.Forms.TabPage TabPage3
        {
            get
            {
                return _TabPage3;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage3 = value;
            }
        }

        internal virtual System.Windows.Forms.TabPage TabPage4
        {
            get
            {
                return _TabPage4;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage4 = value;
            }
        }

        internal virtual System.Windows.Forms.TabPage TabPage5
        {
            get
            {
                return _TabPage5;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage5 = value;
            }
        }

        internal virtual System.Windows.Forms.TabPage TabPage6
        {
            get
            {
                return _TabPage6;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage6 = value;
            }
        }

        /// <summary>
        /// mskDOB and txtRetDate are MaskedTextBox controls whose setters only store the reference.
        /// No mask, validation or event is set up by these properties.
        /// </summary>
        internal virtual System.Windows.Forms.MaskedTextBox mskDOB
        {
            get
            {
                return _mskDOB;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _mskDOB = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label8
        {
            get
            {
                return _Label8;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label8 = value;
            }
        }

        /// <summary>
        /// Each of the three name boxes has a MouseEnter handler whose name differs from the box's
        /// own name: txtLastName uses TextBox4_MouseEnter, txtMiddleName uses TextBox3_MouseEnter
        /// and txtFirstName uses TextBox2_MouseEnter. Keep this pairing in mind when renaming a box
        /// or a handler.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtLastName
        {
            get
            {
                return _txtLastName;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // A plain EventHandler fits MouseEnter because that event carries ordinary
                // EventArgs. The handler runs each time the pointer moves onto the box, not while
                // it stays over it.
                EventHandler obj = TextBox4_MouseEnter;
                if (_txtLastName != null)
                {
                    _txtLastName.MouseEnter -= obj;
                }

                _txtLastName = value;
                if (_txtLastName != null)
                {
                    _txtLastName.MouseEnter += obj;
                }
            }
        }

        /// <summary>
        /// This uses the same swap as txtLastName. Assigning a new middle-name box moves
        /// TextBox3_MouseEnter to it and stops the old box from raising into the form.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtMiddleName
        {
            get
            {
                return _txtMiddleName;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = TextBox3_MouseEnter;
                if (_txtMiddleName != null)
                {
                    _txtMiddleName.MouseEnter -= obj;
                }

                _txtMiddleName = value;
                if (_txtMiddleName != null)
                {
                    _txtMiddleName.MouseEnter += obj;
                }
            }
        }

        /// <summary>
        /// This is the first-name box, carrying TextBox2_MouseEnter. The lock and the
        /// detach-before-assign order work exactly as in the other handled properties.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtFirstName
        {
            get
            {
                return _txtFirstName;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = TextBox2_MouseEnter;
                if (_txtFirstName != null)
                {
                    _txtFirstName.MouseEnter -= obj;
                }

                _txtFirstName = value;
                if (_txtFirstName != null)
                {
                    _txtFirstName.MouseEnter += obj;
                }
            }
        }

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

        internal virtual System.Windows.Forms.Label Label5
        {
            get
            {
                return _Label5;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label5 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label13
        {
            get
            {
                return _Label13;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label13 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label12
        {
            get
            {
                return _Label12;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label12 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label11
        {
            get
            {
                return _Label11;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label11 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label10
        {
            get
            {
                return _Label10;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label10 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label9
        {
            get
            {
                return _Label9;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label9 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label17
        {
            get
            {
                return _Label17;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label17 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label14
        {
            get
            {
                return _Label14;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label14 = value;
            }
        }

        /// <summary>
        /// cboState, txtAddress4, txtEmail, txtPIN, txtCity and txtAddress1 are storage-only.
        /// Assigning them hooks no handler, so anything that needs their contents has to read them
        /// when it runs.
        /// </summary>
        internal virtual System.Windows.Forms.ComboBox cboState
        {
            get
            {
                return _cboState;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboState = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtAddress4
        {
            get
            {
                return _txtAddress4;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtAddress4 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtEmail
        {
            get
            {
                return _txtEmail;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtEmail = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtPIN
        {
            get
            {
                return _txtPIN;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtPIN = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtCity
        {
            get
            {
                return _txtCity;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtCity = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtAddress3
        {
            get
            {
                return _txtAddress3;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // txtAddress3 is the only address box given a TextChanged handler here.
                // TextChanged fires on every keystroke and also when code sets Text, so
                // txtAddress3_TextChanged also runs during programmatic fills.
                EventHandler obj = txtAddress3_TextChanged;
                if (_txtAddress3 != null)
                {
                    _txtAddress3.TextChanged -= obj;
                }

                _txtAddress3 = value;
                if (_txtAddress3 != null)
                {
                    _txtAddress3.TextChanged += obj;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtAddress1
        {
            get
            {
                return _txtAddress1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtAddress1 = value;
            }
        }

        /// <summary>
        /// The mobile-number box is the only control here wired to Leave rather than to a text or
        /// mouse event.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtMobileNo1
        {
            get
            {
                return _txtMobileNo1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Leave fires when focus moves off the box. txtMobileNo1_Leave therefore runs once
                // per exit rather than once per keystroke, unlike the TextChanged handlers further
                // down.
                EventHandler obj = txtMobileNo1_Leave;
                if (_txtMobileNo1 != null)
                {
                    _txtMobileNo1.Leave -= obj;
                }

                _txtMobileNo1 = value;
                if (_txtMobileNo1 != null)
                {
                    _txtMobileNo1.Leave += obj;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label24
        {
            get
            {
                return _Label24;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label24 = value;
            }
        }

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

        /// <summary>
        /// txtRetDate, txtAcknowNo and the intermediary and label properties that follow only store
        /// their control. Assigning them triggers nothing.
        /// </summary>
        internal virtual System.Windows.Forms.MaskedTextBox txtRetDate
        {
            get
            {
                return _txtRetDate;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtRetDate = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtAcknowNo
        {
            get
            {
                return _txtAcknowNo;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtAcknowNo = value;
            }
        }

        /// <summary>
        /// chkERI and cboReturnCode store references only. These setters hook no CheckedChanged or
        /// SelectedIndexChanged handler for them.
        /// </summary>
        internal virtual System.Windows.Forms.CheckBox chkERI
        {
            get
            {
                return _chkERI;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _chkERI = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboReturnCode
        {
            get
            {
                return _cboReturnCode;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboReturnCode = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label28
        {
            get
            {
                return _Label28;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label28 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtIntermediaryCity
        {
            get
            {
                return _txtIntermediaryCity;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtIntermediaryCity = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtIntemediaryName
        {
            get
            {
                return _txtIntemediaryName;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtIntemediaryName = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label35
        {
            get
            {
                return _Label35;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label35 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label34
        {
            get
            {
                return _Label34;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label34 = value;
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

        internal virtual System.Windows.Forms.Label Label29
        {
            get
            {
                return _Label29;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label29 = value;
            }
        }

        /// <summary>
        /// txtTotalDeduction and txtSalIncome each hook their own TextChanged handler. Editing
        /// either box, by keyboard or by code, runs the matching handler straight away.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtTotalDeduction
        {
            get
            {
                return _txtTotalDeduction;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The handler is removed from the outgoing box before the field changes, so a
                // replaced deduction box no longer runs txtTotalDeduction_TextChanged when its
                // text changes.
                EventHandler obj = txtTotalDeduction_TextChanged;
                if (_txtTotalDeduction != null)
                {
                    _txtTotalDeduction.TextChanged -= obj;
                }

                _txtTotalDeduction = value;
                if (_txtTotalDeduction != null)
                {
                    _txtTotalDeduction.TextChanged += obj;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtSalIncome
        {
            get
            {
                return _txtSalIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txtSalIncome_TextChanged;
                if (_txtSalIncome != null)
                {
                    _txtSalIncome.TextChanged -= obj;
                }

                _txtSalIncome = value;
                if (_txtSalIncome != null)
                {
                    _txtSalIncome.TextChanged += obj;
                }
            }
        }

        /// <summary>
        /// The deduction grid is the only control here with several handlers. All four are detached
        /// from the outgoing grid and attached to the incoming one, in the same order, under the
        /// same lock.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprDeduction
        {
            get
            {
                return _sprDeduction;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Advance, Change and ComboCloseUp use the grid library's own delegate types, so
                // each handler method must match that library signature. MouseDown uses the
                // standard MouseEventHandler.
                FarPoint.Win.Spread.AdvanceEventHandler obj = sprDeduction_Advance;
                FarPoint.Win.Spread.ChangeEventHandler obj1 = sprDeduction_Change;
                FarPoint.Win.Spread.EditorNotifyEventHandler obj2 = sprDeduction_ComboCloseUp;
                System.Windows.Forms.MouseEventHandler obj3 = sprDeduction_MouseDown;
                // The MouseDown lines cast the grid to Control, so += and -= bind to the MouseDown
                // event declared on Control rather than to any member of that name on the grid
                // type. Both lines use the same cast, which is what lets the removal find the
                // delegate that was added.
                if (_sprDeduction != null)
                {
                    _sprDeduction.Advance -= obj;
                    _sprDeduction.Change -= obj1;
                    _sprDeduction.ComboCloseUp -= obj2;
                    ((System.Windows.Forms.Control)_sprDeduction).MouseDown -= obj3;
                }

                // The field is replaced only after all four handlers are off the old grid.
                // Otherwise the old grid would keep raising Advance, Change, ComboCloseUp and
                // MouseDown into this form.
                _sprDeduction = value;
                // Worked case: if value is the grid already held, each of the four handlers is
                // removed and re-added, leaving exactly one subscription for each event. If value
                // is null, the grid is left with no subscriptions.
                if (_sprDeduction != null)
                {
                    _sprDeduction.Advance += obj;
                    _sprDeduction.Change += obj1;
                    _sprDeduction.ComboCloseUp += obj2;
                    ((System.Windows.Forms.Control)_sprDeduction).MouseDown += obj3;
                }
            }
        }

        /// <summary>
        /// The sheet is stored apart from sprDeduction. Setting one leaves the other unchanged, and
        /// no handler is attached to the sheet here.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprDeduction_Sheet1
        {
            get
            {
                return _sprDeduction_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprDeduction_Sheet1 = value;
            }
        }

        /// <summary>
        /// Unlike txtSalIncome and txtTotalDeduction, txtTotalIncome gets no TextChanged handler
        /// here, so changing its text runs nothing through these properties.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtTotalIncome
        {
            get
            {
                return _txtTotalIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalIncome = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label39
        {
            get
            {
                return _Label39;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label39 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label38
        {
            get
            {
                return _Label38;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label38 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label37
        {
            get
            {
                return _Label37;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label37 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label36
        {
            get
            {
                return _Label36;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label36 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label46
        {
            get
            {
                return _Label46;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label46 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label44
        {
            get
            {
                return _Label44;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label44 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label43
        {
            get
            {
                return _Label43;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label43 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label42
        {
            get
            {
                return _Label42;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label42 = value;
            }
        }

        /// <summary>
        /// txtInterest234A, txtInterest234B and txtInterest234C all hook the single method
        /// txtInterest234C_TextChanged. For example, typing in the 234A box runs that same handler
        /// with the 234A box as sender. Code inside it that needs to tell the boxes apart has to
        /// look at sender rather than assume the 234C box.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtInterest234C
        {
            get
            {
                return _txtInterest234C;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txtInterest234C_TextChanged;
                if (_txtInterest234C != null)
                {
                    _txtInterest234C.TextChanged -= obj;
                }

                _txtInterest234C = value;
                if (_txtInterest234C != null)
                {
                    _txtInterest234C.TextChanged += obj;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtInterest234B
        {
            get
            {
                return _txtInterest234B;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Each of the three setters builds its own delegate to the shared method. A -=
                // here removes only this box's subscription, because each subscription lives in
                // that box's own TextChanged event.
                EventHandler obj = txtInterest234C_TextChanged;
                if (_txtInterest234B != null)
                {
                    _txtInterest234B.TextChanged -= obj;
                }

                _txtInterest234B = value;
                if (_txtInterest234B != null)
                {
                    _txtInterest234B.TextChanged += obj;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtInterest234A
        {
            get
            {
                return _txtInterest234A;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Replacing the 234A box moves the shared handler to the new box. The 234B and
                // 234C boxes keep their own subscriptions untouched.
                EventHandler obj = txtInterest234C_TextChanged;
                if (_txtInterest234A != null)
                {
                    _txtInterest234A.TextChanged -= obj;
                }

                _txtInterest234A = value;
                if (_txtInterest234A != null)
                {
                    _txtInterest234A.TextChanged += obj;
                }
            }
        }

        /// <summary>
        /// Each of the two total boxes has its own TextChanged handler. Setting Text on
        /// txtTotTxplsIntrst or txtTotIntrstPayable from code runs its handler just as typing does.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtTotTxplsIntrst
        {
            get
            {
                return _txtTotTxplsIntrst;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txtTotTxplsIntrst_TextChanged;
                if (_txtTotTxplsIntrst != null)
                {
                    _txtTotTxplsIntrst.TextChanged -= obj;
                }

                _txtTotTxplsIntrst = value;
                if (_txtTotTxplsIntrst != null)
                {
                    _txtTotTxplsIntrst.TextChanged += obj;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotIntrstPayable
        {
            get
            {
                return _txtTotIntrstPayable;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // This is the last handled property and follows the same order: build the
                // delegate, detach it from the old box, store the new box, then attach it if the
                // new box is not null.
                EventHandler obj = txtTotIntrstPayable_TextChanged;
                if (_txtTotIntrstPayable != null)
                {
                    _txtTotIntrstPayable.TextChanged -= obj;
                }

                _txtTotIntrstPayable = value;
                if (_txtTotIntrstPayable != null)
                {
                    _txtTotIntrstPayable.TextChanged += obj;
                }
            }
        }
    }
}
