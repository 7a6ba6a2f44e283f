using System.Runtime.CompilerServices;
using Microsoft.VisualBasic.CompilerServices;
namespace ElveTra
{
    public partial class frmITR5U_25
    {
        internal virtual global::FarPoint.Win.Spread.FpSpread sprSetoffBfLosses
        {
            get
            {
                return _sprSetoffBfLosses;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                global::FarPoint.Win.Spread.ChangeEventHandler value2 = new global::FarPoint.Win.Spread.ChangeEventHandler(sprSetoffBfLosses_Change);
                global::System.Windows.Forms.MouseEventHandler value3 = new global::System.Windows.Forms.MouseEventHandler(sprSetoffBfLosses_MouseDown);
                if (_sprSetoffBfLosses != null)
                {
                    _sprSetoffBfLosses.Change -= value2;
                    _sprSetoffBfLosses.MouseDown -= value3;
                }
                _sprSetoffBfLosses = value;
                if (_sprSetoffBfLosses != null)
                {
                    _sprSetoffBfLosses.Change += value2;
                    _sprSetoffBfLosses.MouseDown += value3;
                }
            }
        }

        internal virtual global::FarPoint.Win.Spread.SheetView sprSetoffBfLosses_Sheet1
        {
            get
            {
                return _sprSetoffBfLosses_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSetoffBfLosses_Sheet1 = value;
            }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread sprSch10AA
        {
            get
            {
                return _sprSch10AA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                global::FarPoint.Win.Spread.AdvanceEventHandler value2 = new global::FarPoint.Win.Spread.AdvanceEventHandler(sprSch10AA_Advance);
                global::FarPoint.Win.Spread.ChangeEventHandler value3 = new global::FarPoint.Win.Spread.ChangeEventHandler(sprSch10AA_Change);
                global::System.Windows.Forms.MouseEventHandler value4 = new global::System.Windows.Forms.MouseEventHandler(sprSch10AA_MouseDown);
                if (_sprSch10AA != null)
                {
                    _sprSch10AA.Advance -= value2;
                    _sprSch10AA.Change -= value3;
                    _sprSch10AA.MouseDown -= value4;
                }
                _sprSch10AA = value;
                if (_sprSch10AA != null)
                {
                    _sprSch10AA.Advance += value2;
                    _sprSch10AA.Change += value3;
                    _sprSch10AA.MouseDown += value4;
                }
            }
        }

        internal virtual global::FarPoint.Win.Spread.SheetView sprSch10AA_Sheet1
        {
            get
            {
                return _sprSch10AA_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSch10AA_Sheet1 = value;
            }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread sprSchUD
        {
            get
            {
                return _sprSchUD;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                global::FarPoint.Win.Spread.AdvanceEventHandler value2 = new global::FarPoint.Win.Spread.AdvanceEventHandler(sprSchUD_Advance);
                global::FarPoint.Win.Spread.ChangeEventHandler value3 = new global::FarPoint.Win.Spread.ChangeEventHandler(sprSchUD_Change);
                global::System.Windows.Forms.MouseEventHandler value4 = new global::System.Windows.Forms.MouseEventHandler(sprSchUD_MouseDown);
                if (_sprSchUD != null)
                {
                    _sprSchUD.Advance -= value2;
                    _sprSchUD.Change -= value3;
                    _sprSchUD.MouseDown -= value4;
                }
                _sprSchUD = value;
                if (_sprSchUD != null)
                {
                    _sprSchUD.Advance += value2;
                    _sprSchUD.Change += value3;
                    _sprSchUD.MouseDown += value4;
                }
            }
        }

        internal virtual global::FarPoint.Win.Spread.SheetView sprSchUD_Sheet1
        {
            get
            {
                return _sprSchUD_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSchUD_Sheet1 = value;
            }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread sprBfCfLosses
        {
            get
            {
                return _sprBfCfLosses;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                global::FarPoint.Win.Spread.ChangeEventHandler value2 = new global::FarPoint.Win.Spread.ChangeEventHandler(sprBfCfLosses_Change);
                global::System.Windows.Forms.MouseEventHandler value3 = new global::System.Windows.Forms.MouseEventHandler(sprBfCfLosses_MouseDown);
                if (_sprBfCfLosses != null)
                {
                    _sprBfCfLosses.Change -= value2;
                    _sprBfCfLosses.MouseDown -= value3;
                }
                _sprBfCfLosses = value;
                if (_sprBfCfLosses != null)
                {
                    _sprBfCfLosses.Change += value2;
                    _sprBfCfLosses.MouseDown += value3;
                }
            }
        }

        internal virtual global::FarPoint.Win.Spread.SheetView sprBfCfLosses_Sheet1
        {
            get
            {
                return _sprBfCfLosses_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprBfCfLosses_Sheet1 = value;
            }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread spr80GA
        {
            get
            {
                return _spr80GA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                global::FarPoint.Win.Spread.ChangeEventHandler value2 = new global::FarPoint.Win.Spread.ChangeEventHandler(spr80GA_Change);
                global::FarPoint.Win.Spread.EditorNotifyEventHandler value3 = new global::FarPoint.Win.Spread.EditorNotifyEventHandler(spr80GA_EditChange);
                global::FarPoint.Win.Spread.AdvanceEventHandler value4 = new global::FarPoint.Win.Spread.AdvanceEventHandler(spr80GA_Advance);
                global::System.Windows.Forms.MouseEventHandler value5 = new global::System.Windows.Forms.MouseEventHandler(spr80GA_MouseDown);
                if (_spr80GA != null)
                {
                    _spr80GA.Change -= value2;
                    _spr80GA.EditChange -= value3;
                    _spr80GA.Advance -= value4;
                    _spr80GA.MouseDown -= value5;
                }
                _spr80GA = value;
                if (_spr80GA != null)
                {
                    _spr80GA.Change += value2;
                    _spr80GA.EditChange += value3;
                    _spr80GA.Advance += value4;
                    _spr80GA.MouseDown += value5;
                }
            }
        }

        internal virtual global::FarPoint.Win.Spread.SheetView spr80GA_Sheet1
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

        internal virtual global::FarPoint.Win.Spread.FpSpread spr80GD
        {
            get
            {
                return _spr80GD;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                global::FarPoint.Win.Spread.ChangeEventHandler value2 = new global::FarPoint.Win.Spread.ChangeEventHandler(spr80GD_Change);
                global::FarPoint.Win.Spread.EditorNotifyEventHandler value3 = new global::FarPoint.Win.Spread.EditorNotifyEventHandler(spr80GD_EditChange);
                global::FarPoint.Win.Spread.AdvanceEventHandler value4 = new global::FarPoint.Win.Spread.AdvanceEventHandler(spr80GD_Advance);
                global::System.Windows.Forms.MouseEventHandler value5 = new global::System.Windows.Forms.MouseEventHandler(spr80GD_MouseDown);
                if (_spr80GD != null)
                {
                    _spr80GD.Change -= value2;
                    _spr80GD.EditChange -= value3;
                    _spr80GD.Advance -= value4;
                    _spr80GD.MouseDown -= value5;
                }
                _spr80GD = value;
                if (_spr80GD != null)
                {
                    _spr80GD.Change += value2;
                    _spr80GD.EditChange += value3;
                    _spr80GD.Advance += value4;
                    _spr80GD.MouseDown += value5;
                }
            }
        }

        internal virtual global::FarPoint.Win.Spread.SheetView spr80GD_Sheet1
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

        internal virtual global::FarPoint.Win.Spread.FpSpread spr80GC
        {
            get
            {
                return _spr80GC;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                global::FarPoint.Win.Spread.ChangeEventHandler value2 = new global::FarPoint.Win.Spread.ChangeEventHandler(spr80GC_Change);
                global::FarPoint.Win.Spread.EditorNotifyEventHandler value3 = new global::FarPoint.Win.Spread.EditorNotifyEventHandler(spr80GC_EditChange);
                global::FarPoint.Win.Spread.AdvanceEventHandler value4 = new global::FarPoint.Win.Spread.AdvanceEventHandler(spr80GC_Advance);
                global::System.Windows.Forms.MouseEventHandler value5 = new global::System.Windows.Forms.MouseEventHandler(spr80GC_MouseDown);
                if (_spr80GC != null)
                {
                    _spr80GC.Change -= value2;
                    _spr80GC.EditChange -= value3;
                    _spr80GC.Advance -= value4;
                    _spr80GC.MouseDown -= value5;
                }
                _spr80GC = value;
                if (_spr80GC != null)
                {
                    _spr80GC.Change += value2;
                    _spr80GC.EditChange += value3;
                    _spr80GC.Advance += value4;
                    _spr80GC.MouseDown += value5;
                }
            }
        }

        internal virtual global::FarPoint.Win.Spread.SheetView spr80GC_Sheet1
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

        internal virtual global::FarPoint.Win.Spread.FpSpread spr80GB
        {
            get
            {
                return _spr80GB;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                global::FarPoint.Win.Spread.ChangeEventHandler value2 = new global::FarPoint.Win.Spread.ChangeEventHandler(spr80GB_Change);
                global::FarPoint.Win.Spread.EditorNotifyEventHandler value3 = new global::FarPoint.Win.Spread.EditorNotifyEventHandler(spr80GB_EditChange);
                global::FarPoint.Win.Spread.AdvanceEventHandler value4 = new global::FarPoint.Win.Spread.AdvanceEventHandler(spr80GB_Advance);
                global::System.Windows.Forms.MouseEventHandler value5 = new global::System.Windows.Forms.MouseEventHandler(spr80GB_MouseDown);
                if (_spr80GB != null)
                {
                    _spr80GB.Change -= value2;
                    _spr80GB.EditChange -= value3;
                    _spr80GB.Advance -= value4;
                    _spr80GB.MouseDown -= value5;
                }
                _spr80GB = value;
                if (_spr80GB != null)
                {
                    _spr80GB.Change += value2;
                    _spr80GB.EditChange += value3;
                    _spr80GB.Advance += value4;
                    _spr80GB.MouseDown += value5;
                }
            }
        }

        internal virtual global::FarPoint.Win.Spread.SheetView spr80GB_Sheet1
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

        internal virtual global::FarPoint.Win.Spread.FpSpread sprSchAMTC
        {
            get
            {
                return _sprSchAMTC;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                global::FarPoint.Win.Spread.ChangeEventHandler value2 = new global::FarPoint.Win.Spread.ChangeEventHandler(sprSchAMTC_Change);
                global::System.Windows.Forms.MouseEventHandler value3 = new global::System.Windows.Forms.MouseEventHandler(sprSchAMTC_MouseDown);
                if (_sprSchAMTC != null)
                {
                    _sprSchAMTC.Change -= value2;
                    _sprSchAMTC.MouseDown -= value3;
                }
                _sprSchAMTC = value;
                if (_sprSchAMTC != null)
                {
                    _sprSchAMTC.Change += value2;
                    _sprSchAMTC.MouseDown += value3;
                }
            }
        }

        internal virtual global::FarPoint.Win.Spread.SheetView sprSchAMTC_Sheet1
        {
            get
            {
                return _sprSchAMTC_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSchAMTC_Sheet1 = value;
            }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread sprTCS
        {
            get
            {
                return _sprTCS;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                global::FarPoint.Win.Spread.AdvanceEventHandler value2 = new global::FarPoint.Win.Spread.AdvanceEventHandler(sprTCS_Advance);
                global::FarPoint.Win.Spread.ChangeEventHandler value3 = new global::FarPoint.Win.Spread.ChangeEventHandler(sprTCS_Change);
                global::System.Windows.Forms.MouseEventHandler value4 = new global::System.Windows.Forms.MouseEventHandler(sprTCS_MouseDown);
                global::FarPoint.Win.Spread.EditorNotifyEventHandler value5 = new global::FarPoint.Win.Spread.EditorNotifyEventHandler(sprTCS_EditChange);
                global::System.EventHandler value6 = new global::System.EventHandler(sprTCS_Enter);
                global::System.EventHandler value7 = new global::System.EventHandler(sprTCS_Leave);
                global::FarPoint.Win.Spread.EditorNotifyEventHandler value8 = new global::FarPoint.Win.Spread.EditorNotifyEventHandler(sprTCS_ComboCloseUp);
                if (_sprTCS != null)
                {
                    _sprTCS.Advance -= value2;
                    _sprTCS.Change -= value3;
                    _sprTCS.MouseDown -= value4;
                    _sprTCS.EditChange -= value5;
                    _sprTCS.Enter -= value6;
                    _sprTCS.Leave -= value7;
                    _sprTCS.ComboCloseUp -= value8;
                }
                _sprTCS = value;
                if (_sprTCS != null)
                {
                    _sprTCS.Advance += value2;
                    _sprTCS.Change += value3;
                    _sprTCS.MouseDown += value4;
                    _sprTCS.EditChange += value5;
                    _sprTCS.Enter += value6;
                    _sprTCS.Leave += value7;
                    _sprTCS.ComboCloseUp += value8;
                }
            }
        }

        internal virtual global::FarPoint.Win.Spread.SheetView sprTCS_Sheet1
        {
            get
            {
                return _sprTCS_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprTCS_Sheet1 = value;
            }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread sprTDS16A
        {
            get
            {
                return _sprTDS16A;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                global::FarPoint.Win.Spread.AdvanceEventHandler value2 = new global::FarPoint.Win.Spread.AdvanceEventHandler(sprTDS16A_Advance);
                global::FarPoint.Win.Spread.ChangeEventHandler value3 = new global::FarPoint.Win.Spread.ChangeEventHandler(sprTDS16A_Change);
                global::System.EventHandler value4 = new global::System.EventHandler(sprTDS16A_Enter);
                global::System.EventHandler value5 = new global::System.EventHandler(sprTDS16A_Leave);
                global::System.Windows.Forms.MouseEventHandler value6 = new global::System.Windows.Forms.MouseEventHandler(sprTDS16A_MouseDown);
                global::FarPoint.Win.Spread.EditorNotifyEventHandler value7 = new global::FarPoint.Win.Spread.EditorNotifyEventHandler(sprTDS16A_EditChange);
                global::FarPoint.Win.Spread.EditorNotifyEventHandler value8 = new global::FarPoint.Win.Spread.EditorNotifyEventHandler(sprTDS16A_ComboCloseUp);
                if (_sprTDS16A != null)
                {
                    _sprTDS16A.Advance -= value2;
                    _sprTDS16A.Change -= value3;
                    _sprTDS16A.Enter -= value4;
                    _sprTDS16A.Leave -= value5;
                    _sprTDS16A.MouseDown -= value6;
                    _sprTDS16A.EditChange -= value7;
                    _sprTDS16A.ComboCloseUp -= value8;
                }
                _sprTDS16A = value;
                if (_sprTDS16A != null)
                {
                    _sprTDS16A.Advance += value2;
                    _sprTDS16A.Change += value3;
                    _sprTDS16A.Enter += value4;
                    _sprTDS16A.Leave += value5;
                    _sprTDS16A.MouseDown += value6;
                    _sprTDS16A.EditChange += value7;
                    _sprTDS16A.ComboCloseUp += value8;
                }
            }
        }

        internal virtual global::FarPoint.Win.Spread.SheetView sprTDS16A_Sheet1
        {
            get
            {
                return _sprTDS16A_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprTDS16A_Sheet1 = value;
            }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread sprAdvanceTax
        {
            get
            {
                return _sprAdvanceTax;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                global::FarPoint.Win.Spread.AdvanceEventHandler value2 = new global::FarPoint.Win.Spread.AdvanceEventHandler(sprAdvanceTax_Advance);
                global::FarPoint.Win.Spread.ChangeEventHandler value3 = new global::FarPoint.Win.Spread.ChangeEventHandler(sprAdvanceTax_Change);
                global::System.Windows.Forms.MouseEventHandler value4 = new global::System.Windows.Forms.MouseEventHandler(sprAdvanceTax_MouseDown);
                if (_sprAdvanceTax != null)
                {
                    _sprAdvanceTax.Advance -= value2;
                    _sprAdvanceTax.Change -= value3;
                    _sprAdvanceTax.MouseDown -= value4;
                }
                _sprAdvanceTax = value;
                if (_sprAdvanceTax != null)
                {
                    _sprAdvanceTax.Advance += value2;
                    _sprAdvanceTax.Change += value3;
                    _sprAdvanceTax.MouseDown += value4;
                }
            }
        }

        internal virtual global::FarPoint.Win.Spread.SheetView sprAdvanceTax_Sheet1
        {
            get
            {
                return _sprAdvanceTax_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprAdvanceTax_Sheet1 = value;
            }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread sprITR2SchdFSI
        {
            get
            {
                return _sprITR2SchdFSI;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                global::FarPoint.Win.Spread.AdvanceEventHandler value2 = new global::FarPoint.Win.Spread.AdvanceEventHandler(sprITR2SchdFSI_Advance);
                global::FarPoint.Win.Spread.EditorNotifyEventHandler value3 = new global::FarPoint.Win.Spread.EditorNotifyEventHandler(sprITR2SchdFSI_ComboCloseUp);
                global::System.Windows.Forms.KeyEventHandler value4 = new global::System.Windows.Forms.KeyEventHandler(sprITR2SchdFSI_KeyDown);
                global::System.Windows.Forms.KeyEventHandler value5 = new global::System.Windows.Forms.KeyEventHandler(sprITR2SchdFSI_KeyUp);
                global::System.Windows.Forms.MouseEventHandler value6 = new global::System.Windows.Forms.MouseEventHandler(sprITR2SchdFSI_MouseDown);
                global::System.Windows.Forms.MouseEventHandler value7 = new global::System.Windows.Forms.MouseEventHandler(sprITR2SchdFSI_MouseMove);
                global::FarPoint.Win.Spread.EditorNotifyEventHandler value8 = new global::FarPoint.Win.Spread.EditorNotifyEventHandler(sprITR2SchdFSI_EditChange);
                if (_sprITR2SchdFSI != null)
                {
                    _sprITR2SchdFSI.Advance -= value2;
                    _sprITR2SchdFSI.ComboCloseUp -= value3;
                    _sprITR2SchdFSI.KeyDown -= value4;
                    _sprITR2SchdFSI.KeyUp -= value5;
                    _sprITR2SchdFSI.MouseDown -= value6;
                    _sprITR2SchdFSI.MouseMove -= value7;
                    _sprITR2SchdFSI.EditChange -= value8;
                }
                _sprITR2SchdFSI = value;
                if (_sprITR2SchdFSI != null)
                {
                    _sprITR2SchdFSI.Advance += value2;
                    _sprITR2SchdFSI.ComboCloseUp += value3;
                    _sprITR2SchdFSI.KeyDown += value4;
                    _sprITR2SchdFSI.KeyUp += value5;
                    _sprITR2SchdFSI.MouseDown += value6;
                    _sprITR2SchdFSI.MouseMove += value7;
                    _sprITR2SchdFSI.EditChange += value8;
                }
            }
        }

        internal virtual global::FarPoint.Win.Spread.SheetView sprITR2SchdFSI_Sheet1
        {
            get
            {
                return _sprITR2SchdFSI_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprITR2SchdFSI_Sheet1 = value;
            }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread sprITR2SchdTR
        {
            get
            {
                return _sprITR2SchdTR;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                global::FarPoint.Win.Spread.AdvanceEventHandler value2 = new global::FarPoint.Win.Spread.AdvanceEventHandler(sprITR2SchdTR_Advance);
                global::FarPoint.Win.Spread.ChangeEventHandler value3 = new global::FarPoint.Win.Spread.ChangeEventHandler(sprITR2SchdTR_Change);
                global::FarPoint.Win.Spread.EditorNotifyEventHandler value4 = new global::FarPoint.Win.Spread.EditorNotifyEventHandler(sprITR2SchdTR_ComboCloseUp);
                global::System.Windows.Forms.KeyEventHandler value5 = new global::System.Windows.Forms.KeyEventHandler(sprITR2SchdTR_KeyDown);
                global::System.Windows.Forms.KeyEventHandler value6 = new global::System.Windows.Forms.KeyEventHandler(sprITR2SchdTR_KeyUp);
                global::System.Windows.Forms.MouseEventHandler value7 = new global::System.Windows.Forms.MouseEventHandler(sprITR2SchdTR_MouseDown);
                if (_sprITR2SchdTR != null)
                {
                    _sprITR2SchdTR.Advance -= value2;
                    _sprITR2SchdTR.Change -= value3;
                    _sprITR2SchdTR.ComboCloseUp -= value4;
                    _sprITR2SchdTR.KeyDown -= value5;
                    _sprITR2SchdTR.KeyUp -= value6;
                    _sprITR2SchdTR.MouseDown -= value7;
                }
                _sprITR2SchdTR = value;
                if (_sprITR2SchdTR != null)
                {
                    _sprITR2SchdTR.Advance += value2;
                    _sprITR2SchdTR.Change += value3;
                    _sprITR2SchdTR.ComboCloseUp += value4;
                    _sprITR2SchdTR.KeyDown += value5;
                    _sprITR2SchdTR.KeyUp += value6;
                    _sprITR2SchdTR.MouseDown += value7;
                }
            }
        }

        internal virtual global::FarPoint.Win.Spread.SheetView sprITR2SchdTR_Sheet1
        {
            get
            {
                return _sprITR2SchdTR_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprITR2SchdTR_Sheet1 = value;
            }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread sprCurrYearSetoff
        {
            get
            {
                return _sprCurrYearSetoff;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                global::FarPoint.Win.Spread.ChangeEventHandler value2 = new global::FarPoint.Win.Spread.ChangeEventHandler(sprCurrYearSetoff_Change);
                global::System.Windows.Forms.MouseEventHandler value3 = new global::System.Windows.Forms.MouseEventHandler(sprCurrYearSetoff_MouseDown);
                if (_sprCurrYearSetoff != null)
                {
                    _sprCurrYearSetoff.Change -= value2;
                    _sprCurrYearSetoff.MouseDown -= value3;
                }
                _sprCurrYearSetoff = value;
                if (_sprCurrYearSetoff != null)
                {
                    _sprCurrYearSetoff.Change += value2;
                    _sprCurrYearSetoff.MouseDown += value3;
                }
            }
        }

        internal virtual global::FarPoint.Win.Spread.SheetView sprCurrYearSetoff_Sheet1
        {
            get
            {
                return _sprCurrYearSetoff_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprCurrYearSetoff_Sheet1 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label140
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

        internal virtual global::System.Windows.Forms.Label Label128
        {
            get
            {
                return _Label128;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label128 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label208
        {
            get
            {
                return _Label208;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label208 = value;
            }
        }
    }
}
