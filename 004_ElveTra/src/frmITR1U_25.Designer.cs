using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;

namespace ElveTra
{
    public partial class frmITR1U_25 : Form
    {
        internal virtual System.Windows.Forms.TextBox txtInterest234B
        {
            get
            {
                return _txtInterest234B;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // remove the event handlers
                EventHandler handler = new EventHandler(txtInterest234C_TextChanged);
                if (_txtInterest234B is object)
                {
                    _txtInterest234B.TextChanged -= handler;
                }

                _txtInterest234B = value;

                // add the event handlers
                if (_txtInterest234B is object)
                {
                    _txtInterest234B.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtInterest234A
        {
            get
            {
                return _txtInterest234A;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // remove the event handlers
                EventHandler handler = new EventHandler(txtInterest234C_TextChanged);
                if (_txtInterest234A is object)
                {
                    _txtInterest234A.TextChanged -= handler;
                }

                _txtInterest234A = value;

                // add the event handlers
                if (_txtInterest234A is object)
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
                // remove the event handlers
                EventHandler handler = new EventHandler(txtTotTxplsIntrst_TextChanged);
                if (_txtTotTxplsIntrst is object)
                {
                    _txtTotTxplsIntrst.TextChanged -= handler;
                }

                _txtTotTxplsIntrst = value;

                // add the event handlers
                if (_txtTotTxplsIntrst is object)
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
                // remove the event handlers
                EventHandler handler = new EventHandler(txtTotIntrstPayable_TextChanged);
                if (_txtTotIntrstPayable is object)
                {
                    _txtTotIntrstPayable.TextChanged -= handler;
                }

                _txtTotIntrstPayable = value;

                // add the event handlers
                if (_txtTotIntrstPayable is object)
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
                // remove the event handlers
                EventHandler handler = new EventHandler(txtBalanceTaxPayable_TextChanged);
                if (_txtBalanceTaxPayable is object)
                {
                    _txtBalanceTaxPayable.TextChanged -= handler;
                }

                _txtBalanceTaxPayable = value;

                // add the event handlers
                if (_txtBalanceTaxPayable is object)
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
                // remove the event handlers
                EventHandler handler = new EventHandler(txtRelief89_TextChanged);
                if (_txtRelief89 is object)
                {
                    _txtRelief89.TextChanged -= handler;
                }

                _txtRelief89 = value;

                // add the event handlers
                if (_txtRelief89 is object)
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
                // remove the event handlers
                EventHandler handler = new EventHandler(txtTaxPlusSCEduCess_TextChanged);
                if (_txtTaxPlusSCEduCess is object)
                {
                    _txtTaxPlusSCEduCess.TextChanged -= handler;
                }

                _txtTaxPlusSCEduCess = value;

                // add the event handlers
                if (_txtTaxPlusSCEduCess is object)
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
                // remove the event handlers
                EventHandler handler = new EventHandler(txtEducationCess_TextChanged);
                if (_txtEducationCess is object)
                {
                    _txtEducationCess.TextChanged -= handler;
                }

                _txtEducationCess = value;

                // add the event handlers
                if (_txtEducationCess is object)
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
                // remove the event handlers
                EventHandler handler = new EventHandler(txtTaxPayableIncome_TextChanged);
                if (_txtTaxPayableIncome is object)
                {
                    _txtTaxPayableIncome.TextChanged -= handler;
                }

                _txtTaxPayableIncome = value;

                // add the event handlers
                if (_txtTaxPayableIncome is object)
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
                // remove the event handlers
                AdvanceEventHandler handler = new AdvanceEventHandler(spr80GA_Advance);
                ChangeEventHandler handler1 = new ChangeEventHandler(spr80GA_Change);
                EditorNotifyEventHandler handler2 = new EditorNotifyEventHandler(spr80GA_EditChange);
                MouseEventHandler handler3 = new MouseEventHandler(spr80GA_MouseDown);
                if (_spr80GA is object)
                {
                    _spr80GA.Advance -= handler;
                    _spr80GA.Change -= handler1;
                    _spr80GA.EditChange -= handler2;
                    _spr80GA.MouseDown -= handler3;
                }

                _spr80GA = value;

                // add the event handlers
                if (_spr80GA is object)
                {
                    _spr80GA.Advance += handler;
                    _spr80GA.Change += handler1;
                    _spr80GA.EditChange += handler2;
                    _spr80GA.MouseDown += handler3;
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
                // remove the event handlers
                AdvanceEventHandler handler = new AdvanceEventHandler(spr80GD_Advance);
                ChangeEventHandler handler1 = new ChangeEventHandler(spr80GD_Change);
                EditorNotifyEventHandler handler2 = new EditorNotifyEventHandler(spr80GD_EditChange);
                MouseEventHandler handler3 = new MouseEventHandler(spr80GD_MouseDown);
                if (_spr80GD is object)
                {
                    _spr80GD.Advance -= handler;
                    _spr80GD.Change -= handler1;
                    _spr80GD.EditChange -= handler2;
                    _spr80GD.MouseDown -= handler3;
                }

                _spr80GD = value;

                // add the event handlers
                if (_spr80GD is object)
                {
                    _spr80GD.Advance += handler;
                    _spr80GD.Change += handler1;
                    _spr80GD.EditChange += handler2;
                    _spr80GD.MouseDown += handler3;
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
                // remove the event handlers
                AdvanceEventHandler handler = new AdvanceEventHandler(spr80GC_Advance);
                ChangeEventHandler handler1 = new ChangeEventHandler(spr80GC_Change);
                EditorNotifyEventHandler handler2 = new EditorNotifyEventHandler(spr80GC_EditChange);
                MouseEventHandler handler3 = new MouseEventHandler(spr80GC_MouseDown);
                if (_spr80GC is object)
                {
                    _spr80GC.Advance -= handler;
                    _spr80GC.Change -= handler1;
                    _spr80GC.EditChange -= handler2;
                    _spr80GC.MouseDown -= handler3;
                }

                _spr80GC = value;

                // add the event handlers
                if (_spr80GC is object)
                {
                    _spr80GC.Advance += handler;
                    _spr80GC.Change += handler1;
                    _spr80GC.EditChange += handler2;
                    _spr80GC.MouseDown += handler3;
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
                // remove the event handlers
                AdvanceEventHandler handler = new AdvanceEventHandler(spr80GB_Advance);
                ChangeEventHandler handler1 = new ChangeEventHandler(spr80GB_Change);
                EditorNotifyEventHandler handler2 = new EditorNotifyEventHandler(spr80GB_EditChange);
                MouseEventHandler handler3 = new MouseEventHandler(spr80GB_MouseDown);
                if (_spr80GB is object)
                {
                    _spr80GB.Advance -= handler;
                    _spr80GB.Change -= handler1;
                    _spr80GB.EditChange -= handler2;
                    _spr80GB.MouseDown -= handler3;
                }

                _spr80GB = value;

                // add the event handlers
                if (_spr80GB is object)
                {
                    _spr80GB.Advance += handler;
                    _spr80GB.Change += handler1;
                    _spr80GB.EditChange += handler2;
                    _spr80GB.MouseDown += handler3;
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
                // remove the event handlers
                EventHandler handler = new EventHandler(txtAmtDonationA_TextChanged);
                if (_txtAmtDonationC is object)
                {
                    _txtAmtDonationC.TextChanged -= handler;
                }

                _txtAmtDonationC = value;

                // add the event handlers
                if (_txtAmtDonationC is object)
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
                // remove the event handlers
                EventHandler handler = new EventHandler(txtAmtDonationA_TextChanged);
                if (_txtAmtDonationB is object)
                {
                    _txtAmtDonationB.TextChanged -= handler;
                }

                _txtAmtDonationB = value;

                // add the event handlers
                if (_txtAmtDonationB is object)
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
                // remove the event handlers
                EventHandler handler = new EventHandler(txtAmtDonationA_TextChanged);
                if (_txtAmtDonationA is object)
                {
                    _txtAmtDonationA.TextChanged -= handler;
                }

                _txtAmtDonationA = value;

                // add the event handlers
                if (_txtAmtDonationA is object)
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
                // remove the event handlers
                EventHandler handler = new EventHandler(txtAmtDonationA_TextChanged);
                if (_txtAmtDonationD is object)
                {
                    _txtAmtDonationD.TextChanged -= handler;
                }

                _txtAmtDonationD = value;

                // add the event handlers
                if (_txtAmtDonationD is object)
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
                // remove the event handlers
                DrawToolTipEventHandler handler = new DrawToolTipEventHandler(ToolTip1_Draw);
                if (_ToolTip1 is object)
                {
                    _ToolTip1.Draw -= handler;
                }

                _ToolTip1 = value;

                // add the event handlers
                if (_ToolTip1 is object)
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
                // remove the event handlers
                EventHandler handler = new EventHandler(txtELgAmtDonationA_TextChanged);
                if (_txtELgAmtDonationB is object)
                {
                    _txtELgAmtDonationB.TextChanged -= handler;
                }

                _txtELgAmtDonationB = value;

                // add the event handlers
                if (_txtELgAmtDonationB is object)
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
                // remove the event handlers
                EventHandler handler = new EventHandler(txtELgAmtDonationA_TextChanged);
                if (_txtELgAmtDonationA is object)
                {
                    _txtELgAmtDonationA.TextChanged -= handler;
                }

                _txtELgAmtDonationA = value;

                // add the event handlers
                if (_txtELgAmtDonationA is object)
                {
                    _txtELgAmtDonationA.TextChanged += handler;
                }
            }
        }
    }
}
