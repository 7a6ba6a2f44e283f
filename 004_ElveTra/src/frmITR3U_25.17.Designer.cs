using System.Windows.Forms;
using System.Data.OleDb;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using System.ComponentModel.Design;
using System.Runtime.CompilerServices;
using Newtonsoft.Json;
using HttpWebResponse = System.Net.HttpWebResponse;
using HttpStatusCode = System.Net.HttpStatusCode;
using System.Net;
using System.IO.Compression;
using Newtonsoft.Json.Linq;
namespace ElveTra
{
    public partial class frmITR3U_25 : System.Windows.Forms.Form
    {
        internal virtual System.Windows.Forms.ComboBox cboStatus
        {
            get
            {
                return _cboStatus;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_cboStatus != null)
                {
                    _cboStatus.SelectedIndexChanged -= cboStatus_SelectedIndexChanged;
                }

                _cboStatus = value;
                if (_cboStatus != null)
                {
                    _cboStatus.SelectedIndexChanged += cboStatus_SelectedIndexChanged;
                }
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

        internal virtual System.Windows.Forms.TextBox txtCity
        {
            get
            {
                return _txtCity;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtCity != null)
                {
                    _txtCity.TextChanged -= txtCity_TextChanged;
                }

                _txtCity = value;
                if (_txtCity != null)
                {
                    _txtCity.TextChanged += txtCity_TextChanged;
                }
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

        internal virtual System.Windows.Forms.Label Label462
        {
            get
            {
                return _Label462;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label462 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label464
        {
            get
            {
                return _Label464;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label464 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtsebiRegnNo
        {
            get
            {
                return _txtsebiRegnNo;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtsebiRegnNo = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label463
        {
            get
            {
                return _Label463;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label463 = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboFiiFpiFlag
        {
            get
            {
                return _cboFiiFpiFlag;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboFiiFpiFlag = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtIncomeNotifiedPrYr89AOS
        {
            get
            {
                return _txtIncomeNotifiedPrYr89AOS;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtIncomeNotifiedPrYr89AOS != null)
                {
                    _txtIncomeNotifiedPrYr89AOS.TextChanged -= txtFamilyPension_TextChanged;
                }

                _txtIncomeNotifiedPrYr89AOS = value;
                if (_txtIncomeNotifiedPrYr89AOS != null)
                {
                    _txtIncomeNotifiedPrYr89AOS.TextChanged += txtFamilyPension_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label469
        {
            get
            {
                return _Label469;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label469 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label453
        {
            get
            {
                return _Label453;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label453 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label418
        {
            get
            {
                return _Label418;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label418 = value;
            }
        }

        public virtual System.Windows.Forms.TextBox txtVerificationCity
        {
            get
            {
                return _txtVerificationCity;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtVerificationCity = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label466
        {
            get
            {
                return _Label466;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label466 = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboITRDueDate
        {
            get
            {
                return _cboITRDueDate;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboITRDueDate = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboOutNewTax
        {
            get
            {
                return _cboOutNewTax;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboOutNewTax = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label470
        {
            get
            {
                return _Label470;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label470 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label472
        {
            get
            {
                return _Label472;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label472 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label471
        {
            get
            {
                return _Label471;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label471 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtLEIno
        {
            get
            {
                return _txtLEIno;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtLEIno = value;
            }
        }

        internal virtual System.Windows.Forms.MaskedTextBox mskLEIDate
        {
            get
            {
                return _mskLEIDate;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _mskLEIDate = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtAuditReportUDIN
        {
            get
            {
                return _txtAuditReportUDIN;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtAuditReportUDIN = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label474
        {
            get
            {
                return _Label474;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label474 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtAuditReportAckNo
        {
            get
            {
                return _txtAuditReportAckNo;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtAuditReportAckNo = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label473
        {
            get
            {
                return _Label473;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label473 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txt92EAckno
        {
            get
            {
                return _txt92EAckno;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txt92EAckno = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label475
        {
            get
            {
                return _Label475;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label475 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtLifeIsur56xiii
        {
            get
            {
                return _txtLifeIsur56xiii;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtLifeIsur56xiii != null)
                {
                    _txtLifeIsur56xiii.TextChanged -= txtFamilyPension_TextChanged;
                }

                _txtLifeIsur56xiii = value;
                if (_txtLifeIsur56xiii != null)
                {
                    _txtLifeIsur56xiii.TextChanged += txtFamilyPension_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label476
        {
            get
            {
                return _Label476;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label476 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtBussTrust56xii
        {
            get
            {
                return _txtBussTrust56xii;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtBussTrust56xii != null)
                {
                    _txtBussTrust56xii.TextChanged -= txtFamilyPension_TextChanged;
                }

                _txtBussTrust56xii = value;
                if (_txtBussTrust56xii != null)
                {
                    _txtBussTrust56xii.TextChanged += txtFamilyPension_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label477
        {
            get
            {
                return _Label477;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label477 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label480
        {
            get
            {
                return _Label480;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label480 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread spr80U
        {
            get
            {
                return _spr80U;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_spr80U != null)
                {
                    _spr80U.Enter -= spr80U_Enter;
                    _spr80U.Leave -= spr80U_Leave;
                    _spr80U.MouseDown -= spr80U_MouseDown;
                }

                _spr80U = value;
                if (_spr80U != null)
                {
                    _spr80U.Enter += spr80U_Enter;
                    _spr80U.Leave += spr80U_Leave;
                    _spr80U.MouseDown += spr80U_MouseDown;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView spr80U_Sheet1
        {
            get
            {
                return _spr80U_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _spr80U_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label479
        {
            get
            {
                return _Label479;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label479 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread spr80DD
        {
            get
            {
                return _spr80DD;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_spr80DD != null)
                {
                    _spr80DD.Enter -= spr80DD_Enter;
                    _spr80DD.Leave -= spr80DD_Leave;
                    _spr80DD.MouseDown -= spr80DD_MouseDown;
                }

                _spr80DD = value;
                if (_spr80DD != null)
                {
                    _spr80DD.Enter += spr80DD_Enter;
                    _spr80DD.Leave += spr80DD_Leave;
                    _spr80DD.MouseDown += spr80DD_MouseDown;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView spr80DD_Sheet1
        {
            get
            {
                return _spr80DD_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _spr80DD_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label481
        {
            get
            {
                return _Label481;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label481 = value;
            }
        }
    }
}
