using System;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;
using ElveTra;

namespace ElveTra
{
    public partial class frmITR1U_24 : System.Windows.Forms.Form
    {
        internal virtual System.Windows.Forms.TextBox txtInterest234A
        {
            get
            {
                return _txtInterest234A;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(txtInterest234C_TextChanged);
                if (_txtInterest234A != null)
                {
                    _txtInterest234A.TextChanged -= handler;
                }

                _txtInterest234A = value;
                if (_txtInterest234A != null)
                {
                    _txtInterest234A.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotTxplsIntrst
        {
            get
            {
                return _txtTotTxplsIntrst;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(txtTotTxplsIntrst_TextChanged);
                if (_txtTotTxplsIntrst != null)
                {
                    _txtTotTxplsIntrst.TextChanged -= handler;
                }

                _txtTotTxplsIntrst = value;
                if (_txtTotTxplsIntrst != null)
                {
                    _txtTotTxplsIntrst.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotIntrstPayable
        {
            get
            {
                return _txtTotIntrstPayable;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(txtTotIntrstPayable_TextChanged);
                if (_txtTotIntrstPayable != null)
                {
                    _txtTotIntrstPayable.TextChanged -= handler;
                }

                _txtTotIntrstPayable = value;
                if (_txtTotIntrstPayable != null)
                {
                    _txtTotIntrstPayable.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtBalanceTaxPayable
        {
            get
            {
                return _txtBalanceTaxPayable;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(txtBalanceTaxPayable_TextChanged);
                if (_txtBalanceTaxPayable != null)
                {
                    _txtBalanceTaxPayable.TextChanged -= handler;
                }

                _txtBalanceTaxPayable = value;
                if (_txtBalanceTaxPayable != null)
                {
                    _txtBalanceTaxPayable.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtRelief89
        {
            get
            {
                return _txtRelief89;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(txtRelief89_TextChanged);
                if (_txtRelief89 != null)
                {
                    _txtRelief89.TextChanged -= handler;
                }

                _txtRelief89 = value;
                if (_txtRelief89 != null)
                {
                    _txtRelief89.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTaxPlusSCEduCess
        {
            get
            {
                return _txtTaxPlusSCEduCess;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(txtTaxPlusSCEduCess_TextChanged);
                if (_txtTaxPlusSCEduCess != null)
                {
                    _txtTaxPlusSCEduCess.TextChanged -= handler;
                }

                _txtTaxPlusSCEduCess = value;
                if (_txtTaxPlusSCEduCess != null)
                {
                    _txtTaxPlusSCEduCess.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtEducationCess
        {
            get
            {
                return _txtEducationCess;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(txtEducationCess_TextChanged);
                if (_txtEducationCess != null)
                {
                    _txtEducationCess.TextChanged -= handler;
                }

                _txtEducationCess = value;
                if (_txtEducationCess != null)
                {
                    _txtEducationCess.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTaxPayableIncome
        {
            get
            {
                return _txtTaxPayableIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(txtTaxPayableIncome_TextChanged);
                if (_txtTaxPayableIncome != null)
                {
                    _txtTaxPayableIncome.TextChanged -= handler;
                }

                _txtTaxPayableIncome = value;
                if (_txtTaxPayableIncome != null)
                {
                    _txtTaxPayableIncome.TextChanged += handler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprTDS16ggg
        {
            get
            {
                return _sprTDS16ggg;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprTDS16ggg = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtFatherName
        {
            get
            {
                return _txtFatherName;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtFatherName = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label68
        {
            get
            {
                return _Label68;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label68 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtFullName
        {
            get
            {
                return _txtFullName;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtFullName = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label67
        {
            get
            {
                return _Label67;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label67 = value;
            }
        }

        internal virtual System.Windows.Forms.MaskedTextBox mskFormDate
        {
            get
            {
                return _mskFormDate;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _mskFormDate = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtFormPlace
        {
            get
            {
                return _txtFormPlace;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtFormPlace = value;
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

        internal virtual System.Windows.Forms.Label Label72
        {
            get
            {
                return _Label72;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label72 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label71
        {
            get
            {
                return _Label71;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label71 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label78
        {
            get
            {
                return _Label78;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label78 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label77
        {
            get
            {
                return _Label77;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label77 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label76
        {
            get
            {
                return _Label76;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label76 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTRPAmount
        {
            get
            {
                return _txtTRPAmount;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTRPAmount = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtNameOfTRP
        {
            get
            {
                return _txtNameOfTRP;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtNameOfTRP = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTRPIDNo
        {
            get
            {
                return _txtTRPIDNo;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTRPIDNo = value;
            }
        }

        internal virtual System.Windows.Forms.GroupBox GroupBox1
        {
            get
            {
                return _GroupBox1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _GroupBox1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label84
        {
            get
            {
                return _Label84;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label84 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label83
        {
            get
            {
                return _Label83;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label83 = value;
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

        internal virtual System.Windows.Forms.Label Label81
        {
            get
            {
                return _Label81;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label81 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label80
        {
            get
            {
                return _Label80;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label80 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread spr80GA
        {
            get
            {
                return _spr80GA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler advancedEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(spr80GA_Advance);
                FarPoint.Win.Spread.ChangeEventHandler changedEventHandler = new FarPoint.Win.Spread.ChangeEventHandler(spr80GA_Change);
                FarPoint.Win.Spread.EditorNotifyEventHandler editChangeEventHandler = new FarPoint.Win.Spread.EditorNotifyEventHandler(spr80GA_EditChange);
                MouseEventHandler mouseDownEventHandler = new MouseEventHandler(spr80GA_MouseDown);
                if (_spr80GA != null)
                {
                    _spr80GA.Advance -= advancedEventHandler;
                    _spr80GA.Change -= changedEventHandler;
                    _spr80GA.EditChange -= editChangeEventHandler;
                    _spr80GA.MouseDown -= mouseDownEventHandler;
                }

                _spr80GA = value;
                if (_spr80GA != null)
                {
                    _spr80GA.Advance += advancedEventHandler;
                    _spr80GA.Change += changedEventHandler;
                    _spr80GA.EditChange += editChangeEventHandler;
                    _spr80GA.MouseDown += mouseDownEventHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView spr80GA_Sheet1
        {
            get
            {
                return _spr80GA_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _spr80GA_Sheet1 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread spr80GD
        {
            get
            {
                return _spr80GD;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler advancedEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(spr80GD_Advance);
                FarPoint.Win.Spread.ChangeEventHandler changedEventHandler = new FarPoint.Win.Spread.ChangeEventHandler(spr80GD_Change);
                FarPoint.Win.Spread.EditorNotifyEventHandler editChangeEventHandler = new FarPoint.Win.Spread.EditorNotifyEventHandler(spr80GD_EditChange);
                MouseEventHandler mouseDownEventHandler = new MouseEventHandler(spr80GD_MouseDown);
                if (_spr80GD != null)
                {
                    _spr80GD.Advance -= advancedEventHandler;
                    _spr80GD.Change -= changedEventHandler;
                    _spr80GD.EditChange -= editChangeEventHandler;
                    _spr80GD.MouseDown -= mouseDownEventHandler;
                }

                _spr80GD = value;
                if (_spr80GD != null)
                {
                    _spr80GD.Advance += advancedEventHandler;
                    _spr80GD.Change += changedEventHandler;
                    _spr80GD.EditChange += editChangeEventHandler;
                    _spr80GD.MouseDown += mouseDownEventHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView spr80GD_Sheet1
        {
            get
            {
                return _spr80GD_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _spr80GD_Sheet1 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread spr80GC
        {
            get
            {
                return _spr80GC;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler advancedEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(spr80GC_Advance);
                FarPoint.Win.Spread.ChangeEventHandler changedEventHandler = new FarPoint.Win.Spread.ChangeEventHandler(spr80GC_Change);
                FarPoint.Win.Spread.EditorNotifyEventHandler editChangeEventHandler = new FarPoint.Win.Spread.EditorNotifyEventHandler(spr80GC_EditChange);
                MouseEventHandler mouseDownEventHandler = new MouseEventHandler(spr80GC_MouseDown);
                if (_spr80GC != null)
                {
                    _spr80GC.Advance -= advancedEventHandler;
                    _spr80GC.Change -= changedEventHandler;
                    _spr80GC.EditChange -= editChangeEventHandler;
                    _spr80GC.MouseDown -= mouseDownEventHandler;
                }

                _spr80GC = value;
                if (_spr80GC != null)
                {
                    _spr80GC.Advance += advancedEventHandler;
                    _spr80GC.Change += changedEventHandler;
                    _spr80GC.EditChange += editChangeEventHandler;
                    _spr80GC.MouseDown += mouseDownEventHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView spr80GC_Sheet1
        {
            get
            {
                return _spr80GC_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _spr80GC_Sheet1 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread spr80GB
        {
            get
            {
                return _spr80GB;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler advancedEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(spr80GB_Advance);
                FarPoint.Win.Spread.ChangeEventHandler changedEventHandler = new FarPoint.Win.Spread.ChangeEventHandler(spr80GB_Change);
                FarPoint.Win.Spread.EditorNotifyEventHandler editChangeEventHandler = new FarPoint.Win.Spread.EditorNotifyEventHandler(spr80GB_EditChange);
                MouseEventHandler mouseDownEventHandler = new MouseEventHandler(spr80GB_MouseDown);
                if (_spr80GB != null)
                {
                    _spr80GB.Advance -= advancedEventHandler;
                    _spr80GB.Change -= changedEventHandler;
                    _spr80GB.EditChange -= editChangeEventHandler;
                    _spr80GB.MouseDown -= mouseDownEventHandler;
                }

                _spr80GB = value;
                if (_spr80GB != null)
                {
                    _spr80GB.Advance += advancedEventHandler;
                    _spr80GB.Change += changedEventHandler;
                    _spr80GB.EditChange += editChangeEventHandler;
                    _spr80GB.MouseDown += mouseDownEventHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView spr80GB_Sheet1
        {
            get
            {
                return _spr80GB_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _spr80GB_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtAmtDonationC
        {
            get
            {
                return _txtAmtDonationC;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(txtAmtDonationA_TextChanged);
                if (_txtAmtDonationC != null)
                {
                    _txtAmtDonationC.TextChanged -= handler;
                }

                _txtAmtDonationC = value;
                if (_txtAmtDonationC != null)
                {
                    _txtAmtDonationC.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtAmtDonationB
        {
            get
            {
                return _txtAmtDonationB;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(txtAmtDonationA_TextChanged);
                if (_txtAmtDonationB != null)
                {
                    _txtAmtDonationB.TextChanged -= handler;
                }

                _txtAmtDonationB = value;
                if (_txtAmtDonationB != null)
                {
                    _txtAmtDonationB.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtAmtDonationA
        {
            get
            {
                return _txtAmtDonationA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(txtAmtDonationA_TextChanged);
                if (_txtAmtDonationA != null)
                {
                    _txtAmtDonationA.TextChanged -= handler;
                }

                _txtAmtDonationA = value;
                if (_txtAmtDonationA != null)
                {
                    _txtAmtDonationA.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalDonat80G
        {
            get
            {
                return _txtTotalDonat80G;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalDonat80G = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtAmtDonationD
        {
            get
            {
                return _txtAmtDonationD;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(txtAmtDonationA_TextChanged);
                if (_txtAmtDonationD != null)
                {
                    _txtAmtDonationD.TextChanged -= handler;
                }

                _txtAmtDonationD = value;
                if (_txtAmtDonationD != null)
                {
                    _txtAmtDonationD.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboEmployerCategory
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

        internal virtual System.Windows.Forms.ToolTip ToolTip1
        {
            get
            {
                return _ToolTip1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.Windows.Forms.DrawToolTipEventHandler handler = new System.Windows.Forms.DrawToolTipEventHandler(ToolTip1_Draw);
                if (_ToolTip1 != null)
                {
                    _ToolTip1.Draw -= handler;
                }

                _ToolTip1 = value;
                if (_ToolTip1 != null)
                {
                    _ToolTip1.Draw += handler;
                }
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

        internal virtual System.Windows.Forms.Label Label40
        {
            get
            {
                return _Label40;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label40 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label41
        {
            get
            {
                return _Label41;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label41 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtELgAmtDonationB
        {
            get
            {
                return _txtELgAmtDonationB;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(txtELgAmtDonationA_TextChanged);
                if (_txtELgAmtDonationB != null)
                {
                    _txtELgAmtDonationB.TextChanged -= handler;
                }

                _txtELgAmtDonationB = value;
                if (_txtELgAmtDonationB != null)
                {
                    _txtELgAmtDonationB.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtELgAmtDonationA
        {
            get
            {
                return _txtELgAmtDonationA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(txtELgAmtDonationA_TextChanged);
                if (_txtELgAmtDonationA != null)
                {
                    _txtELgAmtDonationA.TextChanged -= handler;
                }

                _txtELgAmtDonationA = value;
                if (_txtELgAmtDonationA != null)
                {
                    _txtELgAmtDonationA.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtELgAmtDonationD
        {
            get
            {
                return _txtELgAmtDonationD;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(txtELgAmtDonationA_TextChanged);
                if (_txtELgAmtDonationD != null)
                {
                    _txtELgAmtDonationD.TextChanged -= handler;
                }

                _txtELgAmtDonationD = value;
                if (_txtELgAmtDonationD != null)
                {
                    _txtELgAmtDonationD.TextChanged += handler;
                }
            }
        }
    }
}
