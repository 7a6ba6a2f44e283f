using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
namespace ElveTra
{
    public partial class frmITR4_25 : System.Windows.Forms.Form
    {
        internal virtual System.Windows.Forms.Label Label134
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

        internal virtual System.Windows.Forms.Label Label149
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

        internal virtual System.Windows.Forms.Label Label161
        {
            get
            {
                return _Label161;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label161 = value;
            }
        }

        internal virtual TextBox txtSalIncome
        {
            get
            {
                return _txtSalIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtBusinessIncome_TextChanged;
                if (_txtSalIncome != null)
                {
                    _txtSalIncome.TextChanged -= eventHandler;
                }

                _txtSalIncome = value;
                if (_txtSalIncome != null)
                {
                    _txtSalIncome.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label162
        {
            get
            {
                return _Label162;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label162 = value;
            }
        }

        internal virtual TextBox txtHPUnrealiseRent
        {
            get
            {
                return _txtHPUnrealiseRent;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtHPAnnu_TextChanged;
                if (_txtHPUnrealiseRent != null)
                {
                    _txtHPUnrealiseRent.TextChanged -= eventHandler;
                }

                _txtHPUnrealiseRent = value;
                if (_txtHPUnrealiseRent != null)
                {
                    _txtHPUnrealiseRent.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label163
        {
            get
            {
                return _Label163;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label163 = value;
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

        internal virtual System.Windows.Forms.Label Label164
        {
            get
            {
                return _Label164;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label164 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtDed57iia
        {
            get
            {
                return _txtDed57iia;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtDed57iia_TextChanged;
                if (_txtDed57iia != null)
                {
                    _txtDed57iia.TextChanged -= eventHandler;
                }

                _txtDed57iia = value;
                if (_txtDed57iia != null)
                {
                    _txtDed57iia.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label165
        {
            get
            {
                return _Label165;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label165 = value;
            }
        }

        internal virtual Label lblHeader
        {
            get
            {
                return _lblHeader;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _lblHeader = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprOS
        {
            get
            {
                return _sprOS;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.EditorNotifyEventHandler editorNotifyEventHandler = sprOS_ComboCloseUp;
                FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = sprOS_Advance;
                FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = sprOS_Change;
                EventHandler eventHandler = sprOS_Enter;
                EventHandler eventHandler1 = sprOS_Leave;
                System.Windows.Forms.MouseEventHandler mouseEventHandler = sprOS_MouseDown;
                if (_sprOS != null)
                {
                    _sprOS.ComboCloseUp -= editorNotifyEventHandler;
                    _sprOS.Advance -= advanceEventHandler;
                    _sprOS.Change -= changeEventHandler;
                    _sprOS.Enter -= eventHandler;
                    _sprOS.Leave -= eventHandler1;
                    _sprOS.MouseDown -= mouseEventHandler;
                }
                _sprOS = value;
                if (_sprOS != null)
                {
                    _sprOS.ComboCloseUp += editorNotifyEventHandler;
                    _sprOS.Advance += advanceEventHandler;
                    _sprOS.Change += changeEventHandler;
                    _sprOS.Enter += eventHandler;
                    _sprOS.Leave += eventHandler1;
                    _sprOS.MouseDown += mouseEventHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprOS_Sheet1
        {
            get
            {
                return _sprOS_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprOS_Sheet1 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprSalAllowance
        {
            get
            {
                return _sprSalAllowance;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = sprSalAllowance_Change;
                EventHandler eventHandler = sprSalAllowance_Enter;
                EventHandler eventHandler1 = sprSalAllowance_Leave;
                FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = sprSalAllowance_Advance;
                System.Windows.Forms.MouseEventHandler mouseEventHandler = sprSalAllowance_MouseDown;
                if (_sprSalAllowance != null)
                {
                    _sprSalAllowance.Change -= changeEventHandler;
                    _sprSalAllowance.Enter -= eventHandler;
                    _sprSalAllowance.Leave -= eventHandler1;
                    _sprSalAllowance.Advance -= advanceEventHandler;
                    _sprSalAllowance.MouseDown -= mouseEventHandler;
                }
                _sprSalAllowance = value;
                if (_sprSalAllowance != null)
                {
                    _sprSalAllowance.Change += changeEventHandler;
                    _sprSalAllowance.Enter += eventHandler;
                    _sprSalAllowance.Leave += eventHandler1;
                    _sprSalAllowance.Advance += advanceEventHandler;
                    _sprSalAllowance.MouseDown += mouseEventHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprSalAllowance_Sheet1
        {
            get
            {
                return _sprSalAllowance_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSalAllowance_Sheet1 = value;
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

        internal virtual System.Windows.Forms.TextBox txtOthDonationA
        {
            get
            {
                return _txtOthDonationA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtOthDonationA_TextChanged;
                if (_txtOthDonationA != null)
                {
                    _txtOthDonationA.TextChanged -= eventHandler;
                }

                _txtOthDonationA = value;
                if (_txtOthDonationA != null)
                {
                    _txtOthDonationA.TextChanged += eventHandler;
                }
            }
        }

        internal virtual TextBox txtCashDonationA
        {
            get
            {
                return _txtCashDonationA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtCashDonationA_TextChanged;
                if (_txtCashDonationA != null)
                {
                    _txtCashDonationA.TextChanged -= eventHandler;
                }

                _txtCashDonationA = value;
                if (_txtCashDonationA != null)
                {
                    _txtCashDonationA.TextChanged += eventHandler;
                }
            }
        }

        internal virtual TextBox txtCashDonationB
        {
            get
            {
                return _txtCashDonationB;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtCashDonationA_TextChanged;
                if (_txtCashDonationB != null)
                {
                    _txtCashDonationB.TextChanged -= eventHandler;
                }

                _txtCashDonationB = value;
                if (_txtCashDonationB != null)
                {
                    _txtCashDonationB.TextChanged += eventHandler;
                }
            }
        }

        internal virtual TextBox txtOthDonationB
        {
            get
            {
                return _txtOthDonationB;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtOthDonationA_TextChanged;
                if (_txtOthDonationB != null)
                {
                    _txtOthDonationB.TextChanged -= eventHandler;
                }

                _txtOthDonationB = value;
                if (_txtOthDonationB != null)
                {
                    _txtOthDonationB.TextChanged += eventHandler;
                }
            }
        }

        internal virtual TextBox txtOthDonationC
        {
            get
            {
                return _txtOthDonationC;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtOthDonationA_TextChanged;
                if (_txtOthDonationC != null)
                {
                    _txtOthDonationC.TextChanged -= eventHandler;
                }

                _txtOthDonationC = value;
                if (_txtOthDonationC != null)
                {
                    _txtOthDonationC.TextChanged += eventHandler;
                }
            }
        }

        internal virtual TextBox txtCashDonationC
        {
            get
            {
                return _txtCashDonationC;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtCashDonationA_TextChanged;
                if (_txtCashDonationC != null)
                {
                    _txtCashDonationC.TextChanged -= eventHandler;
                }

                _txtCashDonationC = value;
                if (_txtCashDonationC != null)
                {
                    _txtCashDonationC.TextChanged += eventHandler;
                }
            }
        }

        internal virtual TextBox txtTotalOthDonat80G
        {
            get
            {
                return _txtTotalOthDonat80G;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalOthDonat80G = value;
            }
        }

        internal virtual TextBox txtTotalCashDonat80G
        {
            get
            {
                return _txtTotalCashDonat80G;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalCashDonat80G = value;
            }
        }

        internal virtual TextBox txtOthDonationD
        {
            get
            {
                return _txtOthDonationD;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtOthDonationA_TextChanged;
                if (_txtOthDonationD != null)
                {
                    _txtOthDonationD.TextChanged -= eventHandler;
                }

                _txtOthDonationD = value;
                if (_txtOthDonationD != null)
                {
                    _txtOthDonationD.TextChanged += eventHandler;
                }
            }
        }

        internal virtual TextBox txtCashDonationd
        {
            get
            {
                return _txtCashDonationd;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtCashDonationA_TextChanged;
                if (_txtCashDonationd != null)
                {
                    _txtCashDonationd.TextChanged -= eventHandler;
                }

                _txtCashDonationd = value;
                if (_txtCashDonationd != null)
                {
                    _txtCashDonationd.TextChanged += eventHandler;
                }
            }
        }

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

        internal virtual System.Windows.Forms.Label Label117
        {
            get
            {
                return _Label117;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label117 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label135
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

        internal virtual System.Windows.Forms.ComboBox cboRepCapacity
        {
            get
            {
                return _cboRepCapacity;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboRepCapacity = value;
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

        internal virtual System.Windows.Forms.ComboBox cboAsseseeRepFlg
        {
            get
            {
                return _cboAsseseeRepFlg;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboAsseseeRepFlg = value;
            }
        }

        internal virtual System.Windows.Forms.LinkLabel LinkLabel1
        {
            get
            {
                return _LinkLabel1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.Windows.Forms.LinkLabelLinkClickedEventHandler linkLabelLinkClickedEventHandler = LinkLabel1_LinkClicked;
                if (_LinkLabel1 != null)
                {
                    _LinkLabel1.LinkClicked -= linkLabelLinkClickedEventHandler;
                }

                _LinkLabel1 = value;
                if (_LinkLabel1 != null)
                {
                    _LinkLabel1.LinkClicked += linkLabelLinkClickedEventHandler;
                }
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

        internal virtual System.Windows.Forms.Label Label59
        {
            get
            {
                return _Label59;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label59 = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboElectric
        {
            get
            {
                return _cboElectric;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboElectric = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboTravelExpenses
        {
            get
            {
                return _cboTravelExpenses;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboTravelExpenses = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboDiposited1Crore
        {
            get
            {
                return _cboDiposited1Crore;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboDiposited1Crore = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtElectric
        {
            get
            {
                return _txtElectric;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtElectric = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTravelExpenses
        {
            get
            {
                return _txtTravelExpenses;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTravelExpenses = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtDiposited1Crore
        {
            get
            {
                return _txtDiposited1Crore;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtDiposited1Crore = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label62
        {
            get
            {
                return _Label62;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label62 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label63
        {
            get
            {
                return _Label63;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label63 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label64
        {
            get
            {
                return _Label64;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label64 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label66
        {
            get
            {
                return _Label66;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label66 = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboSevenProvo
        {
            get
            {
                return _cboSevenProvo;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = cboSevenProvo_SelectedIndexChanged;
                if (_cboSevenProvo != null)
                {
                    _cboSevenProvo.SelectedIndexChanged -= eventHandler;
                }

                _cboSevenProvo = value;
                if (_cboSevenProvo != null)
                {
                    _cboSevenProvo.SelectedIndexChanged += eventHandler;
                }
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

        internal virtual System.Windows.Forms.Label Label82
        {
            get
            {
                return _Label82;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label82 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtParentsSeniorCitizen
        {
            get
            {
                return _txtParentsSeniorCitizen;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtSelfAndFamily_TextChanged;
                if (_txtParentsSeniorCitizen != null)
                {
                    _txtParentsSeniorCitizen.TextChanged -= eventHandler;
                }

                _txtParentsSeniorCitizen = value;
                if (_txtParentsSeniorCitizen != null)
                {
                    _txtParentsSeniorCitizen.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtParents
        {
            get
            {
                return _txtParents;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtSelfAndFamily_TextChanged;
                if (_txtParents != null)
                {
                    _txtParents.TextChanged -= eventHandler;
                }

                _txtParents = value;
                if (_txtParents != null)
                {
                    _txtParents.TextChanged += eventHandler;
                }
            }
        }
    }
}
