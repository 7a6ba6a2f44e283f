/*
 * Holds the controls of a WinForms form: panels, a tab control and its pages, labels, text, combo
 * and masked input boxes, and a FarPoint spread grid with its sheet. Each control is exposed as an
 * internal virtual property backed by a field of the same name with a leading underscore. Most
 * setters only store the control they are given. The setters for ITRTab, sprProjectOrInstDtls and
 * cboReturnFurnished also move event subscriptions from the previously stored control to the new
 * one, so the form's handlers follow whichever instance is currently assigned. Every setter is
 * marked MethodImplOptions.Synchronized, while every getter returns its field without taking a
 * lock.
 */
namespace ElveTra
{
	public partial class frmITR7_24 : System.Windows.Forms.Form
	{
		/// <summary>
		/// This is the plain wrapper pattern most members below follow. The getter returns the
		/// field as it is, which is null until a control is assigned, and the setter stores
		/// whatever it is given without wiring any events.
		/// </summary>
		internal virtual System.Windows.Forms.Panel Panel1
		{
			get { return _Panel1; }
			// On an instance member, Synchronized locks on this form object for the length of the
			// setter, so two threads assigning controls at once are serialized. Reads through the
			// getter are not covered by that lock.
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Panel1 = value; }
		}
		internal virtual System.Windows.Forms.Panel Panel2
		{
			get { return _Panel2; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Panel2 = value; }
		}
		internal virtual System.Windows.Forms.Panel Panel4
		{
			get { return _Panel4; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Panel4 = value; }
		}
		/// <summary>
		/// When the tab control is replaced, handlers are taken off the old instance before being
		/// put on the new one. Without that step, the discarded control would keep raising
		/// ITRTab_Click and ITRTab_DrawItem on this form alongside the new one.
		/// </summary>
		internal virtual System.Windows.Forms.TabControl ITRTab
		{
			get { return _ITRTab; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set 
            {  
				// New delegate objects are built on every assignment, yet the later -= still
				// removes the earlier subscriptions. Delegates compare equal when they share the
				// same target and method, so these instances match the ones added by a previous
				// call.
				System.EventHandler clickHandler = new System.EventHandler(ITRTab_Click);
				// WinForms raises DrawItem on a TabControl only when its DrawMode is
				// OwnerDrawFixed, so this handler has an effect only if that mode is set on the
				// assigned control.
				System.Windows.Forms.DrawItemEventHandler drawItemHandler = new System.Windows.Forms.DrawItemEventHandler(ITRTab_DrawItem);
				System.Windows.Forms.TabControl tab = _ITRTab;
				// The null check covers the first assignment, when no control has been stored yet.
				// It also lets null be assigned without an exception being thrown.
				if (tab != null)
				{
					tab.Click -= clickHandler;
					tab.DrawItem -= drawItemHandler;
				}
				_ITRTab = value;
				tab = _ITRTab;
				// Assigning null leaves no subscription behind. Reassigning the same control
				// detaches and then reattaches it, so it ends up with one subscription per handler
				// rather than two.
				if (tab != null)
				{
					tab.Click += clickHandler;
					tab.DrawItem += drawItemHandler;
				}
            }
		}
		internal virtual System.Windows.Forms.TabPage TabPage1
		{
			get { return _TabPage1; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _TabPage1 = value; }
		}
		internal virtual System.Windows.Forms.TabPage TabPage2
		{
			get { return _TabPage2; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _TabPage2 = value; }
		}
		internal virtual System.Windows.Forms.Label Label20
		{
			get { return _Label20; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label20 = value; }
		}
		internal virtual System.Windows.Forms.TabPage TabPage4
		{
			get { return _TabPage4; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _TabPage4 = value; }
		}
		internal virtual System.Windows.Forms.TabPage TabPage5
		{
			get { return _TabPage5; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _TabPage5 = value; }
		}
		internal virtual System.Windows.Forms.TabPage TabPage6
		{
			get { return _TabPage6; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _TabPage6 = value; }
		}
        internal virtual System.Windows.Forms.TabPage TabPage7
        {
            get { return _TabPage7; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _TabPage7 = value; }
        }
        /// <summary>
        /// Like the combo boxes that follow, except cboReturnFurnished, this combo box has no
        /// handler wired here, so its selection changes trigger no logic through this property.
        /// </summary>
        internal virtual System.Windows.Forms.ComboBox cboCountry
		{
			get { return _cboCountry; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _cboCountry = value; }
		}
		internal virtual System.Windows.Forms.TextBox txtEmail2
		{
			get { return _txtEmail2; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _txtEmail2 = value; }
		}
		internal virtual System.Windows.Forms.Label Label192
		{
			get { return _Label192; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label192 = value; }
		}
		internal virtual System.Windows.Forms.Label Label190
		{
			get { return _Label190; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label190 = value; }
		}
		internal virtual System.Windows.Forms.Label Label3
		{
			get { return _Label3; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label3 = value; }
		}
		/// <summary>
		/// Text boxes such as this one are stored without any validation or event hook. Whatever
		/// the user types is read from the control's Text by other code when needed.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtAssesseeName
		{
			get { return _txtAssesseeName; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _txtAssesseeName = value; }
		}
		internal virtual System.Windows.Forms.Label Label4
		{
			get { return _Label4; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label4 = value; }
		}
		internal virtual System.Windows.Forms.TextBox txtMobileNo2
		{
			get { return _txtMobileNo2; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _txtMobileNo2 = value; }
		}
		internal virtual System.Windows.Forms.Label Label5
		{
			get { return _Label5; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label5 = value; }
		}
		internal virtual System.Windows.Forms.Label Label7
		{
			get { return _Label7; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label7 = value; }
		}
		internal virtual System.Windows.Forms.ComboBox cboStatus
		{
			get { return _cboStatus; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _cboStatus = value; }
		}
		internal virtual System.Windows.Forms.Label Label8
		{
			get { return _Label8; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label8 = value; }
		}
		/// <summary>
		/// No handler is attached in this setter, so any checks on what is typed here cannot run
		/// through property assignment.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtPAN
		{
			get { return _txtPAN; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _txtPAN = value; }
		}
		internal virtual System.Windows.Forms.Label Label9
		{
			get { return _Label9; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label9 = value; }
		}
		internal virtual System.Windows.Forms.TextBox txtAddress1
		{
			get { return _txtAddress1; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _txtAddress1 = value; }
		}
		internal virtual System.Windows.Forms.Label Label10
		{
			get { return _Label10; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label10 = value; }
		}
		internal virtual System.Windows.Forms.TextBox txtAddress2
		{
			get { return _txtAddress2; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _txtAddress2 = value; }
		}
		internal virtual System.Windows.Forms.Label Label11
		{
			get { return _Label11; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label11 = value; }
		}
		internal virtual System.Windows.Forms.TextBox txtAddress3
		{
			get { return _txtAddress3; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _txtAddress3 = value; }
		}
		/// <summary>
		/// Like txtAddress1 to txtAddress3, this box is stored independently; nothing here ties the
		/// four address boxes together or enforces an order of filling them.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtAddress4
		{
			get { return _txtAddress4; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _txtAddress4 = value; }
		}
		internal virtual System.Windows.Forms.Label Label12
		{
			get { return _Label12; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label12 = value; }
		}
		internal virtual System.Windows.Forms.Label Label13
		{
			get { return _Label13; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label13 = value; }
		}
		internal virtual System.Windows.Forms.ComboBox cboState
		{
			get { return _cboState; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _cboState = value; }
		}
		internal virtual System.Windows.Forms.TextBox txtCity
		{
			get { return _txtCity; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _txtCity = value; }
		}
		internal virtual System.Windows.Forms.Label Label14
		{
			get { return _Label14; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label14 = value; }
		}
		internal virtual System.Windows.Forms.Label Label15
		{
			get { return _Label15; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label15 = value; }
		}
		/// <summary>
		/// This box follows the plain pattern; since no length or character limit is set in this
		/// setter, any such constraint lives on the control's own settings.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtPIN
		{
			get { return _txtPIN; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _txtPIN = value; }
		}
		internal virtual System.Windows.Forms.Label Label17
		{
			get { return _Label17; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label17 = value; }
		}
		internal virtual System.Windows.Forms.Label Label18
		{
			get { return _Label18; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label18 = value; }
		}
		internal virtual System.Windows.Forms.TextBox txtEmail1
		{
			get { return _txtEmail1; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _txtEmail1 = value; }
		}
		internal virtual System.Windows.Forms.Label Label16
		{
			get { return _Label16; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label16 = value; }
		}
		internal virtual System.Windows.Forms.TextBox txtSTDCode
		{
			get { return _txtSTDCode; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _txtSTDCode = value; }
		}
		internal virtual System.Windows.Forms.TextBox txtMobileNo1
		{
			get { return _txtMobileNo1; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _txtMobileNo1 = value; }
		}
		internal virtual System.Windows.Forms.TextBox txtPhoneNo
		{
			get { return _txtPhoneNo; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _txtPhoneNo = value; }
		}
		internal virtual System.Windows.Forms.Label Label19
		{
			get { return _Label19; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label19 = value; }
		}
		/// <summary>
		/// This is a MaskedTextBox rather than a TextBox, but the property performs no conversion.
		/// Callers still read its Text and parse it themselves, and an unfilled mask yields a
		/// partial string rather than a date.
		/// </summary>
		internal virtual System.Windows.Forms.MaskedTextBox mskDOB
		{
			get { return _mskDOB; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _mskDOB = value; }
		}
		internal virtual System.Windows.Forms.Label Label6
		{
			get { return _Label6; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label6 = value; }
		}
		/// <summary>
		/// The grid is wired to handlers named for sprAuditSec and to its own ComboCloseUp handler.
		/// All of them are removed from the previous grid before the new grid is stored, so
		/// swapping grids never leaves the old one sending events to this form.
		/// </summary>
		internal virtual FarPoint.Win.Spread.FpSpread sprProjectOrInstDtls
		{
			get { return _sprProjectOrInstDtls; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set 
            {  
				FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprAuditSec_Advance);
				FarPoint.Win.Spread.AdvanceEventHandler advanceHandler2 = new FarPoint.Win.Spread.AdvanceEventHandler(sprAuditSec_Advance);
				System.Windows.Forms.MouseEventHandler mouseDownHandler = new System.Windows.Forms.MouseEventHandler(sprAuditSec_MouseDown);
				System.Windows.Forms.MouseEventHandler mouseDownHandler2 = new System.Windows.Forms.MouseEventHandler(sprAuditSec_MouseDown);
				System.EventHandler enterHandler = new System.EventHandler(sprAuditSec_Enter);
				System.EventHandler leaveHandler = new System.EventHandler(sprAuditSec_Leave);
				// ComboCloseUp is a FarPoint event with an EditorNotifyEventHandler signature, so
				// the handler receives an EditorNotifyEventArgs describing the cell whose editor
				// raised it.
				FarPoint.Win.Spread.EditorNotifyEventHandler comboCloseUpHandler = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprProjectOrInstDtls_ComboCloseUp);
				FarPoint.Win.Spread.FpSpread spread = _sprProjectOrInstDtls;
				if (spread != null)
				{
					// Each -= removes one matching subscription. The paired removals here
					// therefore undo the paired additions made when the previous grid was
					// assigned, leaving the old grid with none of these handlers.
					spread.Advance -= advanceHandler;
					spread.Advance -= advanceHandler2;
					((System.Windows.Forms.Control)spread).MouseDown -= mouseDownHandler;
					((System.Windows.Forms.Control)spread).MouseDown -= mouseDownHandler2;
					((System.Windows.Forms.Control)spread).Enter -= enterHandler;
					((System.Windows.Forms.Control)spread).Leave -= leaveHandler;
					spread.ComboCloseUp -= comboCloseUpHandler;
				}
				_sprProjectOrInstDtls = value;
				spread = _sprProjectOrInstDtls;
				// Enter and Leave fire as focus moves into and out of the grid. The form's
				// handlers for them therefore react only to the grid that is currently assigned,
				// not to any grid that was replaced.
				if (spread != null)
				{
					spread.Advance += advanceHandler;
					spread.Advance += advanceHandler2;
					((System.Windows.Forms.Control)spread).MouseDown += mouseDownHandler;
					((System.Windows.Forms.Control)spread).MouseDown += mouseDownHandler2;
					((System.Windows.Forms.Control)spread).Enter += enterHandler;
					((System.Windows.Forms.Control)spread).Leave += leaveHandler;
					spread.ComboCloseUp += comboCloseUpHandler;
				}
            }
		}
		/// <summary>
		/// The sheet view is stored separately from the grid, and nothing here checks that it
		/// belongs to sprProjectOrInstDtls. Both must be assigned consistently by whoever builds
		/// the form.
		/// </summary>
		internal virtual FarPoint.Win.Spread.SheetView sprProjectOrInstDtls_Sheet1
		{
			get { return _sprProjectOrInstDtls_Sheet1; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _sprProjectOrInstDtls_Sheet1 = value; }
		}
		internal virtual System.Windows.Forms.Label Label21
		{
			get { return _Label21; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label21 = value; }
		}
		internal virtual System.Windows.Forms.Label Label65
		{
			get { return _Label65; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label65 = value; }
		}
		internal virtual System.Windows.Forms.Label Label61
		{
			get { return _Label61; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label61 = value; }
		}
		internal virtual System.Windows.Forms.Label Label28
		{
			get { return _Label28; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label28 = value; }
		}
		internal virtual System.Windows.Forms.Label Label27
		{
			get { return _Label27; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label27 = value; }
		}
		internal virtual System.Windows.Forms.Label Label26
		{
			get { return _Label26; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label26 = value; }
		}
		internal virtual System.Windows.Forms.Label Label24
		{
			get { return _Label24; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label24 = value; }
		}
		internal virtual System.Windows.Forms.Label Label23
		{
			get { return _Label23; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label23 = value; }
		}
		internal virtual System.Windows.Forms.Label Label22
		{
			get { return _Label22; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label22 = value; }
		}
		internal virtual System.Windows.Forms.Label Label74
		{
			get { return _Label74; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label74 = value; }
		}
		/// <summary>
		/// This combo box follows the plain pattern; its items and selection are set and read by
		/// other code, and assigning the control does not fill it.
		/// </summary>
		internal virtual System.Windows.Forms.ComboBox cboReturnCode
		{
			get { return _cboReturnCode; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _cboReturnCode = value; }
		}
		/// <summary>
		/// Among the combo boxes in this file, this is the only one whose setter wires a handler.
		/// The same detach-then-attach order as ITRTab keeps exactly one subscription on whichever
		/// combo box is stored.
		/// </summary>
		internal virtual System.Windows.Forms.ComboBox cboReturnFurnished
		{
			get { return _cboReturnFurnished; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set 
            {  
				// SelectedIndexChanged also fires when code changes SelectedIndex, including
				// setting it to -1. The handler therefore runs for programmatic changes as well as
				// for choices the user makes.
				System.EventHandler selectedIndexChangedHandler = new System.EventHandler(cboReturnFurnished_SelectedIndexChanged);
				System.Windows.Forms.ComboBox combo = _cboReturnFurnished;
				if (combo != null)
				{
					combo.SelectedIndexChanged -= selectedIndexChangedHandler;
				}
				_cboReturnFurnished = value;
				combo = _cboReturnFurnished;
				// The handler is attached only after the new combo box is stored. If that combo
				// box already has a selection, no event is raised for it until the index changes
				// again.
				if (combo != null)
				{
					combo.SelectedIndexChanged += selectedIndexChangedHandler;
				}
            }
		}
		/// <summary>
		/// This is a plain text box with no wiring; it is not enabled or disabled here, even though
		/// it sits next to the return combo boxes.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtOrgAckNo
		{
			get { return _txtOrgAckNo; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _txtOrgAckNo = value; }
		}
		internal virtual System.Windows.Forms.ComboBox cboReturnType
		{
			get { return _cboReturnType; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _cboReturnType = value; }
		}
		/// <summary>
		/// Like mskDOB, this masked box and mskNoticeDate below are exposed without conversion, so
		/// both dates are parsed from Text by the code that reads them.
		/// </summary>
		internal virtual System.Windows.Forms.MaskedTextBox mskRetDate
		{
			get { return _mskRetDate; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _mskRetDate = value; }
		}
		internal virtual System.Windows.Forms.MaskedTextBox mskNoticeDate
		{
			get { return _mskNoticeDate; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _mskNoticeDate = value; }
		}
		internal virtual System.Windows.Forms.ComboBox cboResStatus
		{
			get { return _cboResStatus; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _cboResStatus = value; }
		}
		/// <summary>
		/// This combo box and cboFSI below follow the plain pattern, so their selections are read
		/// directly from the controls when needed.
		/// </summary>
		internal virtual System.Windows.Forms.ComboBox cboCapacityReprYesNo
		{
			get { return _cboCapacityReprYesNo; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _cboCapacityReprYesNo = value; }
		}
		internal virtual System.Windows.Forms.ComboBox cboFSI
		{
			get { return _cboFSI; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _cboFSI = value; }
		}
		/// <summary>
		/// Despite its prefix, this property is typed as a plain TextBox. Masked-box members such
		/// as MaskCompleted are therefore not available through it, and its Text carries no mask.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox mskReprPAN
		{
			get { return _mskReprPAN; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _mskReprPAN = value; }
		}
    }

}
