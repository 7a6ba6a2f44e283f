#pragma warning disable format
namespace ElveTra
{
    public partial class frmITR4_25 : global::System.Windows.Forms.Form
    {
        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::System.Windows.Forms.MaskedTextBox mskForm10IEADate1 {
            get {
                return this._mskForm10IEADate1;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._mskForm10IEADate1 = value;
            }
        }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::System.Windows.Forms.Label Label194 {
            get {
                return this._Label194;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._Label194 = value;
            }
        }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::System.Windows.Forms.ComboBox cbo1 {
            get {
                return this._cbo1;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._cbo1 = value;
            }
        }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::System.Windows.Forms.Label Label195 {
            get {
                return this._Label195;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._Label195 = value;
            }
        }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::FarPoint.Win.Spread.FpSpread spr80DHealthIns1b {
            get {
                return this._spr80DHealthIns1b;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                global::FarPoint.Win.Spread.AdvanceEventHandler value2 = new global::FarPoint.Win.Spread.AdvanceEventHandler(this.spr80DHealthIns1b_Advance);
                global::System.Windows.Forms.MouseEventHandler value3 = new global::System.Windows.Forms.MouseEventHandler(this.spr80DHealthIns1b_MouseDown);
                global::FarPoint.Win.Spread.ChangeEventHandler value4 = new global::FarPoint.Win.Spread.ChangeEventHandler(this.spr80DHealthIns1b_Change);
                global::FarPoint.Win.Spread.EditorNotifyEventHandler value5 = new global::FarPoint.Win.Spread.EditorNotifyEventHandler(this.spr80DHealthIns1b_EditChange);
                if (this._spr80DHealthIns1b != null)
                {
                    this._spr80DHealthIns1b.Advance -= value2;
                    this._spr80DHealthIns1b.MouseDown -= value3;
                    this._spr80DHealthIns1b.Change -= value4;
                    this._spr80DHealthIns1b.EditChange -= value5;
                }
                this._spr80DHealthIns1b = value;
                if (this._spr80DHealthIns1b != null)
                {
                    this._spr80DHealthIns1b.Advance += value2;
                    this._spr80DHealthIns1b.MouseDown += value3;
                    this._spr80DHealthIns1b.Change += value4;
                    this._spr80DHealthIns1b.EditChange += value5;
                }
            }
        }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::FarPoint.Win.Spread.SheetView spr80DHealthIns1b_Sheet1 {
            get {
                return this._spr80DHealthIns1b_Sheet1;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._spr80DHealthIns1b_Sheet1 = value;
            }
        }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::FarPoint.Win.Spread.FpSpread spr80DHealthIns2a {
            get {
                return this._spr80DHealthIns2a;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                global::FarPoint.Win.Spread.AdvanceEventHandler value2 = new global::FarPoint.Win.Spread.AdvanceEventHandler(this.spr80DHealthIns2a_Advance);
                global::System.Windows.Forms.MouseEventHandler value3 = new global::System.Windows.Forms.MouseEventHandler(this.spr80DHealthIns2a_MouseDown);
                global::FarPoint.Win.Spread.ChangeEventHandler value4 = new global::FarPoint.Win.Spread.ChangeEventHandler(this.spr80DHealthIns2a_Change);
                global::FarPoint.Win.Spread.EditorNotifyEventHandler value5 = new global::FarPoint.Win.Spread.EditorNotifyEventHandler(this.spr80DHealthIns2a_EditChange);
                if (this._spr80DHealthIns2a != null)
                {
                    this._spr80DHealthIns2a.Advance -= value2;
                    this._spr80DHealthIns2a.MouseDown -= value3;
                    this._spr80DHealthIns2a.Change -= value4;
                    this._spr80DHealthIns2a.EditChange -= value5;
                }
                this._spr80DHealthIns2a = value;
                if (this._spr80DHealthIns2a != null)
                {
                    this._spr80DHealthIns2a.Advance += value2;
                    this._spr80DHealthIns2a.MouseDown += value3;
                    this._spr80DHealthIns2a.Change += value4;
                    this._spr80DHealthIns2a.EditChange += value5;
                }
            }
        }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::FarPoint.Win.Spread.SheetView spr80DHealthIns2a_Sheet1 {
            get {
                return this._spr80DHealthIns2a_Sheet1;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._spr80DHealthIns2a_Sheet1 = value;
            }
        }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::FarPoint.Win.Spread.FpSpread spr80DHealthIns2b {
            get {
                return this._spr80DHealthIns2b;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                global::FarPoint.Win.Spread.AdvanceEventHandler value2 = new global::FarPoint.Win.Spread.AdvanceEventHandler(this.spr80DHealthIns2b_Advance);
                global::System.Windows.Forms.MouseEventHandler value3 = new global::System.Windows.Forms.MouseEventHandler(this.spr80DHealthIns2b_MouseDown);
                global::FarPoint.Win.Spread.ChangeEventHandler value4 = new global::FarPoint.Win.Spread.ChangeEventHandler(this.spr80DHealthIns2b_Change);
                global::FarPoint.Win.Spread.EditorNotifyEventHandler value5 = new global::FarPoint.Win.Spread.EditorNotifyEventHandler(this.spr80DHealthIns2b_EditChange);
                if (this._spr80DHealthIns2b != null)
                {
                    this._spr80DHealthIns2b.Advance -= value2;
                    this._spr80DHealthIns2b.MouseDown -= value3;
                    this._spr80DHealthIns2b.Change -= value4;
                    this._spr80DHealthIns2b.EditChange -= value5;
                }
                this._spr80DHealthIns2b = value;
                if (this._spr80DHealthIns2b != null)
                {
                    this._spr80DHealthIns2b.Advance += value2;
                    this._spr80DHealthIns2b.MouseDown += value3;
                    this._spr80DHealthIns2b.Change += value4;
                    this._spr80DHealthIns2b.EditChange += value5;
                }
            }
        }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::FarPoint.Win.Spread.SheetView spr80DHealthIns2b_Sheet1 {
            get {
                return this._spr80DHealthIns2b_Sheet1;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._spr80DHealthIns2b_Sheet1 = value;
            }
        }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::FarPoint.Win.Spread.FpSpread spr80DHealthIns1a {
            get {
                return this._spr80DHealthIns1a;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                global::FarPoint.Win.Spread.AdvanceEventHandler value2 = new global::FarPoint.Win.Spread.AdvanceEventHandler(this.spr80DHealthIns1a_Advance);
                global::System.Windows.Forms.MouseEventHandler value3 = new global::System.Windows.Forms.MouseEventHandler(this.spr80DHealthIns1a_MouseDown);
                global::FarPoint.Win.Spread.ChangeEventHandler value4 = new global::FarPoint.Win.Spread.ChangeEventHandler(this.spr80DHealthIns1a_Change);
                global::FarPoint.Win.Spread.EditorNotifyEventHandler value5 = new global::FarPoint.Win.Spread.EditorNotifyEventHandler(this.spr80DHealthIns1a_EditChange);
                if (this._spr80DHealthIns1a != null)
                {
                    this._spr80DHealthIns1a.Advance -= value2;
                    this._spr80DHealthIns1a.MouseDown -= value3;
                    this._spr80DHealthIns1a.Change -= value4;
                    this._spr80DHealthIns1a.EditChange -= value5;
                }
                this._spr80DHealthIns1a = value;
                if (this._spr80DHealthIns1a != null)
                {
                    this._spr80DHealthIns1a.Advance += value2;
                    this._spr80DHealthIns1a.MouseDown += value3;
                    this._spr80DHealthIns1a.Change += value4;
                    this._spr80DHealthIns1a.EditChange += value5;
                }
            }
        }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::FarPoint.Win.Spread.SheetView spr80DHealthIns1a_Sheet1 {
            get {
                return this._spr80DHealthIns1a_Sheet1;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._spr80DHealthIns1a_Sheet1 = value;
            }
        }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::System.Windows.Forms.TabPage TabPage9 {
            get {
                return this._TabPage9;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._TabPage9 = value;
            }
        }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::FarPoint.Win.Spread.FpSpread sprHRACalculation {
            get {
                return this._sprHRACalculation;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                global::FarPoint.Win.Spread.ChangeEventHandler value2 = new global::FarPoint.Win.Spread.ChangeEventHandler(this.sprHRACalculation_Change);
                if (this._sprHRACalculation != null)
                {
                    this._sprHRACalculation.Change -= value2;
                }
                this._sprHRACalculation = value;
                if (this._sprHRACalculation != null)
                {
                    this._sprHRACalculation.Change += value2;
                }
            }
        }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::FarPoint.Win.Spread.SheetView sprHRACalculation_Sheet1 {
            get {
                return this._sprHRACalculation_Sheet1;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._sprHRACalculation_Sheet1 = value;
            }
        }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::System.Windows.Forms.Label Label209 {
            get {
                return this._Label209;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._Label209 = value;
            }
        }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::System.Windows.Forms.TextBox txtTot80EEB {
            get {
                return this._txtTot80EEB;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._txtTot80EEB = value;
            }
        }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::System.Windows.Forms.Label Label208 {
            get {
                return this._Label208;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._Label208 = value;
            }
        }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::System.Windows.Forms.TextBox txtTot80EE {
            get {
                return this._txtTot80EE;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._txtTot80EE = value;
            }
        }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::System.Windows.Forms.Label Label207 {
            get {
                return this._Label207;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._Label207 = value;
            }
        }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::System.Windows.Forms.TextBox txtTot80E {
            get {
                return this._txtTot80E;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._txtTot80E = value;
            }
        }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::System.Windows.Forms.Label Label206 {
            get {
                return this._Label206;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._Label206 = value;
            }
        }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::System.Windows.Forms.Label Label205 {
            get {
                return this._Label205;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._Label205 = value;
            }
        }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::System.Windows.Forms.Label Label204 {
            get {
                return this._Label204;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._Label204 = value;
            }
        }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::System.Windows.Forms.Label Label203 {
            get {
                return this._Label203;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._Label203 = value;
            }
        }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::FarPoint.Win.Spread.FpSpread sprInt80EEA {
            get {
                return this._sprInt80EEA;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                global::FarPoint.Win.Spread.AdvanceEventHandler value2 = new global::FarPoint.Win.Spread.AdvanceEventHandler(this.sprInt80EEA_Advance);
                global::System.Windows.Forms.MouseEventHandler value3 = new global::System.Windows.Forms.MouseEventHandler(this.sprInt80EEA_MouseDown);
                global::FarPoint.Win.Spread.ChangeEventHandler value4 = new global::FarPoint.Win.Spread.ChangeEventHandler(this.sprInt80EEA_Change);
                global::FarPoint.Win.Spread.EditorNotifyEventHandler value5 = new global::FarPoint.Win.Spread.EditorNotifyEventHandler(this.sprInt80EEA_EditChange);
                if (this._sprInt80EEA != null)
                {
                    this._sprInt80EEA.Advance -= value2;
                    this._sprInt80EEA.MouseDown -= value3;
                    this._sprInt80EEA.Change -= value4;
                    this._sprInt80EEA.EditChange -= value5;
                }
                this._sprInt80EEA = value;
                if (this._sprInt80EEA != null)
                {
                    this._sprInt80EEA.Advance += value2;
                    this._sprInt80EEA.MouseDown += value3;
                    this._sprInt80EEA.Change += value4;
                    this._sprInt80EEA.EditChange += value5;
                }
            }
        }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::FarPoint.Win.Spread.SheetView sprInt80EEA_Sheet1 {
            get {
                return this._sprInt80EEA_Sheet1;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._sprInt80EEA_Sheet1 = value;
            }
        }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::FarPoint.Win.Spread.FpSpread sprInt80EE {
            get {
                return this._sprInt80EE;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                global::FarPoint.Win.Spread.AdvanceEventHandler value2 = new global::FarPoint.Win.Spread.AdvanceEventHandler(this.sprInt80EE_Advance);
                global::System.Windows.Forms.MouseEventHandler value3 = new global::System.Windows.Forms.MouseEventHandler(this.sprInt80EE_MouseDown);
                global::FarPoint.Win.Spread.ChangeEventHandler value4 = new global::FarPoint.Win.Spread.ChangeEventHandler(this.sprInt80EE_Change);
                global::FarPoint.Win.Spread.EditorNotifyEventHandler value5 = new global::FarPoint.Win.Spread.EditorNotifyEventHandler(this.sprInt80EE_EditChange);
                if (this._sprInt80EE != null)
                {
                    this._sprInt80EE.Advance -= value2;
                    this._sprInt80EE.MouseDown -= value3;
                    this._sprInt80EE.Change -= value4;
                    this._sprInt80EE.EditChange -= value5;
                }
                this._sprInt80EE = value;
                if (this._sprInt80EE != null)
                {
                    this._sprInt80EE.Advance += value2;
                    this._sprInt80EE.MouseDown += value3;
                    this._sprInt80EE.Change += value4;
                    this._sprInt80EE.EditChange += value5;
                }
            }
        }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::FarPoint.Win.Spread.SheetView sprInt80EE_Sheet1 {
            get {
                return this._sprInt80EE_Sheet1;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._sprInt80EE_Sheet1 = value;
            }
        }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::FarPoint.Win.Spread.FpSpread sprInt80E {
            get {
                return this._sprInt80E;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                global::FarPoint.Win.Spread.AdvanceEventHandler value2 = new global::FarPoint.Win.Spread.AdvanceEventHandler(this.sprInt80E_Advance);
                global::System.Windows.Forms.MouseEventHandler value3 = new global::System.Windows.Forms.MouseEventHandler(this.sprInt80E_MouseDown);
                global::FarPoint.Win.Spread.ChangeEventHandler value4 = new global::FarPoint.Win.Spread.ChangeEventHandler(this.sprInt80E_Change);
                global::FarPoint.Win.Spread.EditorNotifyEventHandler value5 = new global::FarPoint.Win.Spread.EditorNotifyEventHandler(this.sprInt80E_EditChange);
                if (this._sprInt80E != null)
                {
                    this._sprInt80E.Advance -= value2;
                    this._sprInt80E.MouseDown -= value3;
                    this._sprInt80E.Change -= value4;
                    this._sprInt80E.EditChange -= value5;
                }
                this._sprInt80E = value;
                if (this._sprInt80E != null)
                {
                    this._sprInt80E.Advance += value2;
                    this._sprInt80E.MouseDown += value3;
                    this._sprInt80E.Change += value4;
                    this._sprInt80E.EditChange += value5;
                }
            }
        }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::FarPoint.Win.Spread.SheetView sprInt80E_Sheet1 {
            get {
                return this._sprInt80E_Sheet1;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._sprInt80E_Sheet1 = value;
            }
        }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::System.Windows.Forms.TextBox txt80EEAStampValue {
            get {
                return this._txt80EEAStampValue;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._txt80EEAStampValue = value;
            }
        }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::System.Windows.Forms.Label lbl80EEA {
            get {
                return this._lbl80EEA;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._lbl80EEA = value;
            }
        }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::System.Windows.Forms.Label Label202 {
            get {
                return this._Label202;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._Label202 = value;
            }
        }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::System.Windows.Forms.TextBox txtTot80EEA {
            get {
                return this._txtTot80EEA;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._txtTot80EEA = value;
            }
        }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::FarPoint.Win.Spread.FpSpread sprInt80EEB {
            get {
                return this._sprInt80EEB;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                global::FarPoint.Win.Spread.AdvanceEventHandler value2 = new global::FarPoint.Win.Spread.AdvanceEventHandler(this.sprInt80EEB_Advance);
                global::System.Windows.Forms.MouseEventHandler value3 = new global::System.Windows.Forms.MouseEventHandler(this.sprInt80EEB_MouseDown);
                global::FarPoint.Win.Spread.ChangeEventHandler value4 = new global::FarPoint.Win.Spread.ChangeEventHandler(this.sprInt80EEB_Change);
                global::FarPoint.Win.Spread.EditorNotifyEventHandler value5 = new global::FarPoint.Win.Spread.EditorNotifyEventHandler(this.sprInt80EEB_EditChange);
                if (this._sprInt80EEB != null)
                {
                    this._sprInt80EEB.Advance -= value2;
                    this._sprInt80EEB.MouseDown -= value3;
                    this._sprInt80EEB.Change -= value4;
                    this._sprInt80EEB.EditChange -= value5;
                }
                this._sprInt80EEB = value;
                if (this._sprInt80EEB != null)
                {
                    this._sprInt80EEB.Advance += value2;
                    this._sprInt80EEB.MouseDown += value3;
                    this._sprInt80EEB.Change += value4;
                    this._sprInt80EEB.EditChange += value5;
                }
            }
        }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::FarPoint.Win.Spread.SheetView sprInt80EEB_Sheet1 {
            get {
                return this._sprInt80EEB_Sheet1;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._sprInt80EEB_Sheet1 = value;
            }
        }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::System.Windows.Forms.Label Label210 {
            get {
                return this._Label210;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._Label210 = value;
            }
        }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::System.Windows.Forms.TextBox txttotHPInt {
            get {
                return this._txttotHPInt;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._txttotHPInt = value;
            }
        }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::System.Windows.Forms.Label Label211 {
            get {
                return this._Label211;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._Label211 = value;
            }
        }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::FarPoint.Win.Spread.FpSpread sprHPInterest {
            get {
                return this._sprHPInterest;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                global::FarPoint.Win.Spread.ChangeEventHandler value2 = new global::FarPoint.Win.Spread.ChangeEventHandler(this.sprHPInterest_Change);
                global::FarPoint.Win.Spread.AdvanceEventHandler value3 = new global::FarPoint.Win.Spread.AdvanceEventHandler(this.sprHPInterest_Advance);
                global::System.Windows.Forms.MouseEventHandler value4 = new global::System.Windows.Forms.MouseEventHandler(this.sprHPInterest_MouseDown);
                global::FarPoint.Win.Spread.EditorNotifyEventHandler value5 = new global::FarPoint.Win.Spread.EditorNotifyEventHandler(this.sprHPInterest_EditChange);
                if (this._sprHPInterest != null)
                {
                    this._sprHPInterest.Change -= value2;
                    this._sprHPInterest.Advance -= value3;
                    this._sprHPInterest.MouseDown -= value4;
                    this._sprHPInterest.EditChange -= value5;
                }
                this._sprHPInterest = value;
                if (this._sprHPInterest != null)
                {
                    this._sprHPInterest.Change += value2;
                    this._sprHPInterest.Advance += value3;
                    this._sprHPInterest.MouseDown += value4;
                    this._sprHPInterest.EditChange += value5;
                }
            }
        }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::FarPoint.Win.Spread.SheetView sprHPInterest_Sheet1 {
            get {
                return this._sprHPInterest_Sheet1;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._sprHPInterest_Sheet1 = value;
            }
        }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::System.Windows.Forms.Label Label212 {
            get {
                return this._Label212;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._Label212 = value;
            }
        }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::System.Windows.Forms.TextBox txtTot80C {
            get {
                return this._txtTot80C;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._txtTot80C = value;
            }
        }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::System.Windows.Forms.Label Label213 {
            get {
                return this._Label213;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._Label213 = value;
            }
        }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::FarPoint.Win.Spread.FpSpread spr80CDetails {
            get {
                return this._spr80CDetails;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                global::FarPoint.Win.Spread.AdvanceEventHandler value2 = new global::FarPoint.Win.Spread.AdvanceEventHandler(this.spr80CDetails_Advance);
                global::FarPoint.Win.Spread.ChangeEventHandler value3 = new global::FarPoint.Win.Spread.ChangeEventHandler(this.spr80CDetails_Change);
                global::System.Windows.Forms.MouseEventHandler value4 = new global::System.Windows.Forms.MouseEventHandler(this.spr80CDetails_MouseDown);
                if (this._spr80CDetails != null)
                {
                    this._spr80CDetails.Advance -= value2;
                    this._spr80CDetails.Change -= value3;
                    this._spr80CDetails.MouseDown -= value4;
                }
                this._spr80CDetails = value;
                if (this._spr80CDetails != null)
                {
                    this._spr80CDetails.Advance += value2;
                    this._spr80CDetails.Change += value3;
                    this._spr80CDetails.MouseDown += value4;
                }
            }
        }
    }
}
#pragma warning restore format
