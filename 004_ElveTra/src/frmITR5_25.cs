/*
 * Wraps each child control of the form in an internal virtual property over a private backing
 * field, so other code reaches labels, text boxes, combo boxes, masked boxes and tab pages by
 * property name. Most setters only store the new reference. Five of them (txtTotal10AA,
 * txtTotalTCS, txtTotIncDTANotAppl, txtTotIncDTAAppl and cboStatus) also move an event
 * subscription from the outgoing control to the incoming one. Every setter carries
 * MethodImplOptions.Synchronized, which locks on the form instance while the assignment runs;
 * getters take no lock and return the field as is. Assigning a backing field directly skips the
 * subscription step these five setters perform.
 */
#pragma warning disable
using FarPoint.Win.Spread.CellType;
using System;
using System.IO.Compression;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using ElveTra.My;

namespace ElveTra
{
    public partial class frmITR5_25 : Form
    {

        /// <summary>
        /// txtUD1's setter only stores the reference and wires no events, so swapping this text box
        /// changes only which control the property returns.
        /// </summary>
        internal virtual TextBox txtUD1
        {
            get
            {
                return _txtUD1;
            }

            // Synchronized on an instance setter takes the lock on this form object for the whole
            // assignment, so two threads setting properties of the same form run one after the
            // other; the getter has no such attribute and can read while another thread is inside
            // a set.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtUD1 = value;
            }
        }

        /// <summary>
        /// Being virtual, this property can be overridden in a derived form; an override that does
        /// not call the base accessors replaces the plain field store shown here.
        /// </summary>
        internal virtual System.Windows.Forms.Label Label174
        {
            get
            {
                return _Label174;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label174 = value;
            }
        }

        /// <summary>
        /// txtTotal10AA is one of the five properties whose setter keeps txtTotal10AA_TextChanged
        /// attached to whichever text box is current, so the handler follows the property rather
        /// than one particular control instance.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtTotal10AA
        {
            get
            {
                return _txtTotal10AA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The handler is captured as a delegate once per call; because delegates built
                // from the same method and target compare equal, the -= below removes the one
                // added by an earlier set even though that was a different delegate object.
                EventHandler obj = txtTotal10AA_TextChanged;
                // The local shadows the field's name, so this. is needed to read the field; at
                // this point it holds the outgoing control, or null on the first assignment.
                TextBox _txtTotal10AA = this._txtTotal10AA;
                if (_txtTotal10AA != null)
                {
                    // Detaching before the field is overwritten is what stops the old text box
                    // from still calling the handler after it is replaced; without it, a
                    // swapped-out control would keep raising TextChanged into this form.
                    _txtTotal10AA.TextChanged -= obj;
                }

                // Null is accepted here: assigning null detaches the old control and leaves
                // nothing subscribed, since the check below then skips the +=.
                this._txtTotal10AA = value;
                // Reloading the local from the field, rather than using value, keeps the attach
                // step on exactly what was stored.
                _txtTotal10AA = this._txtTotal10AA;
                if (_txtTotal10AA != null)
                {
                    // Worked trace: setting A when the field is null skips the detach and gives A
                    // one subscription; then setting B removes A's, stores B and adds one to B,
                    // leaving A at 0 and B at 1. Setting the same control twice runs -= then +=,
                    // so it still ends with exactly one subscription, not two.
                    _txtTotal10AA.TextChanged += obj;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label267
        {
            get
            {
                return _Label267;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label267 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label173
        {
            get
            {
                return _Label173;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label173 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label265
        {
            get
            {
                return _Label265;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label265 = value;
            }
        }

        /// <summary>
        /// TabPage10 is only stored; this property does not add the page to a tab control or move
        /// any controls onto it.
        /// </summary>
        internal virtual System.Windows.Forms.TabPage TabPage10
        {
            get
            {
                return _TabPage10;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage10 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label70
        {
            get
            {
                return _Label70;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label70 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label181
        {
            get
            {
                return _Label181;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label181 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label184
        {
            get
            {
                return _Label184;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label184 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label183
        {
            get
            {
                return _Label183;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label183 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label182
        {
            get
            {
                return _Label182;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label182 = value;
            }
        }

        /// <summary>
        /// TabPage21 follows the same plain store as the other tab pages, so replacing it leaves
        /// the previous page's contents untouched.
        /// </summary>
        internal virtual System.Windows.Forms.TabPage TabPage21
        {
            get
            {
                return _TabPage21;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage21 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label199
        {
            get
            {
                return _Label199;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label199 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label197
        {
            get
            {
                return _Label197;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label197 = value;
            }
        }

        internal virtual System.Windows.Forms.TabPage TabPage11
        {
            get
            {
                return _TabPage11;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage11 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label73
        {
            get
            {
                return _Label73;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label73 = value;
            }
        }

        internal virtual System.Windows.Forms.TabPage TabPage12
        {
            get
            {
                return _TabPage12;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage12 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label277
        {
            get
            {
                return _Label277;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label277 = value;
            }
        }

        /// <summary>
        /// txtTotalTCS follows the same detach, store, attach sequence as txtTotal10AA, keeping
        /// txtTotalTCS_TextChanged on the current text box.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtTotalTCS
        {
            get
            {
                return _txtTotalTCS;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Capturing the delegate before touching the field means the same handler identity
                // is used both for removal from the old box and for addition to the new one.
                EventHandler obj = txtTotalTCS_TextChanged;
                TextBox _txtTotalTCS = this._txtTotalTCS;
                if (_txtTotalTCS != null)
                {
                    _txtTotalTCS.TextChanged -= obj;
                }

                // Storing between the two null checks is the needed order: moving this line above
                // the detach would lose the reference to the old box and leave its subscription in
                // place.
                this._txtTotalTCS = value;
                _txtTotalTCS = this._txtTotalTCS;
                if (_txtTotalTCS != null)
                {
                    _txtTotalTCS.TextChanged += obj;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label172
        {
            get
            {
                return _Label172;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label172 = value;
            }
        }

        /// <summary>
        /// Unlike txtTotalTCS just above, txtTotalAdvanceTax wires no handler, so edits in this box
        /// are not routed to the form by this property.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtTotalAdvanceTax
        {
            get
            {
                return _txtTotalAdvanceTax;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalAdvanceTax = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label109
        {
            get
            {
                return _Label109;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label109 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label196
        {
            get
            {
                return _Label196;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label196 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label74
        {
            get
            {
                return _Label74;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label74 = value;
            }
        }

        /// <summary>
        /// TabPage13 is a plain store; assigning a different page does not change which page a tab
        /// control is showing.
        /// </summary>
        internal virtual System.Windows.Forms.TabPage TabPage13
        {
            get
            {
                return _TabPage13;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage13 = value;
            }
        }

        /// <summary>
        /// cboTR stores the combo box only; no SelectedIndexChanged subscription is made here, in
        /// contrast with cboStatus.
        /// </summary>
        internal virtual System.Windows.Forms.ComboBox cboTR
        {
            get
            {
                return _cboTR;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboTR = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label219
        {
            get
            {
                return _Label219;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label219 = value;
            }
        }

        /// <summary>
        /// txtTotalTaxRefund is a plain store; replacing it attaches nothing, so code that must
        /// react to edits in this box has to subscribe on its own.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtTotalTaxRefund
        {
            get
            {
                return _txtTotalTaxRefund;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalTaxRefund = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label221
        {
            get
            {
                return _Label221;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label221 = value;
            }
        }

        /// <summary>
        /// txtTaxReliefAY uses the same plain pattern; the getter returns the stored reference
        /// unchanged, with no null check.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtTaxReliefAY
        {
            get
            {
                return _txtTaxReliefAY;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTaxReliefAY = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label218
        {
            get
            {
                return _Label218;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label218 = value;
            }
        }

        /// <summary>
        /// txtTxReliefUS90A and txtTotTaxOnFSI below store their text boxes without any handler, so
        /// their values only change through direct edits or assignments elsewhere.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtTxReliefUS90A
        {
            get
            {
                return _txtTxReliefUS90A;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTxReliefUS90A = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotTaxOnFSI
        {
            get
            {
                return _txtTotTaxOnFSI;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotTaxOnFSI = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label114
        {
            get
            {
                return _Label114;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label114 = value;
            }
        }

        /// <summary>
        /// txtTotIncDTANotAppl keeps txtTotIncDTANotAppl_TextChanged attached to the current text
        /// box through the same swap sequence.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtTotIncDTANotAppl
        {
            get
            {
                return _txtTotIncDTANotAppl;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Each set builds a fresh delegate; equality by method and target is what lets the
                // removal match the one added on a previous set.
                EventHandler obj = txtTotIncDTANotAppl_TextChanged;
                TextBox _txtTotIncDTANotAppl = this._txtTotIncDTANotAppl;
                if (_txtTotIncDTANotAppl != null)
                {
                    _txtTotIncDTANotAppl.TextChanged -= obj;
                }

                // If value is the control already stored, the detach above and the attach below
                // cancel out and the box keeps a single subscription.
                this._txtTotIncDTANotAppl = value;
                _txtTotIncDTANotAppl = this._txtTotIncDTANotAppl;
                if (_txtTotIncDTANotAppl != null)
                {
                    _txtTotIncDTANotAppl.TextChanged += obj;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label3
        {
            get
            {
                return _Label3;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label3 = value;
            }
        }

        /// <summary>
        /// txtTotIncDTAAppl pairs with txtTotIncDTANotAppl above: each wires its own TextChanged
        /// handler, named after its property, and each handler is moved independently when its
        /// control is replaced.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtTotIncDTAAppl
        {
            get
            {
                return _txtTotIncDTAAppl;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Without the -= step on the old control, repeated assignments of different boxes
                // would leave every earlier box still calling this handler.
                EventHandler obj = txtTotIncDTAAppl_TextChanged;
                TextBox _txtTotIncDTAAppl = this._txtTotIncDTAAppl;
                if (_txtTotIncDTAAppl != null)
                {
                    _txtTotIncDTAAppl.TextChanged -= obj;
                }

                this._txtTotIncDTAAppl = value;
                _txtTotIncDTAAppl = this._txtTotIncDTAAppl;
                if (_txtTotIncDTAAppl != null)
                {
                    _txtTotIncDTAAppl.TextChanged += obj;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label200
        {
            get
            {
                return _Label200;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label200 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label198
        {
            get
            {
                return _Label198;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label198 = value;
            }
        }

        internal virtual System.Windows.Forms.TabPage TabPage18
        {
            get
            {
                return _TabPage18;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage18 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label113
        {
            get
            {
                return _Label113;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label113 = value;
            }
        }

        internal virtual System.Windows.Forms.TabPage TabPage14
        {
            get
            {
                return _TabPage14;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage14 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label125
        {
            get
            {
                return _Label125;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label125 = value;
            }
        }

        /// <summary>
        /// cboStatus is the only combo box here whose setter wires an event, and it listens to
        /// SelectedIndexChanged rather than TextChanged.
        /// </summary>
        internal virtual System.Windows.Forms.ComboBox cboStatus
        {
            get
            {
                return _cboStatus;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The handler is stored as an EventHandler, the delegate type SelectedIndexChanged
                // expects.
                EventHandler obj = cboStatus_SelectedIndexChanged;
                ComboBox _cboStatus = this._cboStatus;
                if (_cboStatus != null)
                {
                    // Removing the handler from the outgoing combo box first prevents a selection
                    // change on a box this property no longer holds from reaching
                    // cboStatus_SelectedIndexChanged.
                    _cboStatus.SelectedIndexChanged -= obj;
                }

                // Assigning null here clears the property and, because the next check then fails,
                // leaves no combo box subscribed.
                this._cboStatus = value;
                _cboStatus = this._cboStatus;
                if (_cboStatus != null)
                {
                    // After this, exactly one subscription exists on the new combo box, even when
                    // the same box is assigned again, since the earlier -= removed the previous
                    // one.
                    _cboStatus.SelectedIndexChanged += obj;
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

        /// <summary>
        /// txtLLPIN only stores the text box; the property imposes no format or length on its
        /// contents.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtLLPIN
        {
            get
            {
                return _txtLLPIN;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtLLPIN = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label1
        {
            get
            {
                return _Label1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label1 = value;
            }
        }

        /// <summary>
        /// mskNoticeDate is a MaskedTextBox that this property only stores; no mask is set and no
        /// date is checked in the setter.
        /// </summary>
        internal virtual System.Windows.Forms.MaskedTextBox mskNoticeDate
        {
            get
            {
                return _mskNoticeDate;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _mskNoticeDate = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label203
        {
            get
            {
                return _Label203;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label203 = value;
            }
        }

        /// <summary>
        /// cboReturnCode, cboResStatus, cboReturnType and cboCountry each store their combo box
        /// without an event subscription, unlike cboStatus.
        /// </summary>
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

        internal virtual System.Windows.Forms.Label Label166
        {
            get
            {
                return _Label166;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label166 = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboResStatus
        {
            get
            {
                return _cboResStatus;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboResStatus = value;
            }
        }


        internal virtual System.Windows.Forms.Label Label27
        {
            get
            {
                return _Label27;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label27 = value;
            }
        }

        /// <summary>
        /// mskRetDate, like mskNoticeDate and mskDOB, is a plain stored MaskedTextBox, and the
        /// getter returns whatever was last assigned.
        /// </summary>
        internal virtual System.Windows.Forms.MaskedTextBox mskRetDate
        {
            get
            {
                return _mskRetDate;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _mskRetDate = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label26
        {
            get
            {
                return _Label26;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label26 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtReceiptNo
        {
            get
            {
                return _txtReceiptNo;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtReceiptNo = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label25
        {
            get
            {
                return _Label25;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label25 = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboReturnType
        {
            get
            {
                return _cboReturnType;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboReturnType = value;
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

        internal virtual System.Windows.Forms.Label Label22
        {
            get
            {
                return _Label22;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label22 = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboCountry
        {
            get
            {
                return _cboCountry;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboCountry = value;
            }
        }

        /// <summary>
        /// txtEmail2 stores the text box only; the setter does not validate the address typed into
        /// it.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtEmail2
        {
            get
            {
                return _txtEmail2;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtEmail2 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label192
        {
            get
            {
                return _Label192;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label192 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label191
        {
            get
            {
                return _Label191;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label191 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label190
        {
            get
            {
                return _Label190;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label190 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label4
        {
            get
            {
                return _Label4;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label4 = value;
            }
        }

        /// <summary>
        /// txtOrgName is a plain store, so the lock in its setter guards only the reference
        /// assignment, not later reads or writes of the box's Text.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtOrgName
        {
            get
            {
                return _txtOrgName;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtOrgName = value;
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

        /// <summary>
        /// txtMobileNo2 follows the plain pattern; nothing here restricts the characters or length
        /// entered.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtMobileNo2
        {
            get
            {
                return _txtMobileNo2;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtMobileNo2 = value;
            }
        }

        /// <summary>
        /// mskDOB only stores the masked box; the property neither validates nor parses the date
        /// text.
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

        /// <summary>
        /// txtOldName stores only; its Synchronized setter is serialised with every other property
        /// setter on this form, because all of them lock the same instance.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtOldName
        {
            get
            {
                return _txtOldName;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtOldName = value;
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
                // Label8, like every label property here, is stored plainly and has no event wired
                // in its setter.
                _Label8 = value;
            }
        }
    }
}
