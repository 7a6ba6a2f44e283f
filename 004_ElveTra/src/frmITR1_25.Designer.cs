using System;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic.Devices;
using System.Net.Mail;
using System.Security.Policy;
using System.Management.Instrumentation;

namespace ElveTra
{
    public partial class frmITR1_25 : System.Windows.Forms.Form
    {
        private System.Windows.Forms.TextBox _txtInterest234B;
        private System.Windows.Forms.TextBox _txtInterest234A;
        private System.Windows.Forms.TextBox _txtTotTxplsIntrst;
        private System.Windows.Forms.TextBox _txtTotIntrstPayable;
        private System.Windows.Forms.TextBox _txtBalanceTaxPayable;
        private System.Windows.Forms.TextBox _txtRelief89;
        private System.Windows.Forms.TextBox _txtTaxPlusSCEduCess;
        private System.Windows.Forms.TextBox _txtEducationCess;
        private System.Windows.Forms.TextBox _txtTaxPayableIncome;
        private FarPoint.Win.Spread.FpSpread _sprTDS16ggg;
        private System.Windows.Forms.TextBox _txtFatherName;
        private System.Windows.Forms.Label _Label68;
        private System.Windows.Forms.TextBox _txtFullName;
        private System.Windows.Forms.Label _Label67;
        private System.Windows.Forms.MaskedTextBox _mskFormDate;
        private System.Windows.Forms.TextBox _txtFormPlace;
        private System.Windows.Forms.Label _Label73;
        private System.Windows.Forms.Label _Label72;
        private System.Windows.Forms.Label _Label71;
        private System.Windows.Forms.Label _Label78;
        private System.Windows.Forms.Label _Label77;
        private System.Windows.Forms.Label _Label76;
        private System.Windows.Forms.TextBox _txtTRPAmount;
        private System.Windows.Forms.TextBox _txtNameOfTRP;
        private System.Windows.Forms.TextBox _txtTRPIDNo;
        private System.Windows.Forms.GroupBox _GroupBox1;
        private System.Windows.Forms.Label _Label84;
        private System.Windows.Forms.Label _Label83;
        private System.Windows.Forms.Label _Label82;
        private System.Windows.Forms.Label _Label81;
        private System.Windows.Forms.Label _Label80;
        private FarPoint.Win.Spread.FpSpread _spr80GA;
        private FarPoint.Win.Spread.SheetView _spr80GA_Sheet1;
        private FarPoint.Win.Spread.FpSpread _spr80GD;
        private FarPoint.Win.Spread.SheetView _spr80GD_Sheet1;
        private FarPoint.Win.Spread.FpSpread _spr80GC;
        private FarPoint.Win.Spread.SheetView _spr80GC_Sheet1;
        private FarPoint.Win.Spread.FpSpread _spr80GB;
        private FarPoint.Win.Spread.SheetView _spr80GB_Sheet1;
        private System.Windows.Forms.TextBox _txtAmtDonationC;
        private System.Windows.Forms.TextBox _txtAmtDonationB;
        private System.Windows.Forms.TextBox _txtAmtDonationA;
        private System.Windows.Forms.TextBox _txtTotalDonat80G;
        private System.Windows.Forms.TextBox _txtAmtDonationD;
        private System.Windows.Forms.ComboBox _cboEmployerCategory;
        private System.Windows.Forms.ToolTip _ToolTip1;
        private System.Windows.Forms.TextBox _txtAddress2;
        private System.Windows.Forms.Label _Label16;
        private System.Windows.Forms.Label _Label40;
        private System.Windows.Forms.Label _Label41;
        private System.Windows.Forms.TextBox _txtELgAmtDonationB;
        private System.Windows.Forms.TextBox _txtELgAmtDonationA;
        internal virtual System.Windows.Forms.TextBox txtInterest234B 
        {
            get 
            {
                return _txtInterest234B;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler eventHandler = txtInterest234C_TextChanged;
                if (_txtInterest234B != null)
                {
                    _txtInterest234B.TextChanged -= eventHandler;
                }

                _txtInterest234B = value;
                if (_txtInterest234B != null)
                {
                    _txtInterest234B.TextChanged += eventHandler;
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
                System.EventHandler eventHandler = txtInterest234C_TextChanged;
                if (_txtInterest234A != null)
                {
                    _txtInterest234A.TextChanged -= eventHandler;
                }

                _txtInterest234A = value;
                if (_txtInterest234A != null)
                {
                    _txtInterest234A.TextChanged += eventHandler;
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
                System.EventHandler eventHandler = txtTotTxplsIntrst_TextChanged;
                if (_txtTotTxplsIntrst != null)
                {
                    _txtTotTxplsIntrst.TextChanged -= eventHandler;
                }

                _txtTotTxplsIntrst = value;
                if (_txtTotTxplsIntrst != null)
                {
                    _txtTotTxplsIntrst.TextChanged += eventHandler;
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
                System.EventHandler eventHandler = txtTotIntrstPayable_TextChanged;
                if (_txtTotIntrstPayable != null)
                {
                    _txtTotIntrstPayable.TextChanged -= eventHandler;
                }

                _txtTotIntrstPayable = value;
                if (_txtTotIntrstPayable != null)
                {
                    _txtTotIntrstPayable.TextChanged += eventHandler;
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
                System.EventHandler eventHandler = txtBalanceTaxPayable_TextChanged;
                if (_txtBalanceTaxPayable != null)
                {
                    _txtBalanceTaxPayable.TextChanged -= eventHandler;
                }

                _txtBalanceTaxPayable = value;
                if (_txtBalanceTaxPayable != null)
                {
                    _txtBalanceTaxPayable.TextChanged += eventHandler;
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
                System.EventHandler eventHandler = txtRelief89_TextChanged;
                if (_txtRelief89 != null)
                {
                    _txtRelief89.TextChanged -= eventHandler;
                }

                _txtRelief89 = value;
                if (_txtRelief89 != null)
                {
                    _txtRelief89.TextChanged += eventHandler;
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
                System.EventHandler eventHandler = txtTaxPlusSCEduCess_TextChanged;
                if (_txtTaxPlusSCEduCess != null)
                {
                    _txtTaxPlusSCEduCess.TextChanged -= eventHandler;
                }

                _txtTaxPlusSCEduCess = value;
                if (_txtTaxPlusSCEduCess != null)
                {
                    _txtTaxPlusSCEduCess.TextChanged += eventHandler;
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
                System.EventHandler eventHandler = txtEducationCess_TextChanged;
                if (_txtEducationCess != null)
                {
                    _txtEducationCess.TextChanged -= eventHandler;
                }

                _txtEducationCess = value;
                if (_txtEducationCess != null)
                {
                    _txtEducationCess.TextChanged += eventHandler;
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
                System.EventHandler eventHandler = txtTaxPayableIncome_TextChanged;
                if (_txtTaxPayableIncome != null)
                {
                    _txtTaxPayableIncome.TextChanged -= eventHandler;
                }

                _txtTaxPayableIncome = value;
                if (_txtTaxPayableIncome != null)
                {
                    _txtTaxPayableIncome.TextChanged += eventHandler;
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
                FarPoint.Win.Spread.AdvanceEventHandler eventHandler = spr80GA_Advance;
                FarPoint.Win.Spread.ChangeEventHandler eventHandler1 = spr80GA_Change;
                FarPoint.Win.Spread.EditorNotifyEventHandler eventHandler2 = spr80GA_EditChange;
                System.Windows.Forms.MouseEventHandler eventHandler3 = spr80GA_MouseDown;
                if (_spr80GA != null)
                {
                    _spr80GA.Advance -= eventHandler;
                    _spr80GA.Change -= eventHandler1;
                    _spr80GA.EditChange -= eventHandler2;
                    _spr80GA.MouseDown -= eventHandler3;
                }

                _spr80GA = value;
                if (_spr80GA != null)
                {
                    _spr80GA.Advance += eventHandler;
                    _spr80GA.Change += eventHandler1;
                    _spr80GA.EditChange += eventHandler2;
                    _spr80GA.MouseDown += eventHandler3;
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
                FarPoint.Win.Spread.AdvanceEventHandler eventHandler = spr80GD_Advance;
                FarPoint.Win.Spread.ChangeEventHandler eventHandler1 = spr80GD_Change;
                FarPoint.Win.Spread.EditorNotifyEventHandler eventHandler2 = spr80GD_EditChange;
                System.Windows.Forms.MouseEventHandler eventHandler3 = spr80GD_MouseDown;
                if (_spr80GD != null)
                {
                    _spr80GD.Advance -= eventHandler;
                    _spr80GD.Change -= eventHandler1;
                    _spr80GD.EditChange -= eventHandler2;
                    _spr80GD.MouseDown -= eventHandler3;
                }

                _spr80GD = value;
                if (_spr80GD != null)
                {
                    _spr80GD.Advance += eventHandler;
                    _spr80GD.Change += eventHandler1;
                    _spr80GD.EditChange += eventHandler2;
                    _spr80GD.MouseDown += eventHandler3;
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
                FarPoint.Win.Spread.AdvanceEventHandler eventHandler = spr80GC_Advance;
                FarPoint.Win.Spread.ChangeEventHandler eventHandler1 = spr80GC_Change;
                FarPoint.Win.Spread.EditorNotifyEventHandler eventHandler2 = spr80GC_EditChange;
                System.Windows.Forms.MouseEventHandler eventHandler3 = spr80GC_MouseDown;
                if (_spr80GC != null)
                {
                    _spr80GC.Advance -= eventHandler;
                    _spr80GC.Change -= eventHandler1;
                    _spr80GC.EditChange -= eventHandler2;
                    _spr80GC.MouseDown -= eventHandler3;
                }

                _spr80GC = value;
                if (_spr80GC != null)
                {
                    _spr80GC.Advance += eventHandler;
                    _spr80GC.Change += eventHandler1;
                    _spr80GC.EditChange += eventHandler2;
                    _spr80GC.MouseDown += eventHandler3;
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
                FarPoint.Win.Spread.AdvanceEventHandler eventHandler = spr80GB_Advance;
                FarPoint.Win.Spread.ChangeEventHandler eventHandler1 = spr80GB_Change;
                FarPoint.Win.Spread.EditorNotifyEventHandler eventHandler2 = spr80GB_EditChange;
                System.Windows.Forms.MouseEventHandler eventHandler3 = spr80GB_MouseDown;
                if (_spr80GB != null)
                {
                    _spr80GB.Advance -= eventHandler;
                    _spr80GB.Change -= eventHandler1;
                    _spr80GB.EditChange -= eventHandler2;
                    _spr80GB.MouseDown -= eventHandler3;
                }

                _spr80GB = value;
                if (_spr80GB != null)
                {
                    _spr80GB.Advance += eventHandler;
                    _spr80GB.Change += eventHandler1;
                    _spr80GB.EditChange += eventHandler2;
                    _spr80GB.MouseDown += eventHandler3;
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
                System.EventHandler eventHandler = txtAmtDonationA_TextChanged;
                if (_txtAmtDonationC != null)
                {
                    _txtAmtDonationC.TextChanged -= eventHandler;
                }

                _txtAmtDonationC = value;
                if (_txtAmtDonationC != null)
                {
                    _txtAmtDonationC.TextChanged += eventHandler;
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
                System.EventHandler eventHandler = txtAmtDonationA_TextChanged;
                if (_txtAmtDonationB != null)
                {
                    _txtAmtDonationB.TextChanged -= eventHandler;
                }

                _txtAmtDonationB = value;
                if (_txtAmtDonationB != null)
                {
                    _txtAmtDonationB.TextChanged += eventHandler;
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
                System.EventHandler eventHandler = txtAmtDonationA_TextChanged;
                if (_txtAmtDonationA != null)
                {
                    _txtAmtDonationA.TextChanged -= eventHandler;
                }

                _txtAmtDonationA = value;
                if (_txtAmtDonationA != null)
                {
                    _txtAmtDonationA.TextChanged += eventHandler;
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
                System.EventHandler eventHandler = txtAmtDonationA_TextChanged;
                if (_txtAmtDonationD != null)
                {
                    _txtAmtDonationD.TextChanged -= eventHandler;
                }

                _txtAmtDonationD = value;
                if (_txtAmtDonationD != null)
                {
                    _txtAmtDonationD.TextChanged += eventHandler;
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
                var eventHandler = new System.Windows.Forms.DrawToolTipEventHandler(ToolTip1_Draw);
                if (_ToolTip1 != null)
                {
                    _ToolTip1.Draw -= eventHandler;
                }

                _ToolTip1 = value;
                if (_ToolTip1 != null)
                {
                    _ToolTip1.Draw += eventHandler;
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
                System.EventHandler eventHandler = txtELgAmtDonationA_TextChanged;
                if (_txtELgAmtDonationB != null)
                {
                    _txtELgAmtDonationB.TextChanged -= eventHandler;
                }

                _txtELgAmtDonationB = value;
                if (_txtELgAmtDonationB != null)
                {
                    _txtELgAmtDonationB.TextChanged += eventHandler;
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
                System.EventHandler eventHandler = txtELgAmtDonationA_TextChanged;
                if (_txtELgAmtDonationA != null)
                {
                    _txtELgAmtDonationA.TextChanged -= eventHandler;
                }

                _txtELgAmtDonationA = value;
                if (_txtELgAmtDonationA != null)
                {
                    _txtELgAmtDonationA.TextChanged += eventHandler;
                }
            }
        }
    }
}
