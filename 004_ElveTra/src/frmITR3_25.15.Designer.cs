using System;
using System.Windows.Forms;
using FarPoint.Win.Spread;
namespace ElveTra
{
	public partial class frmITR3_25 : Form
	{

		internal virtual ComboBox cboStatus
		{
			get { return _cboStatus; }
			set
			{
				EventHandler selectedIndexChangedHandler = cboStatus_SelectedIndexChanged;
				if (_cboStatus != null)
				{
					_cboStatus.SelectedIndexChanged -= selectedIndexChangedHandler;
				}
				_cboStatus = value;
				if (_cboStatus != null)
				{
					_cboStatus.SelectedIndexChanged += selectedIndexChangedHandler;
				}
			}
		}

		internal virtual Label Label8
		{
			get { return _Label8; }
			set { _Label8 = value; }
		}

		internal virtual Label Label27
		{
			get { return _Label27; }
			set { _Label27 = value; }
		}

		internal virtual TextBox txtPAN
		{
			get { return _txtPAN; }
			set { _txtPAN = value; }
		}

		internal virtual MaskedTextBox mskRetDate
		{
			get { return _mskRetDate; }
			set { _mskRetDate = value; }
		}

		internal virtual Label Label9
		{
			get { return _Label9; }
			set { _Label9 = value; }
		}

		internal virtual Label Label26
		{
			get { return _Label26; }
			set { _Label26 = value; }
		}

		internal virtual TextBox txtAddress1
		{
			get { return _txtAddress1; }
			set { _txtAddress1 = value; }
		}

		internal virtual TextBox txtReceiptNo
		{
			get { return _txtReceiptNo; }
			set { _txtReceiptNo = value; }
		}

		internal virtual Label Label10
		{
			get { return _Label10; }
			set { _Label10 = value; }
		}

		internal virtual Label Label25
		{
			get { return _Label25; }
			set { _Label25 = value; }
		}

		internal virtual TextBox txtAddress2
		{
			get { return _txtAddress2; }
			set { _txtAddress2 = value; }
		}

		internal virtual ComboBox cboReturnType
		{
			get { return _cboReturnType; }
			set { _cboReturnType = value; }
		}

		internal virtual Label Label11
		{
			get { return _Label11; }
			set { _Label11 = value; }
		}

		internal virtual Label Label24
		{
			get { return _Label24; }
			set { _Label24 = value; }
		}

		internal virtual TextBox txtAddress3
		{
			get { return _txtAddress3; }
			set { _txtAddress3 = value; }
		}

		internal virtual TextBox txtAddress4
		{
			get { return _txtAddress4; }
			set { _txtAddress4 = value; }
		}

		internal virtual Label Label12
		{
			get { return _Label12; }
			set { _Label12 = value; }
		}

		internal virtual Label Label22
		{
			get { return _Label22; }
			set { _Label22 = value; }
		}

		internal virtual Label Label13
		{
			get { return _Label13; }
			set { _Label13 = value; }
		}

		internal virtual ComboBox cboState
		{
			get { return _cboState; }
			set { _cboState = value; }
		}

		internal virtual TextBox txtCity
		{
			get { return _txtCity; }
			set
			{
				EventHandler textChangedHandler = txtCity_TextChanged;
				if (_txtCity != null)
				{
					_txtCity.TextChanged -= textChangedHandler;
				}
				_txtCity = value;
				if (_txtCity != null)
				{
					_txtCity.TextChanged += textChangedHandler;
				}
			}
		}

		internal virtual Label Label14
		{
			get { return _Label14; }
			set { _Label14 = value; }
		}

		internal virtual Label Label15
		{
			get { return _Label15; }
			set { _Label15 = value; }
		}

		internal virtual TextBox txtPIN
		{
			get { return _txtPIN; }
			set { _txtPIN = value; }
		}

		internal virtual Label Label17
		{
			get { return _Label17; }
			set { _Label17 = value; }
		}

		internal virtual Label Label18
		{
			get { return _Label18; }
			set { _Label18 = value; }
		}

		internal virtual TextBox txtEmail1
		{
			get { return _txtEmail1; }
			set { _txtEmail1 = value; }
		}

		internal virtual Label Label20
		{
			get { return _Label20; }
			set { _Label20 = value; }
		}

		internal virtual TextBox txtSTDCode
		{
			get { return _txtSTDCode; }
			set { _txtSTDCode = value; }
		}

		internal virtual TextBox txtMobileNo1
		{
			get { return _txtMobileNo1; }
			set { _txtMobileNo1 = value; }
		}

		internal virtual TextBox txtPhoneNo
		{
			get { return _txtPhoneNo; }
			set { _txtPhoneNo = value; }
		}

		internal virtual Label Label19
		{
			get { return _Label19; }
			set { _Label19 = value; }
		}

		internal virtual Label Label462
		{
			get { return _Label462; }
			set { _Label462 = value; }
		}

		internal virtual Label Label464
		{
			get { return _Label464; }
			set { _Label464 = value; }
		}

		internal virtual TextBox txtsebiRegnNo
		{
			get { return _txtsebiRegnNo; }
			set { _txtsebiRegnNo = value; }
		}

		internal virtual Label Label463
		{
			get { return _Label463; }
			set { _Label463 = value; }
		}

		internal virtual ComboBox cboFiiFpiFlag
		{
			get { return _cboFiiFpiFlag; }
			set { _cboFiiFpiFlag = value; }
		}

		internal virtual TextBox txtIncomeNotifiedPrYr89AOS
		{
			get { return _txtIncomeNotifiedPrYr89AOS; }
			set
			{
				EventHandler textChangedHandler = txtFamilyPension_TextChanged;
				if (_txtIncomeNotifiedPrYr89AOS != null)
				{
					_txtIncomeNotifiedPrYr89AOS.TextChanged -= textChangedHandler;
				}
				_txtIncomeNotifiedPrYr89AOS = value;
				if (_txtIncomeNotifiedPrYr89AOS != null)
				{
					_txtIncomeNotifiedPrYr89AOS.TextChanged += textChangedHandler;
				}
			}
		}

		internal virtual Label Label469
		{
			get { return _Label469; }
			set { _Label469 = value; }
		}

		internal virtual Label Label453
		{
			get { return _Label453; }
			set { _Label453 = value; }
		}

		internal virtual Label Label418
		{
			get { return _Label418; }
			set { _Label418 = value; }
		}

		public virtual TextBox txtVerificationCity
		{
			get { return _txtVerificationCity; }
			set { _txtVerificationCity = value; }
		}

		internal virtual Label Label466
		{
			get { return _Label466; }
			set { _Label466 = value; }
		}

		internal virtual ComboBox cboITRDueDate
		{
			get { return _cboITRDueDate; }
			set { _cboITRDueDate = value; }
		}

		internal virtual ComboBox cboOutNewTax
		{
			get { return _cboOutNewTax; }
			set { _cboOutNewTax = value; }
		}

		internal virtual Label Label470
		{
			get { return _Label470; }
			set { _Label470 = value; }
		}

		internal virtual Label Label472
		{
			get { return _Label472; }
			set { _Label472 = value; }
		}

		internal virtual Label Label471
		{
			get { return _Label471; }
			set { _Label471 = value; }
		}

		internal virtual TextBox txtLEIno
		{
			get { return _txtLEIno; }
			set { _txtLEIno = value; }
		}

		internal virtual MaskedTextBox mskLEIDate
		{
			get { return _mskLEIDate; }
			set { _mskLEIDate = value; }
		}

		internal virtual TextBox txtAuditReportUDIN
		{
			get { return _txtAuditReportUDIN; }
			set { _txtAuditReportUDIN = value; }
		}

		internal virtual Label Label474
		{
			get { return _Label474; }
			set { _Label474 = value; }
		}

		internal virtual TextBox txtAuditReportAckNo
		{
			get { return _txtAuditReportAckNo; }
			set { _txtAuditReportAckNo = value; }
		}

		internal virtual Label Label473
		{
			get { return _Label473; }
			set { _Label473 = value; }
		}

		internal virtual TextBox txt92EAckno
		{
			get { return _txt92EAckno; }
			set { _txt92EAckno = value; }
		}

		internal virtual Label Label475
		{
			get { return _Label475; }
			set { _Label475 = value; }
		}

		internal virtual TextBox txtLifeIsur56xiii
		{
			get { return _txtLifeIsur56xiii; }
			set
			{
				EventHandler textChangedHandler = txtFamilyPension_TextChanged;
				if (_txtLifeIsur56xiii != null)
				{
					_txtLifeIsur56xiii.TextChanged -= textChangedHandler;
				}
				_txtLifeIsur56xiii = value;
				if (_txtLifeIsur56xiii != null)
				{
					_txtLifeIsur56xiii.TextChanged += textChangedHandler;
				}
			}
		}

		internal virtual Label Label476
		{
			get { return _Label476; }
			set { _Label476 = value; }
		}

		internal virtual TextBox txtBussTrust56xii
		{
			get { return _txtBussTrust56xii; }
			set
			{
				EventHandler textChangedHandler = txtFamilyPension_TextChanged;
				if (_txtBussTrust56xii != null)
				{
					_txtBussTrust56xii.TextChanged -= textChangedHandler;
				}
				_txtBussTrust56xii = value;
				if (_txtBussTrust56xii != null)
				{
					_txtBussTrust56xii.TextChanged += textChangedHandler;
				}
			}
		}

		internal virtual Label Label477
		{
			get { return _Label477; }
			set { _Label477 = value; }
		}

		internal virtual Label Label480
		{
			get { return _Label480; }
			set { _Label480 = value; }
		}

		internal virtual FpSpread spr80U
		{
			get { return _spr80U; }
			set
			{
				EventHandler enterHandler = spr80U_Enter;
				EventHandler leaveHandler = spr80U_Leave;
				MouseEventHandler mouseDownHandler = spr80U_MouseDown;
				if (_spr80U != null)
				{
					((Control)_spr80U).Enter -= enterHandler;
					((Control)_spr80U).Leave -= leaveHandler;
					((Control)_spr80U).MouseDown -= mouseDownHandler;
				}
				_spr80U = value;
				if (_spr80U != null)
				{
					((Control)_spr80U).Enter += enterHandler;
					((Control)_spr80U).Leave += leaveHandler;
					((Control)_spr80U).MouseDown += mouseDownHandler;
				}
			}
		}

		internal virtual SheetView spr80U_Sheet1
		{
			get { return _spr80U_Sheet1; }
			set { _spr80U_Sheet1 = value; }
		}

		internal virtual Label Label479
		{
			get { return _Label479; }
			set { _Label479 = value; }
		}

		internal virtual FpSpread spr80DD
		{
			get { return _spr80DD; }
			set
			{
				EventHandler enterHandler = spr80DD_Enter;
				EventHandler leaveHandler = spr80DD_Leave;
				MouseEventHandler mouseDownHandler = spr80DD_MouseDown;
				if (_spr80DD != null)
				{
					((Control)_spr80DD).Enter -= enterHandler;
					((Control)_spr80DD).Leave -= leaveHandler;
					((Control)_spr80DD).MouseDown -= mouseDownHandler;
				}
				_spr80DD = value;
				if (_spr80DD != null)
				{
					((Control)_spr80DD).Enter += enterHandler;
					((Control)_spr80DD).Leave += leaveHandler;
					((Control)_spr80DD).MouseDown += mouseDownHandler;
				}
			}
		}

		internal virtual SheetView spr80DD_Sheet1
		{
			get { return _spr80DD_Sheet1; }
			set { _spr80DD_Sheet1 = value; }
		}

		internal virtual Label Label481
		{
			get { return _Label481; }
			set { _Label481 = value; }
		}
	}
}
