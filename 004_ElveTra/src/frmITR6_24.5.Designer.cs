namespace ElveTra
{
    public partial class frmITR6_24 : System.Windows.Forms.Form
    {
        internal virtual FarPoint.Win.Spread.SheetView sprSch10AA_Sheet1
        {
            get
            {
                return _sprSch10AA_Sheet1;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprSch10AA_Sheet1 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprBfCfLosses
        {
            get
            {
                return _sprBfCfLosses;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler value_Change = new FarPoint.Win.Spread.ChangeEventHandler(this.sprBfCfLosses_Change);
                if ((_sprBfCfLosses != null))
                {
                    _sprBfCfLosses.Change -= value_Change;
                }

                _sprBfCfLosses = value;
                if ((_sprBfCfLosses != null))
                {
                    _sprBfCfLosses.Change += value_Change;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprBfCfLosses_Sheet1
        {
            get
            {
                return _sprBfCfLosses_Sheet1;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprBfCfLosses_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label267
        {
            get
            {
                return _Label267;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label267 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label173
        {
            get
            {
                return _Label173;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label173 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label265
        {
            get
            {
                return _Label265;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label265 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprSchUD
        {
            get
            {
                return _sprSchUD;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value_Advance = new FarPoint.Win.Spread.AdvanceEventHandler(this.sprSchUD_Advance);
                FarPoint.Win.Spread.ChangeEventHandler value_Change = new FarPoint.Win.Spread.ChangeEventHandler(this.sprSchUD_Change);
                System.Windows.Forms.MouseEventHandler value_MouseDown = new System.Windows.Forms.MouseEventHandler(this.sprSchUD_MouseDown);
                if ((_sprSchUD != null))
                {
                    _sprSchUD.Advance -= value_Advance;
                    _sprSchUD.Change -= value_Change;
                    _sprSchUD.MouseDown -= value_MouseDown;
                }

                _sprSchUD = value;
                if ((_sprSchUD != null))
                {
                    _sprSchUD.Advance += value_Advance;
                    _sprSchUD.Change += value_Change;
                    _sprSchUD.MouseDown += value_MouseDown;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprSchUD_Sheet1
        {
            get
            {
                return _sprSchUD_Sheet1;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprSchUD_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.TabPage TabPage10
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

        internal virtual System.Windows.Forms.Label Label70
        {
            get
            {
                return _Label70;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label70 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread spr80GA
        {
            get
            {
                return _spr80GA;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value_Advance = new FarPoint.Win.Spread.AdvanceEventHandler(this.spr80GA_Advance);
                FarPoint.Win.Spread.ChangeEventHandler value_Change = new FarPoint.Win.Spread.ChangeEventHandler(this.spr80GA_Change);
                System.Windows.Forms.MouseEventHandler value_MouseDown = new System.Windows.Forms.MouseEventHandler(this.spr80GA_MouseDown);
                System.EventHandler value_Leave = new System.EventHandler(this.spr80GA_Leave);
                System.EventHandler value_Enter = new System.EventHandler(this.spr80GA_Enter);
                if ((_spr80GA != null))
                {
                    _spr80GA.Advance -= value_Advance;
                    _spr80GA.Change -= value_Change;
                    _spr80GA.MouseDown -= value_MouseDown;
                    _spr80GA.Leave -= value_Leave;
                    _spr80GA.Enter -= value_Enter;
                }

                _spr80GA = value;
                if ((_spr80GA != null))
                {
                    _spr80GA.Advance += value_Advance;
                    _spr80GA.Change += value_Change;
                    _spr80GA.MouseDown += value_MouseDown;
                    _spr80GA.Leave += value_Leave;
                    _spr80GA.Enter += value_Enter;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView spr80GA_Sheet1
        {
            get
            {
                return _spr80GA_Sheet1;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _spr80GA_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label181
        {
            get
            {
                return _Label181;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label181 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread spr80GD
        {
            get
            {
                return _spr80GD;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value_Advance = new FarPoint.Win.Spread.AdvanceEventHandler(this.spr80GD_Advance);
                FarPoint.Win.Spread.ChangeEventHandler value_Change = new FarPoint.Win.Spread.ChangeEventHandler(this.spr80GD_Change);
                System.Windows.Forms.MouseEventHandler value_MouseDown = new System.Windows.Forms.MouseEventHandler(this.spr80GD_MouseDown);
                System.EventHandler value_Leave = new System.EventHandler(this.spr80GD_Leave);
                System.EventHandler value_Enter = new System.EventHandler(this.spr80GD_Enter);
                if ((_spr80GD != null))
                {
                    _spr80GD.Advance -= value_Advance;
                    _spr80GD.Change -= value_Change;
                    _spr80GD.MouseDown -= value_MouseDown;
                    _spr80GD.Leave -= value_Leave;
                    _spr80GD.Enter -= value_Enter;
                }

                _spr80GD = value;
                if ((_spr80GD != null))
                {
                    _spr80GD.Advance += value_Advance;
                    _spr80GD.Change += value_Change;
                    _spr80GD.MouseDown += value_MouseDown;
                    _spr80GD.Leave += value_Leave;
                    _spr80GD.Enter += value_Enter;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView spr80GD_Sheet1
        {
            get
            {
                return _spr80GD_Sheet1;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value_Advance = new FarPoint.Win.Spread.AdvanceEventHandler(this.spr80GC_Advance);
                FarPoint.Win.Spread.ChangeEventHandler value_Change = new FarPoint.Win.Spread.ChangeEventHandler(this.spr80GC_Change);
                System.Windows.Forms.MouseEventHandler value_MouseDown = new System.Windows.Forms.MouseEventHandler(this.spr80GC_MouseDown);
                System.EventHandler value_Leave = new System.EventHandler(this.spr80GC_Leave);
                System.EventHandler value_Enter = new System.EventHandler(this.spr80GC_Enter);
                if ((_spr80GC != null))
                {
                    _spr80GC.Advance -= value_Advance;
                    _spr80GC.Change -= value_Change;
                    _spr80GC.MouseDown -= value_MouseDown;
                    _spr80GC.Leave -= value_Leave;
                    _spr80GC.Enter -= value_Enter;
                }

                _spr80GC = value;
                if ((_spr80GC != null))
                {
                    _spr80GC.Advance += value_Advance;
                    _spr80GC.Change += value_Change;
                    _spr80GC.MouseDown += value_MouseDown;
                    _spr80GC.Leave += value_Leave;
                    _spr80GC.Enter += value_Enter;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView spr80GC_Sheet1
        {
            get
            {
                return _spr80GC_Sheet1;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _spr80GC_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label185
        {
            get
            {
                return _Label185;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label185 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread spr80GB
        {
            get
            {
                return _spr80GB;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value_Advance = new FarPoint.Win.Spread.AdvanceEventHandler(this.spr80GB_Advance);
                FarPoint.Win.Spread.ChangeEventHandler value_Change = new FarPoint.Win.Spread.ChangeEventHandler(this.spr80GB_Change);
                System.Windows.Forms.MouseEventHandler value_MouseDown = new System.Windows.Forms.MouseEventHandler(this.spr80GB_MouseDown);
                System.EventHandler value_Leave = new System.EventHandler(this.spr80GB_Leave);
                System.EventHandler value_Enter = new System.EventHandler(this.spr80GB_Enter);
                if ((_spr80GB != null))
                {
                    _spr80GB.Advance -= value_Advance;
                    _spr80GB.Change -= value_Change;
                    _spr80GB.MouseDown -= value_MouseDown;
                    _spr80GB.Leave -= value_Leave;
                    _spr80GB.Enter -= value_Enter;
                }

                _spr80GB = value;
                if ((_spr80GB != null))
                {
                    _spr80GB.Advance += value_Advance;
                    _spr80GB.Change += value_Change;
                    _spr80GB.MouseDown += value_MouseDown;
                    _spr80GB.Leave += value_Leave;
                    _spr80GB.Enter += value_Enter;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView spr80GB_Sheet1
        {
            get
            {
                return _spr80GB_Sheet1;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _spr80GB_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label184
        {
            get
            {
                return _Label184;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label184 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label183
        {
            get
            {
                return _Label183;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label183 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label182
        {
            get
            {
                return _Label182;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label182 = value;
            }
        }

        internal virtual System.Windows.Forms.TabPage TabPage22
        {
            get
            {
                return _TabPage22;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage22 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label264
        {
            get
            {
                return _Label264;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label264 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprSch80IA
        {
            get
            {
                return _sprSch80IA;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprSch80IA = value;
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprSch80IA_Sheet1
        {
            get
            {
                return _sprSch80IA_Sheet1;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprSch80IA_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label263
        {
            get
            {
                return _Label263;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label263 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprSch80IB
        {
            get
            {
                return _sprSch80IB;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprSch80IB = value;
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprSch80IB_Sheet1
        {
            get
            {
                return _sprSch80IB_Sheet1;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprSch80IB_Sheet1 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread spr80ICIE
        {
            get
            {
                return _spr80ICIE;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _spr80ICIE = value;
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView spr80ICIE_Sheet1
        {
            get
            {
                return _spr80ICIE_Sheet1;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _spr80ICIE_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label202
        {
            get
            {
                return _Label202;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label202 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label176
        {
            get
            {
                return _Label176;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label176 = value;
            }
        }

        internal virtual System.Windows.Forms.TabPage TabPage21
        {
            get
            {
                return _TabPage21;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage21 = value;
            }
        }

        internal virtual System.Windows.Forms.TabPage TabPage11
        {
            get
            {
                return _TabPage11;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage11 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label73
        {
            get
            {
                return _Label73;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label72 = value;
            }
        }

        internal virtual System.Windows.Forms.TabPage TabPage12
        {
            get
            {
                return _TabPage12;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage12 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtSellerTDS
        {
            get
            {
                return _txtSellerTDS;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value_TextChanged = new System.EventHandler(this.txtSellerTDS_TextChanged);
                if ((_txtSellerTDS != null))
                {
                    _txtSellerTDS.TextChanged -= value_TextChanged;
                }

                _txtSellerTDS = value;
                if ((_txtSellerTDS != null))
                {
                    _txtSellerTDS.TextChanged += value_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label277
        {
            get
            {
                return _Label277;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label277 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprTCS
        {
            get
            {
                return _sprTCS;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value_Advance = new FarPoint.Win.Spread.AdvanceEventHandler(this.sprTCS_Advance);
                FarPoint.Win.Spread.ChangeEventHandler value_Change = new FarPoint.Win.Spread.ChangeEventHandler(this.sprTCS_Change);
                System.EventHandler value_Leave = new System.EventHandler(this.sprTCS_Leave);
                System.EventHandler value_Enter = new System.EventHandler(this.sprTCS_Enter);
                System.Windows.Forms.MouseEventHandler value_MouseDown = new System.Windows.Forms.MouseEventHandler(this.sprTCS_MouseDown);
                FarPoint.Win.Spread.EditorNotifyEventHandler value_ComboCloseUp = new FarPoint.Win.Spread.EditorNotifyEventHandler(this.sprTCS_ComboCloseUp);
                if ((_sprTCS != null))
                {
                    _sprTCS.Advance -= value_Advance;
                    _sprTCS.Change -= value_Change;
                    _sprTCS.Leave -= value_Leave;
                    _sprTCS.Enter -= value_Enter;
                    _sprTCS.MouseDown -= value_MouseDown;
                    _sprTCS.ComboCloseUp -= value_ComboCloseUp;
                }

                _sprTCS = value;
                if ((_sprTCS != null))
                {
                    _sprTCS.Advance += value_Advance;
                    _sprTCS.Change += value_Change;
                    _sprTCS.Leave += value_Leave;
                    _sprTCS.Enter += value_Enter;
                    _sprTCS.MouseDown += value_MouseDown;
                    _sprTCS.ComboCloseUp += value_ComboCloseUp;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprTCS_Sheet1
        {
            get
            {
                return _sprTCS_Sheet1;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprTCS_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalTCS
        {
            get
            {
                return _txtTotalTCS;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value_TextChanged = new System.EventHandler(this.txtTotalTCS_TextChanged);
                if ((_txtTotalTCS != null))
                {
                    _txtTotalTCS.TextChanged -= value_TextChanged;
                }

                _txtTotalTCS = value;
                if ((_txtTotalTCS != null))
                {
                    _txtTotalTCS.TextChanged += value_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label172
        {
            get
            {
                return _Label172;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label172 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label171
        {
            get
            {
                return _Label171;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label171 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalAdvanceTax
        {
            get
            {
                return _txtTotalAdvanceTax;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalAdvanceTax = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTDS16A
        {
            get
            {
                return _txtTDS16A;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value_TextChanged = new System.EventHandler(this.txtTDS16A_TextChanged);
                if ((_txtTDS16A != null))
                {
                    _txtTDS16A.TextChanged -= value_TextChanged;
                }

                _txtTDS16A = value;
                if ((_txtTDS16A != null))
                {
                    _txtTDS16A.TextChanged += value_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label196
        {
            get
            {
                return _Label196;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label196 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label76
        {
            get
            {
                return _Label76;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label76 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label74
        {
            get
            {
                return _Label74;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label74 = value;
            }
        }
    }
}
