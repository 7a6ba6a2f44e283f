using Microsoft.VisualBasic.CompilerServices;
using System;
using System.CodeDom.Compiler;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR1_26 : Form
    {
        internal virtual FarPoint.Win.Spread.SheetView spr80DHealthIns2b_Sheet1
        {
            get
            {
                return _spr80DHealthIns2b_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _spr80DHealthIns2b_Sheet1 = value;
            }
        }

        internal virtual TextBox txtTot80C
        {
            get
            {
                return _txtTot80C;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTot80C = value;
            }
        }

        internal virtual Label Label131
        {
            get
            {
                return _Label131;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label131 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread spr80CDetails
        {
            get
            {
                return _spr80CDetails;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler EventHandler1 = spr80CDetails_Advance;
                FarPoint.Win.Spread.ChangeEventHandler EventHandler2 = spr80CDetails_Change;
                MouseEventHandler EventHandler3 = spr80CDetails_MouseDown;
                var argevent_instance = _spr80CDetails;
                if (argevent_instance != null)
                {
                    argevent_instance.Advance -= EventHandler1;
                    argevent_instance.Change -= EventHandler2;
                    ((Control)argevent_instance).MouseDown -= EventHandler3;
                }

                _spr80CDetails = value;
                argevent_instance = _spr80CDetails;
                if (argevent_instance != null)
                {
                    argevent_instance.Advance += EventHandler1;
                    argevent_instance.Change += EventHandler2;
                    ((Control)argevent_instance).MouseDown += EventHandler3;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView spr80CDetails_Sheet1
        {
            get
            {
                return _spr80CDetails_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _spr80CDetails_Sheet1 = value;
            }
        }

        internal virtual Label Label144
        {
            get
            {
                return _Label144;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label144 = value;
            }
        }

        internal virtual Label Label143
        {
            get
            {
                return _Label143;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label143 = value;
            }
        }

        internal virtual Label Label133
        {
            get
            {
                return _Label133;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label133 = value;
            }
        }

        internal virtual TextBox txtSecAddress2
        {
            get
            {
                return _txtSecAddress2;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtSecAddress2 = value;
            }
        }

        internal virtual Label Label134
        {
            get
            {
                return _Label134;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label134 = value;
            }
        }

        internal virtual TextBox txtMobileNo2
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

        internal virtual ComboBox cboState1
        {
            get
            {
                return _cboState1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboState1 = value;
            }
        }

        internal virtual TextBox txtSecAddress4
        {
            get
            {
                return _txtSecAddress4;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler EventHandler = txtSecAddress4_TextChanged;
                var argevent_instance = _txtSecAddress4;
                if (argevent_instance != null)
                {
                    argevent_instance.TextChanged -= EventHandler;
                }

                _txtSecAddress4 = value;
                argevent_instance = _txtSecAddress4;
                if (argevent_instance != null)
                {
                    argevent_instance.TextChanged += EventHandler;
                }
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

        internal virtual TextBox txtPIN1
        {
            get
            {
                return _txtPIN1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtPIN1 = value;
            }
        }

        internal virtual TextBox txtCity1
        {
            get
            {
                return _txtCity1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtCity1 = value;
            }
        }

        internal virtual TextBox txtSecAddress3
        {
            get
            {
                return _txtSecAddress3;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtSecAddress3 = value;
            }
        }

        internal virtual TextBox txtSecAddress1
        {
            get
            {
                return _txtSecAddress1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtSecAddress1 = value;
            }
        }

        internal virtual Label Label135
        {
            get
            {
                return _Label135;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label135 = value;
            }
        }

        internal virtual Label Label137
        {
            get
            {
                return _Label137;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label137 = value;
            }
        }

        internal virtual Label Label138
        {
            get
            {
                return _Label138;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label138 = value;
            }
        }

        internal virtual Label Label139
        {
            get
            {
                return _Label139;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label139 = value;
            }
        }

        internal virtual Label Label140
        {
            get
            {
                return _Label140;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label140 = value;
            }
        }

        internal virtual Label Label141
        {
            get
            {
                return _Label141;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label141 = value;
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

        internal virtual ComboBox cboEmployerCategory
        {
            get
            {
                return _cboEmployerCategory;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboEmployerCategory = value;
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

        internal virtual ComboBox cboRep
        {
            get
            {
                return _cboRep;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboRep = value;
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

        internal virtual Label Label98
        {
            get
            {
                return _Label98;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label98 = value;
            }
        }

        internal virtual Label Label146
        {
            get
            {
                return _Label146;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label146 = value;
            }
        }

        internal virtual Label Label147
        {
            get
            {
                return _Label147;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label147 = value;
            }
        }

        internal virtual Label Label145
        {
            get
            {
                return _Label145;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label145 = value;
            }
        }

        internal virtual TextBox txtReprMobile
        {
            get
            {
                return _txtReprMobile;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtReprMobile = value;
            }
        }

        internal virtual Label Label136
        {
            get
            {
                return _Label136;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label136 = value;
            }
        }

        internal virtual TextBox txtReprEmail
        {
            get
            {
                return _txtReprEmail;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtReprEmail = value;
            }
        }

        internal virtual TabPage TabPage11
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

        internal virtual FarPoint.Win.Spread.FpSpread sprHouseProperty
        {
            get
            {
                return _sprHouseProperty;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler EventHandler1 = sprHouseProperty_Change;
                FarPoint.Win.Spread.AdvanceEventHandler EventHandler2 = sprHouseProperty_Advance;
                MouseEventHandler EventHandler3 = sprHouseProperty_MouseDown;
                var argevent_instance = _sprHouseProperty;
                if (argevent_instance != null)
                {
                    argevent_instance.Change -= EventHandler1;
                    argevent_instance.Advance -= EventHandler2;
                    ((Control)argevent_instance).MouseDown -= EventHandler3;
                }

                _sprHouseProperty = value;
                argevent_instance = _sprHouseProperty;
                if (argevent_instance != null)
                {
                    argevent_instance.Change += EventHandler1;
                    argevent_instance.Advance += EventHandler2;
                    ((Control)argevent_instance).MouseDown += EventHandler3;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprHouseProperty_Sheet1
        {
            get
            {
                return _sprHouseProperty_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprHouseProperty_Sheet1 = value;
            }
        }

        internal virtual GroupBox grbTenant
        {
            get
            {
                return _grbTenant;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _grbTenant = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprTenantDetails
        {
            get
            {
                return _sprTenantDetails;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler EventHandler1 = sprTenantDetails_Advance;
                MouseEventHandler EventHandler2 = sprTenantDetails_MouseDown;
                var argevent_instance = _sprTenantDetails;
                if (argevent_instance != null)
                {
                    argevent_instance.Advance -= EventHandler1;
                    ((Control)argevent_instance).MouseDown -= EventHandler2;
                }

                _sprTenantDetails = value;
                argevent_instance = _sprTenantDetails;
                if (argevent_instance != null)
                {
                    argevent_instance.Advance += EventHandler1;
                    ((Control)argevent_instance).MouseDown += EventHandler2;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprTenantDetails_Sheet1
        {
            get
            {
                return _sprTenantDetails_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprTenantDetails_Sheet1 = value;
            }
        }

        internal virtual TextBox txtHPArrears
        {
            get
            {
                return _txtHPArrears;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtHPArrears = value;
            }
        }

        internal virtual Button btnTenantDetails
        {
            get
            {
                return _btnTenantDetails;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler EventHandler = btnTenantDetails_Click;
                var argevent_instance = _btnTenantDetails;
                if (argevent_instance != null)
                {
                    argevent_instance.Click -= EventHandler;
                }

                _btnTenantDetails = value;
                argevent_instance = _btnTenantDetails;
                if (argevent_instance != null)
                {
                    argevent_instance.Click += EventHandler;
                }
            }
        }

        internal virtual TextBox txTownedPropertyValue
        {
            get
            {
                return _txTownedPropertyValue;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txTownedPropertyValue = value;
            }
        }

        internal virtual Label Label148
        {
            get
            {
                return _Label148;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label148 = value;
            }
        }

        internal virtual Button cmdDetailsOfCoOwner
        {
            get
            {
                return _cmdDetailsOfCoOwner;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler EventHandler = cmdDetailsOfCoOwner_Click;
                var argevent_instance = _cmdDetailsOfCoOwner;
                if (argevent_instance != null)
                {
                    argevent_instance.Click -= EventHandler;
                }

                _cmdDetailsOfCoOwner = value;
                argevent_instance = _cmdDetailsOfCoOwner;
                if (argevent_instance != null)
                {
                    argevent_instance.Click += EventHandler;
                }
            }
        }

        internal virtual TextBox txtTotalInterestPayable
        {
            get
            {
                return _txtTotalInterestPayable;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalInterestPayable = value;
            }
        }

        internal virtual TextBox txtTotalAnnualLetableValue
        {
            get
            {
                return _txtTotalAnnualLetableValue;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalAnnualLetableValue = value;
            }
        }

        internal virtual TextBox txtTotal30Perct
        {
            get
            {
                return _txtTotal30Perct;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotal30Perct = value;
            }
        }

        internal virtual TextBox txtRentUnrealised
        {
            get
            {
                return _txtRentUnrealised;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtRentUnrealised = value;
            }
        }

        internal virtual TextBox txtTotalBalance
        {
            get
            {
                return _txtTotalBalance;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalBalance = value;
            }
        }

        internal virtual TextBox txtTaxesPaidToLA
        {
            get
            {
                return _txtTaxesPaidToLA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTaxesPaidToLA = value;
            }
        }

        internal virtual TextBox txtTotalHousePropIncome
        {
            get
            {
                return _txtTotalHousePropIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler EventHandler = txtTotalHousePropIncome_TextChanged;
                var argevent_instance = _txtTotalHousePropIncome;
                if (argevent_instance != null)
                {
                    argevent_instance.TextChanged -= EventHandler;
                }

                _txtTotalHousePropIncome = value;
                argevent_instance = _txtTotalHousePropIncome;
                if (argevent_instance != null)
                {
                    argevent_instance.TextChanged += EventHandler;
                }
            }
        }

        internal virtual TextBox txtTotalBPlusC
        {
            get
            {
                return _txtTotalBPlusC;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalBPlusC = value;
            }
        }

        internal virtual TextBox txtTotalHPIncome
        {
            get
            {
                return _txtTotalHPIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalHPIncome = value;
            }
        }

        internal virtual GroupBox grbCoOwnProperty
        {
            get
            {
                return _grbCoOwnProperty;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _grbCoOwnProperty = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprITR2CoOwnerProp
        {
            get
            {
                return _sprITR2CoOwnerProp;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler EventHandler1 = sprITR2CoOwnerProp_Advance;
                MouseEventHandler EventHandler2 = sprITR2CoOwnerProp_MouseDown;
                var argevent_instance = _sprITR2CoOwnerProp;
                if (argevent_instance != null)
                {
                    argevent_instance.Advance -= EventHandler1;
                    ((Control)argevent_instance).MouseDown -= EventHandler2;
                }

                _sprITR2CoOwnerProp = value;
                argevent_instance = _sprITR2CoOwnerProp;
                if (argevent_instance != null)
                {
                    argevent_instance.Advance += EventHandler1;
                    ((Control)argevent_instance).MouseDown += EventHandler2;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprITR2CoOwnerProp_Sheet1
        {
            get
            {
                return _sprITR2CoOwnerProp_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprITR2CoOwnerProp_Sheet1 = value;
            }
        }

        internal virtual Label Label489
        {
            get
            {
                return _Label489;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label489 = value;
            }
        }

        internal virtual Label Label149
        {
            get
            {
                return _Label149;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label149 = value;
            }
        }

        internal virtual TextBox txtHousePropIncome
        {
            get
            {
                return _txtHousePropIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler EventHandler = txtSalIncome_TextChanged;
                var argevent_instance = _txtHousePropIncome;
                if (argevent_instance != null)
                {
                    argevent_instance.TextChanged -= EventHandler;
                }

                _txtHousePropIncome = value;
                argevent_instance = _txtHousePropIncome;
                if (argevent_instance != null)
                {
                    argevent_instance.TextChanged += EventHandler;
                }
            }
        }
    }
}
