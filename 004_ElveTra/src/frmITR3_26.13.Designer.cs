using Microsoft.VisualBasic.CompilerServices;
using FarPoint.Win.Spread;
using System.Windows.Forms;
using FarPoint.Win.Spread.CellType;

namespace ElveTra
{
    public partial class frmITR3_26 : Form
    {

        internal virtual Label Label15
        {
            get
            {
                return _Label15;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label15 = value;
            }
        }

        internal virtual TextBox txtPIN
        {
            get
            {
                return _txtPIN;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label19 = value;
            }
        }

        internal virtual Label Label462
        {
            get
            {
                return _Label462;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label462 = value;
            }
        }

        internal virtual Label Label464
        {
            get
            {
                return _Label464;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label464 = value;
            }
        }

        internal virtual TextBox txtsebiRegnNo
        {
            get
            {
                return _txtsebiRegnNo;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtsebiRegnNo = value;
            }
        }

        internal virtual Label Label463
        {
            get
            {
                return _Label463;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label463 = value;
            }
        }

        internal virtual ComboBox cboFiiFpiFlag
        {
            get
            {
                return _cboFiiFpiFlag;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboFiiFpiFlag = value;
            }
        }

        internal virtual TextBox txtIncomeNotifiedPrYr89AOS
        {
            get
            {
                return _txtIncomeNotifiedPrYr89AOS;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtIncomeNotifiedPrYr89AOS = txtIncomeNotifiedPrYr89AOS;
                if (withEventsField__txtIncomeNotifiedPrYr89AOS != null)
                    withEventsField__txtIncomeNotifiedPrYr89AOS.TextChanged -= txtFamilyPension_TextChanged;
                _txtIncomeNotifiedPrYr89AOS = value;
                withEventsField__txtIncomeNotifiedPrYr89AOS = _txtIncomeNotifiedPrYr89AOS;
                if (withEventsField__txtIncomeNotifiedPrYr89AOS != null)
                    withEventsField__txtIncomeNotifiedPrYr89AOS.TextChanged += txtFamilyPension_TextChanged;
            }
        }

        internal virtual Label Label469
        {
            get
            {
                return _Label469;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label469 = value;
            }
        }

        internal virtual Label Label453
        {
            get
            {
                return _Label453;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label453 = value;
            }
        }

        internal virtual Label Label418
        {
            get
            {
                return _Label418;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label418 = value;
            }
        }

        public virtual TextBox txtVerificationCity
        {
            get
            {
                return _txtVerificationCity;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtVerificationCity = value;
            }
        }

        internal virtual Label Label466
        {
            get
            {
                return _Label466;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label466 = value;
            }
        }

        internal virtual ComboBox cboITRDueDate
        {
            get
            {
                return _cboITRDueDate;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboITRDueDate = value;
            }
        }

        internal virtual Label Label470
        {
            get
            {
                return _Label470;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label470 = value;
            }
        }

        internal virtual Label Label472
        {
            get
            {
                return _Label472;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label472 = value;
            }
        }

        internal virtual Label Label471
        {
            get
            {
                return _Label471;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label471 = value;
            }
        }

        internal virtual TextBox txtLEIno
        {
            get
            {
                return _txtLEIno;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtLEIno = value;
            }
        }

        internal virtual MaskedTextBox mskLEIDate
        {
            get
            {
                return _mskLEIDate;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _mskLEIDate = value;
            }
        }

        internal virtual TextBox txtAuditReportAckNo
        {
            get
            {
                return _txtAuditReportAckNo;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtAuditReportAckNo = value;
            }
        }

        internal virtual Label Label473
        {
            get
            {
                return _Label473;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label473 = value;
            }
        }

        internal virtual TextBox txt92EAckno
        {
            get
            {
                return _txt92EAckno;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txt92EAckno = value;
            }
        }

        internal virtual Label Label475
        {
            get
            {
                return _Label475;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label475 = value;
            }
        }

        internal virtual TextBox txtLifeIsur56xiii
        {
            get
            {
                return _txtLifeIsur56xiii;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtLifeIsur56xiii = txtLifeIsur56xiii;
                if (withEventsField__txtLifeIsur56xiii != null)
                    withEventsField__txtLifeIsur56xiii.TextChanged -= txtFamilyPension_TextChanged;
                _txtLifeIsur56xiii = value;
                withEventsField__txtLifeIsur56xiii = _txtLifeIsur56xiii;
                if (withEventsField__txtLifeIsur56xiii != null)
                    withEventsField__txtLifeIsur56xiii.TextChanged += txtFamilyPension_TextChanged;
            }
        }

        internal virtual Label Label476
        {
            get
            {
                return _Label476;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label476 = value;
            }
        }

        internal virtual TextBox txtBussTrust56xii
        {
            get
            {
                return _txtBussTrust56xii;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtBussTrust56xii = txtBussTrust56xii;
                if (withEventsField__txtBussTrust56xii != null)
                    withEventsField__txtBussTrust56xii.TextChanged -= txtFamilyPension_TextChanged;
                _txtBussTrust56xii = value;
                withEventsField__txtBussTrust56xii = _txtBussTrust56xii;
                if (withEventsField__txtBussTrust56xii != null)
                    withEventsField__txtBussTrust56xii.TextChanged += txtFamilyPension_TextChanged;
            }
        }

        internal virtual Label Label477
        {
            get
            {
                return _Label477;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label477 = value;
            }
        }

        internal virtual Label Label480
        {
            get
            {
                return _Label480;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label480 = value;
            }
        }

        internal virtual FpSpread spr80U
        {
            get
            {
                return _spr80U;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__spr80U = spr80U;
                if (withEventsField__spr80U != null)
                {
                    withEventsField__spr80U.Enter -= spr80U_Enter;
                    withEventsField__spr80U.Leave -= spr80U_Leave;
                    withEventsField__spr80U.MouseDown -= spr80U_MouseDown;
                }

                _spr80U = value;
                withEventsField__spr80U = _spr80U;
                if (withEventsField__spr80U != null)
                {
                    withEventsField__spr80U.Enter += spr80U_Enter;
                    withEventsField__spr80U.Leave += spr80U_Leave;
                    withEventsField__spr80U.MouseDown += spr80U_MouseDown;
                }
            }
        }

        internal virtual SheetView spr80U_Sheet1
        {
            get
            {
                return _spr80U_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _spr80U_Sheet1 = value;
            }
        }

        internal virtual Label Label479
        {
            get
            {
                return _Label479;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label479 = value;
            }
        }

        internal virtual FpSpread spr80DD
        {
            get
            {
                return _spr80DD;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__spr80DD = spr80DD;
                if (withEventsField__spr80DD != null)
                {
                    withEventsField__spr80DD.Enter -= spr80DD_Enter;
                    withEventsField__spr80DD.Leave -= spr80DD_Leave;
                    withEventsField__spr80DD.MouseDown -= spr80DD_MouseDown;
                }

                _spr80DD = value;
                withEventsField__spr80DD = _spr80DD;
                if (withEventsField__spr80DD != null)
                {
                    withEventsField__spr80DD.Enter += spr80DD_Enter;
                    withEventsField__spr80DD.Leave += spr80DD_Leave;
                    withEventsField__spr80DD.MouseDown += spr80DD_MouseDown;
                }
            }
        }

        internal virtual SheetView spr80DD_Sheet1
        {
            get
            {
                return _spr80DD_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _spr80DD_Sheet1 = value;
            }
        }

        internal virtual Label Label481
        {
            get
            {
                return _Label481;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label481 = value;
            }
        }

        internal virtual FpSpread sprDeduction
        {
            get
            {
                return _sprDeduction;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__sprDeduction = sprDeduction;
                if (withEventsField__sprDeduction != null)
                {
                    withEventsField__sprDeduction.Advance -= sprDeduction_Advance;
                    withEventsField__sprDeduction.Change -= sprDeduction_Change;
                    withEventsField__sprDeduction.ComboCloseUp -= sprDeduction_ComboCloseUp;
                    withEventsField__sprDeduction.MouseDown -= sprDeduction_MouseDown;
                    withEventsField__sprDeduction.Enter -= sprDeduction_Enter;
                    withEventsField__sprDeduction.Leave -= sprDeduction_Leave;
                }

                _sprDeduction = value;
                withEventsField__sprDeduction = _sprDeduction;
                if (withEventsField__sprDeduction != null)
                {
                    withEventsField__sprDeduction.Advance += sprDeduction_Advance;
                    withEventsField__sprDeduction.Change += sprDeduction_Change;
                    withEventsField__sprDeduction.ComboCloseUp += sprDeduction_ComboCloseUp;
                    withEventsField__sprDeduction.MouseDown += sprDeduction_MouseDown;
                    withEventsField__sprDeduction.Enter += sprDeduction_Enter;
                    withEventsField__sprDeduction.Leave += sprDeduction_Leave;
                }
            }
        }

        internal virtual SheetView sprDeduction_Sheet1
        {
            get
            {
                return _sprDeduction_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprDeduction_Sheet1 = value;
            }
        }

        internal virtual ToolTip ToolTip2
        {
            get
            {
                return _ToolTip2;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _ToolTip2 = value;
            }
        }

        internal virtual Label Label511
        {
            get
            {
                return _Label511;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label511 = value;
            }
        }

        internal virtual CheckBox chk44ABOther
        {
            get
            {
                return _chk44ABOther;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _chk44ABOther = value;
            }
        }

        internal virtual CheckBox chk44ABsales
        {
            get
            {
                return _chk44ABsales;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _chk44ABsales = value;
            }
        }

        internal virtual Label Label513
        {
            get
            {
                return _Label513;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label513 = value;
            }
        }

        internal virtual CheckBox chk44BB
        {
            get
            {
                return _chk44BB;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _chk44BB = value;
            }
        }

        internal virtual CheckBox chk44AE
        {
            get
            {
                return _chk44AE;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _chk44AE = value;
            }
        }

        internal virtual CheckBox chk44ADA
        {
            get
            {
                return _chk44ADA;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _chk44ADA = value;
            }
        }

        internal virtual CheckBox chk44AD
        {
            get
            {
                return _chk44AD;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _chk44AD = value;
            }
        }

        internal virtual FpSpread sprOSPTI
        {
            get
            {
                return _sprOSPTI;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__sprOSPTI = sprOSPTI;
                if (withEventsField__sprOSPTI != null)
                {
                    withEventsField__sprOSPTI.Advance -= sprOSPTI_Advance;
                    withEventsField__sprOSPTI.MouseDown -= sprOSPTI_MouseDown;
                    withEventsField__sprOSPTI.Enter -= sprOSPTI_Enter;
                    withEventsField__sprOSPTI.Leave -= sprOSPTI_Leave;
                    withEventsField__sprOSPTI.Change -= sprOSPTI_Change;
                }

                _sprOSPTI = value;
                withEventsField__sprOSPTI = _sprOSPTI;
                if (withEventsField__sprOSPTI != null)
                {
                    withEventsField__sprOSPTI.Advance += sprOSPTI_Advance;
                    withEventsField__sprOSPTI.MouseDown += sprOSPTI_MouseDown;
                    withEventsField__sprOSPTI.Enter += sprOSPTI_Enter;
                    withEventsField__sprOSPTI.Leave += sprOSPTI_Leave;
                    withEventsField__sprOSPTI.Change += sprOSPTI_Change;
                }
            }
        }

        internal virtual SheetView sprOSPTI_Sheet1
        {
            get
            {
                return _sprOSPTI_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprOSPTI_Sheet1 = value;
            }
        }

        internal virtual TextBox txtWinningonlinegame
        {
            get
            {
                return _txtWinningonlinegame;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtWinningonlinegame = txtWinningonlinegame;
                if (withEventsField__txtWinningonlinegame != null)
                    withEventsField__txtWinningonlinegame.TextChanged -= txtWinningFromLotteries_TextChanged;
                _txtWinningonlinegame = value;
                withEventsField__txtWinningonlinegame = _txtWinningonlinegame;
                if (withEventsField__txtWinningonlinegame != null)
                    withEventsField__txtWinningonlinegame.TextChanged += txtWinningFromLotteries_TextChanged;
            }
        }

        internal virtual Label Label482
        {
            get
            {
                return _Label482;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label482 = value;
            }
        }

        internal virtual TabPage TabPage10
        {
            get
            {
                return _TabPage10;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage10 = value;
            }
        }

        internal virtual TextBox txt80GGCTotal
        {
            get
            {
                return _txt80GGCTotal;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txt80GGCTotal = value;
            }
        }

        internal virtual TextBox txt80GGCCash
        {
            get
            {
                return _txt80GGCCash;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txt80GGCCash = value;
            }
        }

        internal virtual TextBox txt80GGCOther
        {
            get
            {
                return _txt80GGCOther;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txt80GGCOther = value;
            }
        }
    }
}
