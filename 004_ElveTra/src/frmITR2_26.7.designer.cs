using System;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR2_26 : System.Windows.Forms.Form
    {

        internal virtual System.Windows.Forms.TextBox txtTotalDeduction54B
        {
            get
            {
                return this._txtTotalDeduction54B;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtTotalDeduction54_TextChanged);
                TextBox withEventsField__txtTotalDeduction54B = this._txtTotalDeduction54B;
                if (withEventsField__txtTotalDeduction54B != null)
                {
                    withEventsField__txtTotalDeduction54B.TextChanged -= eventHandler;
                }

                this._txtTotalDeduction54B = value;
                withEventsField__txtTotalDeduction54B = this._txtTotalDeduction54B;
                if (withEventsField__txtTotalDeduction54B != null)
                {
                    withEventsField__txtTotalDeduction54B.TextChanged += eventHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprCGDeduction54EC
        {
            get
            {
                return this._sprCGDeduction54EC;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler advanceEventHandler = new AdvanceEventHandler(this.sprCGDeduction54EC_Advance);
                ChangeEventHandler changeEventHandler = new ChangeEventHandler(this.sprCGDeduction54EC_Change);
                EventHandler eventHandler = new EventHandler(this.sprCGDeduction54EC_Enter);
                EventHandler eventHandler1 = new EventHandler(this.sprCGDeduction54EC_Leave);
                FpSpread withEventsField__sprCGDeduction54EC = this._sprCGDeduction54EC;
                if (withEventsField__sprCGDeduction54EC != null)
                {
                    withEventsField__sprCGDeduction54EC.Advance -= advanceEventHandler;
                    withEventsField__sprCGDeduction54EC.Change -= changeEventHandler;
                    withEventsField__sprCGDeduction54EC.Enter -= eventHandler;
                    withEventsField__sprCGDeduction54EC.Leave -= eventHandler1;
                }

                this._sprCGDeduction54EC = value;
                withEventsField__sprCGDeduction54EC = this._sprCGDeduction54EC;
                if (withEventsField__sprCGDeduction54EC != null)
                {
                    withEventsField__sprCGDeduction54EC.Advance += advanceEventHandler;
                    withEventsField__sprCGDeduction54EC.Change += changeEventHandler;
                    withEventsField__sprCGDeduction54EC.Enter += eventHandler;
                    withEventsField__sprCGDeduction54EC.Leave += eventHandler1;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalDeduction54EC
        {
            get
            {
                return this._txtTotalDeduction54EC;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtTotalDeduction54_TextChanged);
                TextBox withEventsField__txtTotalDeduction54EC = this._txtTotalDeduction54EC;
                if (withEventsField__txtTotalDeduction54EC != null)
                {
                    withEventsField__txtTotalDeduction54EC.TextChanged -= eventHandler;
                }

                this._txtTotalDeduction54EC = value;
                withEventsField__txtTotalDeduction54EC = this._txtTotalDeduction54EC;
                if (withEventsField__txtTotalDeduction54EC != null)
                {
                    withEventsField__txtTotalDeduction54EC.TextChanged += eventHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprCGDeduction54F
        {
            get
            {
                return this._sprCGDeduction54F;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler advanceEventHandler = new AdvanceEventHandler(this.sprCGDeduction54F_Advance);
                ChangeEventHandler changeEventHandler = new ChangeEventHandler(this.sprCGDeduction54F_Change);
                MouseEventHandler mouseEventHandler = new MouseEventHandler(this.sprCGDeduction54F_MouseDown);
                EventHandler eventHandler = new EventHandler(this.sprCGDeduction54F_Enter);
                EventHandler eventHandler1 = new EventHandler(this.sprCGDeduction54F_Leave);
                FpSpread withEventsField__sprCGDeduction54F = this._sprCGDeduction54F;
                if (withEventsField__sprCGDeduction54F != null)
                {
                    withEventsField__sprCGDeduction54F.Advance -= advanceEventHandler;
                    withEventsField__sprCGDeduction54F.Change -= changeEventHandler;
                    withEventsField__sprCGDeduction54F.MouseDown -= mouseEventHandler;
                    withEventsField__sprCGDeduction54F.Enter -= eventHandler;
                    withEventsField__sprCGDeduction54F.Leave -= eventHandler1;
                }

                this._sprCGDeduction54F = value;
                withEventsField__sprCGDeduction54F = this._sprCGDeduction54F;
                if (withEventsField__sprCGDeduction54F != null)
                {
                    withEventsField__sprCGDeduction54F.Advance += advanceEventHandler;
                    withEventsField__sprCGDeduction54F.Change += changeEventHandler;
                    withEventsField__sprCGDeduction54F.MouseDown += mouseEventHandler;
                    withEventsField__sprCGDeduction54F.Enter += eventHandler;
                    withEventsField__sprCGDeduction54F.Leave += eventHandler1;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalDeduction54F
        {
            get
            {
                return this._txtTotalDeduction54F;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtTotalDeduction54_TextChanged);
                TextBox withEventsField__txtTotalDeduction54F = this._txtTotalDeduction54F;
                if (withEventsField__txtTotalDeduction54F != null)
                {
                    withEventsField__txtTotalDeduction54F.TextChanged -= eventHandler;
                }

                this._txtTotalDeduction54F = value;
                withEventsField__txtTotalDeduction54F = this._txtTotalDeduction54F;
                if (withEventsField__txtTotalDeduction54F != null)
                {
                    withEventsField__txtTotalDeduction54F.TextChanged += eventHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprCGDeduction115F
        {
            get
            {
                return this._sprCGDeduction115F;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler advanceEventHandler = new AdvanceEventHandler(this.sprCGDeduction115F_Advance);
                ChangeEventHandler changeEventHandler = new ChangeEventHandler(this.sprCGDeduction115F_Change);
                MouseEventHandler mouseEventHandler = new MouseEventHandler(this.sprCGDeduction115F_MouseDown);
                EventHandler eventHandler = new EventHandler(this.sprCGDeduction115F_Enter);
                EventHandler eventHandler1 = new EventHandler(this.sprCGDeduction115F_Leave);
                FpSpread withEventsField__sprCGDeduction115F = this._sprCGDeduction115F;
                if (withEventsField__sprCGDeduction115F != null)
                {
                    withEventsField__sprCGDeduction115F.Advance -= advanceEventHandler;
                    withEventsField__sprCGDeduction115F.Change -= changeEventHandler;
                    withEventsField__sprCGDeduction115F.MouseDown -= mouseEventHandler;
                    withEventsField__sprCGDeduction115F.Enter -= eventHandler;
                    withEventsField__sprCGDeduction115F.Leave -= eventHandler1;
                }

                this._sprCGDeduction115F = value;
                withEventsField__sprCGDeduction115F = this._sprCGDeduction115F;
                if (withEventsField__sprCGDeduction115F != null)
                {
                    withEventsField__sprCGDeduction115F.Advance += advanceEventHandler;
                    withEventsField__sprCGDeduction115F.Change += changeEventHandler;
                    withEventsField__sprCGDeduction115F.MouseDown += mouseEventHandler;
                    withEventsField__sprCGDeduction115F.Enter += eventHandler;
                    withEventsField__sprCGDeduction115F.Leave += eventHandler1;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalDeduction115F
        {
            get
            {
                return this._txtTotalDeduction115F;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtTotalDeduction54_TextChanged);
                TextBox withEventsField__txtTotalDeduction115F = this._txtTotalDeduction115F;
                if (withEventsField__txtTotalDeduction115F != null)
                {
                    withEventsField__txtTotalDeduction115F.TextChanged -= eventHandler;
                }

                this._txtTotalDeduction115F = value;
                withEventsField__txtTotalDeduction115F = this._txtTotalDeduction115F;
                if (withEventsField__txtTotalDeduction115F != null)
                {
                    withEventsField__txtTotalDeduction115F.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txt80CCD1BAllowable
        {
            get
            {
                return this._txt80CCD1BAllowable;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txt80CAllowable_TextChanged);
                TextBox withEventsField__txt80CCD1BAllowable = this._txt80CCD1BAllowable;
                if (withEventsField__txt80CCD1BAllowable != null)
                {
                    withEventsField__txt80CCD1BAllowable.TextChanged -= eventHandler;
                }

                this._txt80CCD1BAllowable = value;
                withEventsField__txt80CCD1BAllowable = this._txt80CCD1BAllowable;
                if (withEventsField__txt80CCD1BAllowable != null)
                {
                    withEventsField__txt80CCD1BAllowable.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txt80CCD1BAmt
        {
            get
            {
                return this._txt80CCD1BAmt;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txt80CAmt_TextChanged);
                TextBox withEventsField__txt80CCD1BAmt = this._txt80CCD1BAmt;
                if (withEventsField__txt80CCD1BAmt != null)
                {
                    withEventsField__txt80CCD1BAmt.TextChanged -= eventHandler;
                }

                this._txt80CCD1BAmt = value;
                withEventsField__txt80CCD1BAmt = this._txt80CCD1BAmt;
                if (withEventsField__txt80CCD1BAmt != null)
                {
                    withEventsField__txt80CCD1BAmt.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txt80CCD1EmployeeAllowable
        {
            get
            {
                return this._txt80CCD1EmployeeAllowable;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txt80CAllowable_TextChanged);
                TextBox withEventsField__txt80CCD1EmployeeAllowable = this._txt80CCD1EmployeeAllowable;
                if (withEventsField__txt80CCD1EmployeeAllowable != null)
                {
                    withEventsField__txt80CCD1EmployeeAllowable.TextChanged -= eventHandler;
                }

                this._txt80CCD1EmployeeAllowable = value;
                withEventsField__txt80CCD1EmployeeAllowable = this._txt80CCD1EmployeeAllowable;
                if (withEventsField__txt80CCD1EmployeeAllowable != null)
                {
                    withEventsField__txt80CCD1EmployeeAllowable.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txt80CCD1EmployeeAmt
        {
            get
            {
                return this._txt80CCD1EmployeeAmt;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txt80CAmt_TextChanged);
                TextBox withEventsField__txt80CCD1EmployeeAmt = this._txt80CCD1EmployeeAmt;
                if (withEventsField__txt80CCD1EmployeeAmt != null)
                {
                    withEventsField__txt80CCD1EmployeeAmt.TextChanged -= eventHandler;
                }

                this._txt80CCD1EmployeeAmt = value;
                withEventsField__txt80CCD1EmployeeAmt = this._txt80CCD1EmployeeAmt;
                if (withEventsField__txt80CCD1EmployeeAmt != null)
                {
                    withEventsField__txt80CCD1EmployeeAmt.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txt80CCCAllowable
        {
            get
            {
                return this._txt80CCCAllowable;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txt80CAllowable_TextChanged);
                TextBox withEventsField__txt80CCCAllowable = this._txt80CCCAllowable;
                if (withEventsField__txt80CCCAllowable != null)
                {
                    withEventsField__txt80CCCAllowable.TextChanged -= eventHandler;
                }

                this._txt80CCCAllowable = value;
                withEventsField__txt80CCCAllowable = this._txt80CCCAllowable;
                if (withEventsField__txt80CCCAllowable != null)
                {
                    withEventsField__txt80CCCAllowable.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txt80CCCAmt
        {
            get
            {
                return this._txt80CCCAmt;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txt80CAmt_TextChanged);
                TextBox withEventsField__txt80CCCAmt = this._txt80CCCAmt;
                if (withEventsField__txt80CCCAmt != null)
                {
                    withEventsField__txt80CCCAmt.TextChanged -= eventHandler;
                }

                this._txt80CCCAmt = value;
                withEventsField__txt80CCCAmt = this._txt80CCCAmt;
                if (withEventsField__txt80CCCAmt != null)
                {
                    withEventsField__txt80CCCAmt.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txt80CAllowable
        {
            get
            {
                return this._txt80CAllowable;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txt80CAllowable_TextChanged);
                TextBox withEventsField__txt80CAllowable = this._txt80CAllowable;
                if (withEventsField__txt80CAllowable != null)
                {
                    withEventsField__txt80CAllowable.TextChanged -= eventHandler;
                }

                this._txt80CAllowable = value;
                withEventsField__txt80CAllowable = this._txt80CAllowable;
                if (withEventsField__txt80CAllowable != null)
                {
                    withEventsField__txt80CAllowable.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txt80CAmt
        {
            get
            {
                return this._txt80CAmt;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txt80CAmt_TextChanged);
                TextBox withEventsField__txt80CAmt = this._txt80CAmt;
                if (withEventsField__txt80CAmt != null)
                {
                    withEventsField__txt80CAmt.TextChanged -= eventHandler;
                }

                this._txt80CAmt = value;
                withEventsField__txt80CAmt = this._txt80CAmt;
                if (withEventsField__txt80CAmt != null)
                {
                    withEventsField__txt80CAmt.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txt80CCD2EmployerAllowable
        {
            get
            {
                return this._txt80CCD2EmployerAllowable;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txt80CAllowable_TextChanged);
                TextBox withEventsField__txt80CCD2EmployerAllowable = this._txt80CCD2EmployerAllowable;
                if (withEventsField__txt80CCD2EmployerAllowable != null)
                {
                    withEventsField__txt80CCD2EmployerAllowable.TextChanged -= eventHandler;
                }

                this._txt80CCD2EmployerAllowable = value;
                withEventsField__txt80CCD2EmployerAllowable = this._txt80CCD2EmployerAllowable;
                if (withEventsField__txt80CCD2EmployerAllowable != null)
                {
                    withEventsField__txt80CCD2EmployerAllowable.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txt80CCD2EmployerAmt
        {
            get
            {
                return this._txt80CCD2EmployerAmt;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txt80CAmt_TextChanged);
                TextBox withEventsField__txt80CCD2EmployerAmt = this._txt80CCD2EmployerAmt;
                if (withEventsField__txt80CCD2EmployerAmt != null)
                {
                    withEventsField__txt80CCD2EmployerAmt.TextChanged -= eventHandler;
                }

                this._txt80CCD2EmployerAmt = value;
                withEventsField__txt80CCD2EmployerAmt = this._txt80CCD2EmployerAmt;
                if (withEventsField__txt80CCD2EmployerAmt != null)
                {
                    withEventsField__txt80CCD2EmployerAmt.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txt80DAllowable
        {
            get
            {
                return this._txt80DAllowable;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txt80CAllowable_TextChanged);
                TextBox withEventsField__txt80DAllowable = this._txt80DAllowable;
                if (withEventsField__txt80DAllowable != null)
                {
                    withEventsField__txt80DAllowable.TextChanged -= eventHandler;
                }

                this._txt80DAllowable = value;
                withEventsField__txt80DAllowable = this._txt80DAllowable;
                if (withEventsField__txt80DAllowable != null)
                {
                    withEventsField__txt80DAllowable.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txt80DAmt
        {
            get
            {
                return this._txt80DAmt;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txt80CAmt_TextChanged);
                TextBox withEventsField__txt80DAmt = this._txt80DAmt;
                if (withEventsField__txt80DAmt != null)
                {
                    withEventsField__txt80DAmt.TextChanged -= eventHandler;
                }

                this._txt80DAmt = value;
                withEventsField__txt80DAmt = this._txt80DAmt;
                if (withEventsField__txt80DAmt != null)
                {
                    withEventsField__txt80DAmt.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txt80DDAllowable
        {
            get
            {
                return this._txt80DDAllowable;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txt80CAllowable_TextChanged);
                TextBox withEventsField__txt80DDAllowable = this._txt80DDAllowable;
                if (withEventsField__txt80DDAllowable != null)
                {
                    withEventsField__txt80DDAllowable.TextChanged -= eventHandler;
                }

                this._txt80DDAllowable = value;
                withEventsField__txt80DDAllowable = this._txt80DDAllowable;
                if (withEventsField__txt80DDAllowable != null)
                {
                    withEventsField__txt80DDAllowable.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txt80DDAmt
        {
            get
            {
                return this._txt80DDAmt;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txt80CAmt_TextChanged);
                TextBox withEventsField__txt80DDAmt = this._txt80DDAmt;
                if (withEventsField__txt80DDAmt != null)
                {
                    withEventsField__txt80DDAmt.TextChanged -= eventHandler;
                }

                this._txt80DDAmt = value;
                withEventsField__txt80DDAmt = this._txt80DDAmt;
                if (withEventsField__txt80DDAmt != null)
                {
                    withEventsField__txt80DDAmt.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txt80EAllowable
        {
            get
            {
                return this._txt80EAllowable;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txt80CAllowable_TextChanged);
                TextBox withEventsField__txt80EAllowable = this._txt80EAllowable;
                if (withEventsField__txt80EAllowable != null)
                {
                    withEventsField__txt80EAllowable.TextChanged -= eventHandler;
                }

                this._txt80EAllowable = value;
                withEventsField__txt80EAllowable = this._txt80EAllowable;
                if (withEventsField__txt80EAllowable != null)
                {
                    withEventsField__txt80EAllowable.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txt80EAmt
        {
            get
            {
                return this._txt80EAmt;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txt80CAmt_TextChanged);
                TextBox withEventsField__txt80EAmt = this._txt80EAmt;
                if (withEventsField__txt80EAmt != null)
                {
                    withEventsField__txt80EAmt.TextChanged -= eventHandler;
                }

                this._txt80EAmt = value;
                withEventsField__txt80EAmt = this._txt80EAmt;
                if (withEventsField__txt80EAmt != null)
                {
                    withEventsField__txt80EAmt.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txt80DDBAllowable
        {
            get
            {
                return this._txt80DDBAllowable;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txt80CAllowable_TextChanged);
                TextBox withEventsField__txt80DDBAllowable = this._txt80DDBAllowable;
                if (withEventsField__txt80DDBAllowable != null)
                {
                    withEventsField__txt80DDBAllowable.TextChanged -= eventHandler;
                }

                this._txt80DDBAllowable = value;
                withEventsField__txt80DDBAllowable = this._txt80DDBAllowable;
                if (withEventsField__txt80DDBAllowable != null)
                {
                    withEventsField__txt80DDBAllowable.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txt80DDBAmt
        {
            get
            {
                return this._txt80DDBAmt;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txt80CAmt_TextChanged);
                TextBox withEventsField__txt80DDBAmt = this._txt80DDBAmt;
                if (withEventsField__txt80DDBAmt != null)
                {
                    withEventsField__txt80DDBAmt.TextChanged -= eventHandler;
                }

                this._txt80DDBAmt = value;
                withEventsField__txt80DDBAmt = this._txt80DDBAmt;
                if (withEventsField__txt80DDBAmt != null)
                {
                    withEventsField__txt80DDBAmt.TextChanged += eventHandler;
                }
            }
        }

    }
}
