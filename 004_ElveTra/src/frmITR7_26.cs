/*
 * Holds this form's controls as private fields, each exposed through an internal virtual property
 * whose setter is Synchronized. Most setters only store the control. Three setters also move event
 * subscriptions: ITRTab (Click, DrawItem), sprProjectOrInstDtls (five grid events) and
 * cboReturnFurnished (SelectedIndexChanged). Each of these detaches its handlers from the control
 * being replaced before the field changes and attaches them to the new control afterwards, so only
 * the control the property currently holds is wired to the form. Controls have to be assigned
 * through these properties, because writing a backing field directly skips that wiring.
 */
namespace ElveTra
{
	using System;
	using System.Runtime.CompilerServices;
	using System.Windows.Forms;
	using FarPoint.Win.Spread;
	using Microsoft.VisualBasic;
	using Microsoft.VisualBasic.CompilerServices;

	public partial class frmITR7_26 : System.Windows.Forms.Form
	{
		/// <summary>
		/// Backing field for Panel1. The same pairing of a private underscore field with an
		/// internal virtual property repeats for every control below, and any code that writes the
		/// field directly bypasses the setter.
		/// </summary>
		private System.Windows.Forms.Panel _Panel1;

		/// <summary>
		/// Internal and virtual, so code in this assembly can read or replace the panel and a
		/// derived form can override the accessor. The getter reads the field without taking any
		/// lock.
		/// </summary>
		internal virtual System.Windows.Forms.Panel Panel1
		{
			get
			{
				return _Panel1;
			}
			// Synchronized on an instance member locks on the form object for the whole setter, so
			// two threads assigning controls on the same form run one after the other. It does not
			// guard reads made through the getter.
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Panel1 = value;
			}
		}
		private System.Windows.Forms.Panel _Panel2;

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
		private System.Windows.Forms.Panel _Panel4;

		internal virtual System.Windows.Forms.Panel Panel4
		{
			get
			{
				return _Panel4;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Panel4 = value;
			}
		}
		/// <summary>
		/// Holds the tab control whose Click and DrawItem events are routed to this form. It stays
		/// null until the property is first assigned, and becomes null again if null is assigned.
		/// </summary>
		private System.Windows.Forms.TabControl _ITRTab;

		internal virtual System.Windows.Forms.TabControl ITRTab
		{
			get
			{
				return _ITRTab;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// The DrawItem handler is bound once to a local delegate, which the detach and
				// attach blocks both use. Event removal matches delegates by target and method, so
				// the method-group form used for Click unsubscribes correctly too.
				System.Windows.Forms.DrawItemEventHandler obj = ITRTab_DrawItem;
				// On the first assignment no tab control is stored yet, so this check skips
				// unsubscribing.
				if (_ITRTab != null)
				{
					// Handlers come off the old control before the field changes, so a replaced
					// tab control no longer raises events into this form. Assigning the same
					// control again removes and then re-adds, which leaves one subscription per
					// event rather than two.
					_ITRTab.Click -= ITRTab_Click;
					_ITRTab.DrawItem -= obj;
				}

				_ITRTab = value;
				// When null is assigned, the field stays empty and nothing is attached, which
				// leaves the form detached from every tab control.
				if (_ITRTab != null)
				{
					// Attaching DrawItem does not by itself make the tab control owner-drawn.
					// DrawItem is raised only when the control's DrawMode is OwnerDrawFixed, and
					// this setter leaves DrawMode unchanged.
					_ITRTab.Click += ITRTab_Click;
					_ITRTab.DrawItem += obj;
				}
			}
		}
		private System.Windows.Forms.TabPage _TabPage1;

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
		private System.Windows.Forms.TabPage _TabPage2;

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
		private System.Windows.Forms.Label _Label20;

		internal virtual System.Windows.Forms.Label Label20
		{
			get
			{
				return _Label20;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label20 = value;
			}
		}
		/// <summary>
		/// Storing a tab page here does not add it to ITRTab's TabPages. This setter, like those of
		/// the other pages, only keeps the reference.
		/// </summary>
		private System.Windows.Forms.TabPage _TabPage4;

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
		private System.Windows.Forms.TabPage _TabPage5;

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
		private System.Windows.Forms.TabPage _TabPage6;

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
		private System.Windows.Forms.TabPage _TabPage7;

		internal virtual System.Windows.Forms.TabPage TabPage7
		{
			get
			{
				return _TabPage7;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TabPage7 = value;
			}
		}
		/// <summary>
		/// Unlike cboReturnFurnished, this combo box's setter attaches no handler, so a selection
		/// change raises nothing into the form through this property.
		/// </summary>
		private System.Windows.Forms.ComboBox _cboCountry;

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
		private System.Windows.Forms.TextBox _txtEmail2;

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
		private System.Windows.Forms.Label _Label192;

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
		private System.Windows.Forms.Label _Label190;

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
		private System.Windows.Forms.Label _Label3;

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
		/// A plain TextBox with no handlers attached, so the form learns of its text only when some
		/// code reads Text.
		/// </summary>
		private System.Windows.Forms.TextBox _txtAssesseeName;

		internal virtual System.Windows.Forms.TextBox txtAssesseeName
		{
			get
			{
				return _txtAssesseeName;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtAssesseeName = value;
			}
		}
		private System.Windows.Forms.Label _Label4;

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
		private System.Windows.Forms.TextBox _txtMobileNo2;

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
		private System.Windows.Forms.Label _Label5;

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
		private System.Windows.Forms.Label _Label7;

		internal virtual System.Windows.Forms.Label Label7
		{
			get
			{
				return _Label7;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label7 = value;
			}
		}
		private System.Windows.Forms.ComboBox _cboStatus;

		internal virtual System.Windows.Forms.ComboBox cboStatus
		{
			get
			{
				return _cboStatus;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cboStatus = value;
			}
		}
		private System.Windows.Forms.Label _Label8;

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
		/// An ordinary TextBox. Nothing in the property or the control type restricts the
		/// characters or length typed here.
		/// </summary>
		private System.Windows.Forms.TextBox _txtPAN;

		internal virtual System.Windows.Forms.TextBox txtPAN
		{
			get
			{
				return _txtPAN;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtPAN = value;
			}
		}
		private System.Windows.Forms.Label _Label9;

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
		private System.Windows.Forms.TextBox _txtAddress1;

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
		private System.Windows.Forms.Label _Label10;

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
		private System.Windows.Forms.TextBox _txtAddress2;

		internal virtual System.Windows.Forms.TextBox txtAddress2
		{
			get
			{
				return _txtAddress2;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtAddress2 = value;
			}
		}
		private System.Windows.Forms.Label _Label11;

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
		private System.Windows.Forms.TextBox _txtAddress3;

		internal virtual System.Windows.Forms.TextBox txtAddress3
		{
			get
			{
				return _txtAddress3;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtAddress3 = value;
			}
		}
		private System.Windows.Forms.TextBox _txtAddress4;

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
		private System.Windows.Forms.Label _Label12;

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
		private System.Windows.Forms.Label _Label13;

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
		private System.Windows.Forms.ComboBox _cboState;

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
		private System.Windows.Forms.TextBox _txtCity;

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
		private System.Windows.Forms.Label _Label14;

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
		private System.Windows.Forms.Label _Label15;

		internal virtual System.Windows.Forms.Label Label15
		{
			get
			{
				return _Label15;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label15 = value;
			}
		}
		/// <summary>
		/// Also an unmasked TextBox, so the control itself does not limit input to digits.
		/// </summary>
		private System.Windows.Forms.TextBox _txtPIN;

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
		private System.Windows.Forms.Label _Label17;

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
		private System.Windows.Forms.Label _Label18;

		internal virtual System.Windows.Forms.Label Label18
		{
			get
			{
				return _Label18;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label18 = value;
			}
		}
		private System.Windows.Forms.TextBox _txtEmail1;

		internal virtual System.Windows.Forms.TextBox txtEmail1
		{
			get
			{
				return _txtEmail1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtEmail1 = value;
			}
		}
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
		private System.Windows.Forms.TextBox _txtSTDCode;

		internal virtual System.Windows.Forms.TextBox txtSTDCode
		{
			get
			{
				return _txtSTDCode;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtSTDCode = value;
			}
		}
		private System.Windows.Forms.TextBox _txtMobileNo1;

		internal virtual System.Windows.Forms.TextBox txtMobileNo1
		{
			get
			{
				return _txtMobileNo1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtMobileNo1 = value;
			}
		}
		private System.Windows.Forms.TextBox _txtPhoneNo;

		internal virtual System.Windows.Forms.TextBox txtPhoneNo
		{
			get
			{
				return _txtPhoneNo;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtPhoneNo = value;
			}
		}
		private System.Windows.Forms.Label _Label19;

		internal virtual System.Windows.Forms.Label Label19
		{
			get
			{
				return _Label19;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label19 = value;
			}
		}
		/// <summary>
		/// A MaskedTextBox, so any input mask and its rejection of characters come from the
		/// control's own Mask setting. The property setter adds neither.
		/// </summary>
		private System.Windows.Forms.MaskedTextBox _mskDOB;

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
		/// Holds the FarPoint spreadsheet control. Five of its events are routed to this form, and
		/// replacing the grid through the property carries all five subscriptions over to the new
		/// control.
		/// </summary>
		private FarPoint.Win.Spread.FpSpread _sprProjectOrInstDtls;

		internal virtual FarPoint.Win.Spread.FpSpread sprProjectOrInstDtls
		{
			get
			{
				return _sprProjectOrInstDtls;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// All five handlers are bound to locals first, and the detach and attach blocks
				// use those same delegates. Advance and ComboCloseUp use FarPoint's own delegate
				// types, MouseDown uses the WinForms mouse delegate, and Enter and Leave use the
				// plain EventHandler.
				AdvanceEventHandler obj = sprProjectOrInstDtls_Advance;
				MouseEventHandler obj2 = sprProjectOrInstDtls_MouseDown;
				EventHandler obj3 = sprProjectOrInstDtls_Enter;
				EventHandler obj4 = sprProjectOrInstDtls_Leave;
				EditorNotifyEventHandler obj5 = sprProjectOrInstDtls_ComboCloseUp;
				// Detaching runs only when a grid was stored before. On the first assignment there
				// is nothing to remove.
				if (_sprProjectOrInstDtls != null)
				{
					// Every event attached below is removed here in the same set, so replacing the
					// grid never leaves the old control raising Advance, MouseDown, Enter, Leave
					// or ComboCloseUp into this form.
					_sprProjectOrInstDtls.Advance -= obj;
					_sprProjectOrInstDtls.MouseDown -= obj2;
					_sprProjectOrInstDtls.Enter -= obj3;
					_sprProjectOrInstDtls.Leave -= obj4;
					_sprProjectOrInstDtls.ComboCloseUp -= obj5;
				}

				_sprProjectOrInstDtls = value;
				// If null was assigned, none of the five events stays attached to any grid.
				if (_sprProjectOrInstDtls != null)
				{
					// Events are attached only after the field holds the new grid, so while these
					// subscriptions are being made the property already returns that grid.
					_sprProjectOrInstDtls.Advance += obj;
					_sprProjectOrInstDtls.MouseDown += obj2;
					_sprProjectOrInstDtls.Enter += obj3;
					_sprProjectOrInstDtls.Leave += obj4;
					_sprProjectOrInstDtls.ComboCloseUp += obj5;
				}
			}
		}
		/// <summary>
		/// Holds a sheet of the grid. Its setter wires no events, and assigning it neither adds the
		/// sheet to sprProjectOrInstDtls nor changes which sheets that grid shows.
		/// </summary>
		private FarPoint.Win.Spread.SheetView _sprProjectOrInstDtls_Sheet1;

		internal virtual FarPoint.Win.Spread.SheetView sprProjectOrInstDtls_Sheet1
		{
			get
			{
				return _sprProjectOrInstDtls_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprProjectOrInstDtls_Sheet1 = value;
			}
		}
		private System.Windows.Forms.Label _Label21;

		internal virtual System.Windows.Forms.Label Label21
		{
			get
			{
				return _Label21;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label21 = value;
			}
		}
		private System.Windows.Forms.Label _Label65;

		internal virtual System.Windows.Forms.Label Label65
		{
			get
			{
				return _Label65;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label65 = value;
			}
		}
		private System.Windows.Forms.Label _Label61;

		internal virtual System.Windows.Forms.Label Label61
		{
			get
			{
				return _Label61;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label61 = value;
			}
		}
		private System.Windows.Forms.Label _Label28;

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
		private System.Windows.Forms.Label _Label27;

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
		private System.Windows.Forms.Label _Label26;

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
		private System.Windows.Forms.Label _Label24;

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
		private System.Windows.Forms.Label _Label22;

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
		private System.Windows.Forms.Label _Label74;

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
		/// Like most combo boxes here, it has no event wiring in its setter. Code that needs the
		/// selected value reads it directly.
		/// </summary>
		private System.Windows.Forms.ComboBox _cboReturnCode;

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
		/// <summary>
		/// Among the combo boxes declared here, this is the only one whose setter wires an event.
		/// Its SelectedIndexChanged goes to cboReturnFurnished_SelectedIndexChanged.
		/// </summary>
		private System.Windows.Forms.ComboBox _cboReturnFurnished;

		internal virtual System.Windows.Forms.ComboBox cboReturnFurnished
		{
			get
			{
				return _cboReturnFurnished;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// The handler is bound once so that the same delegate is removed from the old
				// combo box and added to the new one.
				EventHandler obj = cboReturnFurnished_SelectedIndexChanged;
				// The first assignment skips removal, because no combo box is stored yet.
				if (_cboReturnFurnished != null)
				{
					_cboReturnFurnished.SelectedIndexChanged -= obj;
				}

				// Between removal and re-attachment no combo box is subscribed. A selection change
				// made on the old control after this point does not reach the handler.
				_cboReturnFurnished = value;
				if (_cboReturnFurnished != null)
				{
					// SelectedIndexChanged is raised for programmatic changes to SelectedIndex as
					// well as for user choices, so code that sets the index on this control after
					// assignment also triggers the handler.
					_cboReturnFurnished.SelectedIndexChanged += obj;
				}
			}
		}
		private System.Windows.Forms.TextBox _txtOrgAckNo;

		internal virtual System.Windows.Forms.TextBox txtOrgAckNo
		{
			get
			{
				return _txtOrgAckNo;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtOrgAckNo = value;
			}
		}
		private System.Windows.Forms.ComboBox _cboReturnType;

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
		/// <summary>
		/// A MaskedTextBox, like mskNoticeDate below, so its Text can include the mask's literal
		/// characters unless the control's TextMaskFormat excludes them. This setter changes
		/// neither setting.
		/// </summary>
		private System.Windows.Forms.MaskedTextBox _mskRetDate;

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
		private System.Windows.Forms.MaskedTextBox _mskNoticeDate;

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
		private System.Windows.Forms.ComboBox _cboResStatus;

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
		/// <summary>
		/// Stored without wiring. Choosing a value here raises no event into the form through this
		/// property.
		/// </summary>
		private System.Windows.Forms.ComboBox _cboCapacityReprYesNo;

		internal virtual System.Windows.Forms.ComboBox cboCapacityReprYesNo
		{
			get
			{
				return _cboCapacityReprYesNo;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cboCapacityReprYesNo = value;
			}
		}
		private System.Windows.Forms.ComboBox _cboFSI;

		internal virtual System.Windows.Forms.ComboBox cboFSI
		{
			get
			{
				return _cboFSI;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cboFSI = value;
			}
		}
		/// <summary>
		/// Despite its prefix, this is a plain TextBox rather than a MaskedTextBox, so no mask
		/// restricts what is typed. Any format check has to come from code that reads Text.
		/// </summary>
		private System.Windows.Forms.TextBox _mskReprPAN;

		internal virtual System.Windows.Forms.TextBox mskReprPAN
		{
			get
			{
				return _mskReprPAN;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_mskReprPAN = value;
			}
		}
		/// <summary>
		/// Like most fields in this class, the setter only stores the reference and attaches no
		/// handler, so edits here are seen only when Text is read.
		/// </summary>
		private System.Windows.Forms.TextBox _txtReprAddress;

		internal virtual System.Windows.Forms.TextBox txtReprAddress
		{
			get
			{
				return _txtReprAddress;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtReprAddress = value;
			}
		}
	}
}
