using System;
using System.Windows.Forms;
using System.Runtime.CompilerServices;
using FarPoint.Win.Spread;

namespace ElveTra
{
    public partial class frmITR2_25 : System.Windows.Forms.Form
    {
        internal virtual FpSpread sprCGDeduction54
        {
            get
            {
                return this._sprCGDeduction54;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler handler = new AdvanceEventHandler(this.sprCGDeduction54_Advance);
                ChangeEventHandler handler2 = new ChangeEventHandler(this.sprCGDeduction54_Change);
                MouseEventHandler handler3 = new MouseEventHandler(this.sprCGDeduction54_MouseDown);
                EventHandler handler4 = new EventHandler(this.sprCGDeduction54_Enter);
                EventHandler handler5 = new EventHandler(this.sprCGDeduction54_Leave);
                if (this._sprCGDeduction54 != null)
                {
                    this._sprCGDeduction54.Advance -= handler;
                    this._sprCGDeduction54.Change -= handler2;
                    this._sprCGDeduction54.MouseDown -= handler3;
                    this._sprCGDeduction54.Enter -= handler4;
                    this._sprCGDeduction54.Leave -= handler5;
                }
                this._sprCGDeduction54 = value;
                if (this._sprCGDeduction54 != null)
                {
                    this._sprCGDeduction54.Advance += handler;
                    this._sprCGDeduction54.Change += handler2;
                    this._sprCGDeduction54.MouseDown += handler3;
                    this._sprCGDeduction54.Enter += handler4;
                    this._sprCGDeduction54.Leave += handler5;
                }
            }
        }
        internal virtual SheetView sprCGDeduction54_Sheet1
        {
            get
            {
                return this._sprCGDeduction54_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._sprCGDeduction54_Sheet1 = value;
            }
        }
        internal virtual Label Label309
        {
            get
            {
                return this._Label309;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label309 = value;
            }
        }
        internal virtual Label Label143
        {
            get
            {
                return this._Label143;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label143 = value;
            }
        }
        internal virtual TextBox txtTotalDeduction54
        {
            get
            {
                return this._txtTotalDeduction54;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(this.txtTotalDeduction54_TextChanged);
                if (this._txtTotalDeduction54 != null)
                {
                    this._txtTotalDeduction54.TextChanged -= handler;
                }
                this._txtTotalDeduction54 = value;
                if (this._txtTotalDeduction54 != null)
                {
                    this._txtTotalDeduction54.TextChanged += handler;
                }
            }
        }
        internal virtual Label Label311
        {
            get
            {
                return this._Label311;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label311 = value;
            }
        }
        internal virtual FpSpread sprCGDeduction54B
        {
            get
            {
                return this._sprCGDeduction54B;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler handler = new AdvanceEventHandler(this.sprCGDeduction54B_Advance);
                ChangeEventHandler handler2 = new ChangeEventHandler(this.sprCGDeduction54B_Change);
                MouseEventHandler handler3 = new MouseEventHandler(this.sprCGDeduction54B_MouseDown);
                EventHandler handler4 = new EventHandler(this.sprCGDeduction54B_Enter);
                EventHandler handler5 = new EventHandler(this.sprCGDeduction54B_Leave);
                if (this._sprCGDeduction54B != null)
                {
                    this._sprCGDeduction54B.Advance -= handler;
                    this._sprCGDeduction54B.Change -= handler2;
                    this._sprCGDeduction54B.MouseDown -= handler3;
                    this._sprCGDeduction54B.Enter -= handler4;
                    this._sprCGDeduction54B.Leave -= handler5;
                }
                this._sprCGDeduction54B = value;
                if (this._sprCGDeduction54B != null)
                {
                    this._sprCGDeduction54B.Advance += handler;
                    this._sprCGDeduction54B.Change += handler2;
                    this._sprCGDeduction54B.MouseDown += handler3;
                    this._sprCGDeduction54B.Enter += handler4;
                    this._sprCGDeduction54B.Leave += handler5;
                }
            }
        }
        internal virtual SheetView sprCGDeduction54B_Sheet1
        {
            get
            {
                return this._sprCGDeduction54B_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._sprCGDeduction54B_Sheet1 = value;
            }
        }
        internal virtual TextBox txtTotalDeduction54B
        {
            get
            {
                return this._txtTotalDeduction54B;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(this.txtTotalDeduction54_TextChanged);
                if (this._txtTotalDeduction54B != null)
                {
                    this._txtTotalDeduction54B.TextChanged -= handler;
                }
                this._txtTotalDeduction54B = value;
                if (this._txtTotalDeduction54B != null)
                {
                    this._txtTotalDeduction54B.TextChanged += handler;
                }
            }
        }
        internal virtual FpSpread sprCGDeduction54EC
        {
            get
            {
                return this._sprCGDeduction54EC;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler handler = new AdvanceEventHandler(this.sprCGDeduction54EC_Advance);
                ChangeEventHandler handler2 = new ChangeEventHandler(this.sprCGDeduction54EC_Change);
                EventHandler handler3 = new EventHandler(this.sprCGDeduction54EC_Enter);
                EventHandler handler4 = new EventHandler(this.sprCGDeduction54EC_Leave);
                if (this._sprCGDeduction54EC != null)
                {
                    this._sprCGDeduction54EC.Advance -= handler;
                    this._sprCGDeduction54EC.Change -= handler2;
                    this._sprCGDeduction54EC.Enter -= handler3;
                    this._sprCGDeduction54EC.Leave -= handler4;
                }
                this._sprCGDeduction54EC = value;
                if (this._sprCGDeduction54EC != null)
                {
                    this._sprCGDeduction54EC.Advance += handler;
                    this._sprCGDeduction54EC.Change += handler2;
                    this._sprCGDeduction54EC.Enter += handler3;
                    this._sprCGDeduction54EC.Leave += handler4;
                }
            }
        }
        internal virtual SheetView sprCGDeduction54EC_Sheet1
        {
            get
            {
                return this._sprCGDeduction54EC_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._sprCGDeduction54EC_Sheet1 = value;
            }
        }
        internal virtual Label Label313
        {
            get
            {
                return this._Label313;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label313 = value;
            }
        }
        internal virtual TextBox txtTotalDeduction54EC
        {
            get
            {
                return this._txtTotalDeduction54EC;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(this.txtTotalDeduction54_TextChanged);
                if (this._txtTotalDeduction54EC != null)
                {
                    this._txtTotalDeduction54EC.TextChanged -= handler;
                }
                this._txtTotalDeduction54EC = value;
                if (this._txtTotalDeduction54EC != null)
                {
                    this._txtTotalDeduction54EC.TextChanged += handler;
                }
            }
        }
        internal virtual FpSpread sprCGDeduction54F
        {
            get
            {
                return this._sprCGDeduction54F;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler handler = new AdvanceEventHandler(this.sprCGDeduction54F_Advance);
                ChangeEventHandler handler2 = new ChangeEventHandler(this.sprCGDeduction54F_Change);
                MouseEventHandler handler3 = new MouseEventHandler(this.sprCGDeduction54F_MouseDown);
                EventHandler handler4 = new EventHandler(this.sprCGDeduction54F_Enter);
                EventHandler handler5 = new EventHandler(this.sprCGDeduction54F_Leave);
                if (this._sprCGDeduction54F != null)
                {
                    this._sprCGDeduction54F.Advance -= handler;
                    this._sprCGDeduction54F.Change -= handler2;
                    this._sprCGDeduction54F.MouseDown -= handler3;
                    this._sprCGDeduction54F.Enter -= handler4;
                    this._sprCGDeduction54F.Leave -= handler5;
                }
                this._sprCGDeduction54F = value;
                if (this._sprCGDeduction54F != null)
                {
                    this._sprCGDeduction54F.Advance += handler;
                    this._sprCGDeduction54F.Change += handler2;
                    this._sprCGDeduction54F.MouseDown += handler3;
                    this._sprCGDeduction54F.Enter += handler4;
                    this._sprCGDeduction54F.Leave += handler5;
                }
            }
        }
        internal virtual SheetView sprCGDeduction54F_Sheet1
        {
            get
            {
                return this._sprCGDeduction54F_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._sprCGDeduction54F_Sheet1 = value;
            }
        }
        internal virtual Label Label317
        {
            get
            {
                return this._Label317;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label317 = value;
            }
        }
        internal virtual TextBox txtTotalDeduction54F
        {
            get
            {
                return this._txtTotalDeduction54F;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(this.txtTotalDeduction54_TextChanged);
                if (this._txtTotalDeduction54F != null)
                {
                    this._txtTotalDeduction54F.TextChanged -= handler;
                }
                this._txtTotalDeduction54F = value;
                if (this._txtTotalDeduction54F != null)
                {
                    this._txtTotalDeduction54F.TextChanged += handler;
                }
            }
        }
        internal virtual Label Label321
        {
            get
            {
                return this._Label321;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label321 = value;
            }
        }
        internal virtual FpSpread sprCGDeduction115F
        {
            get
            {
                return this._sprCGDeduction115F;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler handler = new AdvanceEventHandler(this.sprCGDeduction115F_Advance);
                ChangeEventHandler handler2 = new ChangeEventHandler(this.sprCGDeduction115F_Change);
                MouseEventHandler handler3 = new MouseEventHandler(this.sprCGDeduction115F_MouseDown);
                EventHandler handler4 = new EventHandler(this.sprCGDeduction115F_Enter);
                EventHandler handler5 = new EventHandler(this.sprCGDeduction115F_Leave);
                if (this._sprCGDeduction115F != null)
                {
                    this._sprCGDeduction115F.Advance -= handler;
                    this._sprCGDeduction115F.Change -= handler2;
                    this._sprCGDeduction115F.MouseDown -= handler3;
                    this._sprCGDeduction115F.Enter -= handler4;
                    this._sprCGDeduction115F.Leave -= handler5;
                }
                this._sprCGDeduction115F = value;
                if (this._sprCGDeduction115F != null)
                {
                    this._sprCGDeduction115F.Advance += handler;
                    this._sprCGDeduction115F.Change += handler2;
                    this._sprCGDeduction115F.MouseDown += handler3;
                    this._sprCGDeduction115F.Enter += handler4;
                    this._sprCGDeduction115F.Leave += handler5;
                }
            }
        }
        internal virtual SheetView sprCGDeduction115F_Sheet1
        {
            get
            {
                return this._sprCGDeduction115F_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._sprCGDeduction115F_Sheet1 = value;
            }
        }
        internal virtual Label Label323
        {
            get
            {
                return this._Label323;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label323 = value;
            }
        }
        internal virtual TextBox txtTotalDeduction115F
        {
            get
            {
                return this._txtTotalDeduction115F;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(this.txtTotalDeduction54_TextChanged);
                if (this._txtTotalDeduction115F != null)
                {
                    this._txtTotalDeduction115F.TextChanged -= handler;
                }
                this._txtTotalDeduction115F = value;
                if (this._txtTotalDeduction115F != null)
                {
                    this._txtTotalDeduction115F.TextChanged += handler;
                }
            }
        }
        internal virtual Label Label327
        {
            get
            {
                return this._Label327;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label327 = value;
            }
        }
        internal virtual Label Label326
        {
            get
            {
                return this._Label326;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label326 = value;
            }
        }
        internal virtual Label Label325
        {
            get
            {
                return this._Label325;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label325 = value;
            }
        }
        internal virtual Label Label324
        {
            get
            {
                return this._Label324;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label324 = value;
            }
        }
        internal virtual Label Label331
        {
            get
            {
                return this._Label331;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label331 = value;
            }
        }
        internal virtual TextBox txt80CCD1BAllowable
        {
            get
            {
                return this._txt80CCD1BAllowable;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(this.txt80CAllowable_TextChanged);
                if (this._txt80CCD1BAllowable != null)
                {
                    this._txt80CCD1BAllowable.TextChanged -= handler;
                }
                this._txt80CCD1BAllowable = value;
                if (this._txt80CCD1BAllowable != null)
                {
                    this._txt80CCD1BAllowable.TextChanged += handler;
                }
            }
        }
        internal virtual TextBox txt80CCD1BAmt
        {
            get
            {
                return this._txt80CCD1BAmt;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(this.txt80CAmt_TextChanged);
                if (this._txt80CCD1BAmt != null)
                {
                    this._txt80CCD1BAmt.TextChanged -= handler;
                }
                this._txt80CCD1BAmt = value;
                if (this._txt80CCD1BAmt != null)
                {
                    this._txt80CCD1BAmt.TextChanged += handler;
                }
            }
        }
        internal virtual Label Label330
        {
            get
            {
                return this._Label330;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label330 = value;
            }
        }
        internal virtual TextBox txt80CCD1EmployeeAllowable
        {
            get
            {
                return this._txt80CCD1EmployeeAllowable;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(this.txt80CAllowable_TextChanged);
                if (this._txt80CCD1EmployeeAllowable != null)
                {
                    this._txt80CCD1EmployeeAllowable.TextChanged -= handler;
                }
                this._txt80CCD1EmployeeAllowable = value;
                if (this._txt80CCD1EmployeeAllowable != null)
                {
                    this._txt80CCD1EmployeeAllowable.TextChanged += handler;
                }
            }
        }
        internal virtual TextBox txt80CCD1EmployeeAmt
        {
            get
            {
                return this._txt80CCD1EmployeeAmt;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(this.txt80CAmt_TextChanged);
                if (this._txt80CCD1EmployeeAmt != null)
                {
                    this._txt80CCD1EmployeeAmt.TextChanged -= handler;
                }
                this._txt80CCD1EmployeeAmt = value;
                if (this._txt80CCD1EmployeeAmt != null)
                {
                    this._txt80CCD1EmployeeAmt.TextChanged += handler;
                }
            }
        }
        internal virtual Label Label329
        {
            get
            {
                return this._Label329;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label329 = value;
            }
        }
        internal virtual TextBox txt80CCCAllowable
        {
            get
            {
                return this._txt80CCCAllowable;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(this.txt80CAllowable_TextChanged);
                if (this._txt80CCCAllowable != null)
                {
                    this._txt80CCCAllowable.TextChanged -= handler;
                }
                this._txt80CCCAllowable = value;
                if (this._txt80CCCAllowable != null)
                {
                    this._txt80CCCAllowable.TextChanged += handler;
                }
            }
        }
        internal virtual TextBox txt80CCCAmt
        {
            get
            {
                return this._txt80CCCAmt;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(this.txt80CAmt_TextChanged);
                if (this._txt80CCCAmt != null)
                {
                    this._txt80CCCAmt.TextChanged -= handler;
                }
                this._txt80CCCAmt = value;
                if (this._txt80CCCAmt != null)
                {
                    this._txt80CCCAmt.TextChanged += handler;
                }
            }
        }
        internal virtual Label Label328
        {
            get
            {
                return this._Label328;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label328 = value;
            }
        }
        internal virtual TextBox txt80CAllowable
        {
            get
            {
                return this._txt80CAllowable;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(this.txt80CAllowable_TextChanged);
                if (this._txt80CAllowable != null)
                {
                    this._txt80CAllowable.TextChanged -= handler;
                }
                this._txt80CAllowable = value;
                if (this._txt80CAllowable != null)
                {
                    this._txt80CAllowable.TextChanged += handler;
                }
            }
        }
        internal virtual TextBox txt80CAmt
        {
            get
            {
                return this._txt80CAmt;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(this.txt80CAmt_TextChanged);
                if (this._txt80CAmt != null)
                {
                    this._txt80CAmt.TextChanged -= handler;
                }
                this._txt80CAmt = value;
                if (this._txt80CAmt != null)
                {
                    this._txt80CAmt.TextChanged += handler;
                }
            }
        }
        internal virtual Label Label333
        {
            get
            {
                return this._Label333;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label333 = value;
            }
        }
        internal virtual TextBox txt80CCD2EmployerAllowable
        {
            get
            {
                return this._txt80CCD2EmployerAllowable;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(this.txt80CAllowable_TextChanged);
                if (this._txt80CCD2EmployerAllowable != null)
                {
                    this._txt80CCD2EmployerAllowable.TextChanged -= handler;
                }
                this._txt80CCD2EmployerAllowable = value;
                if (this._txt80CCD2EmployerAllowable != null)
                {
                    this._txt80CCD2EmployerAllowable.TextChanged += handler;
                }
            }
        }
        internal virtual TextBox txt80CCD2EmployerAmt
        {
            get
            {
                return this._txt80CCD2EmployerAmt;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(this.txt80CAmt_TextChanged);
                if (this._txt80CCD2EmployerAmt != null)
                {
                    this._txt80CCD2EmployerAmt.TextChanged -= handler;
                }
                this._txt80CCD2EmployerAmt = value;
                if (this._txt80CCD2EmployerAmt != null)
                {
                    this._txt80CCD2EmployerAmt.TextChanged += handler;
                }
            }
        }
        internal virtual TextBox txt80DAllowable
        {
            get
            {
                return this._txt80DAllowable;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(this.txt80CAllowable_TextChanged);
                if (this._txt80DAllowable != null)
                {
                    this._txt80DAllowable.TextChanged -= handler;
                }
                this._txt80DAllowable = value;
                if (this._txt80DAllowable != null)
                {
                    this._txt80DAllowable.TextChanged += handler;
                }
            }
        }
        internal virtual TextBox txt80DAmt
        {
            get
            {
                return this._txt80DAmt;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(this.txt80CAmt_TextChanged);
                if (this._txt80DAmt != null)
                {
                    this._txt80DAmt.TextChanged -= handler;
                }
                this._txt80DAmt = value;
                if (this._txt80DAmt != null)
                {
                    this._txt80DAmt.TextChanged += handler;
                }
            }
        }
        internal virtual TextBox txt80DDAllowable
        {
            get
            {
                return this._txt80DDAllowable;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(this.txt80CAllowable_TextChanged);
                if (this._txt80DDAllowable != null)
                {
                    this._txt80DDAllowable.TextChanged -= handler;
                }
                this._txt80DDAllowable = value;
                if (this._txt80DDAllowable != null)
                {
                    this._txt80DDAllowable.TextChanged += handler;
                }
            }
        }
    }
}
