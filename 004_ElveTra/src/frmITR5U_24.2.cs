/*
 * Form control properties: each wraps a private backing field behind an internal virtual getter
 * and a setter marked MethodImplOptions.Synchronized. Most properties only store and return the
 * control. The TextBox properties for income, capital-gain and business-profit amounts also move a
 * TextChanged subscription from the old control to the new one whenever the property is assigned.
 * Several of these boxes share one handler: txtHPIncome_TextChanged serves txtHPIncome,
 * txtBusinessIncome and txtCGIncome; txtPGFromBusiness_TextChanged serves three business boxes;
 * txtSTCG15Per_TextChanged serves three short-term boxes; txtTotalSTCG_TextChanged serves
 * txtTotalSTCG and txtLTCG; and txtLTCG15Per_TextChanged serves both long-term rate boxes.
 */
using FarPoint.Win;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using MySql.Data.MySqlClient;
using OpenQA.Selenium;
using OpenQA.Selenium.Support.UI;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR5U_24 : Form
	{
		/// <summary>
		/// Plain pattern: the getter reads _Label9 without locking, and the setter only replaces
		/// the stored reference without touching event wiring.
		/// </summary>
		internal virtual Label Label9
		{
			get
			{
				return _Label9;
			}
			// For an instance member, Synchronized makes the setter lock on the form object
			// itself, so two threads assigning at once run one after the other; getters take no
			// lock and can read while a setter runs.
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label9 = value;
			}
		}

		/// <summary>
		/// Holds the control reference only; whatever text it carries is read by code that uses
		/// this property.
		/// </summary>
		internal virtual TextBox txtPAN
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

		internal virtual Label Label10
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

		internal virtual TextBox txtAddress1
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

		internal virtual Label Label11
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

		internal virtual TextBox txtAddress2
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

		internal virtual Label Label12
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

		internal virtual TextBox txtAddress3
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

		internal virtual TextBox txtAddress4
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

		internal virtual Label Label13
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

		internal virtual Label Label14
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
		/// A ComboBox, unlike the surrounding TextBoxes; assigning it wires no selection or text
		/// events here.
		/// </summary>
		internal virtual ComboBox cboState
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

		internal virtual TextBox txtCity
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

		internal virtual Label Label15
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

		internal virtual Label Label16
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

		internal virtual TextBox txtPIN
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

		internal virtual Label Label17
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

		internal virtual Label Label18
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

		internal virtual TextBox txtEmail1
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

		internal virtual Label Label20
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

		internal virtual TextBox txtSTDCode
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

		internal virtual TextBox txtMobileNo1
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

		internal virtual TextBox txtPhoneNo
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

		internal virtual Label Label19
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

		internal virtual Label Label204
		{
			get
			{
				return _Label204;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label204 = value;
			}
		}

		internal virtual Label Label231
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
		/// Declared as TextBox, so code reaching it through this property sees only TextBox
		/// members.
		/// </summary>
		internal virtual TextBox mskReprPAN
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

		internal virtual TextBox txtReprAddress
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

		internal virtual TextBox txtReprName
		{
			get
			{
				return _txtReprName;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtReprName = value;
			}
		}

		internal virtual Label Label32
		{
			get
			{
				return _Label32;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label32 = value;
			}
		}

		internal virtual Label Label31
		{
			get
			{
				return _Label31;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label31 = value;
			}
		}

		internal virtual Label Label230
		{
			get
			{
				return _Label230;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label230 = value;
			}
		}

		internal virtual Label Label228
		{
			get
			{
				return _Label228;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label228 = value;
			}
		}

		internal virtual Label Label209
		{
			get
			{
				return _Label209;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label209 = value;
			}
		}

		internal virtual Label lblBS
		{
			get
			{
				return _lblBS;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_lblBS = value;
			}
		}

		internal virtual Label lblpl
		{
			get
			{
				return _lblpl;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_lblpl = value;
			}
		}

		/// <summary>
		/// The spread control and its sheet below are stored separately; assigning one property
		/// never updates the other, so both must be assigned to keep them in step.
		/// </summary>
		internal virtual FpSpread sprBalanceSheet
		{
			get
			{
				return _sprBalanceSheet;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprBalanceSheet = value;
			}
		}

		/// <summary>
		/// Stores the SheetView reference as given, with no link back to sprBalanceSheet checked
		/// here.
		/// </summary>
		internal virtual SheetView sprBalanceSheet_Sheet1
		{
			get
			{
				return _sprBalanceSheet_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprBalanceSheet_Sheet1 = value;
			}
		}

		/// <summary>
		/// Assigning this property rewires TextChanged so only the current control raises
		/// txtHPIncome_TextChanged; edits in the replaced control stop reaching the form.
		/// </summary>
		internal virtual TextBox txtBusinessIncome
		{
			get
			{
				return _txtBusinessIncome;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// The delegate is built from the method group on every call; -= still finds an
				// earlier subscription because .NET delegates compare equal when target and method
				// match.
				EventHandler eventHandler = txtHPIncome_TextChanged;
				// Reads the old control before the field is overwritten, since after assignment
				// the old reference is no longer reachable for unhooking.
				TextBox textBox = _txtBusinessIncome;
				// The first assignment finds a null field, so there is nothing to unhook yet.
				if (textBox != null)
				{
					// Without this removal the old TextBox would keep calling the handler after
					// being replaced.
					textBox.TextChanged -= eventHandler;
				}
				_txtBusinessIncome = value;
				textBox = _txtBusinessIncome;
				// Assigning null leaves the old control unhooked and nothing subscribed.
				if (textBox != null)
				{
					// Assigning the same TextBox twice removes then re-adds, so it ends with
					// exactly one subscription rather than two.
					textBox.TextChanged += eventHandler;
				}
			}
		}

		internal virtual Label Label178
		{
			get
			{
				return _Label178;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label178 = value;
			}
		}

		/// <summary>
		/// Shares txtPGFromBusiness_TextChanged with txtPFFromSpeculativeBusiness and
		/// txtPGFromBusiness, so an edit in any of the three runs the same handler, with the edited
		/// box as sender.
		/// </summary>
		internal virtual TextBox txtPFFromSpecifiedBusiness
		{
			get
			{
				return _txtPFFromSpecifiedBusiness;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = txtPGFromBusiness_TextChanged;
				TextBox textBox = _txtPFFromSpecifiedBusiness;
				if (textBox != null)
				{
					textBox.TextChanged -= eventHandler;
				}
				_txtPFFromSpecifiedBusiness = value;
				textBox = _txtPFFromSpecifiedBusiness;
				if (textBox != null)
				{
					textBox.TextChanged += eventHandler;
				}
			}
		}

		/// <summary>
		/// Same handler as the specified-business box; the unhook-then-hook order matches every
		/// other wired property here.
		/// </summary>
		internal virtual TextBox txtPFFromSpeculativeBusiness
		{
			get
			{
				return _txtPFFromSpeculativeBusiness;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = txtPGFromBusiness_TextChanged;
				TextBox textBox = _txtPFFromSpeculativeBusiness;
				if (textBox != null)
				{
					textBox.TextChanged -= eventHandler;
				}
				_txtPFFromSpeculativeBusiness = value;
				textBox = _txtPFFromSpeculativeBusiness;
				if (textBox != null)
				{
					textBox.TextChanged += eventHandler;
				}
			}
		}

		/// <summary>
		/// Wired to its own same-named handler, which the two PF boxes above also use.
		/// </summary>
		internal virtual TextBox txtPGFromBusiness
		{
			get
			{
				return _txtPGFromBusiness;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = txtPGFromBusiness_TextChanged;
				TextBox textBox = _txtPGFromBusiness;
				if (textBox != null)
				{
					textBox.TextChanged -= eventHandler;
				}
				_txtPGFromBusiness = value;
				textBox = _txtPGFromBusiness;
				if (textBox != null)
				{
					textBox.TextChanged += eventHandler;
				}
			}
		}

		internal virtual Label Label251
		{
			get
			{
				return _Label251;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label251 = value;
			}
		}

		internal virtual Label Label250
		{
			get
			{
				return _Label250;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label250 = value;
			}
		}

		internal virtual Label Label249
		{
			get
			{
				return _Label249;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label249 = value;
			}
		}

		internal virtual Label Label142
		{
			get
			{
				return _Label142;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label142 = value;
			}
		}

		internal virtual Label Label36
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

		/// <summary>
		/// Not wired to a rate-specific handler: edits here raise txtSTCG15Per_TextChanged, the
		/// same as edits in txtSTCG15Per and txtSTCG30Per.
		/// </summary>
		internal virtual TextBox txtSTGCAppRate
		{
			get
			{
				return _txtSTGCAppRate;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = txtSTCG15Per_TextChanged;
				TextBox textBox = _txtSTGCAppRate;
				if (textBox != null)
				{
					textBox.TextChanged -= eventHandler;
				}
				_txtSTGCAppRate = value;
				textBox = _txtSTGCAppRate;
				if (textBox != null)
				{
					textBox.TextChanged += eventHandler;
				}
			}
		}

		internal virtual Label Label222
		{
			get
			{
				return _Label222;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label222 = value;
			}
		}

		internal virtual Label Label37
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

		internal virtual Label Label44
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

		internal virtual Label Label45
		{
			get
			{
				return _Label45;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label45 = value;
			}
		}

		internal virtual Label Label46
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

		internal virtual Label Label47
		{
			get
			{
				return _Label47;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label47 = value;
			}
		}

		internal virtual Label Label48
		{
			get
			{
				return _Label48;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label48 = value;
			}
		}

		internal virtual Label Label49
		{
			get
			{
				return _Label49;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label49 = value;
			}
		}

		internal virtual Label Label50
		{
			get
			{
				return _Label50;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label50 = value;
			}
		}

		/// <summary>
		/// One of three boxes feeding txtHPIncome_TextChanged, together with txtBusinessIncome and
		/// txtCGIncome.
		/// </summary>
		internal virtual TextBox txtHPIncome
		{
			get
			{
				return _txtHPIncome;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = txtHPIncome_TextChanged;
				TextBox textBox = _txtHPIncome;
				if (textBox != null)
				{
					textBox.TextChanged -= eventHandler;
				}
				_txtHPIncome = value;
				textBox = _txtHPIncome;
				if (textBox != null)
				{
					textBox.TextChanged += eventHandler;
				}
			}
		}

		/// <summary>
		/// Its own handler also receives edits from txtSTCG30Per and txtSTGCAppRate.
		/// </summary>
		internal virtual TextBox txtSTCG15Per
		{
			get
			{
				return _txtSTCG15Per;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = txtSTCG15Per_TextChanged;
				TextBox textBox = _txtSTCG15Per;
				if (textBox != null)
				{
					textBox.TextChanged -= eventHandler;
				}
				_txtSTCG15Per = value;
				textBox = _txtSTCG15Per;
				if (textBox != null)
				{
					textBox.TextChanged += eventHandler;
				}
			}
		}

		/// <summary>
		/// Reuses txtSTCG15Per_TextChanged rather than a handler of its own.
		/// </summary>
		internal virtual TextBox txtSTCG30Per
		{
			get
			{
				return _txtSTCG30Per;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = txtSTCG15Per_TextChanged;
				TextBox textBox = _txtSTCG30Per;
				if (textBox != null)
				{
					textBox.TextChanged -= eventHandler;
				}
				_txtSTCG30Per = value;
				textBox = _txtSTCG30Per;
				if (textBox != null)
				{
					textBox.TextChanged += eventHandler;
				}
			}
		}

		/// <summary>
		/// txtTotalSTCG_TextChanged fires for this box and for txtLTCG, so a change in either
		/// raises the same handler.
		/// </summary>
		internal virtual TextBox txtTotalSTCG
		{
			get
			{
				return _txtTotalSTCG;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = txtTotalSTCG_TextChanged;
				TextBox textBox = _txtTotalSTCG;
				if (textBox != null)
				{
					textBox.TextChanged -= eventHandler;
				}
				_txtTotalSTCG = value;
				textBox = _txtTotalSTCG;
				if (textBox != null)
				{
					textBox.TextChanged += eventHandler;
				}
			}
		}

		/// <summary>
		/// txtLTCG15Per_TextChanged is shared with txtLTCG20Per.
		/// </summary>
		internal virtual TextBox txtLTCG15Per
		{
			get
			{
				return _txtLTCG15Per;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = txtLTCG15Per_TextChanged;
				TextBox textBox = _txtLTCG15Per;
				if (textBox != null)
				{
					textBox.TextChanged -= eventHandler;
				}
				_txtLTCG15Per = value;
				textBox = _txtLTCG15Per;
				if (textBox != null)
				{
					textBox.TextChanged += eventHandler;
				}
			}
		}

		internal virtual TextBox txtLTCG20Per
		{
			get
			{
				return _txtLTCG20Per;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Takes the 15 percent box's handler, so both long-term rate boxes raise one
				// handler.
				EventHandler eventHandler = txtLTCG15Per_TextChanged;
				TextBox textBox = _txtLTCG20Per;
				if (textBox != null)
				{
					textBox.TextChanged -= eventHandler;
				}
				_txtLTCG20Per = value;
				textBox = _txtLTCG20Per;
				if (textBox != null)
				{
					textBox.TextChanged += eventHandler;
				}
			}
		}

		/// <summary>
		/// Raises txtTotalSTCG_TextChanged, not txtLTCG15Per_TextChanged, so it goes to the same
		/// handler as txtTotalSTCG.
		/// </summary>
		internal virtual TextBox txtLTCG
		{
			get
			{
				return _txtLTCG;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = txtTotalSTCG_TextChanged;
				TextBox textBox = _txtLTCG;
				if (textBox != null)
				{
					textBox.TextChanged -= eventHandler;
				}
				_txtLTCG = value;
				textBox = _txtLTCG;
				if (textBox != null)
				{
					textBox.TextChanged += eventHandler;
				}
			}
		}

		/// <summary>
		/// The third box raising txtHPIncome_TextChanged; replacing it moves that subscription in
		/// the same remove-then-add order.
		/// </summary>
		internal virtual TextBox txtCGIncome
		{
			get
			{
				return _txtCGIncome;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = txtHPIncome_TextChanged;
				TextBox textBox = _txtCGIncome;
				if (textBox != null)
				{
					textBox.TextChanged -= eventHandler;
				}
				_txtCGIncome = value;
				textBox = _txtCGIncome;
				if (textBox != null)
				{
					// Once this runs, the new control is the only one of the two that raises the
					// handler.
					textBox.TextChanged += eventHandler;
				}
			}
		}
	}
}
