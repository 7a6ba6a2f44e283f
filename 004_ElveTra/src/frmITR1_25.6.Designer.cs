using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Diagnostics;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
namespace ElveTra
{
    [global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public partial class frmITR1_25 : System.Windows.Forms.Form 
    {
        internal virtual FarPoint.Win.Spread.SheetView sprHRACalculation_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._sprHRACalculation_Sheet1;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._sprHRACalculation_Sheet1 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label212
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._Label212;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label212 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label210
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._Label210;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label210 = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox txttotHPInt
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._txttotHPInt;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._txttotHPInt = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label211
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._Label211;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label211 = value;
            }
        }
        internal virtual FarPoint.Win.Spread.FpSpread sprHPInterest
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._sprHPInterest;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler obj0 = this.sprHPInterest_Change;
                FarPoint.Win.Spread.AdvanceEventHandler obj1 = this.sprHPInterest_Advance;
                System.Windows.Forms.MouseEventHandler obj2 = this.sprHPInterest_MouseDown;
                FarPoint.Win.Spread.FpSpread temp0 = this._sprHPInterest;
                if ((temp0 != null))
                {
                    temp0.Change -= obj0;
                    temp0.Advance -= obj1;
                    ((System.Windows.Forms.Control)temp0).MouseDown -= obj2;
                }
                this._sprHPInterest = value;
                temp0 = this._sprHPInterest;
                if ((temp0 != null))
                {
                    temp0.Change += obj0;
                    temp0.Advance += obj1;
                    ((System.Windows.Forms.Control)temp0).MouseDown += obj2;
                }
            }
        }
        internal virtual FarPoint.Win.Spread.SheetView sprHPInterest_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._sprHPInterest_Sheet1;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._sprHPInterest_Sheet1 = value;
            }
        }
        internal virtual System.Windows.Forms.TabPage TabPage10
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._TabPage10;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._TabPage10 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label208
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._Label208;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label208 = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox txtTot80EE
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._txtTot80EE;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._txtTot80EE = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label207
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._Label207;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label207 = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox txtTot80E
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._txtTot80E;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._txtTot80E = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label205
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._Label205;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label205 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label204
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._Label204;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label204 = value;
            }
        }
        internal virtual FarPoint.Win.Spread.FpSpread sprInt80EE
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._sprInt80EE;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler obj0 = this.sprInt80EE_Advance;
                System.Windows.Forms.MouseEventHandler obj1 = this.sprInt80EE_MouseDown;
                FarPoint.Win.Spread.ChangeEventHandler obj2 = this.sprInt80EE_Change;
                System.EventHandler obj3 = this.sprInt80EE_Enter;
                System.EventHandler obj4 = this.sprInt80EE_Leave;
                FarPoint.Win.Spread.FpSpread temp0 = this._sprInt80EE;
                if ((temp0 != null))
                {
                    temp0.Advance -= obj0;
                    ((System.Windows.Forms.Control)temp0).MouseDown -= obj1;
                    temp0.Change -= obj2;
                    ((System.Windows.Forms.Control)temp0).Enter -= obj3;
                    ((System.Windows.Forms.Control)temp0).Leave -= obj4;
                }
                this._sprInt80EE = value;
                temp0 = this._sprInt80EE;
                if ((temp0 != null))
                {
                    temp0.Advance += obj0;
                    ((System.Windows.Forms.Control)temp0).MouseDown += obj1;
                    temp0.Change += obj2;
                    ((System.Windows.Forms.Control)temp0).Enter += obj3;
                    ((System.Windows.Forms.Control)temp0).Leave += obj4;
                }
            }
        }
        internal virtual FarPoint.Win.Spread.SheetView sprInt80EE_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._sprInt80EE_Sheet1;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._sprInt80EE_Sheet1 = value;
            }
        }
        internal virtual FarPoint.Win.Spread.FpSpread sprInt80E
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._sprInt80E;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler obj0 = this.sprInt80E_Advance;
                System.Windows.Forms.MouseEventHandler obj1 = this.sprInt80E_MouseDown;
                FarPoint.Win.Spread.ChangeEventHandler obj2 = this.sprInt80E_Change;
                System.EventHandler obj3 = this.sprInt80E_Enter;
                System.EventHandler obj4 = this.sprInt80E_Leave;
                FarPoint.Win.Spread.FpSpread temp0 = this._sprInt80E;
                if ((temp0 != null))
                {
                    temp0.Advance -= obj0;
                    ((System.Windows.Forms.Control)temp0).MouseDown -= obj1;
                    temp0.Change -= obj2;
                    ((System.Windows.Forms.Control)temp0).Enter -= obj3;
                    ((System.Windows.Forms.Control)temp0).Leave -= obj4;
                }
                this._sprInt80E = value;
                temp0 = this._sprInt80E;
                if ((temp0 != null))
                {
                    temp0.Advance += obj0;
                    ((System.Windows.Forms.Control)temp0).MouseDown += obj1;
                    temp0.Change += obj2;
                    ((System.Windows.Forms.Control)temp0).Enter += obj3;
                    ((System.Windows.Forms.Control)temp0).Leave += obj4;
                }
            }
        }
        internal virtual FarPoint.Win.Spread.SheetView sprInt80E_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._sprInt80E_Sheet1;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._sprInt80E_Sheet1 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label209
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._Label209;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label209 = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox txtTot80EEB
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._txtTot80EEB;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._txtTot80EEB = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label206
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._Label206;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label206 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label203
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._Label203;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label203 = value;
            }
        }
        internal virtual FarPoint.Win.Spread.FpSpread sprInt80EEA
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._sprInt80EEA;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler obj0 = this.sprInt80EEA_Advance;
                System.Windows.Forms.MouseEventHandler obj1 = this.sprInt80EEA_MouseDown;
                FarPoint.Win.Spread.ChangeEventHandler obj2 = this.sprInt80EEA_Change;
                System.EventHandler obj3 = this.sprInt80EEA_Enter;
                System.EventHandler obj4 = this.sprInt80EEA_Leave;
                FarPoint.Win.Spread.FpSpread temp0 = this._sprInt80EEA;
                if ((temp0 != null))
                {
                    temp0.Advance -= obj0;
                    ((System.Windows.Forms.Control)temp0).MouseDown -= obj1;
                    temp0.Change -= obj2;
                    ((System.Windows.Forms.Control)temp0).Enter -= obj3;
                    ((System.Windows.Forms.Control)temp0).Leave -= obj4;
                }
                this._sprInt80EEA = value;
                temp0 = this._sprInt80EEA;
                if ((temp0 != null))
                {
                    temp0.Advance += obj0;
                    ((System.Windows.Forms.Control)temp0).MouseDown += obj1;
                    temp0.Change += obj2;
                    ((System.Windows.Forms.Control)temp0).Enter += obj3;
                    ((System.Windows.Forms.Control)temp0).Leave += obj4;
                }
            }
        }
        internal virtual FarPoint.Win.Spread.SheetView sprInt80EEA_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._sprInt80EEA_Sheet1;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._sprInt80EEA_Sheet1 = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox txt80EEAStampValue
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._txt80EEAStampValue;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._txt80EEAStampValue = value;
            }
        }
        internal virtual System.Windows.Forms.Label lbl80EEA
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._lbl80EEA;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._lbl80EEA = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label202
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._Label202;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label202 = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox txtTot80EEA
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._txtTot80EEA;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._txtTot80EEA = value;
            }
        }
        internal virtual FarPoint.Win.Spread.FpSpread sprInt80EEB
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._sprInt80EEB;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler obj0 = this.sprInt80EEB_Advance;
                System.Windows.Forms.MouseEventHandler obj1 = this.sprInt80EEB_MouseDown;
                FarPoint.Win.Spread.ChangeEventHandler obj2 = this.sprInt80EEB_Change;
                System.EventHandler obj3 = this.sprInt80EEB_Enter;
                System.EventHandler obj4 = this.sprInt80EEB_Leave;
                FarPoint.Win.Spread.FpSpread temp0 = this._sprInt80EEB;
                if ((temp0 != null))
                {
                    temp0.Advance -= obj0;
                    ((System.Windows.Forms.Control)temp0).MouseDown -= obj1;
                    temp0.Change -= obj2;
                    ((System.Windows.Forms.Control)temp0).Enter -= obj3;
                    ((System.Windows.Forms.Control)temp0).Leave -= obj4;
                }
                this._sprInt80EEB = value;
                temp0 = this._sprInt80EEB;
                if ((temp0 != null))
                {
                    temp0.Advance += obj0;
                    ((System.Windows.Forms.Control)temp0).MouseDown += obj1;
                    temp0.Change += obj2;
                    ((System.Windows.Forms.Control)temp0).Enter += obj3;
                    ((System.Windows.Forms.Control)temp0).Leave += obj4;
                }
            }
        }
        internal virtual FarPoint.Win.Spread.SheetView sprInt80EEB_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._sprInt80EEB_Sheet1;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._sprInt80EEB_Sheet1 = value;
            }
        }
        internal virtual FarPoint.Win.Spread.FpSpread spr80DHealthIns2a
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._spr80DHealthIns2a;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler obj0 = this.spr80DHealthIns2a_Advance;
                System.Windows.Forms.MouseEventHandler obj1 = this.spr80DHealthIns2a_MouseDown;
                FarPoint.Win.Spread.ChangeEventHandler obj2 = this.spr80DHealthIns2a_Change;
                FarPoint.Win.Spread.FpSpread temp0 = this._spr80DHealthIns2a;
                if ((temp0 != null))
                {
                    temp0.Advance -= obj0;
                    ((System.Windows.Forms.Control)temp0).MouseDown -= obj1;
                    temp0.Change -= obj2;
                }
                this._spr80DHealthIns2a = value;
                temp0 = this._spr80DHealthIns2a;
                if ((temp0 != null))
                {
                    temp0.Advance += obj0;
                    ((System.Windows.Forms.Control)temp0).MouseDown += obj1;
                    temp0.Change += obj2;
                }
            }
        }
        internal virtual FarPoint.Win.Spread.SheetView spr80DHealthIns2a_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._spr80DHealthIns2a_Sheet1;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._spr80DHealthIns2a_Sheet1 = value;
            }
        }
        internal virtual FarPoint.Win.Spread.FpSpread spr80DHealthIns1a
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._spr80DHealthIns1a;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler obj0 = this.spr80DHealthIns1a_Advance;
                System.Windows.Forms.MouseEventHandler obj1 = this.spr80DHealthIns1a_MouseDown;
                FarPoint.Win.Spread.ChangeEventHandler obj2 = this.spr80DHealthIns1a_Change;
                FarPoint.Win.Spread.FpSpread temp0 = this._spr80DHealthIns1a;
                if ((temp0 != null))
                {
                    temp0.Advance -= obj0;
                    ((System.Windows.Forms.Control)temp0).MouseDown -= obj1;
                    temp0.Change -= obj2;
                }
                this._spr80DHealthIns1a = value;
                temp0 = this._spr80DHealthIns1a;
                if ((temp0 != null))
                {
                    temp0.Advance += obj0;
                    ((System.Windows.Forms.Control)temp0).MouseDown += obj1;
                    temp0.Change += obj2;
                }
            }
        }
        internal virtual FarPoint.Win.Spread.SheetView spr80DHealthIns1a_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._spr80DHealthIns1a_Sheet1;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._spr80DHealthIns1a_Sheet1 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label130
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._Label130;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label130 = value;
            }
        }
        internal virtual FarPoint.Win.Spread.FpSpread spr80DHealthIns1b
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._spr80DHealthIns1b;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler obj0 = this.spr80DHealthIns1b_Advance;
                System.Windows.Forms.MouseEventHandler obj1 = this.spr80DHealthIns1b_MouseDown;
                FarPoint.Win.Spread.ChangeEventHandler obj2 = this.spr80DHealthIns1b_Change;
                FarPoint.Win.Spread.FpSpread temp0 = this._spr80DHealthIns1b;
                if ((temp0 != null))
                {
                    temp0.Advance -= obj0;
                    ((System.Windows.Forms.Control)temp0).MouseDown -= obj1;
                    temp0.Change -= obj2;
                }
                this._spr80DHealthIns1b = value;
                temp0 = this._spr80DHealthIns1b;
                if ((temp0 != null))
                {
                    temp0.Advance += obj0;
                    ((System.Windows.Forms.Control)temp0).MouseDown += obj1;
                    temp0.Change += obj2;
                }
            }
        }
        internal virtual FarPoint.Win.Spread.SheetView spr80DHealthIns1b_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._spr80DHealthIns1b_Sheet1;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._spr80DHealthIns1b_Sheet1 = value;
            }
        }
        internal virtual FarPoint.Win.Spread.FpSpread spr80DHealthIns2b
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._spr80DHealthIns2b;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler obj0 = this.spr80DHealthIns2b_Advance;
                System.Windows.Forms.MouseEventHandler obj1 = this.spr80DHealthIns2b_MouseDown;
                FarPoint.Win.Spread.ChangeEventHandler obj2 = this.spr80DHealthIns2b_Change;
                FarPoint.Win.Spread.FpSpread temp0 = this._spr80DHealthIns2b;
                if ((temp0 != null))
                {
                    temp0.Advance -= obj0;
                    ((System.Windows.Forms.Control)temp0).MouseDown -= obj1;
                    temp0.Change -= obj2;
                }
                this._spr80DHealthIns2b = value;
                temp0 = this._spr80DHealthIns2b;
                if ((temp0 != null))
                {
                    temp0.Advance += obj0;
                    ((System.Windows.Forms.Control)temp0).MouseDown += obj1;
                    temp0.Change += obj2;
                }
            }
        }
        internal virtual FarPoint.Win.Spread.SheetView spr80DHealthIns2b_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._spr80DHealthIns2b_Sheet1;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._spr80DHealthIns2b_Sheet1 = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox txtTot80C
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._txtTot80C;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._txtTot80C = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label131
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._Label131;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label131 = value;
            }
        }
        internal virtual FarPoint.Win.Spread.FpSpread spr80CDetails
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._spr80CDetails;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler obj0 = this.spr80CDetails_Advance;
                FarPoint.Win.Spread.ChangeEventHandler obj1 = this.spr80CDetails_Change;
                System.Windows.Forms.MouseEventHandler obj2 = this.spr80CDetails_MouseDown;
                FarPoint.Win.Spread.FpSpread temp0 = this._spr80CDetails;
                if ((temp0 != null))
                {
                    temp0.Advance -= obj0;
                    temp0.Change -= obj1;
                    ((System.Windows.Forms.Control)temp0).MouseDown -= obj2;
                }
                this._spr80CDetails = value;
                temp0 = this._spr80CDetails;
                if ((temp0 != null))
                {
                    temp0.Advance += obj0;
                    temp0.Change += obj1;
                    ((System.Windows.Forms.Control)temp0).MouseDown += obj2;
                }
            }
        }
        internal virtual FarPoint.Win.Spread.SheetView spr80CDetails_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._spr80CDetails_Sheet1;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._spr80CDetails_Sheet1 = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox txtGrossTotalIncomeinLTCG112a
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._txtGrossTotalIncomeinLTCG112a;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler obj0 = this.txtGrossTotalIncomeinLTCG112a_TextChanged;
                System.Windows.Forms.TextBox temp0 = this._txtGrossTotalIncomeinLTCG112a;
                if ((temp0 != null))
                {
                    temp0.TextChanged -= obj0;
                }
                this._txtGrossTotalIncomeinLTCG112a = value;
                temp0 = this._txtGrossTotalIncomeinLTCG112a;
                if ((temp0 != null))
                {
                    temp0.TextChanged += obj0;
                }
            }
        }
        internal virtual System.Windows.Forms.Label Label132
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._Label132;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label132 = value;
            }
        }
    }

}
