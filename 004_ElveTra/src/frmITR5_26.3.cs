/*
 * Exposes the form's controls through properties backed by private fields, so that assigning a
 * control both stores it and, for controls with event handlers, moves those handlers from the old
 * instance to the new one. Each setter carries MethodImplOptions.Synchronized, so an assignment
 * holds the lock on this form instance, while each getter reads its field without locking. The
 * spread grids sprManagingCompany, sprMemberInfo, sprBusinessActivity, sprSchICDS and sprPTI get
 * Advance, Change, mouse and similar handlers here, while their SheetView properties and sprSec160
 * are plain storage. Several text boxes, a combo box, a picture box and two labels route
 * TextChanged, SelectedIndexChanged or Click to handler methods of this form, and two text boxes
 * use handlers named after other controls.
 */
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR5_26 : Form
    {
        /// <summary>
        /// Plain wrapper: the setter only stores the label, so the getter returns whatever was last
        /// assigned and is null until then, and no events are attached.
        /// </summary>
        internal virtual Label Label293
        {
            get => _Label293;
            // Synchronized on an instance member locks on the form object itself, so two threads
            // assigning controls at once run one after the other; reads through the getter take no
            // lock.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label293 = value;
        }

        internal virtual Label Label294
        {
            get => _Label294;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label294 = value;
        }

        internal virtual TextBox txtAuditorNameProprietorshipFirm
        {
            get => _txtAuditorNameProprietorshipFirm;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _txtAuditorNameProprietorshipFirm = value;
        }

        /// <summary>
        /// The setter keeps SelectedIndexChanged wired to whichever combo box is currently stored,
        /// so code that swaps the control never has to rewire the event by hand.
        /// </summary>
        internal virtual ComboBox cboSec44ABabYesNo
        {
            get => _cboSec44ABabYesNo;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Detaching from the old combo box first stops it from still calling the handler
                // once it has been replaced. Reassigning the same instance first removes and then
                // re-adds the handler, so it stays subscribed exactly once instead of twice.
                if (_cboSec44ABabYesNo != null)
                {
                    _cboSec44ABabYesNo.SelectedIndexChanged -= cboSec44ABabYesNo_SelectedIndexChanged;
                }

                _cboSec44ABabYesNo = value;
                // Assigning null clears the field and leaves no handler attached to anything.
                if (_cboSec44ABabYesNo != null)
                {
                    _cboSec44ABabYesNo.SelectedIndexChanged += cboSec44ABabYesNo_SelectedIndexChanged;
                }
            }
        }

        internal virtual Label Label295
        {
            get => _Label295;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label295 = value;
        }

        /// <summary>
        /// Despite its prefix this is a plain TextBox with no input mask, and its setter wires no
        /// events.
        /// </summary>
        internal virtual TextBox mskAuditorPAN
        {
            get => _mskAuditorPAN;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _mskAuditorPAN = value;
        }

        internal virtual Label Label296
        {
            get => _Label296;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label296 = value;
        }

        /// <summary>
        /// A MaskedTextBox with no events wired, so anything entered here has to be read from the
        /// control directly.
        /// </summary>
        internal virtual MaskedTextBox mskFurnishingDate
        {
            get => _mskFurnishingDate;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _mskFurnishingDate = value;
        }

        internal virtual Label Label72
        {
            get => _Label72;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label72 = value;
        }

        /// <summary>
        /// Plain storage for the text box; nothing in this setter reacts to its text changing.
        /// </summary>
        internal virtual TextBox txtTotalRenumeration
        {
            get => _txtTotalRenumeration;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _txtTotalRenumeration = value;
        }

        /// <summary>
        /// Three handlers follow the grid: Advance and Change are FpSpread events, while MouseDown
        /// is the Windows Forms mouse event.
        /// </summary>
        internal virtual FpSpread sprManagingCompany
        {
            get => _sprManagingCompany;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_sprManagingCompany != null)
                {
                    // The removals must mirror the additions below one for one; a handler added
                    // there without a matching removal here would stay on a replaced grid and keep
                    // firing for it.
                    _sprManagingCompany.Advance -= sprManagingCompany_Advance;
                    ((Control)_sprManagingCompany).MouseDown -= sprManagingCompany_MouseDown;
                    _sprManagingCompany.Change -= sprManagingCompany_Change;
                }

                // The order is detach, store, attach: storing before detaching would lose the only
                // reference to the old grid and leave its handlers attached.
                _sprManagingCompany = value;
                if (_sprManagingCompany != null)
                {
                    _sprManagingCompany.Advance += sprManagingCompany_Advance;
                    ((Control)_sprManagingCompany).MouseDown += sprManagingCompany_MouseDown;
                    _sprManagingCompany.Change += sprManagingCompany_Change;
                }
            }
        }

        /// <summary>
        /// Setting this only swaps the stored SheetView reference; it does not change the sheets
        /// held by sprManagingCompany.
        /// </summary>
        internal virtual SheetView sprManagingCompany_Sheet1
        {
            get => _sprManagingCompany_Sheet1;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _sprManagingCompany_Sheet1 = value;
        }

        /// <summary>
        /// Stored without handlers, so changing its selection triggers nothing through this
        /// property.
        /// </summary>
        internal virtual ComboBox cboIncFrmMemberOfAop
        {
            get => _cboIncFrmMemberOfAop;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _cboIncFrmMemberOfAop = value;
        }

        /// <summary>
        /// Each edit to the masked box, typed or set in code, raises TextChanged and runs
        /// mskShareAOP_TextChanged on the currently stored control.
        /// </summary>
        internal virtual MaskedTextBox mskShareAOP
        {
            get => _mskShareAOP;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_mskShareAOP != null)
                {
                    _mskShareAOP.TextChanged -= mskShareAOP_TextChanged;
                }

                _mskShareAOP = value;
                if (_mskShareAOP != null)
                {
                    _mskShareAOP.TextChanged += mskShareAOP_TextChanged;
                }
            }
        }

        /// <summary>
        /// Plain storage; no selection handler is wired.
        /// </summary>
        internal virtual ComboBox cboForeignCompany
        {
            get => _cboForeignCompany;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _cboForeignCompany = value;
        }

        /// <summary>
        /// Plain storage; no selection handler is wired.
        /// </summary>
        internal virtual ComboBox cboMemberChange
        {
            get => _cboMemberChange;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _cboMemberChange = value;
        }

        /// <summary>
        /// This grid carries the most handlers in the file: Change and Advance from the spread
        /// control, plus Enter, Leave and MouseDown through Control, so focus moving into and out
        /// of the grid is observed as well as edits.
        /// </summary>
        internal virtual FpSpread sprMemberInfo
        {
            get => _sprMemberInfo;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_sprMemberInfo != null)
                {
                    // Five handlers come off here and the same five go back on below; keeping both
                    // lists equal is what lets the grid be replaced without stale or doubled
                    // subscriptions.
                    _sprMemberInfo.Change -= sprMemberInfo_Change;
                    _sprMemberInfo.Advance -= sprMemberInfo_Advance;
                    ((Control)_sprMemberInfo).Enter -= sprMemberInfo_Enter;
                    ((Control)_sprMemberInfo).Leave -= sprMemberInfo_Leave;
                    ((Control)_sprMemberInfo).MouseDown -= sprMemberInfo_MouseDown;
                }

                // The field changes only after every old subscription is gone, so the old grid can
                // no longer call into this form.
                _sprMemberInfo = value;
                if (_sprMemberInfo != null)
                {
                    _sprMemberInfo.Change += sprMemberInfo_Change;
                    _sprMemberInfo.Advance += sprMemberInfo_Advance;
                    ((Control)_sprMemberInfo).Enter += sprMemberInfo_Enter;
                    ((Control)_sprMemberInfo).Leave += sprMemberInfo_Leave;
                    ((Control)_sprMemberInfo).MouseDown += sprMemberInfo_MouseDown;
                }
            }
        }

        /// <summary>
        /// Plain storage for the member grid's sheet; the setter wires nothing.
        /// </summary>
        internal virtual SheetView sprMemberInfo_Sheet1
        {
            get => _sprMemberInfo_Sheet1;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _sprMemberInfo_Sheet1 = value;
        }

        internal virtual Label Label299
        {
            get => _Label299;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label299 = value;
        }

        internal virtual Label Label300
        {
            get => _Label300;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label300 = value;
        }

        internal virtual Label Label301
        {
            get => _Label301;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label301 = value;
        }

        internal virtual Label Label302
        {
            get => _Label302;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label302 = value;
        }

        internal virtual Label Label303
        {
            get => _Label303;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label303 = value;
        }

        internal virtual Label Label304
        {
            get => _Label304;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label304 = value;
        }

        /// <summary>
        /// ComboCloseUp fires when a combo cell's drop-down closes, and is wired here alongside
        /// MouseDown and Advance.
        /// </summary>
        internal virtual FpSpread sprBusinessActivity
        {
            get => _sprBusinessActivity;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_sprBusinessActivity != null)
                {
                    // Removal uses the same three handlers that the attach step adds, in matching
                    // form: ComboCloseUp and Advance on the spread, MouseDown through Control.
                    _sprBusinessActivity.ComboCloseUp -= sprBusinessActivity_ComboCloseUp;
                    ((Control)_sprBusinessActivity).MouseDown -= sprBusinessActivity_MouseDown;
                    _sprBusinessActivity.Advance -= sprBusinessActivity_Advance;
                }

                _sprBusinessActivity = value;
                if (_sprBusinessActivity != null)
                {
                    _sprBusinessActivity.ComboCloseUp += sprBusinessActivity_ComboCloseUp;
                    ((Control)_sprBusinessActivity).MouseDown += sprBusinessActivity_MouseDown;
                    _sprBusinessActivity.Advance += sprBusinessActivity_Advance;
                }
            }
        }

        /// <summary>
        /// Plain storage for the business-activity grid's sheet.
        /// </summary>
        internal virtual SheetView sprBusinessActivity_Sheet1
        {
            get => _sprBusinessActivity_Sheet1;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _sprBusinessActivity_Sheet1 = value;
        }

        internal virtual Label Label305
        {
            get => _Label305;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label305 = value;
        }

        internal virtual Label Label306
        {
            get => _Label306;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label306 = value;
        }

        internal virtual Label Label349
        {
            get => _Label349;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label349 = value;
        }

        /// <summary>
        /// The picture box acts as a button: its Click goes to PicDSC_Click for whichever instance
        /// is stored.
        /// </summary>
        internal virtual PictureBox PicDSC
        {
            get => _PicDSC;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_PicDSC != null)
                {
                    _PicDSC.Click -= PicDSC_Click;
                }

                _PicDSC = value;
                if (_PicDSC != null)
                {
                    _PicDSC.Click += PicDSC_Click;
                }
            }
        }

        /// <summary>
        /// Unlike the other labels in this file, this one is clickable, with Click wired to
        /// Label351_Click.
        /// </summary>
        internal virtual Label Label351
        {
            get => _Label351;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_Label351 != null)
                {
                    _Label351.Click -= Label351_Click;
                }

                _Label351 = value;
                if (_Label351 != null)
                {
                    _Label351.Click += Label351_Click;
                }
            }
        }

        internal virtual Label Label353
        {
            get => _Label353;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label353 = value;
        }

        /// <summary>
        /// Change, Advance and MouseDown follow the grid; the pattern matches sprManagingCompany's,
        /// with the handlers listed in a different order.
        /// </summary>
        internal virtual FpSpread sprSchICDS
        {
            get => _sprSchICDS;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_sprSchICDS != null)
                {
                    // Without these removals, replacing the grid would leave the old one still
                    // calling sprSchICDS_Change and the other two handlers.
                    _sprSchICDS.Change -= sprSchICDS_Change;
                    _sprSchICDS.Advance -= sprSchICDS_Advance;
                    ((Control)_sprSchICDS).MouseDown -= sprSchICDS_MouseDown;
                }

                _sprSchICDS = value;
                if (_sprSchICDS != null)
                {
                    _sprSchICDS.Change += sprSchICDS_Change;
                    _sprSchICDS.Advance += sprSchICDS_Advance;
                    ((Control)_sprSchICDS).MouseDown += sprSchICDS_MouseDown;
                }
            }
        }

        /// <summary>
        /// Plain storage for the grid's sheet.
        /// </summary>
        internal virtual SheetView sprSchICDS_Sheet1
        {
            get => _sprSchICDS_Sheet1;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _sprSchICDS_Sheet1 = value;
        }

        internal virtual Label Label71
        {
            get => _Label71;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label71 = value;
        }

        /// <summary>
        /// Plain storage; no text-change handler is attached here.
        /// </summary>
        internal virtual TextBox txtSchPTIIncome
        {
            get => _txtSchPTIIncome;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _txtSchPTIIncome = value;
        }

        /// <summary>
        /// Plain storage; no text-change handler is attached here.
        /// </summary>
        internal virtual TextBox txtSchPTITDS
        {
            get => _txtSchPTITDS;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _txtSchPTITDS = value;
        }

        /// <summary>
        /// The only grid here that also tracks MouseMove, so sprPTI_MouseMove runs on every pointer
        /// movement over it, not just on clicks.
        /// </summary>
        internal virtual FpSpread sprPTI
        {
            get => _sprPTI;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_sprPTI != null)
                {
                    // Four handlers are removed and the same four are re-added below; a new event
                    // on this grid needs a line in both places.
                    _sprPTI.Advance -= sprPTI_Advance;
                    _sprPTI.Change -= sprPTI_Change;
                    ((Control)_sprPTI).MouseDown -= sprPTI_MouseDown;
                    ((Control)_sprPTI).MouseMove -= sprPTI_MouseMove;
                }

                _sprPTI = value;
                if (_sprPTI != null)
                {
                    _sprPTI.Advance += sprPTI_Advance;
                    _sprPTI.Change += sprPTI_Change;
                    ((Control)_sprPTI).MouseDown += sprPTI_MouseDown;
                    ((Control)_sprPTI).MouseMove += sprPTI_MouseMove;
                }
            }
        }

        /// <summary>
        /// Plain storage for the grid's sheet.
        /// </summary>
        internal virtual SheetView sprPTI_Sheet1
        {
            get => _sprPTI_Sheet1;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _sprPTI_Sheet1 = value;
        }

        internal virtual Label Label177
        {
            get => _Label177;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label177 = value;
        }

        internal virtual Label Label287
        {
            get => _Label287;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label287 = value;
        }

        internal virtual Label Label286
        {
            get => _Label286;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label286 = value;
        }

        internal virtual Label Label279
        {
            get => _Label279;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label279 = value;
        }

        internal virtual Label Label289
        {
            get => _Label289;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label289 = value;
        }

        internal virtual Label Label282
        {
            get => _Label282;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label282 = value;
        }

        internal virtual Label Label281
        {
            get => _Label281;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label281 = value;
        }

        internal virtual Label Label280
        {
            get => _Label280;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label280 = value;
        }

        internal virtual Label Label283
        {
            get => _Label283;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label283 = value;
        }

        internal virtual Label Label284
        {
            get => _Label284;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label284 = value;
        }

        /// <summary>
        /// A clickable label: Click goes to lblDITLogin_Click on the currently stored label.
        /// </summary>
        internal virtual Label lblDITLogin
        {
            get => _lblDITLogin;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_lblDITLogin != null)
                {
                    _lblDITLogin.Click -= lblDITLogin_Click;
                }

                _lblDITLogin = value;
                if (_lblDITLogin != null)
                {
                    _lblDITLogin.Click += lblDITLogin_Click;
                }
            }
        }

        /// <summary>
        /// Unlike the other grids, this setter only stores the grid and wires no events, so edits
        /// in it trigger nothing through this property.
        /// </summary>
        internal virtual FpSpread sprSec160
        {
            get => _sprSec160;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _sprSec160 = value;
        }

        /// <summary>
        /// Plain storage for the grid's sheet.
        /// </summary>
        internal virtual SheetView sprSec160_Sheet1
        {
            get => _sprSec160_Sheet1;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _sprSec160_Sheet1 = value;
        }

        internal virtual Label Label355
        {
            get => _Label355;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label355 = value;
        }

        internal virtual Label Label356
        {
            get => _Label356;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label356 = value;
        }

        /// <summary>
        /// TextChanged here goes to txtPGFromBusiness_TextChanged, a handler named for another
        /// control, so editing this box runs that same method.
        /// </summary>
        internal virtual TextBox txtBP115BBF
        {
            get => _txtBP115BBF;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtBP115BBF != null)
                {
                    // The handler removed here must be the same one added below; if the wired
                    // handler is renamed, both lines have to change together.
                    _txtBP115BBF.TextChanged -= txtPGFromBusiness_TextChanged;
                }

                _txtBP115BBF = value;
                if (_txtBP115BBF != null)
                {
                    _txtBP115BBF.TextChanged += txtPGFromBusiness_TextChanged;
                }
            }
        }

        internal virtual Label Label357
        {
            get => _Label357;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label357 = value;
        }

        /// <summary>
        /// TextChanged here goes to txtTaxPayableOnTotalIncome_TextChanged, so any change to the
        /// surcharge text reruns that handler too.
        /// </summary>
        internal virtual TextBox txtTotSurcharge
        {
            get => _txtTotSurcharge;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtTotSurcharge != null)
                {
                    // For example, assigning a new text box detaches the handler from the previous
                    // one, so typing in the old box stops triggering the recalculation, and only
                    // the new box's text changes reach it.
                    _txtTotSurcharge.TextChanged -= txtTaxPayableOnTotalIncome_TextChanged;
                }

                _txtTotSurcharge = value;
                if (_txtTotSurcharge != null)
                {
                    _txtTotSurcharge.TextChanged += txtTaxPayableOnTotalIncome_TextChanged;
                }
            }
        }
    }
}
